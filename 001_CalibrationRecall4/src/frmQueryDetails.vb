''' <summary>
''' The saved-query editor: the query's name and one line per query item, with a blank line at the
''' end for a new item. Save returns OK; saving a new query with no lines writes nothing and
''' returns Abort.
''' </summary>
Public Class frmQueryDetails
    Private _viewData As ViewDataBase
    Private _viewType As ViewDataBase.ViewTypes
    Private _customQuery As CustomQuery
    Private _fields As List(Of FieldInfo)
    Private _operators As List(Of CustomQuery.QueryOperator)
    Private _rows As New List(Of QueryItemControl)
    Private _deletedRows As New List(Of QueryItemControl)
    Private _blankRow As QueryItemControl

    Public Sub New()
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property QueryName() As String
        Get
            Return _customQuery.QueryName
        End Get
    End Property

    Public ReadOnly Property QueryID() As Integer
        Get
            Return _customQuery.QueryID
        End Get
    End Property

    Friend Sub InitializeEdit(ByVal viewData As ViewDataBase, ByVal queryID As Integer)
        LoadQuery(viewData, viewData.ViewType, queryID)
    End Sub

    Friend Sub InitializeNew(ByVal viewData As ViewDataBase, ByVal viewType As ViewDataBase.ViewTypes)
        LoadQuery(viewData, viewType, 0)
    End Sub

    Private Sub LoadQuery(ByVal viewData As ViewDataBase, ByVal viewType As ViewDataBase.ViewTypes, ByVal queryID As Integer)
        _viewData = viewData
        _viewType = viewType
        _customQuery = New CustomQuery(viewData.DataHelper, queryID)
        _fields = viewData.GetVisibleViewFields()
        _operators = CustomQuery.GetQueryOperators()
        txtQueryName.Text = _customQuery.QueryName

        Dim dt As DataTable = _customQuery.GetQueryItems()
        If Not IsNothing(dt) Then
            For Each row As DataRow In dt.Rows
                AddRow(CInt(row("QueryItemID")), ToInteger(row("ItemGroup")), row("FieldName").ToString, _
                       ToInteger(row("OperatorType")), row("QueryItemValue").ToString)
            Next
        End If
        AddBlankRow()
    End Sub

    Private Shared Function ToInteger(ByVal value As Object) As Integer
        If Convert.IsDBNull(value) Then Return 0
        Return CInt(value)
    End Function

    Private Function AddRow(ByVal itemID As Integer, ByVal itemGroup As Integer, ByVal fieldName As String, ByVal operatorType As Integer, ByVal value As String) As QueryItemControl
        Dim row As New QueryItemControl
        row.Dock = DockStyle.Top
        ' The line is placed before Initialize so its field list binds at once; each line gets its
        ' own copy of the list, or all lines would share one current field.
        PanelItems.Controls.Add(row)
        row.BringToFront()
        row.Initialize(New List(Of FieldInfo)(_fields), itemID, itemGroup, fieldName, operatorType, value, _operators)
        AddHandler row.UnusedChanged, AddressOf HandleUnusedChanged
        AddHandler row.btnDelete.Click, Sub() _deletedRows.Add(row)
        LanguageSupport.LoadLanguageElements(row)
        _rows.Add(row)
        Return row
    End Function

    Private Sub AddBlankRow()
        _blankRow = AddRow(0, 0, String.Empty, 0, String.Empty)
    End Sub

    Private Sub HandleUnusedChanged()
        ' Once a field is picked on the blank line it becomes an item, and a new blank line follows.
        If Not IsNothing(_blankRow) AndAlso _blankRow.HasChanges Then
            AddBlankRow()
            PanelItems.ScrollControlIntoView(_blankRow)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim queryName As String = txtQueryName.Text.Trim
        If String.IsNullOrEmpty(queryName) Then
            ShowMessage(String.Format(LanguageSupport.GetText("t000556"), lblQueryName.Text.TrimEnd(":"c)))
            txtQueryName.Focus()
            Exit Sub
        End If

        Try
            ' Another query of this view with the same name is refused; the query's own row is not.
            Dim dtNames As DataTable = _customQuery.IfExitsQueryName(queryName, CInt(_viewType))
            If Not IsNothing(dtNames) Then
                For Each row As DataRow In dtNames.Rows
                    If CInt(row("QueryID")) <> _customQuery.QueryID Then
                        ShowMessage(String.Format(LanguageSupport.GetText("t000557"), lblQueryName.Text.TrimEnd(":"c)))
                        txtQueryName.Focus()
                        Exit Sub
                    End If
                Next
            End If

            Dim usedRows As New List(Of QueryItemControl)
            For Each row As QueryItemControl In _rows
                If Not _deletedRows.Contains(row) AndAlso row.HasChanges Then usedRows.Add(row)
            Next
            If _customQuery.QueryID = 0 AndAlso usedRows.Count = 0 Then
                ' A new query without any line is not created.
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                Exit Sub
            End If

            txtQueryName.Text = queryName
            _customQuery.UpdateQueryName(queryName, _viewType)
            _customQuery.QueryName = queryName
            For Each row As QueryItemControl In _deletedRows
                _customQuery.DeleteQueryItem(row.QueryItemID)
            Next
            ' Each line is one item; CustomQuery keeps no upper values, so UpperValue is not stored.
            For Each row As QueryItemControl In usedRows
                _customQuery.UpdateQueryItem(row.QueryItemID, row.ItemGroup, row.FieldName, row.OperatorType, row.Value)
            Next
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal text As String)
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
        MessageBoxManager.Register()
        MessageBox.Show(text, LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        MessageBoxManager.Unregister()
    End Sub

    Private Sub frmQueryDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
        Me.ActiveControl = txtQueryName
    End Sub
End Class
