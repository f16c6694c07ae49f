''' <summary>
''' Stores a saved filter (a row in tblQuery plus its rows in tblQueryItems) and turns it into a
''' WHERE clause. The constructor loads the name, and GetQueryItems loads the item rows once and
''' caches them. GetWhereClause walks those rows and asks GetQueryPhrase for one condition per row,
''' joining them with AND. UpdateQueryName and UpdateQueryItem write changes back. A query with ID 0
''' is unsaved until UpdateQueryName inserts it and takes the new ID. GetQueryOperators supplies the
''' operator choices whose OperatorType codes are stored in the item rows and read back by
''' GetQueryPhrase.
''' </summary>
Public Class CustomQuery
    Private _queryName As String = String.Empty
    Private _queryID As Integer
    ''' <summary>
    ''' Cached item rows; stays Nothing until GetQueryItems first gets a result.
    ''' </summary>
    Private _tblQueryItems As DataTable = Nothing
    Private _datahelper As DataHelper
    Public Sub New(ByVal datahelper As DataHelper, ByVal queryID As Integer)
        _datahelper = datahelper
        _queryID = queryID
        ' An ID of 0 or less means a new, unsaved query, so nothing is read and the name stays
        ' empty; an ID with no matching row also leaves it empty.
        If queryID > 0 Then
            Dim row As DataRow = _datahelper.ExecuteDataRow(String.Format("SELECT * FROM tblQuery WHERE QueryID={0}", queryID))
            If Not IsNothing(row) Then
                _queryName = row("QueryName").ToString
            End If
        End If
    End Sub
    ''' <summary>
    ''' The codes are stored in tblQueryItems.OperatorType, so existing values must not be
    ''' renumbered. The hundreds digit separates text, numeric and date operators.
    ''' </summary>
    Public Enum OperatorTypes As Integer
        StringContains = 0
        StringEquals = 1
        StringStartsWith = 2
        StringEndsWith = 3
        StringIsBlank = 4

        NumEquals = 101
        NumGreater = 102
        NumGreaterEquals = 103
        NumLess = 104
        NumLessEquals = 105

        DateEquals = 201
        DateGreater = 202
        DateLess = 203
    End Enum
    ''' <summary>
    ''' One selectable operator: its stored code, its display text (also returned by ToString so it
    ''' can sit directly in a list control), and the value category it applies to.
    ''' </summary>
    Public Class QueryOperator
        Enum Categories As Integer
            text = 0
            numeric = 1
            dateTime = 2
        End Enum
        Private _operatorType As Integer
        Private _Text As String
        Private _category As Categories
        Friend Sub New(ByVal operatorType As Integer, ByVal text As String, ByVal category As Categories)
            _operatorType = operatorType
            _Text = text
            _category = category
        End Sub
        Public Overrides Function ToString() As String
            Return Me.Text
        End Function
        Public Property Category() As Categories
            Get
                Return _category
            End Get
            Set(ByVal value As Categories)
                _category = value
            End Set
        End Property
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property
        Public Property OperatorType() As Integer
            Get
                Return _operatorType
            End Get
            Set(ByVal value As Integer)
                _operatorType = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Builds a new list on every call, grouped as text, numeric, then date operators. NumEquals
    ''' reuses the StringEquals display text, and the numeric comparisons use literal symbols
    ''' instead of translated text.
    ''' </summary>
    Public Shared Function GetQueryOperators() As List(Of QueryOperator)
        Dim list As New List(Of QueryOperator)
        list.Add(New QueryOperator(OperatorTypes.StringContains, LanguageSupport.GetText("t000547"), QueryOperator.Categories.text))
        list.Add(New QueryOperator(OperatorTypes.StringEquals, LanguageSupport.GetText("t000548"), QueryOperator.Categories.text))
        list.Add(New QueryOperator(OperatorTypes.StringStartsWith, LanguageSupport.GetText("t000549"), QueryOperator.Categories.text))
        list.Add(New QueryOperator(OperatorTypes.StringEndsWith, LanguageSupport.GetText("t000550"), QueryOperator.Categories.text))
        list.Add(New QueryOperator(OperatorTypes.StringIsBlank, LanguageSupport.GetText("t000551"), QueryOperator.Categories.text))

        list.Add(New QueryOperator(OperatorTypes.NumEquals, LanguageSupport.GetText("t000548"), QueryOperator.Categories.numeric))
        list.Add(New QueryOperator(OperatorTypes.NumGreater, ">", QueryOperator.Categories.numeric))
        list.Add(New QueryOperator(OperatorTypes.NumGreaterEquals, ">=", QueryOperator.Categories.numeric))
        list.Add(New QueryOperator(OperatorTypes.NumLess, "<", QueryOperator.Categories.numeric))
        list.Add(New QueryOperator(OperatorTypes.NumLessEquals, "<=", QueryOperator.Categories.numeric))

        list.Add(New QueryOperator(OperatorTypes.DateEquals, LanguageSupport.GetText("t000552"), QueryOperator.Categories.dateTime))
        list.Add(New QueryOperator(OperatorTypes.DateGreater, LanguageSupport.GetText("t000553"), QueryOperator.Categories.dateTime))
        list.Add(New QueryOperator(OperatorTypes.DateLess, LanguageSupport.GetText("t000554"), QueryOperator.Categories.dateTime))
        Return list
    End Function
    Public ReadOnly Property QueryID() As Integer
        Get
            Return _queryID
        End Get
    End Property
    Public Property QueryName() As String
        Get
            Return _queryName
        End Get
        Set(ByVal value As String)
            _queryName = value
        End Set
    End Property
    ''' <summary>
    ''' Loads the items on the first call only and returns the same table afterwards. Rows later
    ''' written by UpdateQueryItem or DeleteQueryItem are not reflected in it. If no dataset comes
    ''' back, it returns Nothing and tries again on the next call.
    ''' </summary>
    Public Function GetQueryItems() As DataTable
        If IsNothing(_tblQueryItems) Then
            Dim strSQL As String = String.Format("SELECT * from tblQueryItems WHERE QueryID={0}", Me.QueryID)
            Dim ds As DataSet = _datahelper.ExecuteDataset(strSQL)
            If Not (IsNothing(ds)) AndAlso ds.Tables.Count > 0 Then
                _tblQueryItems = ds.Tables(0)
            End If
        End If
        Return _tblQueryItems
    End Function
    ''' <summary>
    ''' Returns either an empty string or " WHERE " followed by the phrases joined with " AND ".
    ''' Items whose field is not a key of availableFields, or whose value fails to parse, are
    ''' dropped. For example, (Name, StringStartsWith, ab) and (Cost, NumGreater, 10) give  WHERE
    ''' Name LIKE "ab%"  AND Cost &gt; 10 .
    ''' </summary>
    Public Function GetWhereClause(ByVal availableFields As Dictionary(Of String, FieldInfo)) As String
        Dim sb As New System.Text.StringBuilder
        Dim dt As DataTable = GetQueryItems()
        If Not IsNothing(dt) Then
            For Each row As DataRow In dt.Rows
                Dim fieldName As String = row("FieldName").ToString
                Dim operatorType As Integer
                ' A null OperatorType leaves the code at 0, which is StringContains.
                If Not Convert.IsDBNull(row("OperatorType")) Then
                    operatorType = CType(row("OperatorType"), Integer)
                End If
                Dim value As String = row("QueryItemValue").ToString
                ' The Integer is converted to OperatorTypes implicitly; a code outside the enum
                ' falls to the Case Else branch of GetQueryPhrase.
                Dim phrase As String = GetQueryPhrase(fieldName, operatorType, value)
                ' Every phrase is built before the field check, so a field missing from
                ' availableFields is simply skipped.
                If Not String.IsNullOrEmpty(phrase) AndAlso availableFields.ContainsKey(fieldName) Then
                    If sb.Length > 0 Then
                        sb.Append(" AND ")
                    End If
                    sb.Append(phrase)
                End If
            Next
        End If
        ' Prepending only when something was appended lets callers concatenate the result
        ' directly, even when it is empty.
        If sb.Length > 0 Then
            sb.Insert(0, " WHERE ")
        End If
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Returns an empty string when a numeric or date value cannot be parsed, which makes
    ''' GetWhereClause skip the item. Text values are placed inside double-quoted literals, and LIKE
    ''' uses % as the wildcard.
    ''' </summary>
    Private Function GetQueryPhrase(ByVal fieldName As String, ByVal operatorType As OperatorTypes, ByVal value As String) As String
        Dim returnPhrase As String = String.Empty
        ' A user-entered % would otherwise act as a wildcard inside the LIKE patterns below, so it
        ' is removed.
        If value.Contains("%") Then
            value = value.Replace("%", String.Empty)
        End If
        ' Doubling embedded double quotes keeps them inside the double-quoted literals produced
        ' below.
        If value.Contains("""") Then
            value = value.Replace("""", """""")
        End If
        Select Case operatorType
            Case OperatorTypes.NumEquals, OperatorTypes.NumGreater, OperatorTypes.NumGreaterEquals, OperatorTypes.NumLess, OperatorTypes.NumLessEquals
                Dim number As Decimal
                ' Numbers are parsed with the invariant culture and without thousands separators.
                ' "2.50" parses and is re-emitted as 2.50, while "1,5" fails and yields no phrase.
                If Not Decimal.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then
                    Return String.Empty
                End If
                value = number.ToString(Globalization.CultureInfo.InvariantCulture)
            Case OperatorTypes.DateEquals, OperatorTypes.DateGreater, OperatorTypes.DateLess
                Dim dteCheck As Date
                ' Parsing uses the current culture, as the CType conversions below do. This check
                ' is what lets those conversions run without throwing.
                If Not Date.TryParse(value, dteCheck) Then
                    Return String.Empty
                End If
        End Select
        Select Case operatorType
            Case OperatorTypes.DateEquals
                ' The time of day is removed and the date is written as MM/dd/yyyy inside #
                ' delimiters, so each date comparison works against midnight of the given day.
                Dim dte As Date = CType(value, Date)
                value = dte.AddHours(-1 * dte.Hour).AddMinutes(-1 * dte.Minute).AddSeconds(-1 * dte.Second).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                returnPhrase = String.Format("{0} = #{1}# ", fieldName, value)
            Case OperatorTypes.DateGreater
                Dim dte As Date = CType(value, Date)
                value = dte.AddHours(-1 * dte.Hour).AddMinutes(-1 * dte.Minute).AddSeconds(-1 * dte.Second).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                returnPhrase = String.Format("{0} >= #{1}# ", fieldName, value)
            Case OperatorTypes.DateLess
                Dim dte As Date = CType(value, Date)
                value = dte.AddHours(-1 * dte.Hour).AddMinutes(-1 * dte.Minute).AddSeconds(-1 * dte.Second).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                returnPhrase = String.Format("{0} <= #{1}# ", fieldName, value)
            Case OperatorTypes.NumEquals
                returnPhrase = String.Format("{0} = {1} ", fieldName, value)
            Case OperatorTypes.NumGreater
                returnPhrase = String.Format("{0} > {1} ", fieldName, value)
            Case OperatorTypes.NumGreaterEquals
                returnPhrase = String.Format("{0} >= {1} ", fieldName, value)
            Case OperatorTypes.NumLess
                returnPhrase = String.Format("{0} < {1} ", fieldName, value)
            Case OperatorTypes.NumLessEquals
                returnPhrase = String.Format("{0} <= {1}", fieldName, value)

            Case OperatorTypes.StringEndsWith
                returnPhrase = String.Format("{0} LIKE ""%{1}"" ", fieldName, value)
            Case OperatorTypes.StringEquals
                returnPhrase = String.Format("{0} = ""{1}"" ", fieldName, value)
            Case OperatorTypes.StringIsBlank
                returnPhrase = String.Format("{0} IS NULL", fieldName)
            Case OperatorTypes.StringStartsWith
                returnPhrase = String.Format("{0} LIKE ""{1}%"" ", fieldName, value)
            ' Also reached for unknown codes and for items whose OperatorType was null.
            Case Else   'OperatorTypes.StringContains
                returnPhrase = String.Format("{0} LIKE ""%{1}%"" ", fieldName, value)
        End Select
        Return returnPhrase
    End Function
    ''' <summary>
    ''' Names longer than 255 characters are cut to 255. With ID 0 a new row is inserted for the
    ''' given view and the value returned by ExecuteInsertQuery becomes the ID, which makes later
    ''' calls take the update branch. The update branch changes only the stored row, not _queryName.
    ''' </summary>
    Public Sub UpdateQueryName(ByVal queryName As String, ByVal viewType As ViewDataBase.ViewTypes)
        If queryName.Length > 255 Then
            queryName = queryName.Substring(0, 255)
        End If
        Dim Params As New List(Of OleDb.OleDbParameter)
        Params.Add(New OleDb.OleDbParameter("QueryName", queryName))
        ' The INSERT text carries the name inline while Params is passed along as well.
        If _queryID = 0 Then
            _queryName = queryName
            Dim sql As String = String.Format("INSERT INTO tblQuery (QueryName, ViewID) VALUES ('{0}', {1})", _
                                              Helpers.HandleApostropheValues(queryName), CInt(viewType))
            _queryID = _datahelper.ExecuteInsertQuery(sql, Params.ToArray)
        Else
            Dim sql As String = String.Format("UPDATE tblQuery SET QueryName=? WHERE QueryID={0}", _queryID)
            _datahelper.ExecuteNonQuery(sql, Params.ToArray)
        End If
    End Sub
    ''' <summary>
    ''' Saves one condition row. An itemID of 0 inserts a new row; any other value updates the
    ''' existing row. The value is cut to 255 characters in both paths.
    ''' </summary>
    Public Sub UpdateQueryItem(ByVal itemID As Integer, ByVal itemGroup As Integer, ByVal fieldName As String, ByVal operatorType As Integer, ByVal value As String)
        ' The parent query row must exist first so the item gets a real QueryID. An unsaved query
        ' is therefore stored as "New Query" under the Gage view.
        If _queryID = 0 Then
            Me.UpdateQueryName("New Query", ViewDataBase.ViewTypes.Gage)
        End If
        If itemID = 0 Then
            InsertQueryItem(itemGroup, fieldName, operatorType, value)
        Else
            If value.Length > 255 Then
                value = value.Substring(0, 255)
            End If
            Dim sql As String = String.Format("UPDATE tblQueryItems SET itemGroup=?,FieldName=?,OperatorType=?,QueryItemValue=? WHERE QueryItemID={0}", itemID)
            ' OleDb binds ? placeholders by position, not by name, so the Add order must match the
            ' column order in the SQL.
            Dim params As New List(Of OleDb.OleDbParameter)
            params.Add(New OleDb.OleDbParameter("ItemGroup", itemGroup))
            params.Add(New OleDb.OleDbParameter("FieldName", fieldName))
            params.Add(New OleDb.OleDbParameter("OperatorType", operatorType))
            params.Add(New OleDb.OleDbParameter("QueryItemValue", value))
            _datahelper.ExecuteNonQuery(sql, params.ToArray)

        End If
    End Sub
    ''' <summary>
    ''' The parameters follow the same positional rule: QueryID, ItemGroup, FieldName, OperatorType,
    ''' QueryItemValue.
    ''' </summary>
    Private Sub InsertQueryItem(ByVal itemGroup As Integer, ByVal fieldName As String, ByVal operatorType As Integer, ByVal value As String)
        If value.Length > 255 Then
            value = value.Substring(0, 255)
        End If
        Dim sql As String = "INSERT INTO tblQueryItems (queryID, itemGroup,FieldName,OperatorType,QueryItemValue) VALUES (?,?,?,?,?)"
        Dim params As New List(Of OleDb.OleDbParameter)
        params.Add(New OleDb.OleDbParameter("QueryID", _queryID))
        params.Add(New OleDb.OleDbParameter("ItemGroup", itemGroup))
        params.Add(New OleDb.OleDbParameter("FieldName", fieldName))
        params.Add(New OleDb.OleDbParameter("OperatorType", operatorType))
        params.Add(New OleDb.OleDbParameter("QueryItemValue", value))
        _datahelper.ExecuteNonQuery(sql, params.ToArray)
    End Sub
    Private Sub CreateQuery()
        Dim sql As String = String.Format("INSERT INTO tblQuery (QueryName) VALUES (?)")
        Dim params As New List(Of OleDb.OleDbParameter)
        params.Add(New OleDb.OleDbParameter("QueryName", Me.QueryName))
        _datahelper.ExecuteNonQuery(sql, params.ToArray)
    End Sub
    ''' <summary>
    ''' IDs of 0 or less belong to rows never saved, so nothing is deleted for them.
    ''' </summary>
    Public Sub DeleteQueryItem(ByVal itemID As Integer)
        If itemID > 0 Then
            Dim strSQL As String = String.Format("DELETE * FROM tblQueryItems WHERE QueryItemID={0}", itemID)
            _datahelper.ExecuteNonQuery(strSQL)
        End If
    End Sub
    '*****Functions for checking duplicate query name in ADD or rename********
    Public Function IfExitsQueryName(ByVal strQueryName As String, ByVal intViewID As Integer) As DataTable
        Dim strSQL As String = String.Format("SELECT * from tblQuery WHERE QueryName='{0}' and ViewID = {1}", Helpers.HandleApostropheValues(strQueryName), intViewID)
        Dim tblQueryName As DataTable = Nothing
        Dim ds As DataSet = _datahelper.ExecuteDataset(strSQL)
        If Not (IsNothing(ds)) AndAlso ds.Tables.Count > 0 Then
            tblQueryName = ds.Tables(0)
        End If
        Return tblQueryName
    End Function
    ''' <summary>
    ''' Unlike IfExitsQueryName, this returns an empty DataTable rather than Nothing when no dataset
    ''' comes back.
    ''' </summary>
    Public Function GetsQueryNameByQID(ByVal IQID As Integer, ByVal intViewID As Integer) As DataTable
        Dim tbl_QueryNamebyQID As New DataTable
        Dim strSQL As String = String.Format("SELECT * from tblQuery WHERE QueryID=" & IQID & " and ViewID = " & intViewID)
        Dim ds As DataSet = _datahelper.ExecuteDataset(strSQL)
        If Not (IsNothing(ds)) AndAlso ds.Tables.Count > 0 Then
            tbl_QueryNamebyQID = ds.Tables(0)

        End If
        Return tbl_QueryNamebyQID
    End Function

End Class
