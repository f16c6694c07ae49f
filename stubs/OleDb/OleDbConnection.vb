' Stand-in for the Jet/OleDb provider (System.Data.OleDb): hands the work to SQLite through
' Mono.Data.Sqlite. A database file (.mdb) named by DATA SOURCE is an SQLite file here.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>A Jet connection: "PROVIDER=...;DATA SOURCE=path[;...]" (keys in any case) or a bare path.</summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _db As SqliteConnection
        Public Sub New()
        End Sub
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub
        Public Overrides Property ConnectionString As String = ""
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim cs = If(ConnectionString, "")
                If Not cs.Contains("=") Then Return cs.Trim()
                For Each part In cs.Split(";"c)
                    Dim eq = part.IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(eq + 1).Trim().Trim(""""c, "'"c)
                    End If
                Next
                Return ""
            End Get
        End Property
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This gives the same fixed text even while the connection is closed. The real
                ' OleDbConnection throws InvalidOperationException when ServerVersion is read on a
                ' closed connection.
                Return "04.00.0000"
            End Get
        End Property
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                If _db Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Return _db
            End Get
        End Property

        ''' <summary>A missing file, or one that is not SQLite, throws as Jet would. "\" may stand for "/".</summary>
        Public Overrides Sub Open()
            If _db IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim path = DataSource
            If Not File.Exists(path) AndAlso File.Exists(path.Replace("\"c, "/"c)) Then path = path.Replace("\"c, "/"c)
            If path = "" OrElse Not File.Exists(path) Then Throw New OleDbException(String.Format("Could not find file '{0}'.", DataSource))
            Dim header(15) As Byte
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If fs.Read(header, 0, 16) < 16 OrElse Text.Encoding.ASCII.GetString(header, 0, 15) <> "SQLite format 3" Then
                    Throw New OleDbException("Unrecognized database format '" & DataSource & "'.")
                End If
            End Using
            Dim db As New SqliteConnection("Data Source=" & path & ";Version=3;Default Timeout=30")
            db.Open()
            _db = db
        End Sub
        Public Overrides Sub Close()
            If _db IsNot Nothing Then _db.Dispose()
            _db = Nothing
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub
        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function
        ''' <summary>
        ''' The isolationLevel argument is ignored here, so every transaction reports ReadCommitted.
        ''' The real provider begins the transaction at the level that was asked for.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction()
        End Function
        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function
        Protected Overrides Function CreateDbCommand() As DbCommand
            ' The real class returns an OleDbCommand here. In this stub, calling CreateCommand
            ' through a DbConnection or IDbConnection reference throws, and only the shadowing
            ' CreateCommand works.
            Throw New NotSupportedException("Use CreateCommand, which gives an OleDbCommand.")
        End Function

        ''' <summary>
        ''' OleDbSchemaGuid.Tables only: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE rows for
        ''' the user tables and views, in name order. Restrictions 2 (name) and 3 (type) filter.
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            ' Every schema other than Tables throws here, while the real method also serves the
            ' other OleDbSchemaGuid rowsets. Restrictions 0 and 1 (catalog and schema) are never
            ' applied.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException("Only OleDbSchemaGuid.Tables is supported.")
            Dim dt As New DataTable("Tables")
            For Each name In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE", "TABLE_GUID", "DESCRIPTION"}
                dt.Columns.Add(name, GetType(String))
            Next
            Dim want = Function(i As Integer, v As String) restrictions Is Nothing OrElse restrictions.Length <= i OrElse restrictions(i) Is Nothing OrElse
                           Convert.IsDBNull(restrictions(i)) OrElse String.Equals(restrictions(i).ToString(), v, StringComparison.OrdinalIgnoreCase)
            Using cmd As New SqliteCommand("SELECT name, upper(type) FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name COLLATE NOCASE", Sqlite)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        If want(2, r.GetString(0)) AndAlso want(3, r.GetString(1)) Then dt.Rows.Add(Nothing, Nothing, r.GetString(0), r.GetString(1))
                    End While
                End Using
            End Using
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _conn As OleDbConnection
        Friend Sqlite As SqliteTransaction
        Friend Sub New(conn As OleDbConnection, tx As SqliteTransaction)
            _conn = conn : Sqlite = tx
        End Sub
        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return If(Sqlite Is Nothing, Nothing, _conn)
            End Get
        End Property
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
        End Property
        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property
        Public Overrides Sub Commit()
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The transaction has completed.")
            Sqlite.Commit() : Sqlite.Dispose() : Sqlite = Nothing
        End Sub
        Public Overrides Sub Rollback()
            If Sqlite Is Nothing Then Throw New InvalidOperationException("The transaction has completed.")
            Sqlite.Rollback() : Sqlite.Dispose() : Sqlite = Nothing
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Sqlite IsNot Nothing Then Sqlite.Dispose() : Sqlite = Nothing ' rolls back
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>The OLE DB type codes, with their real numeric values.</summary>
    Public Enum OleDbType
        Empty = 0 : SmallInt = 2 : [Integer] = 3 : [Single] = 4 : [Double] = 5 : Currency = 6 : [Date] = 7
        BSTR = 8 : IDispatch = 9 : [Error] = 10 : [Boolean] = 11 : [Variant] = 12 : IUnknown = 13 : [Decimal] = 14
        TinyInt = 16 : UnsignedTinyInt = 17 : UnsignedSmallInt = 18 : UnsignedInt = 19 : BigInt = 20 : UnsignedBigInt = 21
        Filetime = 64 : Guid = 72 : Binary = 128 : [Char] = 129 : WChar = 130 : Numeric = 131 : DBDate = 133 : DBTime = 134
        DBTimeStamp = 135 : PropVariant = 138 : VarNumeric = 139 : VarChar = 200 : LongVarChar = 201 : VarWChar = 202
        LongVarWChar = 203 : VarBinary = 204 : LongVarBinary = 205
    End Enum
End Namespace
