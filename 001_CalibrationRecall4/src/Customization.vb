' Manages user-defined custom fields for each view. Adding a field cleans the requested name,
' alters the view's table, appends a column entry to each user's XML layout settings and records
' the field in tblFields with its label, type and display index. Deleting a field drops the table
' column first, then removes it from each user's XML and renumbers the remaining positions, and
' then deletes its tblFields row. The shared methods build the edit form, placing one label and
' one data-bound editor per visible field in a two-column TableLayoutPanel and choosing the editor
' from the field's FieldType. The instance methods share one DataHelper, while user settings are
' read and saved through My.Settings.DatabasePath.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlDbType
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports System.Text.RegularExpressions
Imports System.Text
Imports Microsoft.VisualBasic

Public Class Customization

    ''' <summary>
    ''' Runs every SQL statement issued by the instance methods; the shared layout and type-mapping
    ''' methods never touch the database.
    ''' </summary>
    Private _dataHelper As DataHelper

    ''' <summary>
    ''' Each instance works against the database named by connectionString. The per-user XML
    ''' settings are loaded and saved through My.Settings.DatabasePath instead, so both must point
    ''' at the same data for adds and deletes to stay consistent.
    ''' </summary>
    Friend Sub New(ByVal connectionString As String)
        _dataHelper = New DataHelper(connectionString)
    End Sub

    Friend Class fields
        Friend Const FieldID As String = "FieldID"
        Friend Const FieldDisplayOrder As String = "FieldDisplayOrder"
    End Class

    ''' <summary>
    ''' These integer values are written to tblFields.FieldType and also index the array in
    ''' GetColumnType. Renumbering or reordering the members would misread existing rows and map
    ''' fields to the wrong database type.
    ''' </summary>
    Public Enum FieldType
        Text = 0
        DateTime = 1
        ComboBox = 2
        Numeric = 3
        Memo = 4
        CustComboBox = 5
        LocationComboBox = 6
        UserComboBox = 7
        ToolLookUp = 8
        FileLookUp = 9
    End Enum

    ''' <summary>
    ''' For example, FieldType.Numeric (3) reads types(3) and returns "Number". Any value outside 0
    ''' to 9 raises IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Function GetColumnType(fType As FieldType) As String
        'Function gets the DB column type given the FieldType enum
        Dim types As String() = New String(9) {"Text", "DateTime", "Text", "Number", "Memo", "Text", "Text", "Text", "Text", "Text"}
        ' The array is indexed by enum value. ComboBox is stored as Text and Numeric as Number; the
        ' lookup and custom combo types (5 to 9) bind their text, and are stored as Text.
        Return types(fType)
    End Function

    ''' <summary>
    ''' The steps run in a fixed order: drop the table column, then remove it from the users' XML
    ''' and renumber their positions, then delete the metadata row. The return value is the number
    ''' of tblFields rows deleted. Both tableName and columnName are placed directly into the SQL
    ''' text, so they must be plain identifiers, and tableName is taken from the caller rather than
    ''' looked up from viewID.
    ''' </summary>
    Friend Function DeleteCustomColumn(ByVal viewID As ViewDataBase.ViewTypes, ByVal tableName As String, ByVal columnName As String) As Integer
        'Deletes the given column from the DB table
        Dim sql As String
        sql = String.Format("ALTER TABLE {0} DROP COLUMN {1}", tableName, columnName)
        _dataHelper.ExecuteNonQuery(sql)
        DeleteFieldfromUserXML(columnName, viewID)
        ' The delete matches on column name alone, so rows with this name are removed in every
        ' view.
        sql = "DELETE * FROM tblFields WHERE columnName=?"
        Dim param As OleDbParameter = DataHelper.GetParameter("ColumnName", columnName, False)
        Return _dataHelper.ExecuteNonQuery(sql, {param})
    End Function

    ''' <summary>
    ''' Returns every view's rows unfiltered; callers such as GetNextDisplayIndex filter by ViewID
    ''' themselves.
    ''' </summary>
    Friend Function GetCustomFields() As DataTable
        'Returns all custom fields for all catalogs
        Return _dataHelper.ExecuteDatatable("SELECT * from tblFields")
    End Function

    ''' <summary>
    ''' Works as an update-or-insert. When the update touches no row, a new row is inserted that
    ''' carries only columnName and displayIndex. For example, SetFieldPosition("Col1", 4) with no
    ''' Col1 row updates 0 rows and then inserts ("Col1", 4). The update matches Col1 in every view.
    ''' </summary>
    Friend Sub SetFieldPosition(ByVal columnName As String, ByVal displayIndex As Integer)
        'Sets the order of the custom field on the database
        Dim sql As String
        sql = String.Format("UPDATE tblFields SET DisplayIndex={0} WHERE columnName=?", displayIndex)
        Dim param As OleDbParameter = DataHelper.GetParameter("ColumnName", columnName, False)
        If _dataHelper.ExecuteNonQuery(sql, {param}) = 0 Then
            sql = String.Format("INSERT into tblFields (columnName,displayIndex) VALUES (?,{0})", displayIndex)
            _dataHelper.ExecuteInsertQuery(sql, {param})
        End If
    End Sub

    ''' <summary>
    ''' OleDb binds "?" markers by position, so ColumnName has to be added before ViewID. The method
    ''' returns 0 when no row matches or FieldID is null, because fieldID is never assigned and
    ''' keeps its default.
    ''' </summary>
    Friend Function GetFieldID(ByVal columnName As String, viewType As ViewDataBase.ViewTypes) As Integer
        Dim Sql As String
        Dim fieldID As Integer

        Sql = "SELECT FieldID FROM tblFields WHERE ColumnName = ? AND ViewID=?"
        Dim _paramList As List(Of OleDbParameter) = New List(Of OleDbParameter)
        _paramList.Add(DataHelper.GetParameter("ColumnName", columnName, False))
        _paramList.Add(DataHelper.GetParameter("ViewID", CInt(viewType)))
        Dim retVal As Object = _dataHelper.ExecuteScalar(Sql, _paramList.ToArray)
        If Not IsNothing(retVal) AndAlso Not Convert.IsDBNull(retVal) Then
            Return CInt(retVal)
        End If
        Return fieldID
    End Function

    ''' <summary>
    ''' Takes the largest DisplayIndex among rows of the same view and adds one. With indexes 0, 2
    ''' and 5 it returns 6. When the view has no rows it returns 1, because the maximum starts at 0.
    ''' It returns 999 only when GetCustomFields gives Nothing. A null ViewID or DisplayIndex in any
    ''' row makes CInt throw.
    ''' </summary>
    Private Function GetNextDisplayIndex(ByVal viewID As ViewDataBase.ViewTypes) As Integer
        'Given the view (RIN,Gage,user,etc), get the next available display index
        Dim dt As DataTable
        dt = GetCustomFields()
        If Not IsNothing(dt) Then
            Dim curViewID As Integer
            Dim maxDisplayIndex As Integer
            maxDisplayIndex = 0
            For Each dr As DataRow In dt.Rows
                curViewID = CInt(dr("ViewID"))
                If curViewID = viewID AndAlso CInt(dr("DisplayIndex")) > maxDisplayIndex Then
                    maxDisplayIndex = CInt(dr("DisplayIndex"))
                End If
            Next
            Return maxDisplayIndex + 1
        End If
        Return 999
    End Function

    ''' <summary>
    ''' A variant of AddCustomField. The name is checked only against the table's existing columns,
    ''' not against tblFields or the reserved words. No user XML is touched, and PanelID and
    ''' FullViewField are not set. It returns the final column name, which may differ from the one
    ''' requested.
    ''' </summary>
    Friend Function AddCustomFieldForDBUpgrade(ByVal viewID As ViewDataBase.ViewTypes, ByVal columnName As String, ByVal fieldLabel As String, ByVal fieldType As FieldType) As String
        columnName = GetValidColumnNameForDBUpgrade(viewID, columnName)
        CreateDataBaseColumn(viewID, columnName, fieldType)
        Dim Sql As String
        Sql = "INSERT INTO tblFields (ViewID,ColumnName,DisplayIndex,FieldLabel,FieldType) VALUES (?,?,?,?,?)"
        Dim _paramList As List(Of OleDbParameter) = New List(Of OleDbParameter)
        _paramList.Add(DataHelper.GetParameter("ViewID", CInt(viewID)))
        _paramList.Add(DataHelper.GetParameter("ColumnName", columnName, False))
        _paramList.Add(DataHelper.GetParameter("DisplayIndex", GetNextDisplayIndex(viewID)))
        _paramList.Add(DataHelper.GetParameter("FieldLabel", fieldLabel, False))
        _paramList.Add(DataHelper.GetParameter("FieldType", CInt(fieldType)))
        _dataHelper.ExecuteInsertQuery(Sql, _paramList.ToArray)

        Return columnName
    End Function

    ''' <summary>
    ''' Returns the cleaned, unique column name actually created, which callers must use in place of
    ''' the requested one. The table column is added before any metadata, and the display index is
    ''' computed before the tblFields insert.
    ''' </summary>
    Friend Function AddCustomField(ByVal viewID As ViewDataBase.ViewTypes, ByVal columnName As String, ByVal fieldLabel As String, ByVal fieldType As FieldType) As String
        columnName = GetValidColumnName(viewID, columnName)
        CreateDataBaseColumn(viewID, columnName, fieldType)
        ' GetNextDisplayIndex is called here and again for the insert below. No tblFields row
        ' changes in between, so both calls return the same index and the XML colposition matches
        ' the row's DisplayIndex. Computing it after the insert would give one more.
        AddFieldtoUsersXML(GetNextDisplayIndex(viewID), columnName, CInt(viewID))
        Dim Sql As String
        Sql = "INSERT INTO tblFields (ViewID,ColumnName,DisplayIndex,FieldLabel,FieldType,PanelID,FullViewField) VALUES (?,?,?,?,?,?,?)"
        Dim _paramList As List(Of OleDbParameter) = New List(Of OleDbParameter)
        _paramList.Add(DataHelper.GetParameter("ViewID", CInt(viewID)))
        _paramList.Add(DataHelper.GetParameter("ColumnName", columnName, False))
        _paramList.Add(DataHelper.GetParameter("DisplayIndex", GetNextDisplayIndex(viewID)))
        _paramList.Add(DataHelper.GetParameter("FieldLabel", fieldLabel, False))
        _paramList.Add(DataHelper.GetParameter("FieldType", CInt(fieldType)))
        ' PanelID 0 keeps the field visible in LoadCustomLayout, which hides any field whose
        ' PanelID is not 0.
        _paramList.Add(DataHelper.GetParameter("PanelID", 0))
        _paramList.Add(DataHelper.GetParameter("FullViewField", 1))
        _dataHelper.ExecuteInsertQuery(Sql, _paramList.ToArray)

        Return columnName
    End Function

    ''' <summary>
    ''' Keeps only the ASCII letters A to Z, in either case, and the digits. "And" binds tighter
    ''' than "OrElse", so the test reads as (letter) OrElse (digit). For example, "Cal Due-Date #2"
    ''' becomes "CalDueDate2". A name with no usable characters becomes "Column".
    ''' </summary>
    Private Function GetValidColumnNameForDBUpgrade(ByVal viewID As ViewDataBase.ViewTypes, ByVal columnName As String) As String
        Dim sb As New StringBuilder
        Dim currentLetter As String
        Dim index As Integer
        For index = 0 To columnName.Length - 1
            currentLetter = columnName.Substring(index, 1)
            If Asc(currentLetter.ToUpper) >= Asc("A") And Asc(currentLetter.ToUpper) <= Asc("Z") OrElse "0123456789".IndexOf(currentLetter) > -1 Then
                sb.Append(currentLetter)
            End If
        Next

        columnName = sb.ToString
        If String.IsNullOrEmpty(columnName) Then
            columnName = "Column"
        End If
        ' Appends "1" until the table has no column of that name. If CalDueDate2 already exists,
        ' the result is CalDueDate21, and then CalDueDate211. Each pass runs one schema query.
        Do While (ColumnNameExistsForDBUpgrade(ViewDataBase.GetTableName(viewID), columnName))
            columnName = String.Format("{0}1", columnName)
        Loop
        Return columnName
    End Function

    ''' <summary>
    ''' Uses the same character filter as GetValidColumnNameForDBUpgrade, but the clash test is
    ''' stricter. A name is rejected if any view's tblFields row already uses it (ignoring case), if
    ''' it is a reserved word, or if the target table already has it. For example, "Date" is
    ''' reserved and becomes "Date1". If tblFields also holds Date1, the result becomes "Date11".
    ''' </summary>
    Private Function GetValidColumnName(ByVal viewID As ViewDataBase.ViewTypes, ByVal columnName As String) As String
        Dim sb As New StringBuilder
        Dim currentLetter As String
        Dim index As Integer
        For index = 0 To columnName.Length - 1
            currentLetter = columnName.Substring(index, 1)
            If Asc(currentLetter.ToUpper) >= Asc("A") And Asc(currentLetter.ToUpper) <= Asc("Z") OrElse "0123456789".IndexOf(currentLetter) > -1 Then
                sb.Append(currentLetter)
            End If
        Next

        columnName = sb.ToString
        If String.IsNullOrEmpty(columnName) Then
            columnName = "Column"
        End If
        ' "Or" does not short-circuit, so all three checks, including both database queries, run
        ' on every pass.
        Do While (ColumnNameExists(columnName) Or ColumnNameIsInvalid(columnName) Or ColumnNameExistsForDBUpgrade(ViewDataBase.GetTableName(viewID), columnName))
            columnName = String.Format("{0}1", columnName)
        Loop
        Return columnName
    End Function

    ''' <summary>
    ''' Reads every ColumnName in tblFields, across all views, and scans them one by one.
    ''' </summary>
    Private Function ColumnNameExists(ByVal columnName As String) As Boolean
        Dim sql As String
        sql = String.Format("SELECT ColumnName FROM tblFields")
        Dim data As DataSet
        data = _dataHelper.ExecuteDataset(sql)
        Dim i As Integer
        For i = 0 To data.Tables(0).Rows.Count - 1
            ' String.Compare here ignores case, as the reserved-word check does.
            ' Returns False when no row matches.
            If String.Compare(CStr(data.Tables(0).Rows(i)("ColumnName")), columnName, True) = 0 Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' "WHERE 0=1" returns no rows, but the filled DataTable still carries the table's column
    ''' schema, which is all this check needs. Falls through to return False when the column is
    ''' absent.
    ''' </summary>
    Private Function ColumnNameExistsForDBUpgrade(ByVal tableName As String, ByVal columnName As String) As Boolean
        Dim sql As String
        sql = String.Format("SELECT * FROM {0} WHERE 0=1", tableName)
        Dim data As DataSet
        data = _dataHelper.ExecuteDataset(sql)

        If data.Tables(0).Columns.Contains(columnName) Then
            Return True
        End If

    End Function

    ''' <summary>
    ''' Only a whole-name match counts. "Order" is rejected, but "OrderDate" passes.
    ''' </summary>
    Private Function ColumnNameIsInvalid(ByVal columnName As String) As Boolean
        Dim listOReservedWords As String() = New String() {"application" _
                                                           , "assistant" _
                                                           , "binary" _
                                                           , "bit" _
                                                           , "boolean" _
                                                           , "char" _
                                                           , "character" _
                                                           , "count" _
                                                           , "currency" _
                                                           , "database" _
                                                           , "date" _
                                                           , "datetime" _
                                                           , "delete" _
                                                           , "description" _
                                                           , "document" _
                                                           , "double" _
                                                           , "drop" _
                                                           , "error" _
                                                           , "exists" _
                                                           , "exit" _
                                                           , "false" _
                                                           , "field" _
                                                           , "fields" _
                                                           , "foreign" _
                                                           , "form" _
                                                           , "forms" _
                                                           , "full" _
                                                           , "function" _
                                                           , "general" _
                                                           , "group" _
                                                           , "idle" _
                                                           , "ignore" _
                                                           , "index" _
                                                           , "inner" _
                                                           , "insert" _
                                                           , "join" _
                                                           , "left" _
                                                           , "level" _
                                                           , "like" _
                                                           , "logical" _
                                                           , "macro" _
                                                           , "match" _
                                                           , "max" _
                                                           , "min" _
                                                           , "mod" _
                                                           , "memo" _
                                                           , "module" _
                                                           , "money" _
                                                           , "move" _
                                                           , "name" _
                                                           , "no" _
                                                           , "not" _
                                                           , "note" _
                                                           , "null" _
                                                           , "number" _
                                                           , "numeric" _
                                                           , "object" _
                                                           , "option" _
                                                           , "order" _
                                                           , "orientation" _
                                                           , "parameter" _
                                                           , "parameters" _
                                                           , "partial" _
                                                           , "percent" _
                                                           , "pivot" _
                                                           , "primary" _
                                                           , "procedure" _
                                                           , "property" _
                                                           , "queries" _
                                                           , "query" _
                                                           , "quit" _
                                                           , "real" _
                                                           , "references" _
                                                           , "refresh" _
                                                           , "relation" _
                                                           , "report" _
                                                           , "reports" _
                                                           , "requery" _
                                                           , "right" _
                                                           , "screen" _
                                                           , "section" _
                                                           , "select" _
                                                           , "set" _
                                                           , "short" _
                                                           , "single" _
                                                           , "some" _
                                                           , "string" _
                                                           , "sum" _
                                                           , "table" _
                                                           , "text" _
                                                           , "time" _
                                                           , "timestamp" _
                                                           , "top" _
                                                           , "transform" _
                                                           , "true" _
                                                           , "type" _
                                                           , "union" _
                                                           , "unique" _
                                                           , "update" _
                                                           , "user" _
                                                           , "value" _
                                                           , "values" _
                                                           , "version" _
                                                           , "where" _
                                                           , "with" _
                                                           , "workspace" _
                                                           , "year" _
                                                           , "yes" _
                                                           , "yesno" _
                                                           }

        ' Every list entry is lower case, so lowering the input makes the match case-insensitive.
        ' Returns False when no entry matches.
        For Each word As String In listOReservedWords
            If word = columnName.ToLower Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Works as an update-or-insert on the label. The update matches the column name in every view.
    ''' When no row matches, a row holding only the label and the name is inserted.
    ''' </summary>
    Friend Sub RenameCustomField(ByVal columnName As String, ByVal newFieldLabel As String)
        'Renames the label of the custom field
        Dim sql As String
        sql = "UPDATE tblFields SET FieldLabel=? WHERE columnName=?"
        Dim params As New List(Of OleDbParameter)
        params.Add(DataHelper.GetParameter("FieldLabel", newFieldLabel, False))
        params.Add(DataHelper.GetParameter("ColumnName", columnName, False))
        ' The same parameter array is reused for the insert. This works because the insert lists
        ' FieldLabel before ColumnName, in the same order as the "?" markers in the update.
        If _dataHelper.ExecuteNonQuery(sql, params.ToArray) = 0 Then
            sql = "INSERT INTO tblFields (FieldLabel, ColumnName) VALUES (?,?)"
            _dataHelper.ExecuteInsertQuery(sql, params.ToArray)
        End If
    End Sub


    ''' <summary>
    ''' The table comes from the view and the SQL type from GetColumnType. For example, a Numeric
    ''' field named Col1 runs "ALTER TABLE &lt;view table&gt; ADD COLUMN Col1 Number".
    ''' </summary>
    Private Sub CreateDataBaseColumn(ByVal catId As ViewDataBase.ViewTypes, ByVal columnName As String, dataType As FieldType)
        Dim tableName As String = ViewDataBase.GetTableName(catId)
        Dim colType As String = GetColumnType(dataType)
        Dim sql As String = String.Format("ALTER TABLE {0} ADD COLUMN {1} {2}", tableName, columnName, colType)
        _dataHelper.ExecuteNonQuery(sql)
    End Sub

    ''' <summary>
    ''' Maps ViewID 0 to 3 onto the view "type" attribute values Gage, Rin, User and Workgroup. Any
    ''' other id leaves the search text empty, so only views with an empty type would match. Each
    ''' user in tblUsers whose settings load gets a new column entry, and their settings are saved
    ''' back.
    ''' </summary>
    Private Sub AddFieldtoUsersXML(ByVal displayIndex As Integer, ByVal colName As String, ByVal ViewID As Integer)
        Dim xmlColumn As XElement
        Dim searchText As String = String.Empty
        If ViewID = 0 Then
            searchText = "Gage"
        ElseIf ViewID = 1 Then
            searchText = "Rin"
        ElseIf ViewID = 2 Then
            searchText = "User"
        ElseIf ViewID = 3 Then
            searchText = "Workgroup"
        End If
        Dim _sql As String = "Select UserID from tblUsers"
        Dim _ds As DataSet = _dataHelper.ExecuteDataset(_sql)
        For Each dr As DataRow In _ds.Tables(0).Rows
            Dim xml As XElement = Settings.GetXMLSettings(CInt(dr("UserID")), My.Settings.DatabasePath)
            If Not IsNothing(xml) Then
                ' A new element is built for each user, with width 100, the given position,
                ' sorting off and order 0.
                xmlColumn = <column name=<%= colName %>>
                                <width>100</width>
                                <colposition><%= displayIndex %></colposition>
                                <sort>False</sort>
                                <order>0</order>
                            </column>
                ' The query runs lazily and is never Nothing, so when no view matches, the loop
                ' simply adds nothing. A view element without a "type" attribute makes .Value
                ' throw.
                Dim myelement = From view In xml.Descendants("view") Where view.Attribute("type").Value = searchText
                If Not IsNothing(myelement) Then

                    For Each y As XElement In myelement
                        ' LastNode is Nothing for a view with no child nodes, so each matching
                        ' view must already hold content. If the same element is added to a second
                        ' view, LINQ to XML inserts a copy because the element already has a
                        ' parent.
                        y.LastNode.AddAfterSelf(xmlColumn)

                    Next
                End If
                Settings.SaveXMLSettings(xml, CInt(dr("UserID")), My.Settings.DatabasePath)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same ViewID-to-type mapping as AddFieldtoUsersXML. For each user, the method
    ''' removes the column, then renumbers the remaining columns of the matching views as 0, 1, 2
    ''' and so on, in their old colposition order. For example, positions 0, 1, 2 and 3 with
    ''' position 1 deleted become 0, 1 and 2.
    ''' </summary>
    Private Sub DeleteFieldfromUserXML(ByVal colName As String, ByVal ViewID As Integer)
        Dim searchText As String = String.Empty
        Dim elemntName As String = "column"
        If ViewID = 0 Then
            searchText = "Gage"
        ElseIf ViewID = 1 Then
            searchText = "Rin"
        ElseIf ViewID = 2 Then
            searchText = "User"
        ElseIf ViewID = 3 Then
            searchText = "Workgroup"
        End If
        Dim _sql As String = "Select UserID from tblUsers"
        Dim _ds As DataSet = _dataHelper.ExecuteDataset(_sql)
        Dim Counter As Integer = 0
        For Each dr As DataRow In _ds.Tables(0).Rows
            Dim xml As XElement = Settings.GetXMLSettings(CInt(dr("UserID")), My.Settings.DatabasePath)
            If Not IsNothing(xml) Then
                ' Each user's settings must hold at most one column of this name under the
                ' matching views. SingleOrDefault throws when there are two, and nothing is
                ' removed when there are none.
                Dim oldColumn As XElement = xml.Descendants("view").Where(Function(t) t.Attribute("type").Value = searchText).Descendants(elemntName).Where(Function(c) c.Attribute("name").Value = colName).SingleOrDefault()
                If oldColumn IsNot Nothing Then
                    oldColumn.Remove()
                End If
                ' SelectMany flattens the columns of every matching view into one sequence, so
                ' numbering runs continuously across them. The anonymous pair is reduced back to
                ' the column. A column without a colposition element makes CInt throw.
                Dim qry = From column In xml.Descendants("view").Where(Function(view) view.Attribute("type").Value = searchText.ToString()).SelectMany(Function(view) view.Descendants(elemntName) _
                                                                    , Function(view, column) New With {view, column}).OrderBy(Function(b) CInt(b.column.Element("colposition").Value)).Select(Function(b) b.column)
                Dim Counter1 As Integer = 0
                For Each element In qry
                    element.SetElementValue("colposition", Counter1)
                    ' Counter counts users whose settings loaded. Only the first such user's new
                    ' order is written to tblFields.DisplayIndex, so the table follows that user's
                    ' layout. Each update matches the column name in every view.
                    If Counter = 0 Then
                        Dim _sql1 As String = String.Format("Update tblFields SET DisplayIndex = {0} WHERE ColumnName = ?", Counter1)
                        Dim nameParam As OleDbParameter = DataHelper.GetParameter("ColumnName", element.Attribute("name").Value, False)
                        _dataHelper.ExecuteNonQuery(_sql1, {nameParam})
                    End If
                    Counter1 += 1
                Next
                Settings.SaveXMLSettings(xml, CInt(dr("UserID")), My.Settings.DatabasePath)
                Counter += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses the editor from fi.FieldType. FieldType.Text, and any value not listed, falls to a
    ''' plain TextBox whose MaxLength comes from FieldSize. In this method, IsReadOnly is applied
    ''' only to the Memo, DateTime (through Enabled) and default text editors. The combo and lookup
    ''' editors bind themselves through InitBindings.
    ''' </summary>
    Private Shared Function GetCustomControl(ByVal fi As FieldInfo, ByVal bs As BindingSource) As Control
        Dim myControl As Control
        Dim fnt As Font
        ' A new Font is created on each call and used only by the editor built in that call.
        fnt = New Font("Microsoft Sans Serif", (8.25), FontStyle.Regular)
        Select Case fi.FieldType
            Case FieldType.Numeric
                myControl = New DBNumberText
                ' This binds the inner TextBox1 rather than the wrapper, so the number text
                ' follows the column. An empty box is stored as no number.
                Dim numberBinding As New Binding("Text", bs, fi.ColumnName)
                AddHandler numberBinding.Parse, Sub(sender, e) If CStr(e.Value) = "" Then e.Value = DBNull.Value
                CType(myControl, DBNumberText).TextBox1.DataBindings.Add(numberBinding)
                CType(myControl, DBNumberText).Font = fnt
            Case FieldType.Memo
                myControl = New TextBox
                myControl.DataBindings.Add(New Binding("Text", bs, fi.ColumnName))
                CType(myControl, TextBox).Multiline = True
                CType(myControl, TextBox).Height = 79
                CType(myControl, TextBox).ReadOnly = fi.IsReadOnly
                CType(myControl, TextBox).Font = fnt
                CType(myControl, TextBox).ScrollBars = ScrollBars.Vertical
            Case FieldType.DateTime
                myControl = New DBDateTimePicker
                CType(myControl, DBDateTimePicker).Enabled = Not fi.IsReadOnly
                CType(myControl, DBDateTimePicker).Font = fnt
                ' The picker binds on Value, not Text, so the column's date value flows straight
                ' into the control.
                myControl.DataBindings.Add(New Binding("Value", bs, fi.ColumnName))
            Case FieldType.ComboBox
                myControl = New hgComboBox
                CType(myControl, hgComboBox).InitBindings(fi, bs)
                CType(myControl, hgComboBox).Font = fnt
            Case FieldType.CustComboBox
                myControl = New hgCustComboBox
                CType(myControl, hgCustComboBox).InitBindings(fi, bs)
                CType(myControl, hgCustComboBox).Font = fnt
            Case FieldType.LocationComboBox
                myControl = New hgLocationComboBox
                CType(myControl, hgLocationComboBox).InitBindings(fi, bs)
                CType(myControl, hgLocationComboBox).Font = fnt
            Case FieldType.UserComboBox
                myControl = New hgUserComboBox
                CType(myControl, hgUserComboBox).InitBindings(fi, bs)
                CType(myControl, hgUserComboBox).Font = fnt
            Case FieldType.ToolLookUp
                myControl = New hgToolLookUp
                CType(myControl, hgToolLookUp).InitBindings(fi, bs)
                CType(myControl, hgToolLookUp).Font = fnt
            Case FieldType.FileLookUp
                myControl = New hgFileLookUp
                CType(myControl, hgFileLookUp).InitBindings(fi, bs)
            Case Else
                myControl = New TextBox
                With CType(myControl, TextBox)
                    .ReadOnly = fi.IsReadOnly
                    .Font = fnt
                    .DataBindings.Add(New Binding("Text", bs, fi.ColumnName))
                    .MaxLength = fi.FieldSize
                End With

        End Select
        ' Date pickers are 180 pixels wide, and every other editor is 360 pixels, including any
        ' sizing InitBindings may have set.
        If fi.FieldType = FieldType.DateTime Then
            myControl.Width = 180
        Else
            myControl.Width = 360
        End If
        Return myControl
    End Function

    ''' <summary>
    ''' The label is 100 pixels wider than a new Label's default width. The Mangal font is used only
    ''' when the "lang" setting is exactly "hi-IN".
    ''' </summary>
    Private Shared Function GetCustomLabel(ByVal fi As FieldInfo) As Label
        Dim myLabel As New Label
        myLabel.Text = fi.FieldLabel
        myLabel.Height = 27
        myLabel.Width += 100
        Dim languageCode As String = SharedSettings.Value("lang").ToString
        If languageCode = "hi-IN" Then
            Dim fnt = New Font("Mangal", (8.25), FontStyle.Regular)
            myLabel.Font = fnt
        End If
        Return myLabel
    End Function

    ''' <summary>
    ''' Rebuilds the panel from scratch. Column 0 is 150 pixels wide for labels and column 1 sizes
    ''' itself to the editors. bs.DataSource must be a DataSet, since the CType below throws
    ''' otherwise. The panel must already have two ColumnStyles.
    ''' </summary>
    Friend Shared Sub LoadCustomLayout(ByVal layoutPanel As TableLayoutPanel, ByVal viewData As ViewDataBase, ByVal bs As BindingSource)
        layoutPanel.Padding = New Padding(5, 10, 0, 0)
        layoutPanel.Controls.Clear()
        layoutPanel.RowStyles.Clear()
        layoutPanel.RowCount = 0
        layoutPanel.ColumnStyles(0).SizeType = SizeType.Absolute
        layoutPanel.ColumnStyles(0).Width = 150
        layoutPanel.ColumnStyles(1).SizeType = SizeType.AutoSize
        Dim curPos As Integer = 0
        Dim lbl As Label
        With viewData
            For Each fi As FieldInfo In viewData.GetVisibleViewFields()
                ' A field whose column is missing from the bound table is skipped and uses no row,
                ' so rows stay contiguous. For example, with three matching fields the rows are 0
                ' to 2.
                If CType(bs.DataSource, DataSet).Tables(0).Columns.Contains(fi.ColumnName) Then
                    Dim ct As Control = GetCustomControl(fi, bs)
                    lbl = GetCustomLabel(fi)
                    ' Fields with a non-zero PanelID are still created, placed and bound, but
                    ' hidden.
                    If fi.PanelID <> 0 Then
                        ct.Hide()
                        lbl.Hide()
                    End If
                    ' Cell positions are stored before the controls are added, so the panel puts
                    ' them in the stored cells when Add runs.
                    layoutPanel.SetCellPosition(lbl, New TableLayoutPanelCellPosition(0, curPos))
                    layoutPanel.SetCellPosition(ct, New TableLayoutPanelCellPosition(1, curPos))

                    layoutPanel.Controls.Add(lbl)
                    ' Naming the editor after its column lets other code find a field's control by
                    ' name in the panel.
                    ct.Name = fi.ColumnName
                    layoutPanel.Controls.Add(ct)
                    curPos += 1
                End If
            Next
        End With
        ' One empty label is placed in column 0 of the row after the last field. With three fields
        ' shown, it lands in row 3.
        lbl = New Label
        lbl.Text = ""
        layoutPanel.SetCellPosition(lbl, New TableLayoutPanelCellPosition(0, curPos))
        layoutPanel.Controls.Add(lbl)
    End Sub

End Class
