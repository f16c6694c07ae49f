' Stand-in for the Jet/OleDb provider (System.Data.OleDb): hands the work to SQLite through
' Mono.Data.Sqlite. This module turns Access SQL into SQLite SQL and maps Jet types and values.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql

        ''' <summary>How a column reads back: .NET type, OleDbType and ColumnSize.</summary>
        Friend Class Kind
            Public ReadOnly Type As Type, OleDb As OleDbType, Size As Integer
            Public Sub New(type As Type, oleDb As OleDbType, size As Integer)
                Me.Type = type : Me.OleDb = oleDb : Me.Size = size
            End Sub
        End Class
        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private Const Lit As Char = ChrW(1) ' brackets the index of a literal set aside while translating
        Private Const Name As String = "(\[[^\]]*\]|[^\s(),]+)"
        Private ReadOnly Iso As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm"}
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly MonthFirst As String() = {"M/d/yyyy", "M/d/yyyy H:mm:ss"}

        ''' <summary>Declared SQLite type → Jet kind (Nothing when there is none, as for expressions).</summary>
        Friend Function ColumnKind(decl As String) As Kind
            If String.IsNullOrWhiteSpace(decl) Then Return Nothing
            Dim t = decl.Trim().ToUpperInvariant(), w = Regex.Match(t, "^\w+").Value
            Dim m = Regex.Match(t, "\(\s*(\d+)")
            If t.Contains("DATE") OrElse t.Contains("TIME") Then Return New Kind(GetType(DateTime), OleDbType.Date, 8)
            Select Case w
                Case "YESNO", "BIT", "BOOL", "BOOLEAN", "LOGICAL" : Return New Kind(GetType(Boolean), OleDbType.Boolean, 2)
                Case "BIGINT" : Return New Kind(GetType(Long), OleDbType.BigInt, 8)
                Case "SMALLINT", "SHORT" : Return New Kind(GetType(Short), OleDbType.SmallInt, 2)
                Case "TINYINT", "BYTE" : Return New Kind(GetType(Byte), OleDbType.UnsignedTinyInt, 1)
                Case "CURRENCY", "MONEY" : Return New Kind(GetType(Decimal), OleDbType.Currency, 8)
                Case "DECIMAL", "NUMERIC" : Return New Kind(GetType(Decimal), OleDbType.Decimal, 16)
                Case "SINGLE" : Return New Kind(GetType(Single), OleDbType.Single, 4)
                Case "DOUBLE", "FLOAT", "REAL", "NUMBER" : Return New Kind(GetType(Double), OleDbType.Double, 8)
                Case "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT", "CLOB" : Return New Kind(GetType(String), OleDbType.LongVarWChar, 536870910)
                Case "BLOB", "BINARY", "VARBINARY", "IMAGE", "OLEOBJECT" : Return New Kind(GetType(Byte()), OleDbType.LongVarBinary, 1073741823)
            End Select
            If w.Contains("INT") OrElse w = "COUNTER" OrElse w = "LONG" Then Return New Kind(GetType(Integer), OleDbType.Integer, 4)
            Return New Kind(GetType(String), OleDbType.WChar, If(m.Success, Integer.Parse(m.Groups(1).Value, Inv), 255))
        End Function

        ''' <summary>Kind of an expression column, from its values: whole numbers are Int32 (Jet's Long) when they fit.</summary>
        Friend Function KindOfValues(rows As List(Of Object()), col As Integer) As Kind
            Dim seen As Type = Nothing, fitsInt = True
            For Each row In rows
                Dim v = row(col)
                If v Is Nothing OrElse Convert.IsDBNull(v) Then Continue For
                If TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then fitsInt = False
                Dim num = TypeOf v Is Long OrElse TypeOf v Is Double
                seen = If(seen Is Nothing OrElse seen Is v.GetType(), v.GetType(), If(num AndAlso (seen Is GetType(Long) OrElse seen Is GetType(Double)), GetType(Double), GetType(Object)))
            Next
            If seen Is GetType(Long) Then Return If(fitsInt, New Kind(GetType(Integer), OleDbType.Integer, 4), New Kind(seen, OleDbType.BigInt, 8))
            If seen Is GetType(Double) Then Return New Kind(seen, OleDbType.Double, 8)
            If seen Is GetType(Byte()) Then Return New Kind(seen, OleDbType.LongVarBinary, 1073741823)
            If seen Is GetType(Object) Then Return New Kind(seen, OleDbType.Variant, 16)
            Return New Kind(GetType(String), OleDbType.WChar, 255)
        End Function

        ''' <summary>A stored value as the .NET type of its column; an unreadable value gives DBNull.</summary>
        Friend Function FromStorage(v As Object, t As Type) As Object
            If v Is Nothing OrElse Convert.IsDBNull(v) OrElse t Is GetType(Object) OrElse v.GetType() Is t Then Return If(v, DBNull.Value)
            Try
                If t Is GetType(String) Then Return If(TypeOf v Is Double, CDbl(v).ToString("R", Inv), Convert.ToString(v, Inv))
                If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return DBNull.Value
                If t Is GetType(DateTime) Then
                    If Not TypeOf v Is String Then Return DateTime.FromOADate(Convert.ToDouble(v, Inv))
                    Dim d = ParseDate(CStr(v))
                    Return If(d.HasValue, CObj(d.Value), DBNull.Value)
                End If
                If t Is GetType(Boolean) AndAlso TypeOf v Is String AndAlso Not IsNumeric(v) Then Return Boolean.Parse(CStr(v).Trim())
                If t Is GetType(Boolean) Then Return Convert.ToDouble(v, Inv) <> 0
                If t Is GetType(Byte()) Then Return Encoding.UTF8.GetBytes(v.ToString())
                Return Convert.ChangeType(v, t, Inv)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
        End Function

        ''' <summary>ISO text first, then (in a #date# literal, as Jet reads it) month/day/year, then the
        ''' current culture, then the invariant culture.</summary>
        Friend Function ParseDate(s As String, Optional literal As Boolean = False) As DateTime?
            Dim d As DateTime
            If DateTime.TryParseExact(s.Trim(), Iso, Inv, DateTimeStyles.None, d) OrElse (literal AndAlso DateTime.TryParseExact(s.Trim(), MonthFirst, Inv, DateTimeStyles.None, d)) OrElse
               DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
               DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Return Nothing
        End Function
        Private Function IsoText(d As DateTime) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
        End Function

        ''' <summary>
        ''' A parameter value as SQLite stores it: dates as 'yyyy-MM-dd HH:mm:ss' text (DBDate: the date
        ''' only), Yes/No as Jet's -1/0, numbers as their OleDbType says.
        ''' </summary>
        Friend Function ToStorage(p As OleDbParameter) As Object
            Dim v = p.Value
            ' A Value of Nothing is stored as NULL here, like DBNull. OleDb instead fails the
            ' command with a message that the parameter has no default value.
            If v Is Nothing OrElse Convert.IsDBNull(v) Then Return DBNull.Value
            Try
                Select Case p.OleDbType
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime, OleDbType.Filetime
                        Dim d = If(TypeOf v Is DateTime, DirectCast(v, DateTime), If(TypeOf v Is String, ParseDate(CStr(v)), DateTime.FromOADate(Convert.ToDouble(v))))
                        If Not d.HasValue Then Return v
                        Return IsoText(If(p.OleDbType = OleDbType.DBDate, d.Value.Date, d.Value))
                    Case OleDbType.Boolean
                        Return If(If(TypeOf v Is String, Boolean.Parse(CStr(v)), Convert.ToBoolean(v)), -1, 0)
                    Case OleDbType.Integer, OleDbType.SmallInt, OleDbType.TinyInt, OleDbType.BigInt, OleDbType.UnsignedTinyInt, OleDbType.UnsignedSmallInt, OleDbType.UnsignedInt
                        Return If(TypeOf v Is Boolean, If(CBool(v), -1L, 0L), Convert.ToInt64(v))
                    ' Currency, Decimal and Numeric values are stored as Double, so they keep only
                    ' Double precision. Jet holds Currency and Decimal values exactly.
                    Case OleDbType.Double, OleDbType.Single, OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric
                        Return Convert.ToDouble(v)
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Throw New OleDbException("Data type mismatch in criteria expression.", ex)
            End Try
            If TypeOf v Is DateTime Then Return IsoText(DirectCast(v, DateTime))
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return If(TypeOf v Is Guid OrElse TypeOf v Is Char, v.ToString(), v)
        End Function

        ''' <summary>
        ''' Access SQL to SQLite: "..." and '...' values become '...' literals, #date# becomes
        ''' 'yyyy-MM-dd HH:mm:ss', each ? becomes @pN (markers counts them); then TOP n, DELETE *,
        ''' @@IDENTITY, Now()[+n], FORMAT(x,'MM/DD/YYYY'), qualified UPDATE targets, UPDATE ... INNER
        ''' JOIN ... SET and ADD COLUMN types.
        ''' </summary>
        Friend Function Translate(sql As String, ByRef markers As Integer) As String
            Dim lits As New List(Of String), sb As New StringBuilder(), i = 0
            Dim keep = Function(text As String) As String
                           lits.Add(text)
                           Return Lit & (lits.Count - 1).ToString(Inv) & Lit
                       End Function
            markers = 0
            While i < sql.Length
                Dim ch = sql(i), j = i + 1
                If ch = "'"c OrElse ch = """"c Then
                    Dim val As New StringBuilder()
                    While j < sql.Length AndAlso (sql(j) <> ch OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = ch))
                        val.Append(sql(j))
                        j += If(sql(j) = ch, 2, 1)
                    End While
                    sb.Append(keep("'" & val.ToString().Replace("'", "''") & "'"))
                ElseIf ch = "#"c Then
                    j = sql.IndexOf("#"c, i + 1)
                    Dim d = If(j < 0, Nothing, ParseDate(sql.Substring(i + 1, j - i - 1), True))
                    If Not d.HasValue Then Throw New OleDbException("Syntax error in date in query expression '" & sql & "'.")
                    sb.Append(keep("'" & IsoText(d.Value) & "'"))
                ElseIf ch = "["c Then
                    j = sql.IndexOf("]"c, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                ElseIf ch = "?"c Then
                    markers += 1
                    sb.Append("@p").Append(markers)
                    j = i
                Else
                    sb.Append(ch)
                    j = i
                End If
                i = j + 1
            End While
            Dim s = sb.ToString().Trim().TrimEnd(";"c).TrimEnd()
            s = Regex.Replace(s, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", Opts)
            s = Regex.Replace(s, "@@IDENTITY", "last_insert_rowid()", Opts)
            s = Regex.Replace(s, "\bNow\s*\(\s*\)(?:\s*([+-])\s*(\d+(?:\.\d+)?)(?![\w.]))?", Function(m) "datetime('now','localtime'" &
                              If(m.Groups(1).Success, ",'" & m.Groups(1).Value & m.Groups(2).Value & " days'", "") & ")", Opts)
            s = Regex.Replace(s, "\bFORMAT\s*\(\s*([^,()]+?)\s*,\s*" & Lit & "(\d+)" & Lit & "\s*\)",
                              Function(m) "strftime(" & StrftimeFormat(lits(Integer.Parse(m.Groups(2).Value))) & ", " & m.Groups(1).Value & ")", Opts)
            Dim top = Regex.Match(s, "^SELECT\s+(DISTINCT\s+)?TOP\s+(\d+)\s+", Opts)
            ' LIMIT stops at exactly n rows. Jet's TOP n also returns the rows that tie with the
            ' last one under the ORDER BY, so it can give more than n.
            If top.Success Then s = "SELECT " & top.Groups(1).Value & s.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
            Dim upd = Regex.Match(s, "^UPDATE\s+" & Name & "\s+(?:INNER\s+)?JOIN\s+" & Name & "\s+ON\s+(.+?)\s+SET\s+(.+?)(?:\s+WHERE\s+(.+))?$", Opts)
            If upd.Success Then ' UPDATE t JOIN u ON c SET ... WHERE w → UPDATE t SET ... FROM u WHERE (c) AND (w)
                s = "UPDATE " & upd.Groups(1).Value & " SET " & SetTargets(upd.Groups(4).Value) & " FROM " & upd.Groups(2).Value &
                    " WHERE (" & upd.Groups(3).Value & ")" & If(upd.Groups(5).Success, " AND (" & upd.Groups(5).Value & ")", "")
            Else
                upd = Regex.Match(s, "^UPDATE\s+" & Name & "\s+SET\s+(.+?)(\s+WHERE\s+.+)?$", Opts)
                If upd.Success Then s = "UPDATE " & upd.Groups(1).Value & " SET " & SetTargets(upd.Groups(2).Value) & upd.Groups(3).Value
            End If
            Dim add = Regex.Match(s, "^(ALTER\s+TABLE\s+" & Name & "\s+ADD\s+(?:COLUMN\s+)?" & Name & "\s+)(.+)$", Opts)
            If add.Success Then s = add.Groups(1).Value & SqliteType(add.Groups(4).Value)
            Return Regex.Replace(s, Lit & "(\d+)" & Lit, Function(m) lits(Integer.Parse(m.Groups(1).Value)))
        End Function

        ''' <summary>'MM/DD/YYYY' → '%m/%d/%Y' (in Jet's formats nn is minutes, hh hours, ss seconds).</summary>
        Private Function StrftimeFormat(literal As String) As String
            ' Each pair is replaced wherever it appears, so 'mm' always becomes the month. Jet's
            ' Format reads 'mm' as minutes when it follows 'hh'.
            For Each pair In {"yyyy:%Y", "mm:%m", "dd:%d", "hh:%H", "nn:%M", "ss:%S"}
                literal = Regex.Replace(literal, pair.Split(":"c)(0), pair.Split(":"c)(1), RegexOptions.IgnoreCase)
            Next
            Return literal
        End Function

        ''' <summary>"t.a = ?, [t].[b] = 1" → "a = ?, [b] = 1": SQLite takes no qualifier on SET targets.</summary>
        Private Function SetTargets(setList As String) As String
            Return Regex.Replace(setList, "(^|,)\s*(?:(?:\[[^\]]*\]|[^\s.\[\],=()]+)\.)+(\[[^\]]*\]|[^\s.\[\],=()]+)\s*=", "$1 $2 =")
        End Function

        ''' <summary>A Jet DDL type as a declared SQLite type that ColumnKind maps back; text keeps NOCASE.</summary>
        Friend Function SqliteType(jetType As String) As String
            Dim m = Regex.Match(jetType.Trim(), "^(\w+)\s*(?:\(\s*(\d+)\s*(?:,\s*\d+\s*)?\))?(.*)$", Opts)
            Dim rest = m.Groups(3).Value
            Select Case m.Groups(1).Value.ToUpperInvariant()
                Case "TEXT", "VARCHAR", "CHAR", "NVARCHAR", "NCHAR", "STRING", "ALPHANUMERIC", "CHARACTER"
                    Return "VARCHAR(" & If(m.Groups(2).Success, m.Groups(2).Value, "255") & ") COLLATE NOCASE" & rest
                Case "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT" : Return "LONGTEXT COLLATE NOCASE" & rest
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP" : Return "DATETIME" & rest
                Case "NUMBER", "DOUBLE", "FLOAT" : Return "DOUBLE" & rest
                Case "LONG", "INT", "INTEGER", "COUNTER", "AUTOINCREMENT" : Return "INTEGER" & rest
                Case "YESNO", "BIT", "LOGICAL", "BOOLEAN" : Return "YESNO DEFAULT 0" & rest
            End Select
            Return jetType.Trim()
        End Function

        ''' <summary>
        ''' After an INSERT or UPDATE: date text that the program wrote in another form (e.g. by
        ''' ToShortDateString) into the table's DATE/TIME columns becomes 'yyyy-MM-dd HH:mm:ss' and ''
        ''' becomes NULL, so that dates compare and sort as in Jet.
        ''' </summary>
        Friend Sub NormalizeDates(db As SqliteConnection, tx As SqliteTransaction, sql As String)
            Dim m = Regex.Match(sql, "^\s*(?:INSERT\s+INTO|UPDATE)\s+" & Name, Opts)
            If Not m.Success Then Return
            Dim table = "[" & m.Groups(1).Value.Trim("["c, "]"c) & "]", cols As New List(Of String), fixes As New List(Of Object())
            Using cmd As New SqliteCommand("SELECT name FROM pragma_table_info(@t) WHERE upper(type) LIKE '%DATE%' OR upper(type) LIKE '%TIME%'", db, tx)
                cmd.Parameters.Add(New SqliteParameter("@t", table.Trim("["c, "]"c)))
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        cols.Add("[" & r.GetString(0) & "]")
                    End While
                End Using
            End Using
            For Each c In cols
                Using cmd As New SqliteCommand("SELECT rowid, CAST(" & c & " AS TEXT) FROM " & table & " WHERE typeof(" & c & ")='text' AND " & c &
                                               " NOT GLOB '[0-9][0-9][0-9][0-9]-[0-9][0-9]-[0-9][0-9] [0-9][0-9]:[0-9][0-9]:[0-9][0-9]'", db, tx)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim d = ParseDate(r.GetString(1))
                            If r.GetString(1).Trim() = "" OrElse d.HasValue Then fixes.Add({c, If(d.HasValue, IsoText(d.Value), CObj(DBNull.Value)), r.GetInt64(0)})
                        End While
                    End Using
                End Using
            Next
            For Each f In fixes
                Using cmd As New SqliteCommand("UPDATE " & table & " SET " & CStr(f(0)) & " = @v WHERE rowid = @r", db, tx)
                    cmd.Parameters.Add(New SqliteParameter("@v", f(1)))
                    cmd.Parameters.Add(New SqliteParameter("@r", f(2)))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Sub
        Private ReadOnly AlterColumnPattern As New Regex("^\s*ALTER\s+TABLE\s+" & Name & "\s+ALTER\s+COLUMN\s+" & Name & "\s+(.+?)\s*;?\s*$", Opts)
        Friend Function IsAlterColumn(sql As String) As Boolean
            Return AlterColumnPattern.IsMatch(sql)
        End Function

        ''' <summary>
        ''' ALTER TABLE t ALTER COLUMN c type: rebuilds t with the declared type of c changed, keeping
        ''' its rows and its AUTOINCREMENT counter.
        ''' </summary>
        Friend Sub AlterColumn(db As SqliteConnection, sql As String)
            Dim m = AlterColumnPattern.Match(sql)
            Dim table = m.Groups(1).Value.Trim("["c, "]"c), column = m.Groups(2).Value.Trim("["c, "]"c), tmp = table & "_jet_rebuild", create As String
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=@t COLLATE NOCASE", db)
                cmd.Parameters.Add(New SqliteParameter("@t", table))
                create = TryCast(cmd.ExecuteScalar(), String)
            End Using
            Dim defPattern = "([(,]\s*)(\[" & Regex.Escape(column) & "\]|""" & Regex.Escape(column) & """|" & Regex.Escape(column) & ")\s+(?:[^,()]|\([^)]*\))*"
            If create Is Nothing OrElse Not Regex.IsMatch(create, defPattern, Opts) Then Throw New OleDbException("Cannot find column '" & column & "' in table '" & table & "'.")
            create = Regex.Replace(create, defPattern, Function(d) d.Groups(1).Value & d.Groups(2).Value & " " & SqliteType(m.Groups(3).Value) & " ", Opts)
            Dim q = Function(x As String) "'" & x.Replace("'", "''") & "'"
            Dim steps As New List(Of String) From {"CREATE TABLE [" & tmp & "] " & create.Substring(create.IndexOf("("c)), "INSERT INTO [" & tmp & "] SELECT * FROM [" & table & "]"}
            If create.IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0 Then
                steps.Add("DELETE FROM sqlite_sequence WHERE name = " & q(tmp))
                steps.Add("INSERT INTO sqlite_sequence (name, seq) SELECT " & q(tmp) & ", seq FROM sqlite_sequence WHERE name = " & q(table))
            End If
            steps.Add("DROP TABLE [" & table & "]")
            steps.Add("ALTER TABLE [" & tmp & "] RENAME TO [" & table & "]")
            Using tx = db.BeginTransaction()
                For Each stmt In steps
                    Using cmd As New SqliteCommand(stmt, db, tx)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tx.Commit()
            End Using
        End Sub
    End Module
End Namespace
