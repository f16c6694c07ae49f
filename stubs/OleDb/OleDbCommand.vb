' Stand-in for the Jet/OleDb provider (System.Data.OleDb): hands the work to SQLite through
' Mono.Data.Sqlite. Commands carry Access SQL; JetSql translates it before SQLite runs it.
Imports System.Collections.ObjectModel
Imports System.Linq
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>Runs Access SQL on its connection: JetSql translates it, then SQLite runs it.</summary>
    Public NotInheritable Class OleDbCommand
        Implements IDisposable

        Public Sub New()
        End Sub
        Public Sub New(cmdText As String, Optional connection As OleDbConnection = Nothing, Optional transaction As OleDbTransaction = Nothing)
            CommandText = cmdText : Me.Connection = connection : Me.Transaction = transaction
        End Sub
        Public Property CommandText As String = ""
        Public Property CommandTimeout As Integer = 30
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        ''' <summary>Translates the text and binds the ? markers, in order, to the first parameters.</summary>
        Friend Function CreateSqliteCommand() As SqliteCommand
            ' A missing Connection gets the same closed-state message here. OleDb throws a
            ' different message for that case, saying the Connection property has not been
            ' initialized.
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command needs an open and available Connection. The connection's current state is closed.")
            End If
            Dim markers As Integer
            Dim cmd As New SqliteCommand(JetSql.Translate(CommandText, markers), Connection.Sqlite)
            If markers > Parameters.Count Then Throw New OleDbException("No value given for one or more required parameters.")
            If Transaction IsNot Nothing AndAlso Transaction.Sqlite IsNot Nothing Then cmd.Transaction = Transaction.Sqlite
            cmd.CommandTimeout = CommandTimeout
            For i = 0 To markers - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & (i + 1), JetSql.ToStorage(Parameters(i))))
            Next
            Return cmd
        End Function
        Public Function ExecuteNonQuery() As Integer
            Using cmd = CreateSqliteCommand()
                Try
                    If JetSql.IsAlterColumn(CommandText) Then
                        JetSql.AlterColumn(cmd.Connection, CommandText)
                        Return 0
                    End If
                    ' Statements other than INSERT, UPDATE and DELETE give 0 here, never a
                    ' negative count. OleDb gives -1 for them. ALTER COLUMN likewise gives 0.
                    Dim n = Math.Max(cmd.ExecuteNonQuery(), 0)
                    If n > 0 Then JetSql.NormalizeDates(cmd.Connection, cmd.Transaction, CommandText)
                    Return n
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function
        Public Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.FieldCount > 0 AndAlso r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function
        Public Function ExecuteReader(Optional behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Return New OleDbDataReader(Me, behavior)
        End Function
        ''' <summary>
        ''' Does nothing, unlike OleDb, which tries to stop the running command.
        ''' </summary>
        Public Sub Cancel()
        End Sub
        ''' <summary>
        ''' Empty, so disposing releases nothing on this object.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class OleDbParameter
        Private _type As OleDbType = OleDbType.VarWChar
        Private _typeSet As Boolean
        Private Shared ReadOnly DbTypes As Object(,) = {{OleDbType.Boolean, DbType.Boolean}, {OleDbType.UnsignedTinyInt, DbType.Byte},
            {OleDbType.TinyInt, DbType.SByte}, {OleDbType.SmallInt, DbType.Int16}, {OleDbType.Integer, DbType.Int32}, {OleDbType.BigInt, DbType.Int64},
            {OleDbType.Single, DbType.Single}, {OleDbType.Double, DbType.Double}, {OleDbType.Currency, DbType.Currency},
            {OleDbType.Decimal, DbType.Decimal}, {OleDbType.DBTimeStamp, DbType.DateTime}, {OleDbType.Date, DbType.DateTime},
            {OleDbType.DBDate, DbType.Date}, {OleDbType.DBTime, DbType.Time}, {OleDbType.Guid, DbType.Guid},
            {OleDbType.VarBinary, DbType.Binary}, {OleDbType.VarChar, DbType.AnsiString}, {OleDbType.Variant, DbType.Object}}
        Public Sub New()
        End Sub
        Public Sub New(name As String, value As Object)
            ParameterName = name : Me.Value = value
        End Sub
        Public Sub New(name As String, dataType As OleDbType, Optional size As Integer = 0)
            ParameterName = name : OleDbType = dataType : Me.Size = size
        End Sub
        Public Property Value As Object
        Public Property ParameterName As String = ""
        Public Property Direction As ParameterDirection = ParameterDirection.Input
        Public Property IsNullable As Boolean
        Public Property Size As Integer
        Public Property SourceColumn As String = ""

        ''' <summary>Set explicitly, or inferred from the value as OleDb does (String gives VarWChar).</summary>
        Public Property OleDbType As OleDbType
            Get
                If _typeSet OrElse Value Is Nothing OrElse Convert.IsDBNull(Value) Then Return _type
                Select Case Type.GetTypeCode(Value.GetType())
                    Case TypeCode.Boolean : Return OleDbType.Boolean
                    Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                    Case TypeCode.Int16 : Return OleDbType.SmallInt
                    Case TypeCode.Int32 : Return OleDbType.Integer
                    Case TypeCode.Int64 : Return OleDbType.BigInt
                    Case TypeCode.Single : Return OleDbType.Single
                    Case TypeCode.Double : Return OleDbType.Double
                    Case TypeCode.Decimal : Return OleDbType.Decimal
                    Case TypeCode.DateTime : Return OleDbType.DBTimeStamp
                    Case TypeCode.String, TypeCode.Char : Return OleDbType.VarWChar
                End Select
                Return If(TypeOf Value Is Byte(), OleDbType.VarBinary, If(TypeOf Value Is Guid, OleDbType.Guid, OleDbType.Variant))
            End Get
            Set(v As OleDbType)
                _type = v : _typeSet = True
            End Set
        End Property
        Public Property DbType As DbType
            Get
                For i = 0 To DbTypes.GetLength(0) - 1
                    If CType(DbTypes(i, 0), OleDbType) = OleDbType Then Return CType(DbTypes(i, 1), DbType)
                Next
                Return DbType.String
            End Get
            Set(v As DbType)
                OleDbType = OleDbType.VarWChar
                For i = DbTypes.GetLength(0) - 1 To 0 Step -1
                    If CType(DbTypes(i, 1), DbType) = v Then OleDbType = CType(DbTypes(i, 0), OleDbType)
                Next
            End Set
        End Property
        Public Sub ResetDbType()
            _typeSet = False : _type = OleDbType.VarWChar
        End Sub
        Public Overrides Function ToString() As String
            Return ParameterName
        End Function
    End Class

    ''' <summary>Parameters bind by position, in the order added; their names are only labels.</summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits Collection(Of OleDbParameter)

        Public Shadows Function Add(value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
            ' There is no check that the parameter already belongs to another collection. OleDb
            ' rejects that case with an ArgumentException.
            MyBase.Add(value)
            Return value
        End Function
        Public Shadows Function Add(name As String, dataType As OleDbType, Optional size As Integer = 0) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size))
        End Function
        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function
        Public Sub AddRange(values As OleDbParameter())
            For Each v In values
                Add(v)
            Next
        End Sub
        Public Overloads Function IndexOf(name As String) As Integer
            Return Items.ToList().FindIndex(Function(p) String.Equals(p.ParameterName, name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Overloads Function Contains(name As String) As Boolean
            Return IndexOf(name) >= 0
        End Function
        Default Public Overloads Property Item(name As String) As OleDbParameter
            Get
                Dim i = IndexOf(name)
                If i < 0 Then Throw New IndexOutOfRangeException("No parameter named '" & name & "'.")
                Return Items(i)
            End Get
            Set(value As OleDbParameter)
                ' A name not in the collection makes IndexOf give -1, so the underlying list
                ' throws ArgumentOutOfRangeException here rather than OleDb's
                ' IndexOutOfRangeException.
                Items(IndexOf(name)) = value
            End Set
        End Property
    End Class
End Namespace
