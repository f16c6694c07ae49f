' Implements the gage (instrument) screen: a grid of gage records, with detail panels below it and
' a menu of printed reports. The base view supplies the shared machinery. This class supplies the
' grid, its panels, persisted column and sort settings, and report launchers. Most reports go
' through CallReport, which passes the view's current query, parameters and grid sort to a Reports
' method. Rows are recoloured as they paint, based on their calibration due date and user
' highlight settings.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Resources

Public Class GageView
    Inherits ViewBase

    ''' <summary>
    ''' Signature shared by the list-style Reports methods, so CallReport can invoke any of them
    ''' with the same query, sort and filter arguments.
    ''' </summary>
    Private Delegate Sub ReportCall(ByVal queryid As Integer, ByVal sortfield As String, ByVal sortdirection As Integer, ByVal params As List(Of ParameterGroup))

    ''' <summary>
    ''' The language setting is applied before InitializeComponent builds the designer controls.
    ''' </summary>
    Public Sub New()

        ' Show Language
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This sub call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Lists the detail panels this view hosts; the base view's ShowPanel switches among them.
    ''' </summary>
    Protected Overrides Function InfoPanels() As InfoPanelBase()
        Return New InfoPanelBase() {GageDetailsInfoPanel1, GageICertificateDetailsInfoPanel1, GageIStatusDetailsInfoPanel1, GageRINsInfoPanel1, GageHistoryInfoPanel1, AttachmentsInfoPanel1}
    End Function

#Region " Status Navigation Button Code "

    ''' <summary>
    ''' All six navigation buttons share one handler, and the clicked button tells the base view
    ''' which panel to show.
    ''' </summary>
    Private Sub navBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles navBtnDetails.Click, navBtnHistory.Click, navBtnICertificate.Click, navBtnIStatus.Click, navBtnRINs.Click, navBtnAttachments.Click
        ShowPanel(CType(sender, ToolStripButton))
    End Sub

