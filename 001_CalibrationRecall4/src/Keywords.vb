' Keeps the option values for each field in tblfieldOptionValues, using a DataHelper built from
' the connection string passed in. Insert, delete and update each touch one field and value pair
' through positional parameters, and SaveChanges replays a DataTable's pending edits through them
' before marking the table unchanged.
Imports System.Data.OleDb
Public Class Keywords
    Private _dataHelper As DataHelper


    Friend Sub New(ByVal connectionString As String)
        _dataHelper = New DataHelper(connectionString)
    End Sub

    Public Function InsertKeyword(ByVal fieldID As Integer, ByVal optionValue As String) As Integer
        Dim sql As String = "INSERT INTO tblfieldOptionValues (FieldID,OptionValue) VALUES (?,?)"
        Dim params As List(Of OleDbParameter) = New List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("FieldID", fieldID))
        params.Add(DataHelper.GetParameter("OptionValue", optionValue, False))

        Return _dataHelper.ExecuteInsertQuery(sql, params.ToArray)
    End Function

    Public Function DeleteKeyword(ByVal fieldID As Integer, ByVal optionValue As String) As Integer
        Dim sql As String = "DELETE FROM tblfieldOptionValues WHERE FieldID=? and OptionValue=?"
        Dim params As List(Of OleDbParameter) = New List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("FieldID", fieldID))
        params.Add(DataHelper.GetParameter("OptionValue", optionValue, False))

        Return _dataHelper.ExecuteNonQuery(sql, params.ToArray)
    End Function

    Public Function UpdateKeyword(ByVal FieldID As Integer, _
                                  ByVal OptionValue As String, ByVal OldOptionValue As String) As Integer
        ' Parameters go in placeholder order: the new value, the field ID, then the old value that
        ' finds the row. The field ID itself is never changed.
        Dim sql As String = "UPDATE tblfieldOptionValues Set OptionValue=? WHERE FieldID=? and OptionValue=?"
        Dim params As List(Of OleDbParameter)

        params = New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("OptionValue", OptionValue, False))
        params.Add(DataHelper.GetParameter("FieldID", FieldID, False))
        params.Add(DataHelper.GetParameter("OptionValue", OldOptionValue, False))
        Return _dataHelper.ExecuteNonQuery(sql, params.ToArray)
    End Function

    Public Function GetKeywords(ByVal fieldID As Integer) As DataTable
        Dim sql As String = String.Format("SELECT FieldID, OptionValue FROM tblfieldOptionValues WHERE FieldID={0}", fieldID)
        Return _dataHelper.ExecuteDatatable(sql)
    End Function

    Public Function SaveChanges(ByVal tbl As DataTable) As Integer
        Dim i As Integer
        Dim r As DataRow

        ' Deleted rows can only be read through their Original version, and modified rows are
        ' found by their original values, so the database sees each row as it was loaded.
        For Each r In tbl.Rows
            If Not IsNothing(r) Then
                Select Case r.RowState
                    Case DataRowState.Added
                        Me.InsertKeyword(CType(r("FieldID"), Integer), r("OptionValue").ToString)
                        ' An added row counts as one whatever the insert returns, while deletes
                        ' and updates add the number of rows they affected.
                        i += 1
                    Case DataRowState.Deleted
                        i += Me.DeleteKeyword(CType(r("FieldID", DataRowVersion.Original), Integer), r("OptionValue", DataRowVersion.Original).ToString)
                    Case DataRowState.Modified
                        i += Me.UpdateKeyword(CType(r("FieldID", DataRowVersion.Original), Integer), _
                                         r("OptionValue", DataRowVersion.Current).ToString, _
                                         r("OptionValue", DataRowVersion.Original).ToString)
                End Select
            End If
        Next
        ' Clears all row states so a second call does not send the same changes again; it is not
        ' reached if a statement throws.
        tbl.AcceptChanges()
        Return i
    End Function
End Class
