' Saves and reads custodian records, plus a user list, through one DataHelper built from the given
' connection string. Writes use positional OleDb parameters, while the lookups format values
' straight into the SQL text. SaveCustodians takes a DataTable edited elsewhere and turns each
' changed row into an insert, delete or update, resolving a missing CustodianID by the row's
' original name. UpdateCustodian also renames matching gages so their Custodian text stays in step
' with the custodian table.
Imports System.Data.OleDb

Public Class Custodian

#Region " Class Member Declarations "

    Private _dataHelper As DataHelper

#End Region
#Region " Constuctors "

    Friend Sub New(connectionString As String)
        _dataHelper = New DataHelper(connectionString)
    End Sub

#End Region

    Public Function InsertCustodian(Custodian As String, EmailID As String) As Integer
        ' OleDb placeholders are matched by position, not by name, so the parameters must be added
        ' in the same order as the columns.
        Dim SQL As String = "INSERT INTO tblCustodians (Custodian,EmailID) VALUES (?,?)"
        Dim params As New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("Custodian", Custodian, False))
        params.Add(DataHelper.GetParameter("EmailID", EmailID, False))
        Return _dataHelper.ExecuteInsertQuery(SQL, params.ToArray)

    End Function

    Public Function DeleteCustodian(CustodianID As Integer) As Integer
        Dim SQL As String = "DELETE FROM tblCustodians WHERE CustodianID=?"
        Dim params As New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("CustodianID", CustodianID, False))
        Return _dataHelper.ExecuteNonQuery(SQL, params.ToArray)
    End Function

    Public Function UpdateCustodian(CustodianID As Integer, Custodian As String, strEmailID As String) As Integer
        'Update all the Gages in the Gages table if the Custodian name is updated.
        Dim SQL As String = "UPDATE tblGages inner join tblCustodians on tblGages.Custodian = tblCustodians.Custodian Set tblGages.Custodian=? WHERE CustodianID=?"
        Dim params As New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("Custodian", Custodian, False))
        params.Add(DataHelper.GetParameter("CustodianID", CustodianID, False))
        _dataHelper.ExecuteNonQuery(SQL, params.ToArray)
        'Update the custodian table with the EmailID and Custodian name.
        SQL = "UPDATE tblCustodians Set EmailID=?, Custodian=? WHERE CustodianID=?"
        ' A new list is needed because these three parameters follow the placeholder order of the
        ' second statement (EmailID, Custodian, CustodianID).
        params = New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("EmailID", strEmailID, False))
        params.Add(DataHelper.GetParameter("Custodian", Custodian, False))
        params.Add(DataHelper.GetParameter("CustodianID", CustodianID, False))
        Return _dataHelper.ExecuteNonQuery(SQL, params.ToArray)

    End Function


    Public Function GetCustodians() As DataTable
        Dim SQL As String = String.Format("SELECT CustodianID, Custodian,EmailID FROM tblCustodians Order By Custodian")
        Return _dataHelper.ExecuteDatatable(SQL)
    End Function

    Public Function GetCustodianName(CustID As Integer) As DataRow
        ' The integer is formatted directly into the SQL text rather than passed as a parameter.
        Dim SQL As String = String.Format("SELECT Custodian FROM tblCustodians Where CustodianID = {0}", CustID)
        Return _dataHelper.ExecuteDataRow(SQL)
    End Function

    Public Function GetCustodianID(CustName As String) As DataRow
        ' The name is passed through ViewDataBase.HandleApostropheValues before being placed
        ' between single quotes in the SQL text.
        Dim SQL As String = String.Format("SELECT CustodianID FROM tblCustodians Where Custodian = '{0}'", ViewDataBase.HandleApostropheValues(CustName))
        Return _dataHelper.ExecuteDataRow(SQL)
    End Function

    Public Function GetComboUsers() As DataTable
        Dim SQL As String = String.Format("SELECT UserID, UserName FROM tblUsers")
        Return _dataHelper.ExecuteDatatable(SQL)
    End Function

    Public Function GetCustodianEmailID(CustName As String) As DataRow
        Dim SQL As String = String.Format("SELECT EmailID FROM tblCustodians Where Custodian = '{0}'", ViewDataBase.HandleApostropheValues(CustName))
        Return _dataHelper.ExecuteDataRow(SQL)
    End Function

    ''' <summary>
    ''' Walks every row and acts on its RowState; rows that are Unchanged or Detached fall through
    ''' the Select and are left alone.
    ''' </summary>
    Public Function SaveCustodians(tbl As DataTable) As Integer
        For Each row As DataRow In tbl.Rows
            If Not IsNothing(row) Then
                Select Case row.RowState
                    Case DataRowState.Added
                        InsertCustodian(row("Custodian").ToString(), row("EmailID").ToString())
                    Case DataRowState.Deleted
                        ' The Original version is read because reading the current values of a
                        ' Deleted row throws.
                        If Not IsDBNull(row("CustodianID", DataRowVersion.Original)) Then
                            DeleteCustodian(CInt(row("CustodianID", DataRowVersion.Original)))
                        Else
                            ' InsertCustodian's result is never written back into the row, so a
                            ' row added earlier may still have no CustodianID; its original name
                            ' is then used to find the ID. If no match is found, nothing is
                            ' deleted.
                            Dim CustodianRow = GetCustodianID(CStr(row("Custodian", DataRowVersion.Original)))
                            If CustodianRow IsNot Nothing Then
                                DeleteCustodian(CInt(CustodianRow("CustodianID")))
                            End If
                        End If
                    Case DataRowState.Modified
                        If Not IsDBNull(row("CustodianID", DataRowVersion.Original)) Then
                            ' The ID comes from the original values and the name and email from
                            ' the current ones, so UpdateCustodian gets both the key and the new
                            ' text.
                            UpdateCustodian(CInt(row("CustodianID", DataRowVersion.Original)), row("Custodian", DataRowVersion.Current).ToString(), row("EmailID", DataRowVersion.Current).ToString())
                        Else
                            Dim CustodianRow = GetCustodianID(CStr(row("Custodian", DataRowVersion.Original)))
                            If CustodianRow IsNot Nothing Then
                                UpdateCustodian(CInt(CustodianRow("CustodianID")), row("Custodian", DataRowVersion.Current).ToString(), row("EmailID", DataRowVersion.Current).ToString())
                            End If
                        End If

                End Select
            End If
        Next
        ' Resets every row to Unchanged and drops Deleted rows, so saving again does not replay
        ' the same changes.
        tbl.AcceptChanges()
    End Function

End Class
