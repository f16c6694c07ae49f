Imports System.Xml
Imports System.Xml.Linq
Imports System.ComponentModel
Imports System.Collections.Specialized

Public Partial Class ViewBase
    Inherits UserControl

    Private isDeleting As Boolean = False
    Protected a_position As Integer = -1
    Private _GageInfoPanels As New List(Of InfoPanelBase)
    Private _UserInfoPanels As New List(Of InfoPanelBase)
    Private _WorkgroupInfoPanels As New List(Of InfoPanelBase)
    Private _RINInfoPanels As New List(Of InfoPanelBase)

    Public ReadOnly Property InDelete() As Boolean
        Get
            Return isDeleting
        End Get
    End Property
    ''' <summary>hacked backdoor access to the infopanel for the main gage view (for dataguideupdate)</summary>
    ''' <remarks></remarks>
    Protected Property GageInfoPanels() As List(Of InfoPanelBase)
        Get
            Return _GageInfoPanels
        End Get
        Set(ByVal value As List(Of InfoPanelBase))
            _GageInfoPanels = value
        End Set
    End Property
    Protected Property UserInfoPanels() As List(Of InfoPanelBase)
        Get
            Return _UserInfoPanels
        End Get
        Set(ByVal value As List(Of InfoPanelBase))
            _UserInfoPanels = value
        End Set
    End Property
    Protected Property WorkgroupInfoPanels() As List(Of InfoPanelBase)
        Get
            Return _WorkgroupInfoPanels
        End Get
        Set(ByVal value As List(Of InfoPanelBase))
            _WorkgroupInfoPanels = value
        End Set
    End Property

    Protected Property RINInfoPanels() As List(Of InfoPanelBase)
        Get
            Return _RINInfoPanels
        End Get
        Set(ByVal value As List(Of InfoPanelBase))
            _RINInfoPanels = value
        End Set
    End Property

    Private WithEvents _ViewOptions As ViewOptionsBase
    ''' <summary>provides three columns of filtering options for this view</summary>
    ''' <remarks></remarks>
    Friend Property ViewOptions() As ViewOptionsBase
        Get
            Return _ViewOptions
        End Get
        Set(ByVal value As ViewOptionsBase)
            _ViewOptions = value
        End Set
    End Property

    Friend Shared ReadOnly Property Gage() As Gage
        Get
            Return frmMain.Gage
        End Get
    End Property

    Friend Shared ReadOnly Property Rin() As Rin
        Get
            Return frmMain.Rin
        End Get
    End Property

    Friend Shared ReadOnly Property User() As User
        Get
            Return frmMain.User
        End Get
    End Property

    Friend Shared ReadOnly Property Workgroup() As Workgroup
        Get
            Return frmMain.Workgroup
        End Get
    End Property


    Private _GridView As DataGridView

    Private ReadOnly Property GridView() As DataGridView
        Get
            ' The first grid found is cached for the control's lifetime. Only direct children and
            ' the children of a TableLayoutPanel are searched.
            If IsNothing(_GridView) Then
                For Each ctrl As Control In Me.Controls
                    If TypeOf ctrl Is TableLayoutPanel Then
                        For Each child As Control In ctrl.Controls
                            If TypeOf child Is DataGridView Then
                                _GridView = CType(child, DataGridView)
                                Exit For
                            End If
                        Next
                    ElseIf TypeOf ctrl Is DataGridView Then
                        _GridView = CType(ctrl, DataGridView)
                        Exit For
                    End If
                Next
            End If
            Return _GridView
        End Get
    End Property

    ''' <summary>
    ''' Unlike GridView this looks again on every call, so it also sees a grid added later.
    ''' </summary>
    Public Overridable Function GetGridView() As DataGridView
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TableLayoutPanel Then
                For Each child As Control In ctrl.Controls
                    If TypeOf child Is DataGridView Then Return CType(child, DataGridView)
                Next
                Continue For
            End If
            If TypeOf ctrl Is DataGridView Then Return CType(ctrl, DataGridView)
        Next
        Return Nothing
    End Function

    Private Sub GridViewErrorHandler(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        MsgBox(e.ToString())
    End Sub

    Private Sub GridViewPrePainter(ByVal sender As Object, ByVal e As DataGridViewRowPrePaintEventArgs)
        If ViewType = ViewDataBase.ViewTypes.Gage Then
            Dim dgv As DataGridView = CType(sender, DataGridView)
            Dim gridRow As DataGridViewRow = dgv.Rows(e.RowIndex)
            ' Keeps the grid row for the current GageID selected while rows repaint.
            If CType(ParentBindingSource.Current, DataRowView).Row("GageID").ToString = gridRow.Cells("GageID").Value.ToString Then
                gridRow.Selected = True
            End If
            If Not IsDBNull(gridRow.Cells("CalibrationDue").Value) Then
                Dim dueDate As Date = CDate(gridRow.Cells("CalibrationDue").Value)
                ' Only dates strictly before today turn red. A gage due today keeps the normal
                ' color.
                If Date.Compare(Convert.ToDateTime(dueDate), Convert.ToDateTime(Date.Today)) < 0 Then
                    dgv.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                    dgv.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                End If
            End If
            ' Runs once per load. RefreshData clears IsLoaded so the sort modes are applied again
            ' to regenerated columns.
            If Not IsLoaded Then
                For Each column As DataGridViewColumn In dgv.Columns
                    column.SortMode = DataGridViewColumnSortMode.Automatic
                    IsLoaded = True
                Next
            End If
        End If
    End Sub

    Private Sub DataGridViewCellMouseEventHandler(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        ' RowIndex -1 is the header row. A double-click on a data row collapses row 1 of each
        ' TableLayoutPanel and gives row 2 height 100, so every panel needs at least three row
        ' styles.
        If e.RowIndex <> -1 Then
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is TableLayoutPanel Then
                    Dim tlp As TableLayoutPanel = CType(ctrl, TableLayoutPanel)
                    tlp.RowStyles(1).Height = 0
                    tlp.RowStyles(2).Height = 100
                End If
            Next
        End If
    End Sub

    Private _ViewType As ViewDataBase.ViewTypes
    Public Property ViewType() As ViewDataBase.ViewTypes
        Get
            Return _ViewType
        End Get
        Set(ByVal value As ViewDataBase.ViewTypes)
            _ViewType = value
        End Set
    End Property
    Private _ParentKeyFieldName As String
    Public Property ParentKeyFieldName As String
        Get
            Return _ParentKeyFieldName
        End Get
        Set(ByVal value As String)
            _ParentKeyFieldName = value
        End Set
    End Property
    Private _ParentDisplayFieldName As String
    Public Property ParentDisplayFieldName As String
        Get
            Return _ParentDisplayFieldName
        End Get
        Set(ByVal value As String)
            _ParentDisplayFieldName = value
        End Set
    End Property

    Private WithEvents _ParentBindingSource As BindingSource
    Public Property ParentBindingSource As BindingSource
        Get
            Return _ParentBindingSource
        End Get
        Set(ByVal value As BindingSource)
            _ParentBindingSource = value
        End Set
    End Property

    Protected ReadOnly Property ReportCache As DataTable
        Get
            Return _ReportCache
        End Get
    End Property


    'Reports 1.0 document caching 
    Private WithEvents _PrintDropDown As ToolStripDropDownButton
    Private _ReportCache As New DataTable

    Public Property PrintDropDown As ToolStripDropDownButton
        Get
            Return _PrintDropDown
        End Get
        Set(ByVal value As ToolStripDropDownButton)
            _PrintDropDown = value
        End Set
    End Property

    Private _CurrentInfoPanel As InfoPanelBase = Nothing

    ''' <summary>holds the current visible infopanel, nothing on the list view</summary>
    ''' <remarks></remarks>
    Protected ReadOnly Property CurrentInfoPanel() As InfoPanelBase
        Get
            Return _CurrentInfoPanel
        End Get
    End Property

    Private _ViewDataBase As ViewDataBase

    Friend Function ViewDataBase() As ViewDataBase
        Return _ViewDataBase
    End Function

    Public Sub New()
        InitializeComponent()
        ResetBindingSource()
    End Sub

    ''' <summary>create a new binding source to re-ask for new data.</summary>
    ''' <remarks></remarks>
    Public Sub ResetBindingSource()
        If _ParentBindingSource IsNot Nothing Then
            _ParentBindingSource.Dispose()
        End If
        ' DataMember starts as "Table". RefreshData replaces it with the first table's actual
        ' name.
        _ParentBindingSource = New BindingSource(Nothing, "Table")
        ' The base designer adds no controls. When this runs from the constructor no grid exists
        ' yet. The grid is bound again by RefreshData once the source holds data (Mono's grid
        ' takes no columns from a source bound while empty). Assigning the WithEvents field moves
        ' the Handles handlers to the new source.
        If GetGridView() IsNot Nothing Then GetGridView.DataSource = Nothing
    End Sub

    Private _InfoPanels As List(Of InfoPanelBase)
    ''' <summary>returns cache of infopanels in the order they are specified by the consumer of this base class</summary>
    ''' <returns> </returns>
    ''' <remarks></remarks>
    Protected Function InfoPanelList() As List(Of InfoPanelBase)
        ' The list is built once, on first use. ParentKeyFieldName, ParentDisplayFieldName and
        ' ViewType are copied into the panels at that moment, and later changes do not reach them.
        If IsNothing(_InfoPanels) Then
            _InfoPanels = New List(Of InfoPanelBase)
            For Each panelBase As InfoPanelBase In InfoPanels()
                With panelBase
                    .ParentKeyFieldName = ParentKeyFieldName
                    .ParentDisplayFieldName = ParentDisplayFieldName
                    .Category = ViewType
                End With
                ' create pointers to gageinfopanels (used for safe refresh of list after datguide regen in main form
                If panelBase.ParentKeyFieldName = "GageID" And (TypeOf (panelBase) Is DetailsInfoPanelBase) Or
                    (TypeOf (panelBase) Is ListInfoPanelBase) And
                    panelBase.Category = ViewDataBase.ViewTypes.Gage Then
                    _GageInfoPanels.Add(panelBase)
                End If
                ' create pointers to userinfopanels.  Only applies to DetailsInfoPanels!
                If panelBase.ParentKeyFieldName = "UserID" And (TypeOf (panelBase) Is DetailsInfoPanelBase) And
                    panelBase.Category = ViewDataBase.ViewTypes.User Then
                    _UserInfoPanels.Add(panelBase)
                End If

                ' create pointers to workgroupinfopanels.  Only applies to DetailsInfoPanels!
                If panelBase.ParentKeyFieldName = "GroupID" And (TypeOf (panelBase) Is DetailsInfoPanelBase) And
                    panelBase.Category = ViewDataBase.ViewTypes.Workgroup Then
                    _WorkgroupInfoPanels.Add(panelBase)
                End If


                ' create pointers to rininfopanels.  Only applies to DetailsInfoPanels!
                If panelBase.ParentKeyFieldName = "RinID" And (TypeOf (panelBase) Is DetailsInfoPanelBase) And
                    panelBase.Category = ViewDataBase.ViewTypes.rin Then
                    _RINInfoPanels.Add(panelBase)
                End If
                'now add it to the main list
                _InfoPanels.Add(panelBase)
            Next
        End If
        Return _InfoPanels
    End Function

    Protected Function MyForm() As frmMain
        Return frmMain
    End Function
    Protected Sub SetStatus(ByVal message As String)
        MyForm.SetStatus(message)
    End Sub

    ''' <summary>takes all the menuitems in the headertoolstrip and hooks their event handlers (add/delete...)</summary>
    ''' <remarks></remarks>
    Private Sub InitializeButtons(ByVal ts As ToolStrip)
        If IsNothing(ts) = False Then
            For Each item As ToolStripItem In ts.Items
                MyForm.InitializeMenuItem(item)
            Next
        End If
    End Sub
    Friend Overridable Sub Initialize()
        'Assure all info panels are set to fill the view
        For Each panel As InfoPanelBase In InfoPanelList()
            panel.Dock = DockStyle.Fill
        Next
        ' Assign event handlers to the menu items.
        InitializeButtons(GetHeaderToolStrip)
        InitializeButtons(GetPlainToolStrip)
        ' Initialize the InfoPanels of derived view classes.
        Dim ips As InfoPanelSelector = PanelSelector
        If Not IsNothing(ips) Then
            ' Clicking the first selector item goes through ShowPanel, which sets CurrentInfoPanel
            ' and loads it. The selector must hold at least one item.
            ips.Items(0).PerformClick()
        End If
        'attach a generic error handler for all views
        Dim dgv = GridView
        If Not IsNothing(dgv) Then
            ' AddHandler adds rather than replaces, so each call to Initialize attaches another
            ' copy.
            AddHandler dgv.DataError, AddressOf GridViewErrorHandler
            AddHandler dgv.CellMouseDoubleClick, AddressOf DataGridViewCellMouseEventHandler
        End If
    End Sub
    Private ReadOnly Property PanelSelector() As InfoPanelSelector
        Get
            Return GetPanelSelector(Me)
        End Get
    End Property
    ''' <summary>
    ''' Depth-first; the first selector found wins.
    ''' </summary>
    Private Function GetPanelSelector(c As Control) As InfoPanelSelector
        If TypeOf (c) Is InfoPanelSelector Then Return CType(c, InfoPanelSelector)
        If c.HasChildren Then
            Dim ips As InfoPanelSelector = Nothing
            For Each child As Control In c.Controls
                ips = GetPanelSelector(child)
                If Not IsNothing(ips) Then Return ips
            Next
        Else
            Return Nothing
        End If
        Return Nothing
    End Function
    Public Sub ViewOptionsChanged()
        RefreshData()
    End Sub
    'This is overridden by derived classes in order to define the order of infopanels.
    'This enables the info panels to be defined outside of this component.
    Protected Overridable Function InfoPanels() As InfoPanelBase()
        ' Overrides define the panel order. That order must match the order of the selector's
        ' buttons.
        Throw New Exception("Must override InfoPanelSequence to define order of infopanels")
    End Function
    ''' <summary>Search for info panels that must be notified when the parent gage record has changed.</summary>
    Friend Function GetGageInfoPanels() As List(Of InfoPanelBase)
        Return _GageInfoPanels
    End Function
    Friend Function GetUserInfoPanels() As List(Of InfoPanelBase)
        Return _UserInfoPanels
    End Function
    Friend Function GetWorkgroupInfoPanels() As List(Of InfoPanelBase)
        Return _WorkgroupInfoPanels
    End Function
    Friend Function GetRINInfoPanels() As List(Of InfoPanelBase)
        Return _RINInfoPanels
    End Function
    Friend Function GetCurrentInfoPanel() As InfoPanelBase
        Return _CurrentInfoPanel
    End Function

    Friend Function GetDetailsInfoPanel() As DetailsInfoPanelBase
        For Each ip As InfoPanelBase In InfoPanelList()
            If TypeOf (ip) Is DetailsInfoPanelBase Then
                Return CType(ip, DetailsInfoPanelBase)
            End If
        Next
        Return Nothing
    End Function

    'Saves changes made in the current infopanel (DetailsInfoPanels only).
    'Return value indicates that the save was successful (TRUE) or not (FALSE).
    'If the current infopanel is a ListInfoPanel, the return value is TRUE.
    Friend Function SavePendingChanges() As Boolean
        Dim dip As DetailsInfoPanelBase = GetDetailsInfoPanel()
        ' With no details panel there is nothing to save, so this reports success.
        Return IsNothing(dip) OrElse dip.SavePendingChanges()
    End Function

    Friend Sub ShowPanel(ByVal panelIndex As Integer)
        Dim ips As InfoPanelSelector = PanelSelector
        If ips IsNot Nothing Then
            Dim item As ToolStripItem = ips.Items(panelIndex)
            ShowPanel(item)
        End If
        For Each ip As InfoPanelBase In InfoPanels()
            ip.Visible = True
        Next
        GetGridView.Visible = True
    End Sub

    'Makes the specified info panel visible and calls the panel's show method.
    'btn refers to the selected toolstrip button.  This will routinely be a DetailsToolStripButton or a ListToolStripButton.
    Protected Sub ShowPanel(ByVal btn As ToolStripItem)
        ' If pending edits cannot be saved, the checked button and the visible panel stay as they
        ' are.
        If SavePendingChanges() = False Then Exit Sub
        Dim ts As ToolStrip = btn.Owner
        'uncheck all buttons
        For Each ctrl As ToolStripItem In ts.Items
            If TypeOf ctrl Is ToolStripButton Then
                CType(ctrl, ToolStripButton).Checked = (ctrl Is btn)
            End If
        Next
        'enable displaying only the current panel in the collection
        Dim idx As Integer = ts.Items.IndexOf(btn)
        ' The toolstrip index selects the panel from a fresh InfoPanels() call. The selector's
        ' items must match the override's array one to one and in the same order, and the override
        ' must return the same instances every time.
        Dim ip As InfoPanelBase = InfoPanels.GetValue(idx)
        ip.BringToFront()
        _CurrentInfoPanel = ip
        LoadCurrentInfoPanel()
    End Sub


    Friend Sub LoadCurrentInfoPanel()
        If Not IsNothing(CurrentInfoPanel) Then
            CurrentInfoPanel.RefreshContents()
        End If
    End Sub

    Friend Sub AddRecord()
        AddRecord(0)
    End Sub
    Friend Sub AddRecord(ByVal id As Integer)
        ' Panel 0 must be the list view, and a details panel must exist, or AddRecord throws.
        ShowPanel(0)
        GetDetailsInfoPanel.AddRecord(id)
    End Sub

    Friend Overridable Sub DeleteRecord()
        'Attempt to save the current record only to avoid an error.  This allows 
        'the deletion of the record selected before any changes were made.
        SavePendingChanges()
        ' The save result is ignored. A record is deleted even if its pending edits could not be
        ' saved.
        If CurrentRecordID = 0 Then Exit Sub
        'show list view
        ShowPanel(0)

        Dim strText = String.Format(LanguageSupport.GetText("t000330"), vbCrLf, ViewDataBase.ViewName)

        Dim mysettings As Settings = Settings.GetSettings(ConnectionString)
        ' With DeleteOption off, the row is deleted without any confirmation.
        If mysettings.DeleteOption = True Then

            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
            MessageBoxManager.No = LanguageSupport.GetText("t000208")
            ' Register replaces the Yes and No captions for message boxes shown afterwards. Every
            ' exit path below unregisters so later boxes get their normal captions.
            MessageBoxManager.Register()


            Dim result As DialogResult = MessageBox.Show(strText, LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Try

                    Dim row As DataRow = CType(_ParentBindingSource.Current, DataRowView).Row
                    If Not IsNothing(row) AndAlso row.RowState <> DataRowState.Detached Then
                        If ViewDataBase.ViewName = "User" Then
                            ' The logged-in user cannot delete their own record. This exit
                            ' unregisters itself because it skips the Unregister at the end.
                            If row("UserID") = _LoggeduserID Then
                                MessageBox.Show(LanguageSupport.GetText("t000331"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                MessageBoxManager.Unregister()
                                Exit Sub
                            End If
                            ' InDelete is True only between the Delete and the Update. Code
                            ' reacting to these binding changes can use it to tell a deletion
                            ' apart.
                            isDeleting = True
                            row.Delete()
                            ViewDataBase.Update(row.Table)
                            isDeleting = False
                        Else
                            isDeleting = True
                            row.Delete()
                            ViewDataBase.Update(row.Table)
                            isDeleting = False
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            Try
                Dim row As DataRow = CType(_ParentBindingSource.Current, DataRowView).Row
                If Not IsNothing(row) AndAlso row.RowState <> DataRowState.Detached Then
                    isDeleting = True
                    row.Delete()
                    ViewDataBase.Update(row.Table)
                    isDeleting = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        MessageBoxManager.Unregister()

    End Sub
    Private Function GetHeaderToolStrip() As HeaderToolStrip
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is HeaderToolStrip Then Return CType(ctrl, HeaderToolStrip)
        Next
        Return Nothing
    End Function
    Private Function GetPlainToolStrip() As PlainToolStrip
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is PlainToolStrip Then Return CType(ctrl, PlainToolStrip)
            For Each plainstrip In ctrl.Controls
                If TypeOf (plainstrip) Is PlainToolStrip Then Return CType(plainstrip, PlainToolStrip)
            Next
        Next
        Return Nothing
    End Function

#Region "VIEWDATABASE STUFF"

    'Get data for the datagridview. This is what's used to populate the list view (the master data source for bindings).
    Friend Overridable Function GetViewDataSource() As DataSet
        Dim db = ViewDataBase()
        Return db.GetQueriedData(ViewOptions.GetQueryID, ViewOptions.GetParameter)
    End Function


    Friend Function GetViewDataBase() As ViewDataBase
        Return _ViewDataBase
    End Function

    Friend Sub SetViewDB(ByVal viewDataBase As ViewDataBase)
        _ViewDataBase = viewDataBase
        If IsNothing(viewDataBase) = False Then

            ' The layout is loaded before the first data refresh. Passing Nothing only clears the
            ' database.
            LoadCustomLayout()
            RefreshData()
        End If
    End Sub

#End Region


#Region "XML Settings"


    'This is overridden in the derived ViewSettingsBase class.
    Friend Overridable ReadOnly Property GridSettingsWidth() As StringCollection
        Get
            ' Views that save or load grid settings must override all five settings members,
            ' because the base versions throw.
            Throw New Exception("Not Implemented")
        End Get
    End Property
    'This is overridden in the derived ViewSettingsBase class.
    Friend Overridable ReadOnly Property GridSettingsVisibility() As StringCollection
        Get
            Throw New Exception("Not Implemented")
        End Get
    End Property
    'This is overridden in the derived ViewSettingsBase class.
    Friend Overridable ReadOnly Property GridSettingsOrder() As StringCollection
        Get
            Throw New Exception("Not Implemented")
        End Get
    End Property
    Friend Overridable Property GridSort() As String
        Get
            Throw New Exception("Not Implemented")
        End Get
        Set(ByVal value As String)
            Throw New Exception("Not Implemented")
        End Set
    End Property
    Friend Overridable Property GridSortOrder() As Short
        Get
            Throw New Exception("Not Implemented")
        End Get
        Set(ByVal value As Short)
            Throw New Exception("Not Implemented")
        End Set
    End Property

    Public Property SaveGridSettingsEnabled As Boolean

    Friend Sub SaveGridSettings()
        If SaveGridSettingsEnabled = False Then Exit Sub
        Dim widths As StringCollection = GridSettingsWidth
        Dim visibilities As StringCollection = GridSettingsVisibility
        Dim order As StringCollection = GridSettingsOrder
        widths.Clear()
        visibilities.Clear()
        order.Clear()
        For Each column As DataGridViewColumn In GridView.Columns
            widths.Add(column.Width.ToString)
            visibilities.Add(column.Visible.ToString)
            order.Add(column.DisplayIndex.ToString)
        Next
        'save the last sort order
        If Not IsNothing(GridView.SortedColumn) Then
            GridSort = GridView.SortedColumn.Name
            ' SortOrder is stored as None = 0, Ascending = 1, Descending = 2. LoadGridSettings
            ' subtracts 1 to get a ListSortDirection, so a saved 2 becomes 1, which is Descending.
            GridSortOrder = GridView.SortOrder
        Else
            GridSort = String.Empty
            GridSortOrder = 0
        End If

        ' Writes the user-scoped settings, including the collections filled above.
        My.Settings.Save() 'save the collection to disk.
    End Sub


    Friend Sub LoadGridSettings()
        Dim widths As StringCollection = GridSettingsWidth
        Dim visibilities As StringCollection = GridSettingsVisibility
        Dim order As StringCollection = GridSettingsOrder
        ' The three collections are parallel and indexed by the column's position in Columns, not
        ' by display order. Saved entries past the current column count are skipped. Columns past
        ' the saved count keep their current layout.
        For colindex As Integer = 0 To widths.Count - 1
            If GridView.Columns.Count > colindex Then
                Dim column As DataGridViewColumn = GridView.Columns(colindex)
                column.Width = CInt(widths(colindex))
                If IsNothing(column.Tag) Then
                    ' The saved flag is ANDed with the field-level visibility held in Tag, or with
                    ' the current Visible when Tag is unset. Stored settings can hide a column but
                    ' never reveal one the field definition hides.
                    column.Visible = CBool(visibilities(colindex)) And column.Visible
                Else
                    column.Visible = CBool(visibilities(colindex)) And CBool(column.Tag)
                End If
                If GridView.Columns.Count > CInt(order(colindex)) Then
                    column.DisplayIndex = CInt(order(colindex))
                Else
                    ' An out-of-range saved position is clamped to the last slot. With 5 columns,
                    ' a saved 7 becomes 4.
                    column.DisplayIndex = GridView.Columns.Count - 1
                End If
            End If
        Next
        'Reapply last sort
        Try
            If Not String.IsNullOrEmpty(GridSort) Then
                ' GridSortOrder - 1 maps the saved SortOrder onto ListSortDirection. A stored None
                ' (0) gives -1, which falls into the Catch below.
                GridView.Sort(GridView.Columns(GridSort), GridSortOrder - 1)
            End If
        Catch ex As Exception
            'This is not a major error and it is best not to bother the users.
            'At worst, their sorting is not set and it is only a minor annoyance.
        End Try
        ' SaveGridSettingsEnabled starts False, so SaveGridSettings does nothing until one load
        ' has run. This keeps the freshly generated columns from overwriting the stored layout.
        SaveGridSettingsEnabled = True
    End Sub

#End Region

    Protected Friend Overridable Sub RefreshData()
        With GridView
            .SuspendLayout()
            ' Only a grid that already holds data has a layout worth saving. The first load skips
            ' this so the defaults are not stored.
            If .DataSource IsNot Nothing Then SaveGridSettings()
        End With
        ' Clearing IsLoaded makes the row pre-painter set every column back to automatic sorting
        ' after the new columns are generated.
        IsLoaded = False
        SetStatus(LanguageSupport.GetText("t000332"))

        GridView.AutoGenerateColumns = True 'this needs to be done in ordert to get the headers to populate

        Dim dgv As DataSet = Nothing
        Try
            dgv = GetViewDataSource()
        Catch ex As Exception
            SetStatus(Nothing)
            MsgBox(String.Format("Unable to retrieve data for this list.{0}{0}{1}", vbCrLf, ex.Message))
        End Try
        If Not IsNothing(dgv) Then
            Try
                Dim tsString As HeaderToolStrip = GetHeaderToolStrip()
                If Not IsNothing(tsString) Then
                    tsString.HeadingText = ViewOptions.ViewTitle
                End If
                'Reduce the length of the heading text until it all fits in the visible width of the toolbar.
                While tsString.Items(0).Placement = ToolStripItemPlacement.None And tsString.HeadingText.Length > 0
                    tsString.HeadingText = tsString.HeadingText.Substring(0, tsString.HeadingText.Length - 4) + "..."
                End While

                Dim dg As New Windows.Forms.DataGridView
                dg.AutoGenerateColumns = True
                dg.DataSource = dgv.Tables(0)


                GridView.DataSource = Nothing
                ' Mono's currency manager fills the fields from the new list at the old position
                ' before it moves the position into the list, which throws past its last row: the
                ' fields are filled once the position is in the list.
                ParentBindingSource.SuspendBinding()
                ParentBindingSource.DataSource = dgv
                If dgv.Tables.Count > 0 Then
                    ParentBindingSource.DataMember = dgv.Tables(0).TableName
                End If
                ParentBindingSource.ResumeBinding()
                ParentBindingSource.ResetBindings(False)
                GridView.DataSource = ParentBindingSource

                ' Retrieve the information about all db fields in this view.
                Dim allFields As Dictionary(Of String, FieldInfo) = ViewDataBase.GetAllFields
                ' (No longer setting visible columns here.  See below.)


                'build Custom Column Layout here
                Dim myXml As XElement = Settings.GetXMLSettings(Authentication.AuthenticatedUserID, My.Settings.DatabasePath)
                Dim nonviewableColCount As Integer = 0
                If Not IsNothing(myXml) Then
                    Dim hasNoneidColumns = From view In myXml...<view>
                            Where view.Attribute("type").Value = _ViewType.ToString
                            From column In view...<column>
                            Select view, column
                    ' Counts every column entry the user's XML holds for this view type.
                    ' Non-full-view columns get display indexes from this count upward.
                    nonviewableColCount = hasNoneidColumns.Count
                End If


                With GridView
                    Dim i As Integer = 0

                    For Each gridColumn As DataGridViewColumn In .Columns

                        'Hide column if not defined in .All (Physical) storage.
                        If allFields.ContainsKey(gridColumn.Name) Then

                            Dim f As FieldInfo = allFields(gridColumn.Name)
                            If f.FullViewField <> False Then 'only expose fields constructed with a data row
                                Dim fieldViewType As ViewDataBase.ViewTypes = f.ViewType
                                Dim columnName As String = gridColumn.Name
                                'if "mapful=false", column is not visible by default, but user can toggle to show it
                                'if mapful = true and has mapping, then set to mapping
                                If Not IsNothing(myXml) Then

                                    ' Matches on the field's own ViewType and the column name.
                                    ' Every match is applied, so with duplicates the last one
                                    ' decides width and position. A sort value of "1" sorts
                                    ' ascending, "2" sorts descending, and any other value leaves
                                    ' the sort alone.
                                    Dim hasMap = From view In myXml...<view>
                                        Where view.Attribute("type").Value = fieldViewType.ToString
                                        From column In view...<column>
                                        Where column.Attribute("name").Value = columnName
                                        Select colWidth = column.<width>.Value, colPo = column.<colposition>.Value, colSort = column.<sort>.Value, colSortOrder = column.<order>.Value

                                    'Populate the settings into the app
                                    For Each NewColumnLayout In hasMap
                                        gridColumn.Width = CInt(NewColumnLayout.colWidth)
                                        gridColumn.DisplayIndex = CInt(NewColumnLayout.colPo)
                                        If NewColumnLayout.colSort = "True" Then
                                            If NewColumnLayout.colSortOrder = "1" Then
                                                .Sort(gridColumn, System.ComponentModel.ListSortDirection.Ascending)
                                            ElseIf NewColumnLayout.colSortOrder = "2" Then
                                                .Sort(gridColumn, System.ComponentModel.ListSortDirection.Descending)
                                            End If
                                        End If

                                    Next
                                End If
                                If gridColumn.Name <> "Path" Then
                                    gridColumn.Visible = f.Visible  'fieldinfo sets column visibility
                                Else
                                    ' The Path column is always hidden, whatever the field info
                                    ' says.
                                    gridColumn.Visible = False
                                End If
                                gridColumn.HeaderText = f.FieldLabel
                                ' Tag True marks a column that LoadGridSettings may show. Tag
                                ' False on non-full-view columns keeps them hidden whatever the
                                ' saved settings say.
                                gridColumn.Tag = True
                            Else
                                gridColumn.Visible = False
                                gridColumn.DisplayIndex = nonviewableColCount + i
                                i = i + 1
                                gridColumn.Tag = False
                            End If

                        End If
                    Next
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Runs after the XML layout, so widths, positions and sort from My.Settings override
            ' the XML values for every column they cover.
            LoadGridSettings()
        End If
        GridView.ResumeLayout()
        SetStatus(Nothing)
    End Sub

    ''' <summary>
    ''' Writes the view's column layout (and the Gages view's due-within days) into the user's
    ''' xmlData, in the form GenerateUserXMLSettings writes and RefreshData reads.
    ''' </summary>
    Protected Friend Sub UpdateUserXMLSettings(ByVal curView As ViewBase)
        Dim xml As XElement = Settings.GetXMLSettings(Authentication.AuthenticatedUserID, My.Settings.DatabasePath)
        Dim grid As DataGridView = curView.GetGridView()
        If IsNothing(xml) OrElse IsNothing(grid) Then Exit Sub
        For Each column As DataGridViewColumn In grid.Columns
            For Each entry In From view In xml.<view> Where view.@type = curView.ViewType.ToString From c In view.<column> Where c.@name = column.Name Select c
                entry.SetElementValue("width", column.Width)
                entry.SetElementValue("colposition", column.DisplayIndex)
                entry.SetElementValue("sort", (column Is grid.SortedColumn).ToString)
                entry.SetElementValue("order", If(column Is grid.SortedColumn, CInt(grid.SortOrder), 0))
            Next
        Next
        If TypeOf curView.ViewOptions Is GageViewOptions Then xml.SetElementValue("calibrationindays", CType(curView.ViewOptions, GageViewOptions).numCalibratonDueDays.Value)
        Settings.SaveXMLSettings(xml, Authentication.AuthenticatedUserID, My.Settings.DatabasePath)
    End Sub


    Friend Sub SetViewOptionsData()
        ViewOptions.InitializeQueryMaintenanceControl()
    End Sub


    ''' <summary>Tell each derived class to reformat to the user layout specified in the customlayout file. </summary>
    ''' <remarks>Must be called after the complete class is initialized!! </remarks>
    Friend Overridable Sub LoadCustomLayout()
        For Each ip As InfoPanelBase In InfoPanelList()
            If TypeOf (ip) Is DetailsInfoPanelBase Then
                CType(ip, DetailsInfoPanelBase).LoadCustomLayout()
            End If
        Next
    End Sub

    Friend Overridable Sub PrintList(ByVal preview As Boolean)
        'Print the current list. For certain views, this will be a subset of the full records

        Dim dataSet As DataSet = GetViewDataSource()

        Dim fiList As New List(Of Rdl.RdlFieldInfo)
        Dim visiablefields As New List(Of FieldInfo)

        'add check for binding source then check for grid view
        For Each column As DataGridViewColumn In GridView.Columns
            If column.Visible AndAlso dataSet.Tables(0).Columns.Contains(column.DataPropertyName) Then
                If column.ValueType Is GetType(Date) Then
                    ' Report column width is the grid width divided by 50. A 150-pixel column
                    ' prints at 3.
                    Dim f = New Rdl.RdlFieldInfo(column.DataPropertyName, column.HeaderText, True, CDec(column.Width / 50))
                    f.FormatString = System.Threading.Thread.CurrentThread.CurrentUICulture.DateTimeFormat.ShortDatePattern
                    fiList.Add(f)
                    Continue For
                End If
                fiList.Add(New Rdl.RdlFieldInfo(column.DataPropertyName, column.HeaderText, True, CDec(column.Width / 50)))
            End If
        Next

        Reports.ShowDynamicReport(dataSet, fiList, GetHeaderToolStrip.HeadingText)
    End Sub

    Friend Overridable Sub PrintDetails(ByVal preview As Boolean, ByVal currentRecordOnly As Boolean)
        Throw New NotImplementedException("The PrintDetails method must be implemented!")
    End Sub

#Region "Current record"
    ''' <summary>
    ''' Returns 0 when there is no binding source, no current row or a null key. DeleteRecord treats
    ''' 0 as no record. An empty ParentKeyFieldName throws only when a current row exists.
    ''' </summary>
    Protected Friend ReadOnly Property CurrentRecordID() As Integer
        Get
            'type should be "integer" on datatables filled by view data base
            If Not IsNothing(_ParentBindingSource) Then
                If IsNothing(_ParentBindingSource.Current) Then Return Nothing
                If String.IsNullOrEmpty(_ParentKeyFieldName) Then Throw New Exception("Must specify ParentKeyFieldName in designer")
                Dim drv As DataRowView = _ParentBindingSource.Current
                Dim oid As Object = Nothing
                If Not Convert.IsDBNull(drv(_ParentKeyFieldName)) Then oid = CInt(drv(_ParentKeyFieldName))

                Return oid
            End If
        End Get
    End Property
#End Region

    Public IsLoaded As Boolean = False
    Private BindingIndex As Integer = -1                ' index of a pending binding change
    Private ActiveBindingIndex As Integer = -1          ' index of the last known active binding
    Private BindingReset As Boolean = False             ' flag to prevent rebinding when the current record is re-set in _parentBindingSource_PositionChanged        
    Private bAddingNew As Boolean = False               ' flag used to indicate that the _parentBindingSource is in an "AddingNew" state 
    Friend InRecordChange As Boolean = False            ' a record change is saving the record left (under Mono the fields still show it)


    ''' <summary>Add event handling for parentBindingSource _parentbindingsource listChanged, and _ParentBindingSource_AddingNew changes.  Note that the default
    ''' behaviour is not as intuitive as one might expect if multiple sorting is used in the grid!  But to prevent reload a lot we are testing this
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
#Region "List/Details Panel Navigation"


    Private Sub _ParentBindingSource_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles _ParentBindingSource.AddingNew
        bAddingNew = True
    End Sub
    Private Sub _ParentBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles _ParentBindingSource.ListChanged
        If e.ListChangedType = ListChangedType.ItemMoved Then
            BindingIndex = e.NewIndex  ' save this index for inspection later
        Else
            ' Any other list change clears a pending move, so a move is followed only when it
            ' comes right before the position change.
            BindingIndex = -1
        End If
        ' Mono's list announces a record added by AddNew again when its adding ends, and Mono's grid
        ' then lists it twice: the second row, the grid's last, is taken off.
        If e.ListChangedType = ListChangedType.ItemAdded AndAlso GetGridView() IsNot Nothing AndAlso GetGridView.Rows.Count > _ParentBindingSource.Count Then GetGridView.Rows.RemoveAt(GetGridView.Rows.Count - 1)
    End Sub

    Public Sub parentBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ParentBindingSource.PositionChanged
        ' Mono also raises this while a new data source is being set, before the position points at
        ' a row of the list; Current throws then.
        If _ParentBindingSource.Position >= _ParentBindingSource.Count OrElse (_ParentBindingSource.Position < 0 AndAlso _ParentBindingSource.Count > 0) Then Exit Sub
        ' BindingIndex is set only when the last list change was an item move, for example a sort.
        ' The current row is then followed to its new position, and its edit is cancelled rather
        ' than saved.
        If BindingIndex <> -1 Then
            _ParentBindingSource.Position = BindingIndex  ' set the bind cource position to the newly-sorted position
            _ParentBindingSource.CancelEdit() ' the current row loses focus because of the sort,- we must cancel edits to prevent an error!  (http://msdn.microsoft.com/en-us/library/windows/desktop/ms171635(v=vs.90).aspx)
            _ParentBindingSource.CurrencyManager.Refresh() 'force a data rebind
            BindingIndex = -1                              'reset the pending change flag
        Else
            ' The AddingNew event sets this flag, and this PositionChanged consumes it. A new
            ' blank row loads the panel without first trying to save.
            If bAddingNew Then
                'a blank new record is ready for input
                If Not IsNothing(_ParentBindingSource) And Not IsNothing(_ParentBindingSource.Current) Then
                    LoadCurrentInfoPanel()  ' load the info-panel
                    ActiveBindingIndex = ParentBindingSource.Position ' update the active bind source
                End If
                bAddingNew = False

            ElseIf Not BindingReset Then 'Not bindingReset = override for SetPosition issues within the function
                ' the position is being changed by the user as a record change.  Let's handle that now...
                If Not IsNothing(_ParentBindingSource) And Not IsNothing(_ParentBindingSource.Current) Then
                    InRecordChange = True
                    Dim saved As Boolean = SavePendingChanges()
                    InRecordChange = False
                    If saved Then 'check for pending edits: -  were they successfully saved? 
                        If Not IsNothing(CurrentInfoPanel) Then
                            LoadCurrentInfoPanel() 'yes - safe to load the current info-panel now
                            ActiveBindingIndex = ParentBindingSource.Position ' update the active bind source
                        End If
                    Else                            'no - the user could not resolve their edits.  Cancel the record change!
                        BindingReset = True         'disable our form_position_changed event - we know that we cancelled the original request
                        ParentBindingSource.Position = ActiveBindingIndex 'pretend nothing happened.
                    End If
                End If
            Else
                BindingReset = False
            End If
        End If
    End Sub

    Private Sub _viewOptions_ViewOptionsChanged(ByVal sender As ViewOptionsBase, ByVal e As System.EventArgs) Handles _ViewOptions.ViewOptionsChanged
        SavePendingChanges()
        ' ReportsView1 saves pending edits but does not reload its list when options change.
        If Name = "ReportsView1" Then
            Exit Sub
        End If

        RefreshData()
    End Sub

#End Region


    'reports caching -------------------------------------------


    Friend Sub RefreshPrintMenu()

        Dim rm As New Resources.ResourceManager("CalibrationRecall4.DynamicReportsFields", System.Reflection.Assembly.GetExecutingAssembly())

        'Figure out any current reports and populate as needed
        Dim Report As ToolStripMenuItem
        Dim i As Integer
        Dim db As DataHelper
        Dim ds As New DataSet
        Dim mylist As New List(Of ToolStripMenuItem)
        Dim colIndex As Integer
        Dim ReportTypeIndex As Integer

        Dim tstGageBtn As ToolStripDropDownButton = New ToolStripDropDownButton
        ' The print button is found only at TableLayoutPanel1 > PlainToolStrip1 >
        ' PrintToolStripButton. Without that path, the items go onto a button that is never shown.
        For Each ctrl As Control In Me.Controls
            If ctrl.Name = "TableLayoutPanel1" Then
                For Each ctrl2 As Control In ctrl.Controls
                    If ctrl2.Name = "PlainToolStrip1" Then
                        Dim tstGageBtn2 As PlainToolStrip = CType(ctrl2, PlainToolStrip)
                        For Each item In tstGageBtn2.Items
                            If TypeOf item Is ToolStripDropDownButton And item.Name = "PrintToolStripButton" Then
                                tstGageBtn = CType(item, ToolStripDropDownButton)
                                PrintDropDown = tstGageBtn
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'load all the reports into RAM converted to one page
        Dim sql As String = String.Format("Select * from tblReports where View = {0}", Integer.Parse(ViewType))
        ds = New DataSet
        db = New DataHelper(ConnectionString)
        ds = db.ExecuteDataset(sql) 'to get the query data

        'populate all the reports
        tstGageBtn.DropDownItems.Clear()
        i = 0
        For Each val As DataRow In ds.Tables(0).Rows
            Report = New ToolStripMenuItem
            Dim ReportInnerLevel As ToolStripMenuItem = New ToolStripMenuItem
            ' Type 1 reports get two sub-items named "00-view-reportID" and "01-view-reportID",
            ' with the 01 item listed first.
            If val("Type") = 1 Then
                Dim ReportLevel01 As ToolStripMenuItem = New ToolStripMenuItem
                Dim ReportLevel02 As ToolStripMenuItem = New ToolStripMenuItem

                ReportLevel01.Name = "00-" + Integer.Parse(ViewType).ToString + "-" + val("ReportID").ToString
                ReportLevel01.Text = rm.GetString("00_" + SharedSettings.Value("lang").ToString.Trim)
                ReportLevel01.Size = New System.Drawing.Size(200, 22)

                ReportLevel02.Name = "01-" + Integer.Parse(ViewType).ToString + "-" + val("ReportID").ToString
                ReportLevel02.Text = rm.GetString("01_" + SharedSettings.Value("lang").ToString.Trim)
                ReportLevel02.Size = New System.Drawing.Size(200, 22)

                Report.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ReportLevel02, ReportLevel01})
            End If

            Report.Name = val("ReportID").ToString
            Dim caption As String = val("ReportTitle").ToString

            Try
                ' The resource key is the trimmed title with spaces turned into underscores, then
                ' "_" and the trimmed lang setting. For example, "Gage History" becomes
                ' "Gage_History_" plus that setting. A title with no entry keeps its own text.
                caption = If(rm.GetString(val("ReportTitle").ToString.Trim.Replace(" ", "_") + "_" + SharedSettings.Value("lang").ToString.Trim), caption)
            Catch ex As Exception
            End Try

            Report.Text = caption
            ' ImageIndex is reused as the item's row position for placing the right-click menu.
            Report.ImageIndex = i
            AddHandler Report.MouseDown, New Windows.Forms.MouseEventHandler(AddressOf RightClickOptionsMenuHandler)

            tstGageBtn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Report})

            i = i + 1
        Next
        colIndex = 0
        ReportTypeIndex = 0

        For Each list As ToolStripMenuItem In tstGageBtn.DropDownItems
            'Build Grid View of Reports:
            mylist.Add(list)

        Next

        'Use this for property grids - In our scenario - it's reports (Printing)
        Dim propertyGridAddCaption As ToolStripMenuItem = New ToolStripMenuItem
        propertyGridAddCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        propertyGridAddCaption.ForeColor = System.Drawing.SystemColors.HotTrack

        propertyGridAddCaption.Name = "btnAddReport"
        propertyGridAddCaption.Size = New System.Drawing.Size(248, 22)
        propertyGridAddCaption.Text = "Add new report..."


        AddHandler propertyGridAddCaption.Click, New System.EventHandler(AddressOf AddReportHandler)

        Dim mysettings As Settings = Settings.GetSettings(ConnectionString)
        ' Both the add entry and the right-click delete are offered only when ReportsOptions is
        ' on.
        If mysettings.ReportsOptions = True Then
            tstGageBtn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {propertyGridAddCaption})
        End If

        'Set the cache here
        _ReportCache = ds.Tables(0)

    End Sub
    Private Sub ReportSetup(dataSet As DataSet, viewType As Integer, ReportTitle As String, ReportFile As String)
        'Check to see if we even have data to export...
        If IsNothing(dataSet) OrElse dataSet.Tables.Count = 0 OrElse dataSet.Tables(0).Rows.Count = 0 Then
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000333"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Exit Sub
        End If

        ' The table name must match what the report file expects. A viewType outside 0 to 3 shows
        ' nothing.
        Select Case viewType
            Case 0
                'Gage Report
                dataSet.Tables(0).TableName = "tblGages"

                GetViewDataBase.Reports.ShowReport(ReportFile, dataSet, Nothing)
            Case 1
                'RIN Report
                dataSet.Tables(0).TableName = "tblRiskInstruments"

                GetViewDataBase.Reports.ShowReport(ReportFile, dataSet, Nothing)
            Case 2
                'User Report
                dataSet.Tables(0).TableName = "tblUsers"

                GetViewDataBase.Reports.ShowReport(ReportFile, dataSet, Nothing)
            Case 3
                'Workgroup Report
                dataSet.Tables(0).TableName = "tblWorkgroups"

                GetViewDataBase.Reports.ShowReport(ReportFile, dataSet, Nothing)
        End Select
    End Sub


    Public Sub PrintDeleteDropDownMenuHandler(sender As Object, e As EventArgs)
        Dim MenuHitButtonName As MenuItem = CType(sender, MenuItem)
        Dim reportSelection As String = MenuHitButtonName.Name
        Dim sql As String
        Dim db As DataHelper
        db = New DataHelper(ConnectionString)
        Dim reportId As Long
        ' The name is parsed to a Long before it goes into the SQL, so only a number reaches the
        ' statement. A non-numeric name yields 0.
        Long.TryParse(reportSelection, reportId)
        sql = String.Format("Delete from tblReports where ReportID = {0}", reportId)

        Try
            'Possible ISSUES: tblReports are not tied to relationships and default values for a specific view.  Ensure these are not wrecking havoc in other tables.
            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
            MessageBoxManager.No = LanguageSupport.GetText("t000208")
            MessageBoxManager.Register()
            If MsgBox(String.Format(LanguageSupport.GetText("t000334"), vbCrLf), vbQuestion + vbYesNo) = vbYes Then
                'Unregister before the dynamic report operation runs.
                MessageBoxManager.Unregister()
                Dim row As DataRow = db.ExecuteDataRow(sql)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            MessageBoxManager.Unregister()
        Finally
            ' The menu is rebuilt whether or not the user confirmed.
            RefreshPrintMenu()
        End Try
        MessageBoxManager.Unregister()
    End Sub
    Public Sub RightClickOptionsMenuHandler(sender As Object, e As MouseEventArgs)

        Dim buttonhit As String
        buttonhit = e.Button.ToString()
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        If buttonhit = "Right" Then

            Dim delmenu0 As New MenuItem()
            delmenu0.Name = item.Name
            delmenu0.Text = "Delete"
            AddHandler delmenu0.Click, New System.EventHandler(AddressOf PrintDeleteDropDownMenuHandler)

            Dim delete_ctxMenu As New List(Of MenuItem)

            Dim mysettings As Settings = Settings.GetSettings(ConnectionString)
            If mysettings.ReportsOptions = True Then
                delete_ctxMenu.AddRange(New System.Windows.Forms.MenuItem() {delmenu0})
                Dim ctxMenu As New ContextMenu(delete_ctxMenu.ToArray)
                ' The Y offset assumes 22-pixel menu items, matching the sizes set in
                ' RefreshPrintMenu. ImageIndex holds the item's position, so item 3 opens at e.Y +
                ' 45 + 66.
                ctxMenu.Show(Me, New Point((e.X + 280), e.Y + 45 + (22 * item.ImageIndex))) 'mouse x + toolstrip + combo box
                Dim sql As String = item.Name
            End If

        End If
    End Sub

    Public Sub AddReportHandler(sender As Object, e As EventArgs)
        Dim MenuHitButton As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        Using formAddReports As New frmAddReport
            formAddReports.LoadDialog(Integer.Parse(ViewType))
            If formAddReports.ShowDialog = Windows.Forms.DialogResult.OK Then

                Try
                    RefreshPrintMenu()

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End Using
    End Sub
    Friend Property SelectedColumnIndex() As Short
        Get
            Return _SelectedColumnIndex
        End Get
        Set(ByVal value As Short)
            _SelectedColumnIndex = value
        End Set
    End Property
    Private _SelectedColumnIndex As Object
    Private CM As ContextMenu
    Friend Sub GridView_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim info As DataGridView.HitTestInfo = GridView.HitTest(e.X, e.Y)
            If info.Type = DataGridViewHitTestType.ColumnHeader Then
                Me.SelectedColumnIndex = info.ColumnIndex

                Dim allFields As Dictionary(Of String, FieldInfo) = ViewDataBase.GetAllFields
                ' Ensure the menu is present
                If CM Is Nothing Then
                    CM = New ContextMenu()
                End If
                ' Always clear the menu, because the visible columns in the grid may change.
                CM.MenuItems.Clear()
                Dim numVisibleCols As Integer = 0
                For Each column As DataGridViewColumn In GridView.Columns
                    If column.Visible = True Then
                        numVisibleCols = numVisibleCols + 1
                    End If
                Next
                ' Hide is offered only while more than one column is visible, so the grid always
                ' keeps at least one.
                If numVisibleCols > 1 Then
                    CM.MenuItems.Add(LanguageSupport.GetText("t000527"), AddressOf HideColumn)
                End If
                Dim mnuSelectColumnsToShow As New List(Of MenuItem)
                For Each column As DataGridViewColumn In GridView.Columns
                    If column.Visible = False AndAlso allFields(column.DataPropertyName()).FullViewField <> False Then
                        ' Tag carries the column's index for ShowColumn.
                        mnuSelectColumnsToShow.Add(New MenuItem(column.HeaderText, AddressOf ShowColumn) With {.Tag = column.Index})
                    End If
                Next
                CM.MenuItems.Add(LanguageSupport.GetText("t000528"), mnuSelectColumnsToShow.ToArray)
                CM.MenuItems.Add(LanguageSupport.GetText("t000529"), AddressOf ResetColumnDefaults)
                CM.Show(GridView, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Friend Sub ResetColumnDefaults(ByVal sender As Object, ByVal e As EventArgs)
        ' Saving is off while the collections are empty, so the refresh below stores nothing.
        ' LoadGridSettings then finds no entries and leaves the defaults from the field info and
        ' XML in place. It also turns saving back on.
        SaveGridSettingsEnabled = False
        Me.GridSettingsOrder.Clear()
        Me.GridSettingsVisibility.Clear()
        Me.GridSettingsWidth.Clear()
        RefreshData()
        SaveGridSettingsEnabled = True
        ' Writes the defaults just applied so they replace the cleared settings.
        SaveGridSettings()
    End Sub

    Friend Sub HideColumn(ByVal sender As Object, ByVal e As EventArgs)
        If SelectedColumnIndex > -1 Then
            GridView.Columns(SelectedColumnIndex).Visible = False
        End If
        SaveGridSettings()
    End Sub
    Friend Sub ShowColumn(ByVal sender As Object, ByVal e As EventArgs)
        Dim idx As Integer = CInt(DirectCast(sender, MenuItem).Tag)
        GridView.Columns(idx).Visible = True
        SaveGridSettings()
    End Sub


    Public Sub SpellCheck(ByVal Parent As Control)
        RecurseSpellcheck(Parent)
        MsgBox(LanguageSupport.GetText("t000555"), vbOKOnly, LanguageSupport.GetText("t000003"))
    End Sub

    Private Sub RecurseSpellcheck(ByVal Parent As Control)
        For Each child In Parent.Controls
            If TypeOf child Is TextBox Then
                ' Only TextBox controls are checked, and their own children are not searched. The
                ' hosting form must be frmMain.
                DirectCast(Me.ParentForm, frmMain).RadSpellChecker1.Check(child)
            Else
                If child.HasChildren Then
                    RecurseSpellcheck(child)
                End If
            End If
        Next
    End Sub


End Class