#End Region

    ''' <summary>
    ''' Prints either the selected record or everything in the view's data source, and shows a
    ''' localized notice instead when there is nothing to print.
    ''' </summary>
    Friend Overrides Sub PrintDetails(ByVal preview As Boolean, ByVal currentRecordOnly As Boolean)

        Dim rs As ResourceManager = New ResourceManager("CalibrationRecall4.ReportDetails", System.Reflection.Assembly.GetExecutingAssembly())
        Dim viewDS As DataSet = Nothing

        ' Get the dataset that contains the data to be printed
        If currentRecordOnly = True Then
            ' A fresh single-record dataset is fetched by ID, rather than filtered from the grid's
            ' data.
            viewDS = GetViewDataBase.GetRecord(CurrentRecordID)
        Else
            viewDS = GetViewDataSource()
        End If

        ' Make sure the dataset contains data
        If IsNothing(viewDS) OrElse viewDS.Tables.Count = 0 OrElse viewDS.Tables(0).Rows.Count = 0 Then
            ' The OK button caption is replaced only while MessageBoxManager is registered, and it
            ' is unregistered right after this one box closes.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000333"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Exit Sub
        End If

        ' Either branch can supply the table, so it is renamed to one fixed name before the report
        ' is bound to it.
        viewDS.Tables(0).TableName = "tblGages"

        'Create a frm_rptTest object named _report
        Dim _report As New frm_rptTest

        Dim _rptDetails As New GageDetails
        _rptDetails.DataSource = viewDS.Tables(0)
        ' The report must be generated by Run before its Document is given to the viewer.
        _rptDetails.Run()

        ' The window title is read from a resource whose key ends in the trimmed language code;
        ' for example, a language value of "en " looks up "Report_Title10_en".
        _report.Text = rs.GetString("Report_Title10_" & SharedSettings.Value("lang").ToString.Trim)
        _report.Viewer1.Document = _rptDetails.Document
        ' ShowDialog blocks until the viewer closes, so both objects are disposed only after the
        ' user finishes with the report.
        _report.ShowDialog()
        _report.Dispose()
        _rptDetails.Dispose()

    End Sub

    ''' <summary>
    ''' Handles report subreport processing. It reads an integer GageID parameter when one is
    ''' present, and swallows any exception raised while filling the subreport.
    ''' </summary>
    Private Sub SubReportCallback(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Dim gageID As Integer
        Try
            Dim pGageID As Microsoft.Reporting.WinForms.ReportParameterInfo = e.Parameters("GageID")
            If (Not IsNothing(pGageID)) AndAlso pGageID.DataType = Microsoft.Reporting.WinForms.ParameterDataType.Integer Then
                gageID = Integer.Parse(pGageID.Values(0))
            End If
            Dim setOfComponents As DataTable = Nothing
            Dim reportName As String = e.ReportPath

            If Not IsNothing(setOfComponents) Then
                e.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(e.DataSourceNames(0), setOfComponents))
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ipName As String = Me.CurrentInfoPanel.Name
        Dim txtBoxes As New List(Of TextBoxBase)

        Select Case (ipName)

            Case ("GageDetailsInfoPanel1")
                SavePendingChanges()

                Dim ctls As Control.ControlCollection = Me.CurrentInfoPanel.Controls(0).Controls(0).Controls

                For Each ctl As Control In ctls

                    If TypeOf (ctl) Is TextBox Then
                        txtBoxes.Add(TryCast(ctl, TextBoxBase))

                    End If

                Next

            Case ("GageICertificateDetailsInfoPanel1")
                SavePendingChanges()

                Dim ctls As Control.ControlCollection = Me.CurrentInfoPanel.Controls

                For Each ctl As Control In ctls

                    If TypeOf (ctl) Is TextBox Then
                        txtBoxes.Add(TryCast(ctl, TextBoxBase))

                    End If

                Next

        End Select

    End Sub

    ''' <summary>
    ''' The base view reaches the grid through this override, as CallReport does below.
    ''' </summary>
    Public Overrides Function GetGridView() As DataGridView

        Return GridViewGages

    End Function

    ''' <summary>
    ''' The heading text and grid font both follow the current language setting.
    ''' </summary>
    Private Sub GageView_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000044")

        MyGlobals.SetGridFont(GridViewGages, SharedSettings.Value("lang"))
    End Sub

    ''' <summary>
    ''' Each click moves the splitter by 100 pixels; the Up button subtracts the same amount.
    ''' </summary>
    Private Sub btnMoveDownView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoveDownView.Click
        Splitter1.SplitPosition = Splitter1.SplitPosition + 100
    End Sub

    Private Sub btnMoveUpView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoveUpView.Click
        Splitter1.SplitPosition = Splitter1.SplitPosition - 100
    End Sub

    ''' <summary>
    ''' Setting the position to the full form height pushes the splitter to its far end, and zero
    ''' pushes it to the other end.
    ''' </summary>
    Private Sub btnListView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListView.Click
        Splitter1.SplitPosition = Me.Height
    End Sub

    Private Sub btnDetailsView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetailsView.Click
        Splitter1.SplitPosition = 0
    End Sub

    ''' <summary>
    ''' Each grid-settings property creates an empty collection in My.Settings on first use, so
    ''' callers never receive Nothing.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsWidth() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.GageColumnWidth Is Nothing Then
                My.Settings.GageColumnWidth = New System.Collections.Specialized.StringCollection
            End If
            Return My.Settings.GageColumnWidth
        End Get
    End Property

    Friend Overrides ReadOnly Property GridSettingsVisibility() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.GageColumnVisibility Is Nothing Then
                My.Settings.GageColumnVisibility = New System.Collections.Specialized.StringCollection
            End If
            Return My.Settings.GageColumnVisibility
        End Get
    End Property

    Friend Overrides ReadOnly Property GridSettingsOrder() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.GageColumnOrders Is Nothing Then
                My.Settings.GageColumnOrders = New System.Collections.Specialized.StringCollection
            End If
            Return My.Settings.GageColumnOrders
        End Get
    End Property

    Friend Overrides Property GridSort() As String
        Get
            Return My.Settings.GageSort
        End Get
        Set(ByVal value As String)
            My.Settings.GageSort = value
        End Set
    End Property

    Friend Overrides Property GridSortOrder() As Short
        Get
            ' The stored value is converted to Short because the base view's property type is
            ' Short.
            Return CShort(My.Settings.GageSortOrder)
        End Get
        Set(ByVal value As Short)
            My.Settings.GageSortOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Spell checking works on whichever detail panel is currently shown.
    ''' </summary>
    Private Sub btnSpellCheck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        SpellCheck(CurrentInfoPanel)
    End Sub

    Private Sub CalibrationOverdueReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalibrationOverdueReportToolStripMenuItem.Click
        CallReport(AddressOf Reports.CalibrationOverdueReport)
    End Sub

    Private Sub CalibrationScheduleForecastReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalibrationScheduleForecastReportToolStripMenuItem.Click
        CallReport(AddressOf Reports.CalibrationScheduleReport)
    End Sub

    Private Sub CertficateOfCalibrationCurrentRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CertficateOfCalibrationCurrentRecordToolStripMenuItem.Click
        ' The certificate needs the ToolID column of the bound row, so it only runs when the
        ' binding source has a current row.
        If Not IsNothing(Me.ParentBindingSource.Current) Then
            Dim rpt As New frmCertificate
            rpt.Toolid = CStr(CType(Me.ParentBindingSource.Current, System.Data.DataRowView)("ToolID"))
            rpt.ShowDialog()
        Else
            MsgBox("A gage must be selected to run this report.", , "Calibration Recall 4")
        End If
    End Sub

    Private Sub InstrumentHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentHistoryToolStripMenuItem.Click
        Reports.InstrumentHistoryReport(CurrentRecordID)
    End Sub

    Private Sub CurrentRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentRecordToolStripMenuItem.Click
        ' Prints the recall notice for the selected record alone; the "each record" handler calls
        ' an overload that takes the view's query and parameters instead.
        Reports.InstrumentRecallNotice(CurrentRecordID)
    End Sub

    Private Sub EachRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EachRecordToolStripMenuItem.Click
        Reports.InstrumentRecallNotice(ViewOptions.GetQueryID, ViewOptions.GetParameter)
    End Sub

    Private Sub InstrumentRecallStatusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentRecallStatusReportToolStripMenuItem.Click
        CallReport(AddressOf Reports.InstrumentRecallStatusReport)
    End Sub

    Private Sub CurrentRecordToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentRecordToolStripMenuItem1.Click
        Reports.GeneralInstrumentInformation(CurrentRecordID)
    End Sub

    Private Sub EachRecordToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EachRecordToolStripMenuItem1.Click
        CallReport(AddressOf Reports.GeneralInstrumentInformation)
    End Sub

    Private Sub InstrumentStatusReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InstrumentStatusReportToolStripMenuItem.Click
        CallReport(AddressOf Reports.GeneralInstrumentStatus)
    End Sub

    Private Sub GridViewGages_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridViewGages.MouseUp
        GridView_MouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Passes the view's query ID, filter parameters and grid sort to the given report. When the
    ''' grid is unsorted, the report is sorted by the first column's data property. The sort
    ''' direction is the SortOrder enum value as an integer, so an unsorted grid sends 0 (None).
    ''' </summary>
    Private Sub CallReport(ByVal f As ReportCall)
        Dim sortfield As String
        If IsNothing(GetGridView.SortedColumn) Then
            sortfield = GetGridView.Columns(0).DataPropertyName
        Else
            sortfield = GetGridView.SortedColumn.DataPropertyName
        End If

        f.Invoke(ViewOptions.GetQueryID, sortfield, CInt(GetGridView.SortOrder), ViewOptions.GetParameter)
    End Sub

    Private Sub GageListReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GageListReportToolStripMenuItem.Click
        CallReport(AddressOf Reports.GageListReport1)
    End Sub

    Private Sub GageListReportToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GageListReportToolStripMenuItem2.Click
        CallReport(AddressOf Reports.GageListReport2)
    End Sub

    ''' <summary>
    ''' Colours each row from its CalibrationDue value just before it paints. Rows whose value is
    ''' null or not a date are left with their existing colour.
    ''' </summary>
    Private Sub GridViewGages_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles GridViewGages.RowPrePaint
        Dim tempobj As Object
        tempobj = CType(GridViewGages.Rows(e.RowIndex).DataBoundItem, DataRowView)("CalibrationDue")
        If Not IsDBNull(tempobj) AndAlso IsDate(tempobj) Then
            ' Overdue is tested first, so a past date never takes the coming-due colour while
            ' overdue highlighting is on. With overdue highlighting off, a date from yesterday
            ' still falls inside a 30-day coming-due window and gets the coming-due colour.
            If My.Settings.HighlightOverdue AndAlso tempobj < DateTime.Now Then
                GridViewGages.Rows(e.RowIndex).DefaultCellStyle.ForeColor = My.Settings.OverDueColor
            ElseIf My.Settings.HighlightComingDue AndAlso tempobj < DateTime.Now.AddDays(My.Settings.ComingDueColorDays) Then
                GridViewGages.Rows(e.RowIndex).DefaultCellStyle.ForeColor = My.Settings.ComingDueColor
            Else
                GridViewGages.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub GridViewGages_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridViewGages.CellContentClick

    End Sub
End Class
