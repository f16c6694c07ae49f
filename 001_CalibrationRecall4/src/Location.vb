Imports System.Data.OleDb
''' <summary>
''' Location list in tblLocation. Gages hold the location name as text, not its ID.
''' </summary>
Public Class Location
    ''' <summary>
    ''' Each instance builds its own DataHelper from the connection string, and every query in the
    ''' class goes through it.
    ''' </summary>
    Private _dataHelper As DataHelper


    Friend Sub New(ByVal connectionString As String)
        _dataHelper = New DataHelper(connectionString)
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position to the ? placeholders, so the order they are added must
    ''' match the SQL.
    ''' </summary>
    Public Function InsertLocation(ByVal Location As String) As Integer
        Dim sql As String = "INSERT INTO tblLocation (Location) VALUES (?)"
        Dim params As List(Of OleDbParameter) = New List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("Location", Location, False))

        Return _dataHelper.ExecuteInsertQuery(sql, params.ToArray)
    End Function

    ''' <summary>
    ''' Gage rows are not touched here. They keep the old location text after its list entry is
    ''' removed.
    ''' </summary>
    Public Function DeleteLocation(ByVal LocationID As Integer) As Integer
        Dim sql As String = "DELETE FROM tblLocation WHERE LocationID=?"
        Dim params As List(Of OleDbParameter) = New List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("LocationID", LocationID, False))
        Return _dataHelper.ExecuteNonQuery(sql, params.ToArray)
    End Function

    ''' <summary>
    ''' The old name is read first, because gages are matched on it. Gages are renamed before the
    ''' list entry, while the old name is still known.
    ''' </summary>
    Public Function UpdateLocation(ByVal LocationID As Integer, ByVal Location As String) As Integer
        Dim sql As String
        Dim params As List(Of OleDbParameter)
        Dim OldLoc As String

        ' LocationID is an Integer, so it can be concatenated into the SQL directly.
        OldLoc = _dataHelper.ExecuteScalar("Select Location from tblLocation Where LocationID = " & LocationID)

        sql = "UPDATE tblGages Set tblGages.Location=? WHERE Location=?"
        params = New List(Of OleDbParameter)
        ' The new name is added before the old name so that the two parameters bind to SET and
        ' WHERE in that order.
        params.Add(DataHelper.GetParameter("Location", Location, False))
        params.Add(DataHelper.GetParameter("OldLoc", OldLoc, False))
        _dataHelper.ExecuteNonQuery(sql, params.ToArray)

        ' Only this second statement's result is returned. The count of renamed gages is dropped.
        sql = "UPDATE tblLocation Set Location=? WHERE LocationID=?"
        params = New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("Location", Location, False))
        params.Add(DataHelper.GetParameter("LocationID", LocationID, False))
        Return _dataHelper.ExecuteNonQuery(sql, params.ToArray)

    End Function

    Public Function GetLocations() As DataTable
        Dim sql As String = String.Format("SELECT LocationID, Location FROM tblLocation")
        Return _dataHelper.ExecuteDatatable(sql)
    End Function

    ''' <summary>
    ''' Returns the LocationID of the first row matching the name; apostrophes are doubled for the
    ''' literal.
    ''' </summary>
    Public Function GetLocationID(ByVal Location As String) As DataRow
        ' For example, O'Brien becomes the literal 'O''Brien'.
        Dim sql As String = String.Format("SELECT LocationID FROM tblLocation Where Location = '{0}'", Location.Replace("'", "''"))
        Return _dataHelper.ExecuteDataRow(sql)
    End Function

    Public Function GetLocation(ByVal LocID As Integer) As DataRow
        Dim sql As String = String.Format("SELECT Location FROM tblLocation Where LocationID = {0}", LocID)
        Return _dataHelper.ExecuteDataRow(sql)
    End Function
    ''' <summary>
    ''' Walks every row and picks an action by RowState, so Unchanged rows cause no database work.
    ''' Each row is written through the single-row methods one at a time, not in a batch.
    ''' </summary>
    Public Function SaveLocations(ByVal tbl As DataTable) As Integer
        Dim i As Integer
        Dim r, r1, r2 As DataRow

        For Each r In tbl.Rows
            If Not IsNothing(r) Then
                Select Case r.RowState
                    Case DataRowState.Added
                        Me.InsertLocation(r("Location").ToString)
                    ' A Deleted row's Current values cannot be read, so this branch reads only the
                    ' Original version.
                    Case DataRowState.Deleted
                        ' A deleted row with no stored LocationID is found again by its original
                        ' name. If nothing matches, nothing is deleted.
                        If Not IsDBNull(r("LocationID", DataRowVersion.Original)) Then
                            Me.DeleteLocation(CType(r("LocationID", DataRowVersion.Original), Integer))
                        Else
                            r1 = Me.GetLocationID(CType(r("Location", DataRowVersion.Original), String))
                            If Not IsNothing(r1) Then
                                Me.DeleteLocation(CType(r1("LocationID"), Integer))
                            End If
                        End If
                    ' The Original ID finds the list entry and the Current name is the new value.
                    ' UpdateLocation renames the matching gages as well.
                    Case DataRowState.Modified
                        If Not IsDBNull(r("LocationID", DataRowVersion.Original)) Then
                            Me.UpdateLocation(CType(r("LocationID", DataRowVersion.Original), Integer), _
                                             r("Location", DataRowVersion.Current).ToString)
                        Else
                            ' The lookup uses the Original name, because the Current name is not
                            ' yet in the table.
                            r2 = Me.GetLocationID(CType(r("Location", DataRowVersion.Original), String))
                            If Not IsNothing(r2) Then
                                Me.UpdateLocation(CType(r2("LocationID"), Integer), r("Location", DataRowVersion.Current).ToString)
                            End If
                        End If
                End Select
            End If
        Next
        ' Marks every row Unchanged and drops the deleted ones, so saving the same table again
        ' writes nothing. If any write throws before this line, the table keeps its pending
        ' states.
        tbl.AcceptChanges()
        Return i
    End Function

End Class
