' Reads and writes gage records in tblGages and their history in tblHistory through DataHelper,
' with the base ViewDataBase set up for table tblGages keyed on GageID. Filtered lists start from
' GetQueriedSQL, which adds one condition per ParameterGroup to a SELECT over tblGages and may add
' a sort, and GetQueriedData runs that text. Lookups by part number, tool ID, description or RIN
' return a GageID, or 0 when nothing matches. Delete removes the tblRiskInstruments rows that
' GetAllRINs returns before the gage itself, and RIN reads and deletes go to a Rin object built on
' the same ConnectionInfo.
Imports System.Data.OleDb
Public Class Gage
    Inherits ViewDataBase

    Public Sub New(ByVal connectionInfo As ConnectionInfo)
        MyBase.New(connectionInfo, ViewDataBase.ViewTypes.Gage, "Gage", "tblGages", "GageID", "ToolID")
    End Sub

    ''' <summary>
    ''' Query IDs that GetQueriedSQL handles directly: 0 means no filter and each negative value
    ''' picks a built-in filter, while any other ID is treated as a stored query whose WHERE clause
    ''' comes from GetQueryWhereClause.
    ''' </summary>
    Enum BuiltInQueries
        all
        WithCustodian = -1
        CalibratonDueInDays = -2
        CurrentStatus = -3
        CalibrationReq = -4
        SelectedGage = -5
        SelectedPartNo = -6
        SelectedToolID = -7
        SelectedDescription = -8
    End Enum

    ''' <summary>
    ''' Builds the filtered SELECT and, when SortField is given, adds an ORDER BY on that field as
    ''' written; sortdirection 2 sorts descending and any other value ascending, so SortField ToolID
    ''' with 2 ends the text in "order by ToolID DESC".
    ''' </summary>
    Overloads Function GetQueriedSQL(ByVal queryid As Integer, ByVal SortField As String, _
                                     ByVal sortdirection As Integer, ByVal params As System.Collections.Generic.List(Of ParameterGroup)) As String
        Dim SQL As String

        SQL = GetQueriedSQL(queryid, params)
        If (String.IsNullOrEmpty(SortField) = False) Then
            SQL &= " order by " & SortField & IIf(sortdirection = 2, " DESC", " ASC")

        End If
        Return SQL
    End Function

    Overloads Function GetQueriedSQL(ByVal queryid As Integer, ByVal params As System.Collections.Generic.List(Of ParameterGroup)) As String
        Dim sql As String = "SELECT * from tblGages "
        Dim r As DateTime

        ' Each group adds its condition to the text built so far, so conditions stack in list
        ' order; a null list leaves the unfiltered SELECT on tblGages.
        If (Not params Is Nothing) Then
            For Each p As ParameterGroup In params
                Select Case p.QueryID

                    Case 0 'all
                    ' In every built-in case a Parameter of -1 skips the filter. Here Parameter is
                    ' a custodian key whose name is looked up and matched, and no filter is added
                    ' when no custodian row is found.
                    Case BuiltInQueries.WithCustodian
                        If (p.Parameter <> -1) Then
                            Dim custodianRow As DataRow = Custodian.GetCustodianName(p.Parameter)
                            If (custodianRow IsNot Nothing) Then
                                sql = BuildQueryParameter("Custodian", custodianRow("Custodian").ToString(), sql, "=", "String")
                            End If
                        End If

                    Case BuiltInQueries.CalibratonDueInDays
                        ' Non-numeric input leaves Days at 0, which selects gages due before
                        ' today; Parameter 30 selects those whose CalibrationDue is before the
                        ' date 30 days from now, written in the current culture's short date form.
                        If (p.Parameter <> -1) Then
                            Dim Days As Integer

                            If Not String.IsNullOrEmpty(p.Parameter) Then
                                If IsNumeric(p.Parameter) Then
                                    Days = p.Parameter
                                End If
                            End If
                            r = Now
                            sql = Me.BuildQueryParameter("CalibrationDue", r.AddDays(Days).ToShortDateString(), sql, "<", "Date")
                        End If
                    Case BuiltInQueries.CurrentStatus
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("CurrentStatus", CStr(p.Parameter), sql, "=", "Integer")
                        End If
                    ' Keeps gages whose CalibrationStatus differs from the given value.
                    Case BuiltInQueries.CalibrationReq
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("CalibrationStatus", CStr(p.Parameter), sql, "<>", "Integer")
                        End If
                    Case BuiltInQueries.SelectedGage
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("GageID", CStr(p.Parameter), sql, "=", "Integer")
                        End If
                    ' The tool ID, description and part number filters match the StrParameter text
                    ' anywhere in the field by wrapping it in % wildcards for Like, while
                    ' Parameter only acts as the -1 switch.
                    Case BuiltInQueries.SelectedToolID
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("ToolID", "%" & p.StrParameter.ToString & "%", sql, " Like ", "String")
                        End If
                    Case BuiltInQueries.SelectedDescription
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("Description", "%" & p.StrParameter.ToString & "%", sql, "Like", "String")
                        End If
                    Case BuiltInQueries.SelectedPartNo
                        If (p.Parameter <> -1) Then
                            sql = BuildQueryParameter("PartNo", "%" & p.StrParameter.ToString & "%", sql, " Like ", "String")
                        End If
                    ' Any other ID is a stored query. If the SQL already holds WHERE, the stored
                    ' clause loses its first seven characters, which must hold its own opening
                    ' WHERE, and the rest is joined with AND; otherwise the clause is appended
                    ' whole. An empty clause adds nothing in the first branch.
                    Case Else
                        Dim queryString As String = GetQueryWhereClause(p.QueryID)
                        If (sql.Contains("WHERE")) Then
                            If (queryString.Trim <> "") Then
                                Dim q As String = queryString.Remove(0, 7)
                                sql = sql & " AND " & q
                            End If
                        Else
                            sql = sql & GetQueryWhereClause(p.QueryID)
                        End If

                End Select
            Next
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Runs the filtered SELECT without any sort.
    ''' </summary>
    Public Overrides Function GetQueriedData(ByVal queryID As Integer, ByVal params As System.Collections.Generic.List(Of ParameterGroup)) As System.Data.DataSet
        Dim SQL As String
        SQL = GetQueriedSQL(queryID, params)
        Return DataHelper.ExecuteDataset(SQL)
    End Function
    Public Overrides Sub Delete(ByVal row As System.Data.DataRow)
        Dim GageID As Integer
        GageID = row("GageID", DataRowVersion.Original)
    End Sub
    ''' <summary>
    ''' Builds one DELETE per related RIN, taking the ID from the first column of each row
    ''' GetAllRINs returns, and puts the gage's own DELETE last. The whole list goes to a single
    ''' ExecuteNonQuery call, so the RIN rows are listed before the gage row.
    ''' </summary>
    Public Overrides Sub Delete(ByVal GageID As Integer)
        Dim rins As DataTable
        Dim sqls As New List(Of String)

        rins = Me.GetAllRINs(GageID)

        For Each r As DataRow In rins.Rows
            sqls.Add(String.Format("DELETE FROM {0} WHERE {1}={2}", "tblRiskInstruments", "RINID", Convert.ToInt32(r(0))))
        Next

        'Delete Gage
        sqls.Add(String.Format("DELETE FROM {0} WHERE {1}={2}", "tblGages", "GageID", GageID))

        DataHelper.ExecuteNonQuery(sqls)

    End Sub

    ''' <summary>
    ''' OleDb binds ? placeholders by position, so the parameters must be added in the column order
    ''' of the INSERT; the date is passed as text in the current culture's format.
    ''' </summary>
    Public Sub AddGageHistory(ByVal GageID As Integer, ByVal gageEvent As String, ByVal eventDate As Date)
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        sql = "INSERT INTO tblHistory (GageID, EventDate, Event) Values(?,?,?)"

        params = New Collections.Generic.List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("GageID", GageID, True))
        params.Add(DataHelper.GetParameter("EventDate", CStr(eventDate), True))
        params.Add(DataHelper.GetParameter("Event", gageEvent, True))

        DataHelper.ExecuteNonQuery(sql, params.ToArray)
    End Sub
    Public Sub AddTest(ByVal ID As Integer, ByVal title As String)
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        sql = "UPDATE Table1 SET Field1=? Where ID = ?"

        params = New Collections.Generic.List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("Field1", title, True))
        params.Add(DataHelper.GetParameter("ID", ID, True))

        DataHelper.ExecuteNonQuery(sql, params.ToArray)

    End Sub
    ''' <summary>
    ''' Updates the history row with HistoryID, and when no row matches it inserts a new event for
    ''' GageID instead, so one call serves both editing and adding.
    ''' </summary>
    Public Sub UpdateGageHistory(ByVal gageEvent As String, ByVal eventDate As Date, ByVal HistoryID As Integer, ByVal GageID As Integer)
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)
        Dim Rptr As Integer

        sql = String.Format("UPDATE tblHistory SET Event = ?, EventDate = ? Where HistoryID = ?")

        params = New Collections.Generic.List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("Event", gageEvent, True))
        params.Add(DataHelper.GetParameter("EventDate", CStr(eventDate), True))
        params.Add(DataHelper.GetParameter("HistoryID", HistoryID, True))

        ' Rptr is the number of rows the UPDATE changed; 0 triggers the insert below.
        Rptr = DataHelper.ExecuteNonQuery(sql, params.ToArray)

        If Rptr = 0 Then
            sql = "INSERT INTO tblHistory (Event, EventDate, GageID) VALUES (?,?,?)"
            params = New Collections.Generic.List(Of OleDbParameter)
            params.Add(DataHelper.GetParameter("Event", gageEvent, True))
            params.Add(DataHelper.GetParameter("EventDate", CStr(eventDate), True))
            params.Add(DataHelper.GetParameter("GageID", GageID, True))
            DataHelper.ExecuteNonQuery(sql, params.ToArray)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row was removed.
    ''' </summary>
    Public Function DeleteGageHistory(ByVal HistoryID As Integer) As Boolean
        Dim sql As String
        Dim RowsUpdated As Boolean

        sql = String.Format("DELETE FROM tblHistory WHERE HistoryID = {0}", HistoryID)
        RowsUpdated = (DataHelper.ExecuteNonQuery(sql) > 0)
        Return RowsUpdated
    End Function

    Public Function GetGageHistory(ByVal GageID As Integer) As System.Data.DataSet
        Dim sql As String
        sql = String.Format("SELECT HistoryID, EventDate, Event FROM tblHistory WHERE GageID = {0}", GageID)
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Public Function GetAllGageHistory(ByVal GageID As Integer) As System.Data.DataTable
        Dim sql As String
        ' Adds a second EventDate column holding the date as month/day/year text from the
        ' database's FORMAT function.
        sql = String.Format("SELECT HistoryID, EventDate, Event,FORMAT(tblHistory.EventDate, 'MM/DD/YYYY') AS EventDate FROM tblHistory WHERE GageID = {0}", GageID)
        Return DataHelper.ExecuteDatatable(sql)
    End Function
    Public Function GetAllHistoryForSelectedGage(ByVal GageID As Integer) As System.Data.DataSet
        Dim sql As String
        ' The left outer join keeps a gage that has no history, giving one row with the gage
        ' columns and empty history columns.
        sql = String.Format("SELECT G.*, HistoryID, EventDate, Event,FORMAT(EventDate, 'MM/DD/YYYY') AS EventDate FROM tblGages as G LEFT OUTER JOIN tblHistory as H ON G.GageID = H.GageID WHERE G.GageID = {0}", GageID)
        Return DataHelper.ExecuteDataset(sql)
    End Function
    Public Function GetAllHistoryForAllGages() As System.Data.DataSet
        Dim sql As String
        ' Same join without the GageID filter, so every gage appears at least once.
        sql = String.Format("SELECT G.*, HistoryID, EventDate, Event,FORMAT(EventDate, 'MM/DD/YYYY') AS EventDate FROM tblGages as G LEFT OUTER JOIN tblHistory as H ON G.GageID = H.GageID ")
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Public Function GetGageHistoryRecord(ByVal HistID As Integer) As System.Data.DataSet
        Dim sql As String
        sql = String.Format("SELECT HistoryID, EventDate, Event FROM tblHistory WHERE HistoryID = {0}", HistID)
        Return DataHelper.ExecuteDataset(sql)

    End Function

    ''' <summary>
    ''' Both RIN methods create a Rin on this object's ConnectionInfo and return its result
    ''' unchanged.
    ''' </summary>
    Public Function DeleteGageRIN(ByVal RinID As String, ByVal RinToolID As String) As Boolean
        Dim Rin As Rin

        Rin = New Rin(Me.ConnectionInfo)
        Return Rin.DeleteGageRIN(RinID, RinToolID)
    End Function

    Public Function GetGageRIN(ByVal RinID As String, ByVal RinToolID As String) As DataSet
        Dim Rin As Rin

        Rin = New Rin(Me.ConnectionInfo)
        Return Rin.GetGageRIN(RinID, RinToolID)
    End Function
    ''' <summary>
    ''' ExecuteScalar yields the first column of the first row, so when several gages share a part
    ''' number the first one returned wins, and no match or a null ID leaves the result at 0. The
    ''' three lookups below follow the same pattern.
    ''' </summary>
    Public Function GetGageID(ByVal PartNo As String) As Integer
        Dim o As Object
        Dim ID As Integer
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        sql = "SELECT GageID FROM tblGages WHERE PartNo = ?"
        params = New Collections.Generic.List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("PartNo", PartNo, False))
        o = DataHelper.ExecuteScalar(sql, params.ToArray)
        If (Not IsNothing(o) AndAlso Not Convert.IsDBNull(o)) Then
            ID = o
        End If
        Return ID
    End Function
    Public Function GetGageIDwRinID(ByVal RinID As Integer) As Integer
        Dim o As Object
        Dim ID As Integer
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        ' A RIN is tied to a gage through a RinToolID equal to the gage's ToolID.
        sql = "SELECT tblGages.GageID FROM tblGages inner join tblRiskInstruments on tblGages.ToolID = tblRiskInstruments.RinToolID WHERE RinID = ?"
        params = New Collections.Generic.List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("RinID", RinID, False))
        o = DataHelper.ExecuteScalar(sql, params.ToArray)
        If (Not IsNothing(o) AndAlso Not Convert.IsDBNull(o)) Then
            ID = o
        End If
        Return ID
    End Function
    Public Function GetGageIDwTool(ByVal ToolID As String) As Integer
        Dim o As Object
        Dim ID As Integer
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        sql = "SELECT GageID FROM tblGages WHERE ToolID = ?"
        params = New Collections.Generic.List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("ToolID", ToolID, False))
        o = DataHelper.ExecuteScalar(sql, params.ToArray)
        If (Not IsNothing(o) AndAlso Not Convert.IsDBNull(o)) Then
            ID = o
        End If
        Return ID
    End Function

    Public Function GetGageIDwDescription(ByVal Description As String) As Integer
        Dim o As Object
        Dim ID As Integer
        Dim sql As String
        Dim params As Collections.Generic.List(Of OleDbParameter)

        sql = "SELECT GageID FROM tblGages WHERE Description = ?"
        params = New Collections.Generic.List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("Description", Description, False))
        o = DataHelper.ExecuteScalar(sql, params.ToArray)
        If (Not IsNothing(o) AndAlso Not Convert.IsDBNull(o)) Then
            ID = o
        End If
        Return ID
    End Function

    ''' <summary>
    ''' Returns the risk-instrument rows whose RinToolID equals the ToolID of the given gage; only
    ''' tblRiskInstruments columns are selected.
    ''' </summary>
    Function GetRINs(ByVal GageID As Integer) As System.Data.DataSet
        Dim sqlSelect As String = "SELECT A.* FROM tblRiskInstruments as A LEFT OUTER JOIN tblGages As B ON A.RINToolID = B.ToolID"
        Dim sql As String

        sql = String.Format("{1} WHERE RinToolID IN (SELECT ToolID FROM tblGages WHERE GageID = {0})", GageID, sqlSelect)
        Return DataHelper.ExecuteDataset(sql)

    End Function
    Function GetUsers(ByVal fieldID As Integer) As DataTable
        Dim sql As String = String.Format("SELECT UserName FROM tblUsers WHERE UserID={0}", fieldID)
        Return DataHelper.ExecuteDatatable(sql)

    End Function
    Function GetToolSelectGages() As DataTable
        Dim sql As String = String.Format("SELECT GageID, ToolID, PartNo, Description FROM tblGages")
        Return DataHelper.ExecuteDatatable(sql)
    End Function
    ''' <summary>
    ''' whr is appended right after the table name, so a filter must start with a space and its own
    ''' WHERE, as in " WHERE GageID = 5", and an empty string returns every gage. CalibrationDue
    ''' comes back twice, the second copy as month/day/year text.
    ''' </summary>
    Function GetAllToolSelectGages(ByVal whr As String) As DataTable
        Dim sql As String = String.Format("SELECT *,FORMAT(tblGages.CalibrationDue, 'MM/DD/YYYY') AS CalibrationDue FROM tblGages" & whr)
        Return DataHelper.ExecuteDatatable(sql)
    End Function
    ''' <summary>
    ''' Apostrophes in ToolID are doubled so the quoted literal stays intact: A'1 becomes 'A''1'.
    ''' </summary>
    Function GetCurrentGage(ByVal ToolID As String) As DataRow
        Dim sql As String = String.Format("SELECT * FROM tblGages WHERE ToolID = '{0}'", HandleApostropheValues(ToolID))
        Return DataHelper.ExecuteDataRow(sql)
    End Function
    Function GetCurrentGageTbl(ByVal ToolID As String) As DataTable
        Dim sql As String = String.Format("SELECT *,FORMAT(CalibrationDue, 'MM/DD/YYYY') AS CalibrationDue FROM tblGages WHERE ToolID = '{0}'", HandleApostropheValues(ToolID))
        Return DataHelper.ExecuteDatatable(sql)
    End Function

    ''' <summary>
    ''' Lists gages due on or before firstDt's date, with the EmailID of a custodian of the same
    ''' name where one exists. The invariant culture keeps the #MM/dd/yyyy# literal in
    ''' month/day/year order whatever the machine's regional settings, and .Date drops the time
    ''' part.
    ''' </summary>
    Function GetDueGage(ByVal firstDt As Date) As DataTable
        Dim sql As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "SELECT tblGages.*, tblCustodians.EmailID FROM tblGages left outer join tblCustodians on tblGages.Custodian = tblCustodians.Custodian WHERE CalibrationDue <=#{0:MM/dd/yyyy}#", firstDt.Date)
        Return DataHelper.ExecuteDatatable(sql)
    End Function

End Class
