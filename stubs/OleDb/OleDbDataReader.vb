' Stand-in for the Jet/OleDb provider (System.Data.OleDb): hands the work to SQLite through
' Mono.Data.Sqlite. The reader holds the whole result, typed as Jet would type it.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs the command at once and keeps every row, so no SQLite statement stays open. Column
    ''' types follow the declared column types (JetSql.ColumnKind); expression columns take the
    ''' type of their values (whole numbers as Int32 when they fit, as Jet's Long).
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _kinds As New List(Of JetSql.Kind)
        Private ReadOnly _rows As New List(Of Object())
        Private _base As DataTable
        Private _pos As Integer = -1
        Private _closed As Boolean
        Private ReadOnly _affected As Integer = -1
        Private ReadOnly _behavior As CommandBehavior
        Private ReadOnly _conn As OleDbConnection

        Friend Sub New(cmd As OleDbCommand, behavior As CommandBehavior)
            _behavior = behavior : _conn = cmd.Connection
            Using sc = cmd.CreateSqliteCommand()
                Try
                    Using r = sc.ExecuteReader()
                        For i = 0 To r.FieldCount - 1
                            _names.Add(r.GetName(i))
                            _kinds.Add(JetSql.ColumnKind(r.GetDataTypeName(i)))
                        Next
                        If (behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly)) <> 0 Then
                            _base = r.GetSchemaTable() ' base table, base column, key and autoincrement flags
                        End If
                        If (behavior And CommandBehavior.SchemaOnly) = 0 Then
                            While r.Read()
                                Dim row(r.FieldCount - 1) As Object
                                For i = 0 To row.Length - 1
                                    Try ' Mono converts by declared type and throws on e.g. non-ISO date text
                                        row(i) = r.GetValue(i)
                                    Catch ex As Exception When Not TypeOf ex Is SqliteException
                                        Try
                                            row(i) = r.GetString(i)
                                        Catch ex2 As Exception When Not TypeOf ex2 Is SqliteException
                                            row(i) = DBNull.Value
                                        End Try
                                    End Try
                                Next
                                _rows.Add(row)
                                If (behavior And CommandBehavior.SingleRow) <> 0 Then Exit While
                            End While
                        End If
                        _affected = r.RecordsAffected
                    End Using
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
            For c = 0 To _names.Count - 1
                If _kinds(c) Is Nothing Then _kinds(c) = JetSql.KindOfValues(_rows, c)
                For Each row In _rows
                    row(c) = JetSql.FromStorage(row(c), _kinds(c).Type)
                Next
            Next
        End Sub
        Public Overrides Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("The reader is closed.")
            If _pos < _rows.Count Then _pos += 1
            Return _pos < _rows.Count
        End Function
        Public Overrides Function NextResult() As Boolean
            _pos = _rows.Count
            Return False
        End Function
        Public Overrides Sub Close()
            If _closed Then Return
            _closed = True
            If (_behavior And CommandBehavior.CloseConnection) <> 0 AndAlso _conn IsNot Nothing Then _conn.Close()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Count
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _pos < 0 OrElse _pos >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return _rows(_pos)(ordinal)
        End Function
        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function
        Public Overrides Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function
        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i = _names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function
        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _kinds(ordinal).Type
        End Function
        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            ' This builds the name from the enum member, so OleDbType.Integer gives
            ' "DBTYPE_INTEGER". The real reader gives the OLE DB type name, such as "DBTYPE_I4".
            Return "DBTYPE_" & _kinds(ordinal).OleDb.ToString().ToUpperInvariant()
        End Function
        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' This getter and the typed getters below all convert with Convert. A Double column
            ' read with GetInt32 is therefore rounded instead of failing, while the real
            ' OleDbDataReader does no conversion and throws InvalidCastException when the stored
            ' type differs.
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function
        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function
        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function
        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function
        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function
        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function
        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function
        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return New Guid(GetValue(ordinal).ToString())
        End Function
        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function
        Public Overrides Function GetString(ordinal As Integer) As String
            ' Convert.ToString turns DBNull.Value into an empty string, so a null column gives ""
            ' here. The real reader throws InvalidCastException in that case.
            Return Convert.ToString(GetValue(ordinal))
        End Function
        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            ' GetBytes and GetChars always throw in this stub. The real reader copies a chunk of
            ' the binary or text value into the buffer.
            Throw New NotSupportedException()
        End Function
        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException()
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' One row per column: ColumnName, ColumnSize (declared size; 255 for plain text,
        ''' 536870910 for memo), ProviderType (an OleDbType value), DataType, and with KeyInfo the
        ''' base table, base column, IsKey and IsAutoIncrement.
        ''' </summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim st As New DataTable("SchemaTable")
            For Each c In {"ColumnName:String", "ColumnOrdinal:Int32", "ColumnSize:Int32", "NumericPrecision:Int16", "NumericScale:Int16",
                           "DataType:Type", "ProviderType:Int32", "IsLong:Boolean", "AllowDBNull:Boolean", "IsReadOnly:Boolean",
                           "IsRowVersion:Boolean", "IsUnique:Boolean", "IsKey:Boolean", "IsAutoIncrement:Boolean", "BaseSchemaName:String",
                           "BaseCatalogName:String", "BaseTableName:String", "BaseColumnName:String"}
                st.Columns.Add(c.Split(":"c)(0), Type.GetType("System." & c.Split(":"c)(1)))
            Next
            For i = 0 To _names.Count - 1
                Dim k = _kinds(i)
                Dim row = st.Rows.Add(_names(i), i, k.Size, DBNull.Value, DBNull.Value, k.Type, CInt(k.OleDb), k.OleDb = OleDbType.LongVarWChar,
                                      True, False, False, False, False, False)
                If _base IsNot Nothing AndAlso i < _base.Rows.Count Then
                    For Each c In {"BaseTableName", "BaseColumnName", "IsKey", "IsAutoIncrement", "AllowDBNull", "IsUnique"}
                        If Not Convert.IsDBNull(_base.Rows(i)(c)) Then row(c) = _base.Rows(i)(c)
                    Next
                    If CBool(row("IsAutoIncrement")) Then row("AllowDBNull") = False ' a Jet COUNTER
                End If
            Next
            Return st
        End Function
    End Class

    ''' <summary>
    ''' Fills a DataTable from the select command's rows, opening and closing the connection when it
    ''' was closed. Fill(DataSet) names the first table "Table"; a repeated column name gets 1, 2, ...
    ''' appended (SELECT *, FORMAT(d, ...) AS d gives d and d1), as with any ADO.NET adapter.
    ''' </summary>
    Public NotInheritable Class OleDbDataAdapter
        Implements IDisposable

        ''' <summary>
        ''' Only SelectCommand and the Fill overloads exist on this adapter. The real
        ''' OleDbDataAdapter derives from DbDataAdapter and also offers Update, FillSchema and the
        ''' insert, update and delete commands.
        ''' </summary>
        Public Sub New(Optional selectCommand As OleDbCommand = Nothing)
            Me.SelectCommand = selectCommand
        End Sub
        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub
        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.New(New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString)))
        End Sub
        Public Property SelectCommand As OleDbCommand
        Public Function Fill(dataSet As DataSet, Optional srcTable As String = "Table") As Integer
            Return Fill(dataSet, srcTable, Nothing)
        End Function
        Public Function Fill(dataTable As DataTable) As Integer
            Return Fill(Nothing, Nothing, dataTable)
        End Function
        Private Function Fill(dataSet As DataSet, srcTable As String, table As DataTable) As Integer
            ' With no SelectCommand set, this line fails with NullReferenceException. The real
            ' adapter throws InvalidOperationException saying the SelectCommand has not been
            ' initialized.
            Dim conn = SelectCommand.Connection, opened = conn.State = ConnectionState.Closed
            If opened Then conn.Open()
            Try
                Using r = SelectCommand.ExecuteReader()
                    If r.FieldCount = 0 Then Return 0 ' e.g. a DELETE run through Fill: no table
                    If table Is Nothing Then table = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
                    Dim map(r.FieldCount - 1) As Integer, used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    For i = 0 To r.FieldCount - 1
                        Dim name = r.GetName(i), n = 0
                        While used.Contains(If(n = 0, name, name & n))
                            n += 1
                        End While
                        name = If(n = 0, name, name & n) : used.Add(name)
                        If Not table.Columns.Contains(name) Then table.Columns.Add(name, r.GetFieldType(i))
                        map(i) = table.Columns(name).Ordinal
                    Next
                    Dim count = 0
                    While r.Read()
                        Dim values(table.Columns.Count - 1) As Object
                        For i = 0 To map.Length - 1
                            values(map(i)) = r.GetValue(i)
                        Next
                        table.LoadDataRow(values, True)
                        count += 1
                    End While
                    Return count
                End Using
            Finally
                If opened Then conn.Close()
            End Try
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
