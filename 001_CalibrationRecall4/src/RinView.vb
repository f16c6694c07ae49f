''' <summary>
''' Shows risk instrument records in a grid (gridViewRins) above a detail area with a details panel
''' and an attachments panel, and fills the hooks the inherited view overrides: InfoPanels lists the
''' switchable panels, GetGridView hands out the grid, and the grid width, visibility, order and
''' sort properties keep their state in My.Settings. Toolbar buttons move Splitter1 between list and
''' detail layouts, and the navigation buttons pass themselves to ShowPanel. Report commands either
''' build the notification report from a DataSet or pass the current record or query to the Reports
''' module.
''' </summary>
Public Class RinView

    ' -----------------------------------------------------------------------------
    ' Method:      Constructor
    ' Exceptions:  None
    ' Parameters:  None
    ' Returns:     None
    ' Purpose:     Set Language
    '
    Public Sub New()
        ' Runs ahead of InitializeComponent, so whatever ShowLanguage sets is already in place
        ' while the designer code builds the controls.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang")) ' Sets Caption Language 
        InitializeComponent()

    End Sub

    ' MUST be overridden for your Form to work..
    Protected Overrides Function InfoPanels() As InfoPanelBase()
        ' Details come first and attachments second; this array is how the inherited view learns
        ' which panels it can switch between.
        Return New InfoPanelBase() {RinDetailsInfoPanel1, AttachmentsInfoPanel1 _
                                    }
    End Function

    Private Sub navBtn_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles navBtnDetails.Click, _
      navBtnAttachments.Click
        ' The Handles clause wires only the two navigation ToolStripButtons here, so the cast
        ' holds and ShowPanel picks the panel from that button.
        Me.ShowPanel(CType(sender, ToolStripButton))
    End Sub

    Friend Overrides Sub PrintDetails(ByVal preview As Boolean, _
      ByVal currentRecordOnly As Boolean)
        ' Looks up resource base name CalibrationRecall4.ReportDetails in this assembly; it
        ' supplies only the viewer window title below.
        Dim myRM As New Resources.ResourceManager("CalibrationRecall4.ReportDetails", _
          System.Reflection.Assembly.GetExecutingAssembly)

        Dim ds As DataSet = Nothing
        ' With currentRecordOnly set, only the selected record is fetched by CurrentRecordID;
        ' otherwise the whole data the view currently shows is reported.
        If currentRecordOnly Then
            ds = GetViewDataBase.GetRecord(CurrentRecordID)
        Else
            ds = GetViewDataSource()
        End If


        ' A Nothing DataSet, one with no tables, or one whose first table has no rows all stop
        ' here with an information box and no report.
        If IsNothing(ds) OrElse _
         ds.Tables.Count = 0 OrElse _
         ds.Tables(0).Rows.Count = 0 Then
            ' The localized OK caption is registered only around this one MessageBox.Show and
            ' unregistered right after, so other message boxes keep their normal button text.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000333"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Exit Sub
        End If
        ' The report is bound to the first table only, renamed to this fixed name first.
        ds.Tables(0).TableName = "tblRiskInstruments"

        Dim f As New frm_rptTest()
        Dim r As New rptRiskInsNotification()
        r.DataSource = ds.Tables(0)
        ' Run produces the pages before the viewer is given r.Document.
        r.Run()

        ' The title key appends the trimmed language code, e.g. "en-US" gives
        ' "Report_Title8_en-US".
        f.Text = myRM.GetString(String.Concat( _
          "Report_Title8_", SharedSettings.Value("lang").ToString.Trim))
        f.Viewer1.Document = r.Document
        ' ShowDialog blocks until the viewer closes, so the form and report are disposed only
        ' after the user is done.
        f.ShowDialog()
        f.Dispose()
        r.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the Rin parameter as an integer when it is a string-typed parameter, and adds a data
    ''' source under the first data source name only when dt has been set; any exception is absorbed
    ''' so report processing goes on.
    ''' </summary>
    Private Sub SubReportCallback(ByVal sender As Object, _
      ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Try
            Dim paramRin As Microsoft.Reporting.WinForms.ReportParameterInfo = _
              e.Parameters("Rin")
            Dim RinID As Integer
            If Not IsNothing(paramRin) AndAlso paramRin.DataType = _
              Microsoft.Reporting.WinForms.ParameterDataType.String Then
                ' Only the first value of Rin is parsed; a non-numeric value throws and ends up in
                ' the Catch.
                RinID = Integer.Parse(paramRin.Values.Item(0))
            End If

            Dim dt As DataTable = Nothing
            Select Case e.ReportPath
                Case "RinRoles"
                Case "RinTraining"
                Case "RinTrainingHistory"
            End Select
            If Not IsNothing(dt) Then
                e.DataSources.Add( _
                  New Microsoft.Reporting.WinForms.ReportDataSource( _
                  e.DataSourceNames(0), dt))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Acts only when the details panel is showing; pending edits are saved first, then the
        ' TextBoxes directly inside the first child of the panel's first child are gathered.
        If CurrentInfoPanel.Name = "RinDetailsInfoPanel1" Then
            SavePendingChanges()
            Dim txtBoxes As New List(Of TextBoxBase)
            ' first tab page .. General
            Dim childControls As Control.ControlCollection = _
                CurrentInfoPanel.Controls(0).Controls(0).Controls
            For Each c As Control In childControls
                If TypeOf (c) Is TextBox Then
                    txtBoxes.Add(CType((CType(c, TextBox)), TextBoxBase))
                End If

            Next
        End If
    End Sub

    Private Sub btnSpellCheck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        ' The whole current info panel is handed to SpellCheck.
        SpellCheck(CurrentInfoPanel)


    End Sub

    Public Overrides Function GetGridView() As System.Windows.Forms.DataGridView
        Return Me.gridViewRins
    End Function

    Private Sub RinView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000045")

        ' Special fonts for these languages
        If SharedSettings.Value("lang") = "hi-IN" Then
            MyGlobals.SetGridFont(gridViewRins, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            MyGlobals.SetGridFont(gridViewRins, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            MyGlobals.SetGridFont(gridViewRins, "zh-CN")
        End If
    End Sub

    Private Sub btnMoveDownView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownView.Click
        ' Each click shifts the splitter by 100 pixels, down adding and up subtracting.
        Me.Splitter1.SplitPosition = Me.Splitter1.SplitPosition + 100
    End Sub

    Private Sub btnMoveUpView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpView.Click
        Me.Splitter1.SplitPosition = Me.Splitter1.SplitPosition - 100
    End Sub

    Private Sub btnListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListView.Click
        ' Jumps to one extreme by using the full form height; btnDetailsView goes to the other
        ' extreme with 0.
        Me.Splitter1.SplitPosition = Me.Height
    End Sub

    Private Sub btnDetailsView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsView.Click
        Me.Splitter1.SplitPosition = 0
    End Sub
    Private Sub GridViewRINs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridViewRins.MouseUp
        Me.GridView_MouseUp(sender, e)
    End Sub

#Region "Settings"
    Friend Overrides ReadOnly Property GridSettingsWidth() As System.Collections.Specialized.StringCollection
        Get
            ' Creates an empty collection on first use so callers never receive Nothing; the
            ' object stored in My.Settings is returned, so edits to it land in the settings.
            If My.Settings.RinColumnWidth Is Nothing Then My.Settings.RinColumnWidth = New Specialized.StringCollection
            Return My.Settings.RinColumnWidth
        End Get
    End Property

    Friend Overrides ReadOnly Property GridSettingsVisibility() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.RinColumnVisibility Is Nothing Then My.Settings.RinColumnVisibility = New Specialized.StringCollection
            Return My.Settings.RinColumnVisibility
        End Get
    End Property

    Friend Overrides ReadOnly Property GridSettingsOrder() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.RinColumnOrders Is Nothing Then My.Settings.RinColumnOrders = New Specialized.StringCollection
            Return My.Settings.RinColumnOrders
        End Get
    End Property

    Friend Overrides Property GridSort() As String
        Get
            Return My.Settings.RinSort
        End Get
        Set(ByVal Value As String)
            My.Settings.RinSort = Value
        End Set
    End Property

    Friend Overrides Property GridSortOrder() As Short
        Get
            ' The stored setting is narrowed with CShort to fit the Short property.
            Return CShort(My.Settings.RinSortOrder)

        End Get
        Set(ByVal Value As Short)
            My.Settings.RinSortOrder = Value
        End Set
    End Property


#End Region

    Private Sub btnPreviewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDetails.Click
        ' Details report for the single selected record.
        Reports.RINDetail(CurrentRecordID)
    End Sub

    Private Sub btnPreviewDetailsAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDetailsAll.Click
        ' Details report for every record matched by the view's current query and parameter.
        Reports.RINDetail(ViewOptions.GetQueryID, ViewOptions.GetParameter)
    End Sub

    Private Sub RiskInstrumentStatusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiskInstrumentStatusReportToolStripMenuItem.Click
        Dim sortColumn As String
        ' With no sorted column, the first column's DataPropertyName is used; the grid's SortOrder
        ' is passed on unchanged either way.
        If IsNothing(GetGridView.SortedColumn) Then
            sortColumn = GetGridView.Columns(0).DataPropertyName
        Else
            sortColumn = GetGridView.SortedColumn.DataPropertyName
        End If

        Reports.RINStatus(ViewOptions.GetQueryID, sortColumn, GetGridView.SortOrder, ViewOptions.GetParameter)
    End Sub
End Class
