''' <summary>
''' Report view over tblReports that returns gage data. A query ID of zero or below selects a
''' built-in filter, and any other ID is treated as a saved custom query whose WHERE clause comes
''' from the base class.
''' </summary>
Public Class Report
    Inherits ViewDataBase
    Public Enum BuiltInQueries As Integer
        all = 0
        WithCustodian = -1
        CalibratonDueInDays = -2
        CurrentStatus = -3
        CalibrationReq = -4
        SelectedGage = -5
    End Enum
    Public Sub New(ByVal connectionInfo As ConnectionInfo)
        MyBase.New(connectionInfo, ViewDataBase.ViewTypes.Reports, "Reports", "tblReports", "ReportID", "ReportName")

    End Sub
    ''' <summary>
    ''' Each built-in case appends its condition to the base SELECT. Query 0 leaves the SELECT
    ''' unfiltered, returning every gage.
    ''' </summary>
    Public Overrides Function GetQueriedData(ByVal queryID As Integer, ByVal params As List(Of ParameterGroup)) As DataSet
        Dim sql As String = "SELECT * from tblGages "
        Dim days As Integer
        Select Case queryID
            Case BuiltInQueries.all
            Case BuiltInQueries.WithCustodian
            Case BuiltInQueries.CalibratonDueInDays
                ' The built-in queries take their value from the first parameter group.
                days = params(0).Parameter
                ' Now()+days is date arithmetic in days, so this matches gages due within that
                ' many days, including any already overdue.
                sql = sql & String.Format("WHERE CalibrationDue < (Now()+{0})", days)
            Case BuiltInQueries.CurrentStatus
                sql = sql & String.Format("WHERE CurrentStatus = {0}", params(0).Parameter)
            Case BuiltInQueries.CalibrationReq
                sql = sql & String.Format("WHERE NoCalibrationReq = {0}", params(0).Parameter)
            Case BuiltInQueries.SelectedGage
                sql = sql & String.Format("WHERE GageID = {0}", params(0).Parameter)
            Case Else
                ' Positive IDs are saved queries, and their clause is either empty or begins with
                ' " WHERE ".
                sql = sql & Me.GetQueryWhereClause(queryID)
        End Select
        Return Me.DataHelper.ExecuteDataset(sql)
    End Function
End Class
