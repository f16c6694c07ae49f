''' <summary>
''' Manages saved queries at the list level. It owns one DataHelper built from the connection string
''' and passes it to every CustomQuery it creates, so that class reads and writes through the same
''' connection settings. It lists the queries of a view, deletes a query together with its items,
''' and produces a WHERE clause straight from a query ID.
''' </summary>
Public Class Query
    Private _datahelper As DataHelper
    Public Sub New(ByVal connectionString As String)
        _datahelper = New DataHelper(connectionString)
    End Sub
    ''' <summary>
    ''' Column names used when the query list from GetCustomQueryList is bound to a list control.
    ''' </summary>
    Public Shared ReadOnly Property ViewPrimaryKeyFieldName() As String
        Get
            Return "QueryID"
        End Get
    End Property
    Public Shared ReadOnly Property ViewTitleFieldName() As String
        Get
            Return "QueryName"
        End Get
    End Property
    Public Function GetCustomQueryList(ByVal view As ViewDataBase.ViewTypes) As DataTable
        Dim strSQL As String = String.Format("SELECT QueryID, QueryName from tblQuery WHERE ViewID={0} order by QueryName", CInt(view))
        Return _datahelper.ExecuteDatatable(strSQL)
    End Function
    ''' <summary>
    ''' The item rows are removed before the parent row, so no items are left pointing at a missing
    ''' query.
    ''' </summary>
    Public Sub DeleteCustomQuery(ByVal queryID As Integer)
        Dim strSQL1 As String = String.Format("DELETE FROM tblQueryItems WHERE QueryID={0}", queryID)
        Dim strSQL As String = String.Format("DELETE FROM tblQuery WHERE QueryID={0}", queryID)
        _datahelper.ExecuteNonQuery(strSQL1)
        _datahelper.ExecuteNonQuery(strSQL)
    End Sub
    Public Function GetCustomQuery(ByVal queryID As Integer) As CustomQuery
        Return New CustomQuery(_datahelper, queryID)
    End Function
    ''' <summary>
    ''' ID 0 builds an unsaved query; it is inserted on its first UpdateQueryName or
    ''' UpdateQueryItem.
    ''' </summary>
    Public Function GetNewQuery() As CustomQuery
        Return New CustomQuery(_datahelper, 0)
    End Function
    Public Function GetWhereClause(ByVal queryID As Integer, ByVal availableFields As Dictionary(Of String, FieldInfo)) As String
        Dim whereQuery As New CustomQuery(_datahelper, queryID)
        Return whereQuery.GetWhereClause(availableFields)
    End Function
End Class
