' Wraps OLE DB access to a Jet database: the constructor settles the connection string, and each
' Execute method opens its own short-lived connection, runs one command or one transaction, and
' closes it again. GetSchemaTable caches each table's column schema by lower-cased name, and
' IsValidTableColumn checks against that cache so that GetInsertCommand and GetUpdateCommand only
' bind columns the real table has. Those builders return commands with positional ? placeholders,
' so the parameter order must match the SQL text. ExecuteInsertQuery reuses the connection opened
' by KeepOpen, when there is one, until KeepClosed ends it, and returns the new identity value.
' ResetSchemaTables drops the cache so later lookups re-read the schema.
Imports System.Data.OleDb
Imports System.Text

Public Class DataHelper

    Public Sub New(ByVal connectionString As String)
        ' A bare file path becomes a Jet 4.0 connection string. An upper-case "PROVIDER", or
        ' "provider=" in any case, counts as already present. For example, "data.mdb" becomes
        ' "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=data.mdb".
        If Not (connectionString.Contains("PROVIDER") OrElse connectionString.IndexOf("PROVIDER=", StringComparison.OrdinalIgnoreCase) >= 0) Then _
            connectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & connectionString

        _connectionString = connectionString
    End Sub
    ''' <summary>
    ''' Holds the final, provider-qualified string used by every connection this class opens.
    ''' </summary>
    Private _connectionString As String
    ''' <summary>
    ''' Schema cache keyed by lower-cased table name, so "Items" and "ITEMS" share one entry; it is
    ''' filled only by GetSchemaTable and emptied by ResetSchemaTables.
    ''' </summary>
    Private _schemaTables As New Dictionary(Of String, DataTable)
    ''' <summary>
    ''' Set by KeepOpen and cleared by KeepClosed; while it is open,
    ''' ExecuteInsertQuery(OleDbCommand) runs on it instead of opening a new connection.
    ''' </summary>
    Private _StoredOpenConnection As OleDbConnection

    Friend ReadOnly Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
    End Property

    ''' <summary>
    ''' Returns True when a connection opens and never returns False: a failed Open is rethrown as a
    ''' new exception whose text is LanguageSupport.GetText("t000121") formatted with a line break
    ''' and the provider's message.
    ''' </summary>
    Friend Shared Function VerifyCanConnect(ByVal connectionString As String) As Boolean

        Using conn As New OleDbConnection(connectionString)
            Try
                conn.Open()
            Catch ex As Exception
                Throw New Exception(String.Format(LanguageSupport.GetText("t000121"), vbCrLf, ex.Message))
            End Try

            conn.Close()
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Checks that the database opens and that the given table and column can be queried, passing
    ''' versionNumber as the single ? parameter, with Nothing sent as an empty string. Whether a
    ''' matching row exists does not matter, because the scalar result is discarded; a failed Open
    ''' and a failed query are each rethrown with their own localized message, and success always
    ''' returns True.
    ''' </summary>
    Friend Function VerifyDatabaseFile(ByVal tableName As String, ByVal intPkFieldName As String, ByVal versionNumber As String) As Boolean

        ' {0} is the table and {1} the column, both inserted as raw text; for example
        ' ("tblVersion", "ID") gives "Select TOP 1 ID from tblVersion where ID = ?".
        Dim sql As String = String.Format("Select TOP 1 {1} from {0} where {1} = ?", tableName, intPkFieldName)

        Using conn As New OleDbConnection(_connectionString)
            Using cmd As New OleDbCommand(sql, conn)

                cmd.CommandTimeout = 2000
                cmd.Parameters.Add(New OleDbParameter("versionNumber", CObj(If(versionNumber, String.Empty))))

                Try
                    conn.Open()
                Catch ex As Exception
                    Throw New Exception(String.Format(LanguageSupport.GetText("t000122"), vbCrLf, ex.Message))
                End Try

                Try
                    cmd.ExecuteScalar()
                Catch ex As Exception
                    ' Unlike the open failure above, this message is formatted with the line break
                    ' only, not the provider's error text.
                    Throw New Exception(String.Format(LanguageSupport.GetText("t000123"), vbCrLf))
                End Try

                conn.Close()
            End Using
        End Using

        Return True
    End Function

#Region "schemacleanup"
    ''' <summary>
    ''' Sets tblRiskInstruments.RINDescription to varchar(100) unless the cached schema already
    ''' reports a column size of 100. If the column is absent from the schema, modified stays False
    ''' and the ALTER still runs.
    ''' </summary>
    Public Sub SchemaCleanup()
        'check column for size 'RINDescription', size= 100
        Dim dt = Me.GetSchemaTable("tblRiskInstruments")
        Dim modified As Boolean = False
        For Each r As DataRow In dt.Rows
            If r("columnname") = "RINDescription" Then
                modified = r("columnsize") = 100
            End If
        Next
        If Not modified Then

            Using con As New OleDb.OleDbConnection(Me._connectionString)
                Using cmd As New OleDb.OleDbCommand("Alter Table tblRiskInstruments Alter Column RINDescription varchar(100)", con)
                    con.Open()
                    cmd.ExecuteNonQuery()
                    con.Close()
                End Using
            End Using
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Discards every cached schema; call it after the table structure changes so GetSchemaTable
    ''' and the insert and update builders read the structure afresh.
    ''' </summary>
    Friend Sub ResetSchemaTables()
        _schemaTables = New Dictionary(Of String, DataTable)
    End Sub

    ''' <summary>
    ''' Runs SELECT * with KeyInfo only to read column metadata through the reader's GetSchemaTable,
    ''' reading no rows, then stores the result under the lower-cased name. Later calls for the same
    ''' name, in any letter case, return the cached table without touching the database.
    ''' </summary>
    Public Function GetSchemaTable(ByVal tableName As String) As DataTable
        If Not _schemaTables.ContainsKey(tableName.ToLower()) Then

            Dim schemaTable As DataTable = Nothing

            Using conn As New OleDbConnection(_connectionString)
                Using cmd As New OleDbCommand(String.Format("SELECT * from {0}", tableName), conn)
                    conn.Open()

                    Using rdr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.KeyInfo)
                        schemaTable = rdr.GetSchemaTable()
                        rdr.Close()
                    End Using

                    conn.Close()
                End Using
            End Using

            With schemaTable
                ' Keying the schema rows on ColumnName is what lets IsValidTableColumn look a
                ' column up with Rows.Find.
                .PrimaryKey = New DataColumn() {schemaTable.Columns("ColumnName")}
                _schemaTables.Add(tableName.ToLower(), schemaTable)
            End With

        End If
        Return _schemaTables(tableName.ToLower)
    End Function

    ''' <summary>
    ''' True only when the table's schema has a row whose ColumnName matches; a call may trigger the
    ''' first schema read for that table.
    ''' </summary>
    Private Function IsValidTableColumn(ByVal tableName As String, ByVal columnName As String) As Boolean

        Dim IsValid As Boolean
        Dim dt As DataTable = GetSchemaTable(tableName)

        If Not IsNothing(dt) Then
            IsValid = Not IsNothing(dt.Rows.Find(columnName))
        End If

        Return IsValid
    End Function

#Region "Execute Methods"

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query yields no rows.
    ''' </summary>
    Public Function ExecuteScalar(ByVal sql As String, ByVal params() As OleDbParameter) As Object
        Dim retVal As Object


        Using conn As New OleDbConnection(_connectionString)
            Using cmd As New OleDbCommand(sql, conn)
                If Not IsNothing(params) Then
                    For Each param As OleDbParameter In params
                        cmd.Parameters.Add(param)
                    Next
                End If

                cmd.CommandTimeout = 2000

                conn.Open()
                retVal = cmd.ExecuteScalar()
                conn.Close()
                ' Clearing detaches the caller's parameter objects, since an OleDbParameter that
                ' is already in one command's collection cannot be added to another.
                cmd.Parameters.Clear()
            End Using
        End Using

        Return retVal
    End Function

    Public Function ExecuteScalar(ByVal sql As String) As Object
        Return ExecuteScalar(sql, Nothing)
    End Function

    ''' <summary>
    ''' Returns the first row of the first result table, or Nothing when there is no table or it has
    ''' no rows.
    ''' </summary>
    Public Function ExecuteDataRow(ByVal sql As String) As DataRow
        Dim dt As DataTable

        dt = ExecuteDatatable(sql)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the first table of the result, or Nothing if the DataSet holds none.
    ''' </summary>
    Public Function ExecuteDatatable(ByVal sql As String) As DataTable
        Dim dataset As DataSet = ExecuteDataset(sql)

        If Not IsNothing(dataset) AndAlso dataset.Tables.Count > 0 Then
            Return dataset.Tables(0)
        Else
            Return Nothing
        End If
    End Function

    Public Function ExecuteDataset(ByVal sql As String) As DataSet
        Return ExecuteDataset(sql, Nothing)
    End Function

    ''' <summary>
    ''' The connection is never opened here; OleDbDataAdapter.Fill opens it for the fill and closes
    ''' it again. The DataSet is always returned, possibly with no tables.
    ''' </summary>
    Public Function ExecuteDataset(ByVal sql As String, ByVal params() As OleDbParameter) As DataSet
        Dim ds As New DataSet

        Using conn As New OleDbConnection(_connectionString), _
              cmd As New OleDbCommand(sql, conn)

            cmd.CommandType = CommandType.Text


            If Not IsNothing(params) Then
                For Each param As OleDbParameter In params
                    cmd.Parameters.Add(param)
                Next
            End If

            Using da As New OleDbDataAdapter(cmd)
                da.Fill(ds)
                ' Detaches the parameters so the caller can add them to another command.
                cmd.Parameters.Clear()
            End Using

        End Using

        Return ds
    End Function


    ''' <summary>
    ''' Runs one command inside an existing transaction on that transaction's connection; opening
    ''' the connection, committing and rolling back stay with the caller.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal trans As OleDbTransaction, ByVal cmdType As CommandType, ByVal commandText As String) As Integer
        Dim affected As Integer

        Using cmd As New OleDbCommand(commandText, trans.Connection, trans)
            cmd.CommandType = cmdType
            cmd.CommandTimeout = 2000


            affected = cmd.ExecuteNonQuery()
        End Using

        Return affected
    End Function

    ''' <summary>
    ''' Runs each statement in list order inside one transaction and returns the sum of their
    ''' affected-row counts; for example, an update touching 3 rows followed by a delete of 2
    ''' returns 5. An empty list commits an empty transaction and returns 0.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal sqlList As List(Of String)) As Integer
        Dim affected As Integer


        Using conn As New OleDbConnection(_connectionString)
            conn.Open()

            Using trans = conn.BeginTransaction()

                For Each sql As String In sqlList
                    affected += ExecuteNonQuery(trans, CommandType.Text, sql)
                Next
                ' If any statement throws, Commit is skipped and disposing the uncommitted
                ' transaction rolls every statement back.
                trans.Commit()
            End Using

            conn.Close()
        End Using

        Return affected
    End Function

    Public Function ExecuteNonQuery(ByVal sql As String) As Integer
        Using conn As New OleDbConnection(_connectionString), _
          cmd As New OleDb.OleDbCommand(sql, conn)
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = 2000
            Dim affected As Integer

            conn.Open()
            affected = cmd.ExecuteNonQuery()
            conn.Close()

            Return affected
        End Using
    End Function

    ''' <summary>
    ''' Any exception, whether from opening, executing or a Nothing params array, is shown in a
    ''' message box rather than thrown, and the function then returns the default 0.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal sql As String, ByVal params() As OleDb.OleDbParameter) As Integer

        Try
            Using conn As New OleDbConnection(_connectionString), _
                 cmd As New OleDbCommand(sql, conn)
                cmd.CommandType = CommandType.Text
                For Each param As OleDbParameter In params
                    cmd.Parameters.Add(param)
                Next

                cmd.CommandTimeout = 2000

                Dim affected As Integer

                conn.Open()

                affected = cmd.ExecuteNonQuery()
                conn.Close()
                cmd.Parameters.Clear()
                Return affected

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Attaches the caller's command to a new connection for one execution; the command itself is
    ''' not disposed and keeps its parameters.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal cmd As OleDbCommand) As Integer

        Using conn As New OleDbConnection(_connectionString)
            cmd.Connection = conn

            Dim affected As Integer

            conn.Open()
            affected = cmd.ExecuteNonQuery()
            conn.Close()

            Return affected
        End Using

    End Function

    ''' <summary>
    ''' Opens a connection that ExecuteInsertQuery reuses for each insert until KeepClosed is
    ''' called, so a run of inserts does not reopen the database each time.
    ''' </summary>
    Public Sub KeepOpen()
        _StoredOpenConnection = New System.Data.OleDb.OleDbConnection(_connectionString)
        _StoredOpenConnection.Open()
    End Sub
    ''' <summary>
    ''' Closes and releases the stored connection if there is one; with none stored it only leaves
    ''' the field Nothing.
    ''' </summary>
    Public Sub KeepClosed()
        If Not (_StoredOpenConnection Is Nothing) Then
            _StoredOpenConnection.Close()
            _StoredOpenConnection.Dispose()
        End If
        _StoredOpenConnection = Nothing
    End Sub
    Public Function ExecuteInsertQuery(ByVal cmd As OleDbCommand) As Integer
        Dim affected As Integer = 0
        If (_StoredOpenConnection Is Nothing) OrElse (_StoredOpenConnection.State = ConnectionState.Closed) Then
            Using conn As New OleDbConnection(_connectionString)
                cmd.Connection = conn
                conn.Open()
                affected = cmd.ExecuteNonQuery()

                If affected > 0 Then
                    ' @@IDENTITY is tracked per connection, so the query must run on the same
                    ' connection as the insert.
                    cmd = New OleDbCommand("SELECT @@IDENTITY", conn)
                    affected = cmd.ExecuteScalar()
                End If
                conn.Close()

                Return affected
            End Using
        Else
            ' An open stored connection from KeepOpen takes this path and is left open afterwards.
            cmd.Connection = _StoredOpenConnection
            affected = cmd.ExecuteNonQuery()

            If affected > 0 Then
                cmd = New OleDbCommand("SELECT @@IDENTITY", _StoredOpenConnection)
                affected = cmd.ExecuteScalar()
            End If
            Return affected
        End If
    End Function


    ''' <summary>
    ''' Builds a text command from the SQL and optional parameters, then hands it to
    ''' ExecuteInsertQuery(OleDbCommand), so it likewise returns the new identity or 0.
    ''' </summary>
    Public Function ExecuteInsertQuery(ByVal sql As String, ByVal params() As OleDbParameter) As Integer
        Using cmd As New OleDbCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql
            cmd.CommandTimeout = 2000

            If Not IsNothing(params) Then
                For Each param In params
                    cmd.Parameters.Add(param)
                Next
            End If

            Return ExecuteInsertQuery(cmd)
        End Using
    End Function


    ''' <summary>
    ''' Builds a parameterized INSERT from the row, taking only columns that are not auto-increment,
    ''' are not DBNull in the row, and exist in the target table's schema; it returns Nothing when
    ''' no column qualifies. For example, a row with auto-increment ID, Name "Gauge" and a DBNull
    ''' Note gives "INSERT INTO t (Name) VALUES (?)" with one parameter.
    ''' </summary>
    Public Function GetInsertCommand(ByVal row As DataRow, ByVal tableName As String) As OleDbCommand
        Dim columns As New StringBuilder
        Dim values As New StringBuilder

        Dim cmd As New OleDbCommand

        For Each col As DataColumn In row.Table.Columns

            If Not col.AutoIncrement AndAlso Not Convert.IsDBNull(row(col.ColumnName)) AndAlso IsValidTableColumn(tableName, col.ColumnName) Then
                If columns.Length > 0 Then
                    columns.Append(", ")
                    values.Append(", ")
                End If

                columns.Append(col.ColumnName)
                ' Placeholders are positional, so parameters are added in exactly the order their
                ' columns appear in the text.
                values.Append("?")

                Dim param = New OleDbParameter(col.ColumnName, row(col.ColumnName))
                ' DateTime values are sent as OleDbType.DBDate.
                If col.DataType.ToString = "System.DateTime" Then
                    param.OleDbType = System.Data.OleDb.OleDbType.DBDate
                End If

                cmd.Parameters.Add(param)

            End If
        Next

        If cmd.Parameters.Count = 0 Then Return Nothing

        ' An empty tableName falls back to the row's own table name for the statement text.
        If String.IsNullOrEmpty(tableName) Then
            tableName = row.Table.TableName
        End If
        columns.Insert(0, String.Format("INSERT INTO {0} (", tableName))
        columns.AppendFormat(") VALUES ({0})", values.ToString)

        cmd.CommandText = columns.ToString

        Return cmd
    End Function

    ''' <summary>
    ''' Builds a parameterized UPDATE that uses the column at ordinal 0 as the key in the WHERE
    ''' clause. Columns missing from the schema are skipped; DateTime columns are always set, null
    ''' or not; other non-auto-increment columns are set only when not DBNull; a DBNull groupid
    ''' column is written as a literal NULL with no parameter. For example, columns (ID, Name, Due)
    ''' with ID 4 give "UPDATE t SET [Name]=?, [Due]=? WHERE ID=?" with parameters Name, Due, 4.
    ''' </summary>
    Public Function GetUpdateCommand(ByVal row As DataRow, ByVal tableName As String) As OleDbCommand
        Dim criterias As New StringBuilder

        Dim cmd As New OleDbCommand

        Dim keyColumnName As String = Nothing
        Dim pk As String = Nothing

        For Each col As DataColumn In row.Table.Columns
            Dim cname As String = col.ColumnName

            If Not IsValidTableColumn(tableName, cname) Then
                Continue For
            ElseIf (col.Ordinal = 0) Then
                keyColumnName = cname
            ElseIf (col.DataType.ToString = "System.DateTime") Then
                If criterias.Length > 0 Then
                    criterias.Append(", ")
                End If

                criterias.Append(String.Format("[{0}]=?", cname))
                Dim p1 As New OleDbParameter(col.ColumnName, row(col.ColumnName))

                If row.IsNull(col.ColumnName) Then
                    row(col.ColumnName) = DBNull.Value
                End If
                p1.OleDbType = System.Data.OleDb.OleDbType.DBDate
                cmd.Parameters.Add(p1)
            ElseIf Not col.AutoIncrement AndAlso Not Convert.IsDBNull(row(col.ColumnName)) Then
                If criterias.Length > 0 Then
                    criterias.Append(", ")
                End If

                criterias.Append(String.Format("[{0}]=?", cname))
                Dim p = New OleDbParameter(col.ColumnName, row(col.ColumnName))
                cmd.Parameters.Add(p)
            ElseIf (col.ColumnName.ToLower = "groupid") AndAlso (Convert.IsDBNull(row(col.ColumnName))) Then
                If criterias.Length > 0 Then
                    criterias.Append(", ")
                End If
                criterias.Append(String.Format("[{0}] = NULL", cname))
            End If
        Next

        If String.IsNullOrEmpty(tableName) Then
            tableName = row.Table.TableName
        End If
        criterias.Insert(0, String.Format("UPDATE {0} SET ", tableName))
        criterias.AppendFormat(" WHERE {0}=?", keyColumnName)
        cmd.CommandText = criterias.ToString
        ' The key parameter goes last to match the final ? in the WHERE clause.
        Dim p2 As New OleDbParameter(keyColumnName, row(keyColumnName))
        cmd.Parameters.Add(p2)
        Return cmd
    End Function

    ''' <summary>
    ''' Date parameter typed as OleDbType.Date; a value equal to Nothing, that is Date.MinValue, is
    ''' sent as DBNull.
    ''' </summary>
    Public Shared Function GetParameter(ByVal name As String, ByVal value As Date) As OleDbParameter

        Dim paramValue As OleDbParameter = New OleDbParameter(name, CObj(value))

        paramValue.OleDbType = OleDbType.Date

        If value = Nothing Then
            paramValue.Value = Convert.DBNull
        End If

        Return paramValue
    End Function

    ''' <summary>
    ''' With setNullIfEmpty True, both Nothing and an empty string are sent as DBNull; otherwise the
    ''' value is passed as given.
    ''' </summary>
    Public Shared Function GetParameter(ByVal name As String, ByVal value As String, ByVal setNullIfEmpty As Boolean) As OleDbParameter

        Dim paramValue As OleDbParameter = New OleDbParameter(name, CObj(value))

        If setNullIfEmpty AndAlso String.IsNullOrEmpty(value) Then
            paramValue.Value = Convert.DBNull
        End If

        Return paramValue
    End Function

    ''' <summary>
    ''' Integer-typed parameter; zero is sent as 0, unlike the overload that takes setNullIfZero.
    ''' </summary>
    Public Shared Function GetParameter(ByVal name As String, ByVal value As Integer) As OleDbParameter
        Dim paramValue As OleDbParameter = New OleDbParameter(name, CObj(value))

        paramValue.OleDbType = OleDbType.Integer

        Return paramValue
    End Function

    ''' <summary>
    ''' With setNullIfZero True, a value of 0 becomes an Integer-typed DBNull parameter; any other
    ''' value, or 0 with the flag False, is sent as the integer itself.
    ''' </summary>
    Public Shared Function GetParameter(ByVal name As String, ByVal value As Integer, ByVal setNullIfZero As Boolean) As OleDbParameter
        If setNullIfZero AndAlso value = 0 Then
            Dim IntParam As OleDbParameter = New OleDbParameter(name, CObj(DBNull.Value))
            IntParam.OleDbType = OleDbType.Integer
            Return IntParam
        Else

            Dim paramValue As OleDbParameter = New OleDbParameter(name, CObj(value))

            paramValue.OleDbType = OleDbType.Integer

            Return paramValue
        End If
    End Function

#End Region

End Class
