' Drives a multi-pane report wizard. The first pane lists ten reports. Next swaps in the selected
' report's options pane and changes the button caption to the preview text. A second click builds
' a filter string, fetches rows through the main form's Gage or Rin object and shows the finished
' report in a modal viewer form. The button caption is the wizard's only step marker: it is
' compared with prev_button to choose between advancing and previewing, and Back restores the list
' and the next caption. The GetFilter functions turn this form's options, plus the long-lived
' frmFilter and frmRinFilter dialogs, into a WHERE clause with quoted literals and #-delimited
' dates; certificate, history, instrument and risk-info reports instead list records in a grid
' whose double-click runs a report for one row.
Imports System.Globalization

Public Class frmReportWizard


    ''' <summary>
    ''' Number of the pane on screen. btnBack_Click sets it to 0 for the report list, and the Next
    ''' branch of btnNext_Click sets 1 to 10. Reports 2, 3 and 6 share one grid pane but still get
    ''' 3, 4 and 7.
    ''' </summary>
    Public nCurrentPane As Integer
    ''' <summary>
    ''' One filter dialog instance kept for the life of the wizard, so its selections persist
    ''' between previews until ClearAllFilters is called after a report is shown. GetFilter0,
    ''' GetFilter1 and GetFilter7 read its controls directly.
    ''' </summary>
    Dim frmfilter As New frmFilter
    ''' <summary>
    ''' The risk-notification filter dialog, kept the same way. GetFilter9 reads it, and it is
    ''' cleared after report 9 is previewed.
    ''' </summary>
    Dim frmrinfilter As New frmRinFilter
    ''' <summary>
    ''' Localized strings are looked up by a base key plus the trimmed lang setting, for example
    ''' Report_Desc3_ followed by the language code. GetString returns Nothing for an absent key,
    ''' which leaves the target text empty.
    ''' </summary>
    Dim rm As System.Resources.ResourceManager = New System.Resources.ResourceManager("CalibrationRecall4.ReportDetails", _
   System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Default captions, used until frmReportWizard_Load replaces them from resources.
    ''' btnNext_Click tells preview from advance only by comparing the trimmed button text with
    ''' prev_button, so every place that sets the caption must take it from these two fields.
    ''' </summary>
    Dim prev_button As String = "&Preview"
    Dim next_button As String = "&Next >"
    ''' <summary>
    ''' Culture built from the lang setting when the form is constructed. Only its short date
    ''' pattern is used, to format the Opened and Closed dates in the risk grid. A name the
    ''' framework does not recognise makes the CultureInfo constructor throw, so the form cannot be
    ''' created.
    ''' </summary>
    Dim ci As New System.Globalization.CultureInfo(SharedSettings.Value("lang").Trim)
    Dim myDS As New DataSet

    ''' <summary>
    ''' These four shared properties read from frmMain's default instance through My.Forms, so the
    ''' wizard works with the same Gage, Rin, User and Workgroup objects the main form holds.
    ''' Touching My.Forms.frmMain creates that instance if none exists yet.
    ''' </summary>
    Friend Shared ReadOnly Property Gage() As Gage
        Get
            Return My.Forms.frmMain.Gage
        End Get
    End Property

    Friend Shared ReadOnly Property Rin() As Rin
        Get
            Return My.Forms.frmMain.Rin
        End Get
    End Property

    Friend Shared ReadOnly Property User() As User
        Get
            Return My.Forms.frmMain.User
        End Get
    End Property

    Friend Shared ReadOnly Property Workgroup() As Workgroup
        Get
            Return My.Forms.frmMain.Workgroup
        End Get
    End Property

    Public Sub New()
        ' Runs before InitializeComponent, so whatever language setup it applies is already in
        ' place while the designer code creates and captions the controls.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Private Sub lstReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReports.Click
        ' Refreshes the description beside the list each time an item is clicked.
        SetLabelDescription()
    End Sub
    Private Sub SetLabelDescription()
        Dim tmp1 As New ToolStripDropDownButton
        ' Report 0's text is the fallback, kept when SelectedIndex is -1 or outside 0 to 9. Each
        ' case changes only the number in the key; for example, index 4 reads Report_Desc4_ plus
        ' the language.
        Dim ss As String = rm.GetString("Report_Desc0_" + SharedSettings.Value("lang").ToString.Trim)
        Select Case lstReports.SelectedIndex
            Case 0
                ss = rm.GetString("Report_Desc0_" + SharedSettings.Value("lang").ToString.Trim)
            Case 1
                ss = rm.GetString("Report_Desc1_" + SharedSettings.Value("lang").ToString.Trim)
            Case 2
                ss = rm.GetString("Report_Desc2_" + SharedSettings.Value("lang").ToString.Trim)
            Case 3
                ss = rm.GetString("Report_Desc3_" + SharedSettings.Value("lang").ToString.Trim)
            Case 4
                ss = rm.GetString("Report_Desc4_" + SharedSettings.Value("lang").ToString.Trim)
            Case 5
                ss = rm.GetString("Report_Desc5_" + SharedSettings.Value("lang").ToString.Trim)
            Case 6
                ss = rm.GetString("Report_Desc6_" + SharedSettings.Value("lang").ToString.Trim)
            Case 7
                ss = rm.GetString("Report_Desc7_" + SharedSettings.Value("lang").ToString.Trim)
            Case 8
                ss = rm.GetString("Report_Desc8_" + SharedSettings.Value("lang").ToString.Trim)
            Case 9
                ss = rm.GetString("Report_Desc9_" + SharedSettings.Value("lang").ToString.Trim)
        End Select
        lbl_reportdesc.Text = ss
    End Sub
    Private Sub frmReportWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first report so every Select Case on lstReports.SelectedIndex below sees
        ' a value from 0 to 9 even if the user presses Next at once.
        lstReports.SelectedIndex = 0
        ' Assigning a new Value can raise ValueChanged, whose handler checks
        ' rdb_insRecallStatusDueBefore.
        dtp_insRecallStatusDueBefore.Value = System.DateTime.Now
        MyBase.Text = rm.GetString("frmReportWizardTitle_" + SharedSettings.Value("lang").ToString.Trim)
        Dim rmDetails As System.Resources.ResourceManager = New System.Resources.ResourceManager("CalibrationRecall4.ReportDetails", _
        System.Reflection.Assembly.GetExecutingAssembly())
        ' These localized captions replace the defaults. Since btnNext_Click distinguishes its two
        ' modes only by caption, the preview and next strings of a language must differ.
        prev_button = rmDetails.GetString("Preview_" + SharedSettings.Value("lang").ToString.Trim)
        next_button = rmDetails.GetString("Next_" + SharedSettings.Value("lang").ToString.Trim)
    End Sub

    ''' <summary>
    ''' Single handler for both wizard steps. While the list is showing, the caption is next_button
    ''' and the Else branch swaps in the options pane of the selected report. Once the caption
    ''' equals prev_button, the first branch builds the filter, queries the data and shows the
    ''' report. lstReports_DoubleClick also calls it, so double-clicking a report behaves like
    ''' pressing Next.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        'display selected report as preview ...  

        If btnNext.Text.Trim = prev_button Then 'preview button

            ' One viewer form per click. It is disposed after the Select Case whether or not a
            ' case showed it.
            Dim tmp As New frm_rptTest
            Dim dt As New DataTable
            ' Computed before the case is chosen. For reports 2, 3, 6 and 8, GetFilters returns an
            ' empty string, since those previews work from the selected grid row instead.
            Dim strfilters As String = GetFilters() 'assign sql filter to select tool records for the report
            'define reports for preview here ...

            Select Case lstReports.SelectedIndex
                Case 0 'Gage Calibration Overdue(Meeting handout)
                    ' Receives the WHERE text from GetFilter0, leading space included, for example
                    ' " WHERE PartNo Like '%AB%'  and CalibrationDue < #mm/dd/yyyy# ".
                    dt = Gage.GetAllToolSelectGages(strfilters)
                    Dim rpt1 As New rptCalibrationOverdue
                    ' The overdue cut-off is also passed to the report as the picker's displayed
                    ' text in parameter 0, separately from the date condition already inside the
                    ' filter.
                    rpt1.Parameters(0).Value = dtp_insoverdue.Text
                    rpt1.DataSource = dt
                    ' The report is run before its Document is handed to the viewer, so the viewer
                    ' receives the generated pages.
                    rpt1.Run()
                    tmp.Text = rm.GetString("Report_Title0_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt1.Document
                    ' ShowDialog blocks until the viewer closes, so ClearAllFilters runs
                    ' afterwards and the next preview starts from empty filter-dialog fields.
                    tmp.ShowDialog()
                    frmfilter.ClearAllFilters()
                Case 1 'Schedule Forecast rptScheduleForecast
                    dt = Gage.GetAllToolSelectGages(strfilters)
                    Dim rpt2 As New rptScheduleForecast
                    rpt2.DataSource = dt
                    rpt2.Run()
                    tmp.Text = rm.GetString("Report_Title1_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt2.Document
                    tmp.ShowDialog()
                    frmfilter.ClearAllFilters()
                Case 2 'Gage Calibration Certificate rptCalibrationCertificate
                    'double click on form
                    grd_CertificateCalComp_DoubleClick(sender, e)
                Case 3 'Instrument History
                    'double click on form
                    grd_CertificateCalComp_DoubleClick(sender, e)
                Case 4 'Instrument Recall Notice
                    ' The recall notice filter comes only from controls on this form (GetFilter4),
                    ' so the shared filter dialog is not cleared after this preview.
                    dt = Gage.GetAllToolSelectGages(strfilters)
                    Dim rpt9 As New rptInsRecallNotice
                    rpt9.DataSource = dt
                    rpt9.Run()
                    tmp.Text = rm.GetString("Report_Title4_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt9.Document
                    tmp.ShowDialog()
                Case 5 'Instrument Recall Status
                    dt = Gage.GetAllToolSelectGages(strfilters)
                    Dim rpt10 As New rptInsRecallStatus
                    rpt10.DataSource = dt
                    rpt10.Run()
                    tmp.Text = rm.GetString("Report_Title5_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt10.Document
                    tmp.ShowDialog()
                Case 6 'Instrument Information 
                    ' double click on form
                    grd_CertificateCalComp_DoubleClick(sender, e)
                Case 7 'Gage Status Report
                    dt = Gage.GetAllToolSelectGages(strfilters)
                    Dim rpt11 As New rptGenInsStatus
                    rpt11.DataSource = dt
                    rpt11.Run()
                    tmp.Text = rm.GetString("Report_Title7_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt11.Document
                    tmp.ShowDialog()
                    frmfilter.ClearAllFilters()
                Case 8 ' Instrument Risk Info
                    ' double click on form
                    grd_RiskInsNotification_DoubleClick(sender, e)
                Case 9 ' Risk Info Status
                    ' Risk notification status reads through Rin rather than Gage, using the
                    ' filter from GetFilter9, whose column names are RIN fields.
                    dt = Rin.GetAllSelectRins(strfilters)
                    Dim rpt12 As New rptRiskInsInfoStatus
                    rpt12.DataSource = dt
                    rpt12.Run()
                    tmp.Text = rm.GetString("Report_Title9_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = rpt12.Document
                    tmp.ShowDialog()
                    ' Clears the risk filter dialog rather than frmfilter, because only that
                    ' dialog fed this filter.
                    frmrinfilter.ClearAllFilters()
            End Select
            tmp.Dispose()

        Else 'Next button ...
            ' Every case follows one pattern. It hides the list pane (Label1, the description, the
            ' list and picPan0), moves and shows the report's own controls at fixed coordinates,
            ' records nCurrentPane, enables Back and switches the caption to prev_button so the
            ' next click previews. btnBack_Click hides the same controls per case, so a control
            ' shown here must also be hidden there.
            Select Case lstReports.SelectedIndex
                Case 0 'Gage Calibration Overdue(Meeting handout)
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    grp_insoverdue.Location = New Point(139, 18)
                    grp_insoverdue.Visible = True
                    lbl_insoverdue.Location = New Point(178, 121)
                    lbl_insoverdue.Visible = True
                    dtp_insoverdue.Location = New Point(248, 137)
                    dtp_insoverdue.Visible = True
                    ' Defaults the overdue cut-off to now. GetFilter0 then keeps gages whose
                    ' CalibrationDue is strictly before this day.
                    dtp_insoverdue.Value = System.DateTime.Now
                    picPan1.Location = New Point(134, 12)
                    picPan1.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 1
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 1 'Schedule Forecast rptScheduleForecast
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    grp_schforecast.Location = New Point(139, 18)
                    grp_schforecast.Visible = True
                    lbl_schforecast.Location = New Point(178, 121)
                    lbl_schforecast.Visible = True
                    lbl_schforecaststart.Location = New Point(177, 155)
                    lbl_schforecaststart.Visible = True
                    lbl_schforecastend.Location = New Point(177, 182)
                    lbl_schforecastend.Visible = True
                    dtp_schforecaststart.Location = New Point(303, 151)
                    dtp_schforecaststart.Visible = True
                    ' Start and end both default to now, so until the user changes them GetFilter1
                    ' asks for CalibrationDue between today and today.
                    dtp_schforecaststart.Value = System.DateTime.Now
                    dtp_schforecastend.Location = New Point(303, 178)
                    dtp_schforecastend.Visible = True
                    dtp_schforecastend.Value = System.DateTime.Now
                    picPan2.Location = New Point(134, 12)
                    picPan2.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 2
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 2 'Gage Calibration Certificate rptCalibrationCertificate
                    'double click on form
                    Dim tmp2 As New DataTable
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    lbl_CertificateCalComp.Location = New Point(140, 18)
                    lbl_CertificateCalComp.Visible = True
                    grd_CertificateCalComp.Location = New Point(140, 37)
                    grd_CertificateCalComp.Visible = True
                    ' No filter text is built for this pane. The projection below keeps six
                    ' columns with ToolID first, because the double-click handler reads column 0
                    ' as the tool id.
                    tmp2 = Gage.GetAllToolSelectGages("")
                    Dim dx As DataView = tmp2.DefaultView
                    ' ToTable(False, ...) copies the named columns, in this order, into a new
                    ' table without removing duplicate rows.
                    grd_CertificateCalComp.DataSource = dx.ToTable(False, "ToolID", "PartNo", "Description", "Custodian", "CalibrationDue", "Location")
                    picPan3.Location = New Point(134, 12)
                    picPan3.Visible = True
                    btnNext.Enabled = True
                    ' Reports 2, 3 and 6 share this label, grid and picPan3. They differ only in
                    ' this pane number and in what the grid double-click does for each report.
                    nCurrentPane = 3
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 3 'Instrument History
                    'double click on form
                    Dim tmp3 As New DataTable
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    lbl_CertificateCalComp.Location = New Point(140, 18)
                    lbl_CertificateCalComp.Visible = True
                    grd_CertificateCalComp.Location = New Point(140, 37)
                    grd_CertificateCalComp.Visible = True
                    tmp3 = Gage.GetAllToolSelectGages("")
                    Dim dx As DataView = tmp3.DefaultView
                    grd_CertificateCalComp.DataSource = dx.ToTable(False, "ToolID", "PartNo", "Description", "Custodian", "CalibrationDue", "Location")
                    picPan3.Location = New Point(134, 12)
                    picPan3.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 4
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 4 'Instrument Recall Notice
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    ' Filling the combos sets each SelectedIndex to 0, which fires the
                    ' SelectedIndexChanged handlers that check the tool and custodian radios. The
                    ' Checked assignment further down runs after them and so decides the starting
                    ' option.
                    FillAllCombos()
                    grp_insRecallNotification.Location = New Point(143, 18)
                    grp_insRecallNotification.Visible = True
                    lbl_insRecallDateBefore.Location = New Point(168, 189)
                    lbl_insRecallDateBefore.Visible = True
                    dtp_insRecallBeforeDt.Location = New Point(302, 187)
                    dtp_insRecallBeforeDt.Visible = True
                    dtp_insRecallBeforeDt.Value = System.DateTime.Now
                    picPan5.Location = New Point(134, 12)
                    picPan5.Visible = True
                    ' Must follow FillAllCombos. It overrides the radio checked by the combo
                    ' handlers, so the notice starts with the due-for-calibration option.
                    rdb_insDueForCal.Checked = True
                    btnNext.Enabled = True
                    nCurrentPane = 5
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 5 'Instrument Recall Status
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    FillAllCombos()
                    grp_insRecallStatus.Location = New Point(143, 18)
                    grp_insRecallStatus.Visible = True
                    picPan6.Location = New Point(134, 12)
                    picPan6.Visible = True
                    ' Likewise overrides the custodian radio checked while FillAllCombos filled
                    ' the status custodian combo, so the status report starts with the due-before
                    ' option.
                    rdb_insRecallStatusDueBefore.Checked = True
                    btnNext.Enabled = True
                    nCurrentPane = 6
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 6 'Instrument Information 
                    'double click on form
                    Dim tmp4 As New DataTable
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    lbl_CertificateCalComp.Location = New Point(140, 18)
                    lbl_CertificateCalComp.Visible = True
                    grd_CertificateCalComp.Location = New Point(140, 37)
                    grd_CertificateCalComp.Visible = True
                    tmp4 = Gage.GetAllToolSelectGages("")
                    Dim dx As DataView = tmp4.DefaultView
                    grd_CertificateCalComp.DataSource = dx.ToTable(False, "ToolID", "PartNo", "Description", "Custodian", "CalibrationDue", "Location")
                    picPan3.Location = New Point(134, 12)
                    picPan3.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 7
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 7 'Gage Status Report
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    grp_GenInsStatusReport.Location = New Point(139, 18)
                    grp_GenInsStatusReport.Visible = True
                    picPan8.Location = New Point(134, 12)
                    picPan8.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 8
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 8 ' Instrument Risk Info
                    Dim tmp5 As New DataTable
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    lbl_RiskInsNotification.Location = New Point(140, 18)
                    lbl_RiskInsNotification.Visible = True
                    grd_RiskInsNotification.Location = New Point(140, 37)
                    grd_RiskInsNotification.Visible = True
                    Dim Ds As DataSet = Nothing
                    Dim pg As New List(Of ParameterGroup)
                    ' Queried with mode 0 and an empty parameter list; only the first table of the
                    ' returned DataSet is used.
                    Ds = Rin.GetQueriedData(0, pg)
                    tmp5 = Ds.Tables(0)

                    ' A separate display table of text columns is built instead of binding the
                    ' query result, so column names and date formatting are chosen here. The first
                    ' column, named RINPartNo, is filled from RIN, and
                    ' grd_RiskInsNotification_DoubleClick reads column 0 and passes it to
                    ' Rin.GetCurrentRinTbl.
                    Dim dt As DataTable = New DataTable
                    dt.Columns.Add("RINPartNo")
                    dt.Columns.Add("ToolID")
                    dt.Columns.Add("PartNo")
                    dt.Columns.Add("Description")
                    dt.Columns.Add("Assignee")
                    dt.Columns.Add("Opened")
                    dt.Columns.Add("Closed")
                    Dim nextRow As DataRow
                    For Each mainrow As DataRow In tmp5.Rows
                        nextRow = dt.NewRow
                        nextRow("RINPartNo") = mainrow("RIN")
                        nextRow("ToolID") = mainrow("RINToolID")
                        nextRow("PartNo") = mainrow("RINPartNo")
                        nextRow("Description") = mainrow("RINDescription")
                        nextRow("Assignee") = mainrow("Assignee")
                        ' A blank or whitespace Opened value, or DBNull (whose ToString is empty),
                        ' leaves the cell DBNull. Otherwise the date is written with the short
                        ' date pattern of ci, so its layout follows the lang setting rather than
                        ' the machine culture. Closed follows the same rule below.
                        If mainrow("Opened").ToString().Trim() = "" Then

                        Else
                            nextRow("Opened") = Convert.ToDateTime(mainrow("Opened")).ToString(ci.DateTimeFormat.ShortDatePattern)
                        End If
                        If mainrow("Closed").ToString().Trim() = "" Then

                        Else
                            nextRow("Closed") = Convert.ToDateTime(mainrow("Closed")).ToString(ci.DateTimeFormat.ShortDatePattern)
                        End If
                        dt.Rows.Add(nextRow)
                    Next
                    Dim dx As DataView = tmp5.DefaultView
                    grd_RiskInsNotification.DataSource = dt
                    picPan9.Location = New Point(134, 12)
                    picPan9.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 9
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
                Case 9 'Risk Info Status
                    Label1.Visible = False
                    lbl_reportdesc.visible = False
                    lstReports.visible = False
                    picPan0.Visible = False
                    grp_RiskInsNotificationStatus.Location = New Point(139, 18)
                    grp_RiskInsNotificationStatus.Visible = True
                    picPan10.Location = New Point(134, 12)
                    picPan10.Visible = True
                    btnNext.Enabled = True
                    nCurrentPane = 10
                    btnBack.Enabled = True
                    btnNext.Text = prev_button
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the tool combo and both custodian combos through MyGlobals and selects the first entry
    ''' of each combo that received items. An empty combo keeps SelectedIndex -1, which the checks
    ''' in GetFilter4 and GetFilter5 treat as no condition.
    ''' </summary>
    Private Sub FillAllCombos()
        MyGlobals.LoadGageTools(cmb_insRecallToolID)
        ' will use all filtered/selected gage tools

        MyGlobals.LoadCustodianComboWithValue(cmb_insRecallCustodian)
        ' will use all active custodians ..
        MyGlobals.LoadCustodianComboWithValue(cmb_insRecallStatusCustodian)
        If cmb_insRecallToolID.Items.Count > 0 Then
            cmb_insRecallToolID.SelectedIndex = 0
        End If
        If cmb_insRecallCustodian.Items.Count <> 0 Then
            cmb_insRecallCustodian.SelectedIndex = 0
        End If
        If cmb_insRecallStatusCustodian.Items.Count <> 0 Then
            cmb_insRecallStatusCustodian.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Dispatches to the filter builder of the selected report. Reports 2, 3, 6 and 8 have no
    ''' builder and get an empty string. Each builder returns either an empty string or text
    ''' starting with " WHERE ", with further conditions joined by " and ".
    ''' </summary>
    Private Function GetFilters() As String
        Dim strfilters As String = ""
        Select Case lstReports.SelectedIndex
            Case 0 'Gage Calibration Overdue(Meeting handout)
                strfilters = GetFilter0()
            Case 1 'Schedule Forecast rptScheduleForecast
                strfilters = GetFilter1()

            Case 2 'Gage Calibration Certificate rptCalibrationCertificate
                'double click on form

            Case 3 'Instrument History
                'double click on form

            Case 4 'Instrument Recall Notice
                strfilters = GetFilter4()

            Case 5 'Instrument Recall Status
                strfilters = GetFilter5()

            Case 6 'Instrument Information 
                ' double click on form

            Case 7 'Gage Status Report
                strfilters = GetFilter7()

            Case 8 ' Instrument Risk Info   
                ' double click on form

            Case 9 ' Risk Info Status
                strfilters = GetFilter9()

        End Select

        Return strfilters
    End Function

    ''' <summary>
    ''' Builds the WHERE clause for the overdue report. With all gages chosen, only the cut-off date
    ''' applies; with the filtered list, each filled field of frmFilter adds a condition. Every
    ''' branch uses one idiom: the first condition opens with WHERE, and later ones append with and.
    ''' For example, part number AB plus a selected custodian plus the cut-off gives " WHERE PartNo
    ''' Like '%AB%'  and Custodian Like '%value%'  and CalibrationDue &lt; #mm/dd/yyyy# ".
    ''' </summary>
    Private Function GetFilter0() As String ' Gage Calibration Overdue(Meeting handout) 
        Dim filter As String = ""
        ' Choosing every gage adds nothing here, but the date condition after NextFilter still
        ' applies.
        If rdb_allgagelist.Checked Then
        ElseIf rdb_filteredlist.Checked Then
            'by pass frmFilterwhen no filters is selected
            If frmfilter.cmbRecordFilters.SelectedIndex = 0 Then 'goto next button
                ' Index 0 of the record filter combo is the "All Records" entry added by
                ' btn_filter0_Click. It skips every frmFilter field and goes straight to the
                ' cut-off date.
                GoTo nextFilter
            End If

            If frmfilter.cmbtools.SelectedIndex >= 0 Then 'toolid
                If filter = "" Then
                    ' Single quotes in the value are doubled so the text stays one quoted literal;
                    ' for example, AB'1 becomes 'AB''1'. Tool id is an exact match, while the text
                    ' fields below use Like with % on both sides, a contains test.
                    filter = " WHERE ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If


            ' Emptiness is tested on the trimmed text, but the untrimmed text goes into the
            ' pattern, so leading or trailing spaces become part of the match.
            If frmfilter.txtPartNo.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtDesc.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtLocation.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            ' The custodian combo's SelectedValue is matched with Like and surrounding %, so any
            ' custodian value containing the selected one also matches.
            If frmfilter.cmbCustodian.SelectedIndex >= 0 Then 'Custodian
                If filter = "" Then
                    filter = " WHERE Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                End If
            End If
            'With Custodian checkbox
            If frmfilter.chkShowCustodian.Checked Then
                ' Each checkbox adds an IS NOT NULL test on its own column, so checking several
                ' requires all of those columns to be set.
                If filter = "" Then
                    filter = " WHERE WithCustodian IS NOT NULL "
                Else
                    filter = filter & " and WithCustodian IS NOT NULL "
                End If
            End If
            'With Tool Control checkbox
            If frmfilter.chkShowToolControl.Checked Then
                If filter = "" Then
                    filter = " WHERE InToolControl IS NOT NULL "
                Else
                    filter = filter & " and InToolControl IS NOT NULL "
                End If
            End If
            'With Calibration Lab checkbox
            If frmfilter.chkShowCalibrationLab.Checked Then
                If filter = "" Then
                    filter = " WHERE InCalibration IS NOT NULL "
                Else
                    filter = filter & " and InCalibration IS NOT NULL "
                End If
            End If
            'With out Of Service checkbox
            If frmfilter.chkShowOutOfService.Checked Then
                If filter = "" Then
                    filter = " WHERE OutOfService IS NOT NULL "
                Else
                    filter = filter & " and OutOfService IS NOT NULL "
                End If
            End If
            'Show Instru only
            If frmfilter.chkShowInstrumentOnly.Checked Then
                ' The range is skipped only when both pickers are blank or show the MM/DD/YYYY
                ' placeholder text. If just one is set, the other picker's Value is still used as
                ' a bound. Dates are written month first in the invariant culture and wrapped in
                ' #, so month 3, day 5 gives #03/05/yyyy#.
                If (frmfilter.dtpDueFrom.Text.Trim = "" Or frmfilter.dtpDueFrom.Text.Trim = "MM/DD/YYYY") And (frmfilter.dtpDueTo.Text.Trim = "" Or frmfilter.dtpDueTo.Text.Trim = "MM/DD/YYYY") Then
                    GoTo NextFilter 'no dates to filter
                Else
                    If filter = "" Then 'calibration due date
                        filter = " WHERE CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    Else
                        filter = filter & " and CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    End If
                End If

            End If

        End If

' Reached by falling through or by GoTo. An empty picker text skips the cut-off; otherwise
' CalibrationDue must be strictly earlier than the picked day. Only the date part is formatted, so
' the time of day in Value is dropped.
NextFilter:
        'special filters based on datetimepicker value 
        If dtp_insoverdue.Text.Trim = "" Then
            'skip to the end 
        Else
            If filter = "" Then 'calibration due date
                filter = " WHERE CalibrationDue < #" & CDate(dtp_insoverdue.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            Else
                filter = filter & " and CalibrationDue < #" & CDate(dtp_insoverdue.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            End If
        End If


        Return filter
    End Function

    ''' <summary>
    ''' Applies the same frmFilter conditions as GetFilter0, but reads the schedule forecast radios
    ''' and ends with a CalibrationDue range from start to end instead of a cut-off.
    ''' </summary>
    Private Function GetFilter1() As String 'schedule forecast
        Dim filter As String = ""
        If rdb_allgagelist2.Checked Then
        ElseIf rdb_filteredlist2.Checked Then
            'by pass frmFilterwhen no filters is selected
            If frmfilter.cmbRecordFilters.SelectedIndex = 0 Then 'goto next button
                GoTo nextFilter
            End If

            If frmfilter.cmbtools.SelectedIndex >= 0 Then 'toolid
                If filter = "" Then
                    filter = " WHERE ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If


            If frmfilter.txtPartNo.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtDesc.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtLocation.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.cmbCustodian.SelectedIndex >= 0 Then 'Custodian
                If filter = "" Then
                    filter = " WHERE Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                End If
            End If
            'With Custodian checkbox
            If frmfilter.chkShowCustodian.Checked Then
                If filter = "" Then
                    filter = " WHERE WithCustodian IS NOT NULL "
                Else
                    filter = filter & " and WithCustodian IS NOT NULL "
                End If
            End If
            'With Tool Control checkbox
            If frmfilter.chkShowToolControl.Checked Then
                If filter = "" Then
                    filter = " WHERE InToolControl IS NOT NULL "
                Else
                    filter = filter & " and InToolControl IS NOT NULL "
                End If
            End If
            'With Calibration Lab checkbox
            If frmfilter.chkShowCalibrationLab.Checked Then
                If filter = "" Then
                    filter = " WHERE InCalibration IS NOT NULL "
                Else
                    filter = filter & " and InCalibration IS NOT NULL "
                End If
            End If
            'With out Of Service checkbox
            If frmfilter.chkShowOutOfService.Checked Then
                If filter = "" Then
                    filter = " WHERE OutOfService IS NOT NULL "
                Else
                    filter = filter & " and OutOfService IS NOT NULL "
                End If
            End If
            'Show Instru only
            If frmfilter.chkShowInstrumentOnly.Checked Then
                If (frmfilter.dtpDueFrom.Text.Trim = "" Or frmfilter.dtpDueFrom.Text.Trim = "MM/DD/YYYY") And (frmfilter.dtpDueTo.Text.Trim = "" Or frmfilter.dtpDueTo.Text.Trim = "MM/DD/YYYY") Then
                    GoTo NextFilter 'no dates to filter
                Else
                    If filter = "" Then 'calibration due date
                        filter = " WHERE CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    Else
                        filter = filter & " and CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    End If
                End If

            End If

        End If

NextFilter:

        ' The range is left out only when both pickers are blank; if only one is blank, both
        ' Values are still sent. Between includes both ends, so a start and end on the same day
        ' keep the items due that day.
        If dtp_schforecaststart.Text.Trim = "" And dtp_schforecastend.Text.Trim = "" Then
        Else
            If filter = "" Then 'calibration due date
                filter = " WHERE CalibrationDue between #" & CDate(dtp_schforecaststart.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & CDate(dtp_schforecastend.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            Else
                filter = filter & " and CalibrationDue between #" & CDate(dtp_schforecaststart.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & CDate(dtp_schforecastend.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            End If
        End If
        Return filter

    End Function

    ''' <summary>
    ''' Builds the recall notice filter from this form's controls only. The radios are alternatives:
    ''' due for calibration adds nothing, tool id adds an exact ToolID match, and custodian adds an
    ''' exact Custodian match, unlike the Like used with frmFilter. The before-date condition is
    ''' then appended unless the picker text is blank, giving for example " WHERE Custodian='value'
    ''' and CalibrationDue &lt; #mm/dd/yyyy# ".
    ''' </summary>
    Private Function GetFilter4() As String 'Instrument Recall Notice
        Dim filter As String = ""
        If rdb_insDueForCal.Checked Then
        ElseIf rdb_insRecallToolID.Checked Then
            ' SelectedIndex -1, as with an empty tool combo, adds no condition, so the notice then
            ' covers everything due before the date.
            If cmb_insRecallToolID.SelectedIndex >= 0 Then 'toolid
                If filter = "" Then
                    filter = " WHERE ToolID ='" & cmb_insRecallToolID.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and ToolID ='" & cmb_insRecallToolID.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If
        ElseIf rdb_insRecallCustodian.Checked Then
            If cmb_insRecallCustodian.SelectedIndex >= 0 Then 'with  custodian
                If filter = "" Then
                    filter = " WHERE Custodian='" & cmb_insRecallCustodian.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and Custodian='" & cmb_insRecallCustodian.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If
        End If

        If dtp_insRecallBeforeDt.Text.Trim = "" Then
        Else
            If filter = "" Then 'calibration due date
                filter = " WHERE CalibrationDue < #" & CDate(dtp_insRecallBeforeDt.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            Else
                filter = filter & " and CalibrationDue < #" & CDate(dtp_insRecallBeforeDt.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
            End If
        End If

        Return filter
    End Function

    ''' <summary>
    ''' Recall status uses one condition or the other, not both. The due-before radio gives only the
    ''' date cut-off, and the custodian radio gives only an exact custodian match.
    ''' </summary>
    Private Function GetFilter5() As String 'Instrument Recall Status  
        Dim filter As String = ""
        If rdb_insRecallStatusDueBefore.Checked Then
            ' A blank picker jumps to EndF and returns the empty string.
            If dtp_insRecallStatusDueBefore.Text.Trim = "" Then
                'skip to the end 
                GoTo EndF
            Else
                If filter = "" Then 'calibration due date
                    filter = " WHERE CalibrationDue < #" & CDate(dtp_insRecallStatusDueBefore.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                Else
                    filter = filter & " and CalibrationDue < #" & CDate(dtp_insRecallStatusDueBefore.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                End If
            End If
        ElseIf rdb_insRecallStatusCustodian.Checked Then
            If cmb_insRecallStatusCustodian.SelectedIndex >= 0 Then 'with  custodian
                If filter = "" Then
                    filter = " WHERE Custodian='" & cmb_insRecallStatusCustodian.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and Custodian='" & cmb_insRecallStatusCustodian.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If
        End If

EndF:
        Return filter

    End Function

    ''' <summary>
    ''' Uses the same frmFilter conditions as GetFilter0 but has no date condition after NextFilter,
    ''' so choosing all gages returns an empty string.
    ''' </summary>
    Private Function GetFilter7() As String 'Gage Status Report
        Dim filter As String = ""
        If rdb_GenInsStatusAllGages.Checked Then
        ElseIf rdb_GenInsStatusFilter.Checked Then
            'by pass frmFilterwhen no filters is selected
            If frmfilter.cmbRecordFilters.SelectedIndex = 0 Then 'goto next button
                GoTo nextFilter
            End If

            If frmfilter.cmbtools.SelectedIndex >= 0 Then 'toolid
                If filter = "" Then
                    filter = " WHERE ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                Else
                    filter = filter & " and ToolID ='" & frmfilter.cmbtools.SelectedValue.ToString.Replace("'", "''") & "' "
                End If
            End If


            If frmfilter.txtPartNo.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and PartNo Like '%" & frmfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtDesc.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Description Like '%" & frmfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.txtLocation.Text.ToString.Trim = "" Then
            Else
                If filter = "" Then
                    filter = " WHERE Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Location Like '%" & frmfilter.txtLocation.Text.ToString.Replace("'", "''") & "%' "
                End If
            End If


            If frmfilter.cmbCustodian.SelectedIndex >= 0 Then 'Custodian
                If filter = "" Then
                    filter = " WHERE Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                Else
                    filter = filter & " and Custodian Like '%" & frmfilter.cmbCustodian.SelectedValue.ToString.Replace("'", "''") & "%' "
                End If
            End If
            'With Custodian checkbox
            If frmfilter.chkShowCustodian.Checked Then
                If filter = "" Then
                    filter = " WHERE WithCustodian IS NOT NULL "
                Else
                    filter = filter & " and WithCustodian IS NOT NULL "
                End If
            End If
            'With Tool Control checkbox
            If frmfilter.chkShowToolControl.Checked Then
                If filter = "" Then
                    filter = " WHERE InToolControl IS NOT NULL "
                Else
                    filter = filter & " and InToolControl IS NOT NULL "
                End If
            End If
            'With Calibration Lab checkbox
            If frmfilter.chkShowCalibrationLab.Checked Then
                If filter = "" Then
                    filter = " WHERE InCalibration IS NOT NULL "
                Else
                    filter = filter & " and InCalibration IS NOT NULL "
                End If
            End If
            'With out Of Service checkbox
            If frmfilter.chkShowOutOfService.Checked Then
                If filter = "" Then
                    filter = " WHERE OutOfService IS NOT NULL "
                Else
                    filter = filter & " and OutOfService IS NOT NULL "
                End If
            End If
            'Show Instru only
            If frmfilter.chkShowInstrumentOnly.Checked Then
                If (frmfilter.dtpDueFrom.Text.Trim = "" Or frmfilter.dtpDueFrom.Text.Trim = "MM/DD/YYYY") And (frmfilter.dtpDueTo.Text.Trim = "" Or frmfilter.dtpDueTo.Text.Trim = "MM/DD/YYYY") Then
                    GoTo NextFilter 'no dates to filter
                Else
                    If filter = "" Then 'calibration due date
                        filter = " WHERE CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    Else
                        filter = filter & " and CalibrationDue between #" & frmfilter.dtpDueFrom.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmfilter.dtpDueTo.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                    End If
                End If

            End If

        End If

NextFilter:

        Return filter
    End Function

    ''' <summary>
    ''' Builds the risk notification status filter against RIN columns. All notifications adds
    ''' nothing, and open notifications means Opened set and Closed empty. The filtered list reads
    ''' frmRinFilter: record filter 0 (All Records) adds nothing, 1 (All Open Notifications) adds
    ''' the open test, and any other index uses the individual fields.
    ''' </summary>
    Private Function GetFilter9() As String 'Risk Info Status  
        Dim filter As String = ""
        If rdb_RiskInsNotification.Checked Then
        ElseIf rdb_OpenNotification.Checked Then
            If filter = "" Then
                filter = " WHERE Opened IS NOT NULL and Closed IS NULL "
            Else
                filter = filter & " and Opened IS NOT NULL and Closed IS NULL "
            End If
        ElseIf rdb_FilteredListNotification.Checked Then

            'Filtered List
            If frmrinfilter.cmbRecordFilters.SelectedIndex = 0 Then
            ElseIf frmrinfilter.cmbRecordFilters.SelectedIndex = 1 Then  'All Open Notifications
                If filter = "" Then
                    filter = " WHERE Opened IS NOT NULL and Closed IS NULL "
                Else
                    filter = filter & " and Opened IS NOT NULL and Closed IS NULL "
                End If
            Else
                ' Reached when the record filter is neither 0 nor 1, including -1 when nothing was
                ' chosen. RIN and tool id are exact matches, while part number, description and
                ' assignee use a contains-style Like.
                If frmrinfilter.cmbRinNumber.SelectedIndex >= 0 Then 'RinNumber
                    If filter = "" Then
                        filter = " WHERE RIN ='" & frmrinfilter.cmbRinNumber.SelectedValue.ToString.Replace("'", "''") & "' "
                    Else
                        filter = filter & " and RIN ='" & frmrinfilter.cmbRinNumber.SelectedValue.ToString.Replace("'", "''") & "' "
                    End If
                End If
                If frmrinfilter.cmbToolID.SelectedIndex >= 0 Then 'RinToolID
                    If filter = "" Then
                        filter = " WHERE RINToolID ='" & frmrinfilter.cmbToolID.SelectedValue.ToString.Replace("'", "''") & "' "
                    Else
                        filter = filter & " and RINToolID ='" & frmrinfilter.cmbToolID.SelectedValue.ToString.Replace("'", "''") & "' "
                    End If
                End If

                If frmrinfilter.txtPartNo.Text.ToString.Trim = "" Then
                Else
                    If filter = "" Then
                        filter = " WHERE RINPartNo Like '%" & frmrinfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                    Else
                        filter = filter & " and RINPartNo Like '%" & frmrinfilter.txtPartNo.Text.ToString.Replace("'", "''") & "%' "
                    End If
                End If


                If frmrinfilter.txtDesc.Text.ToString.Trim = "" Then
                Else
                    If filter = "" Then
                        filter = " WHERE RINDescription Like '%" & frmrinfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                    Else
                        filter = filter & " and RINDescription Like '%" & frmrinfilter.txtDesc.Text.ToString.Replace("'", "''") & "%' "
                    End If
                End If


                If frmrinfilter.cmbAssignee.SelectedIndex >= 0 Then 'Assignee
                    If filter = "" Then
                        filter = " WHERE Assignee Like '%" & frmrinfilter.cmbAssignee.SelectedValue.ToString.Replace("'", "''") & "%' "
                    Else
                        filter = filter & " and Assignee Like '%" & frmrinfilter.cmbAssignee.SelectedValue.ToString.Replace("'", "''") & "%' "
                    End If
                End If
                'With Open notification checkbox
                If frmrinfilter.chkShowOpenNotifications.Checked Then
                    If filter = "" Then
                        filter = " WHERE Opened IS NOT NULL and Closed IS NULL "
                    Else
                        filter = filter & " and Opened IS NOT NULL and Closed IS NULL "
                    End If
                End If
                'With Closed notification checkbox
                If frmrinfilter.chkShowClosedNotifications.Checked Then
                    ' Closed notifications only need a Closed value. With both boxes checked, both
                    ' tests are appended and joined with and.
                    If filter = "" Then
                        filter = " WHERE Closed IS NOT NULL "
                    Else
                        filter = filter & " and Closed IS NOT NULL "
                    End If
                End If
                'Show dates only
                If frmrinfilter.chkDateFilter.Checked Then
                    ' This date range is on Opened rather than CalibrationDue. It is skipped only
                    ' when both pickers are blank or show the placeholder.
                    If (frmrinfilter.dtpStart.Text.Trim = "" Or frmrinfilter.dtpStart.Text.Trim = "MM/DD/YYYY") And (frmrinfilter.dtpEnd.Text.Trim = "" Or frmrinfilter.dtpEnd.Text.Trim = "MM/DD/YYYY") Then
                        GoTo NextFilter 'no dates to filter
                    Else
                        If filter = "" Then
                            filter = " WHERE Opened between #" & frmrinfilter.dtpStart.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmrinfilter.dtpEnd.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                        Else
                            filter = filter & " and Opened between #" & frmrinfilter.dtpStart.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & frmrinfilter.dtpEnd.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                        End If
                    End If
                End If
            End If
        End If
NextFilter:

        Return filter
    End Function

    ''' <summary>
    ''' Shared by four filter buttons; the selected report, not the clicked button, decides which
    ''' dialog opens. Opening a dialog first checks that report's filtered-list radio, so the
    ''' matching GetFilter reads the dialog's fields. The record filter combo is cleared and
    ''' refilled each time, so it always holds exactly the two entries whose indexes 0 and 1 the
    ''' builders test.
    ''' </summary>
    Private Sub btn_filter0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filter0.Click, btn_filter2.Click, btn_filter3.Click, btn_filter4.Click

        Select Case lstReports.SelectedIndex
            Case 0 'Gage Calibration Overdue(Meeting handout)
                rdb_filteredlist.Checked = True
                ' Passes the list index of the report to the dialog before it is shown.
                frmfilter.nSelectedPane = lstReports.SelectedIndex
                frmfilter.cmbRecordFilters.Items.Clear()
                frmfilter.cmbRecordFilters.Items.Add("All Records")
                frmfilter.cmbRecordFilters.Items.Add("All Overdue Instruments")
                ' Modal. The dialog's values stay in place after it closes, because the instance
                ' lives as long as the wizard, and GetFilter0, GetFilter1 and GetFilter7 read them
                ' at preview time.
                frmfilter.ShowDialog()
            Case 1
                rdb_filteredlist2.Checked = True
                frmfilter.nSelectedPane = lstReports.SelectedIndex
                frmfilter.cmbRecordFilters.Items.Clear()
                frmfilter.cmbRecordFilters.Items.Add("All Records")
                frmfilter.cmbRecordFilters.Items.Add("All Overdue Instruments")
                frmfilter.ShowDialog()
            ' Reports 2 to 6 and 8 have no filter dialog, so clicking does nothing for them.
            Case 2 'Gage Calibration Certificate rptCalibrationCertificate

            Case 3 'Instrument History

            Case 4 'Instrument Recall Notice

            Case 5 'Instrument Recall Status

            Case 6 'Instrument Information 

            Case 7 'Gage Status Report
                rdb_GenInsStatusFilter.Checked = True
                frmfilter.nSelectedPane = lstReports.SelectedIndex
                frmfilter.cmbRecordFilters.Items.Clear()
                frmfilter.cmbRecordFilters.Items.Add("All Records")
                frmfilter.cmbRecordFilters.Items.Add("All Overdue Instruments")
                frmfilter.ShowDialog()
            Case 8 ' Instrument Risk Info   

            Case 9 ' Risk Info Status
                rdb_FilteredListNotification.Checked = True
                frmrinfilter.nSelectedPane = lstReports.SelectedIndex
                frmrinfilter.cmbRecordFilters.Items.Clear()
                frmrinfilter.cmbRecordFilters.Items.Add("All Records")
                frmrinfilter.cmbRecordFilters.Items.Add("All Open Notifications")

                frmrinfilter.ShowDialog()
        End Select

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Undoes the Next step for the selected report. It hides that report's options controls, puts
    ''' the list pane back at fixed positions, resets nCurrentPane to 0, disables Back and restores
    ''' the next caption so btnNext_Click advances again. The list is hidden while an options pane
    ''' shows, so SelectedIndex cannot change and the case matches the pane that was shown.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Select Case lstReports.SelectedIndex
            Case 0 'Gage Calibration Overdue(Meeting handout)
                picPan1.Visible = False
                grp_insoverdue.Visible = False
                lbl_insoverdue.Visible = False
                dtp_insoverdue.Visible = False
            Case 1 'Schedule Forecast rptScheduleForecast
                picPan2.Visible = False
                grp_schforecast.Visible = False
                lbl_schforecast.Visible = False
                lbl_schforecaststart.Visible = False
                lbl_schforecastend.Visible = False
                dtp_schforecaststart.Visible = False
                dtp_schforecastend.Visible = False
            Case 2 'Gage Calibration Certificate rptCalibrationCertificate
                'double click on form
                picPan3.Visible = False
                lbl_CertificateCalComp.Visible = False
                grd_CertificateCalComp.Visible = False
            Case 3 'Instrument History
                ' double click on form     
                picPan3.Visible = False
                lbl_CertificateCalComp.Visible = False
                grd_CertificateCalComp.Visible = False
            Case 4 'Instrument Recall Notice
                picPan5.Visible = False
                grp_insRecallNotification.Visible = False
                lbl_insRecallDateBefore.Visible = False
                dtp_insRecallBeforeDt.Visible = False
            Case 5 'Instrument Recall Status
                picPan6.Visible = False
                grp_insRecallStatus.Visible = False
            Case 6 'Instrument Information 
                picPan3.Visible = False
                lbl_CertificateCalComp.Visible = False
                grd_CertificateCalComp.Visible = False
            Case 7 'Gage Status Report
                picPan8.Visible = False
                grp_GenInsStatusReport.Visible = False
            Case 8 ' Instrument Risk Info   
                picPan9.Visible = False
                lbl_RiskInsNotification.Visible = False
                grd_RiskInsNotification.Visible = False
            Case 9 ' Risk Info Status
                picPan10.Visible = False
                grp_RiskInsNotificationStatus.Visible = False
        End Select
        'back to list of reports 
        picPan0.Location = New Point(134, 12)
        ' picPan0 goes back to 134,12, the same spot each options pane's picture box takes in
        ' btnNext_Click.
        picPan0.Visible = True
        Label1.Location = New Point(140, 18)
        Label1.Visible = True
        lbl_reportdesc.Location = New Point(331, 51)
        lbl_reportdesc.Visible = True
        lstReports.Location = New Point(139, 45)
        lstReports.Visible = True
        nCurrentPane = 0
        btnBack.Enabled = False
        btnNext.Text = next_button
        ' Refreshes the description for the still-selected report now that the list is visible
        ' again.
        SetLabelDescription()
    End Sub
    ''' <summary>
    ''' Searches only the direct children of containerObj, comparing names case-insensitively after
    ''' trimming, so "btnNext " matches btnNext. Controls is reached late-bound on Object. Any
    ''' exception, such as one from an object without a Controls member, is swallowed, and in that
    ''' case and on no match the result is Nothing.
    ''' </summary>
    Function getControlFromName(ByRef containerObj As Object, ByVal name As String) As Control

        Try

            For Each ctrl As Control In (containerObj.Controls)
                If ctrl.Name.ToUpper.Trim = name.ToUpper.Trim Then
                    Return ctrl
                End If
            Next
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Double-clicking a report acts like pressing Next. While the list is visible the caption is
    ''' next_button, so the Else branch runs.
    ''' </summary>
    Private Sub lstReports_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReports.DoubleClick
        ' Call click 
        btnNext_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs the per-record report for the grid's current row, chosen by the report selected in the
    ''' list. btnNext_Click also calls it for reports 2, 3 and 6. Column 0 holds ToolID because of
    ''' the projection made in the Next step, and nothing happens on an empty grid.
    ''' </summary>
    Private Sub grd_CertificateCalComp_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grd_CertificateCalComp.DoubleClick
        If grd_CertificateCalComp.Rows.Count > 0 Then
            Dim selectedrowindex As Integer = grd_CertificateCalComp.CurrentRow.Index
            Select Case lstReports.SelectedIndex
                Case 2 'Gage Calibration Certificate rptCalibrationCertificate
                    Dim frmCert As New frmCertificate
                    ' The certificate form receives only the tool id. It is shown modally and
                    ' disposed once closed.
                    frmCert.Toolid = grd_CertificateCalComp.Item(0, selectedrowindex).Value
                    frmCert.ShowDialog()
                    frmCert.Dispose()
                Case 3 'Instrument History
                    Dim tmp As frm_rptTest = New frm_rptTest
                    ' History rows are looked up by gage id, which GetGageIDwTool derives from the
                    ' tool id in column 0. The header parameters below come from the current gage
                    ' record for the same tool id.
                    Dim wk1 As DataTable = Gage.GetAllGageHistory(Gage.GetGageIDwTool(grd_CertificateCalComp.Item(0, selectedrowindex).Value))

                    Dim row1 As DataRow = Gage.GetCurrentGage(grd_CertificateCalComp.Item(0, selectedrowindex).Value)
                    Dim wk As New rptInstrumentHistory
                    ' Each header parameter becomes an empty string when the field is blank,
                    ' whitespace or DBNull (whose ToString is empty), and otherwise the field
                    ' converted to String; a Notes value of three spaces gives "". IIf evaluates
                    ' both arguments before choosing, so the field is read either way.
                    wk.Parameters(0).Value = CType(IIf(row1("ToolID").ToString.Trim = "", "", row1("ToolID")), String)
                    wk.Parameters(1).Value = CType(IIf(row1("PartNo").ToString.Trim = "", "", row1("PartNo")), String)
                    wk.Parameters(2).Value = CType(IIf(row1("Description").ToString.Trim = "", "", row1("Description")), String)
                    wk.Parameters(3).Value = CType(IIf(row1("CurrentStatus").ToString.Trim = "", "", row1("CurrentStatus")), String)
                    wk.Parameters(4).Value = CType(IIf(row1("Custodian").ToString.Trim = "", "", row1("Custodian")), String)
                    wk.Parameters(5).Value = CType(IIf(row1("Location").ToString.Trim = "", "", row1("Location")), String)
                    wk.Parameters(6).Value = CType(IIf(row1("Notes").ToString.Trim = "", "", row1("Notes")), String)
                    ' CalibrationDue is passed as text too, using the default string conversion of
                    ' the stored value rather than a chosen date pattern.
                    wk.Parameters(7).Value = CType(IIf(row1("CalibrationDue").ToString.Trim = "", "", row1("CalibrationDue")), String)
                    wk.DataSource = wk1
                    wk.Run()
                    tmp.Text = rm.GetString("Report_Title3_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp.Viewer1.Document = wk.Document
                    tmp.ShowDialog()
                    tmp.Dispose()
                    frmfilter.ClearAllFilters()

                Case 6 'Instrument Information 
                    Dim tmp1 As New frm_rptTest
                    ' Instrument information uses the current-gage table for the tool id directly
                    ' as the report's data source.
                    Dim dt1 As DataTable = Gage.GetCurrentGageTbl(grd_CertificateCalComp.Item(0, selectedrowindex).Value)
                    Dim rpt2 As New rptInsInformation
                    rpt2.DataSource = dt1
                    rpt2.Run()
                    tmp1.Text = rm.GetString("Report_Title6_" + SharedSettings.Value("lang").ToString.Trim)
                    tmp1.Viewer1.Document = rpt2.Document
                    tmp1.ShowDialog()
                    tmp1.Dispose()

                Case Else

            End Select

        End If
    End Sub



    ''' <summary>
    ''' Picking a tool selects the matching radio so GetFilter4 filters by tool id. This also fires
    ''' when FillAllCombos sets index 0, which is why btnNext_Click sets the default radio
    ''' afterwards.
    ''' </summary>
    Private Sub cmb_insRecallToolID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_insRecallToolID.SelectedIndexChanged
        rdb_insRecallToolID.Checked = True
    End Sub

    ''' <summary>
    ''' Same for the custodian alternative of the recall notice.
    ''' </summary>
    Private Sub cmb_insRecallCustodian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_insRecallCustodian.SelectedIndexChanged
        rdb_insRecallCustodian.Checked = True
    End Sub

    ''' <summary>
    ''' Same for the custodian alternative of the recall status report.
    ''' </summary>
    Private Sub cmb_insRecallStatusCustodian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_insRecallStatusCustodian.SelectedIndexChanged
        rdb_insRecallStatusCustodian.Checked = True
    End Sub
    ''' <summary>
    ''' Changing the date chooses the due-before option read by GetFilter5. The current-time
    ''' assignment in frmReportWizard_Load can raise this event as well.
    ''' </summary>
    Private Sub dtp_insRecallStatusDueBefore_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_insRecallStatusDueBefore.ValueChanged
        rdb_insRecallStatusDueBefore.Checked = True
    End Sub

    ''' <summary>
    ''' Runs the risk notification report for the current row of the risk grid, whose column 0 holds
    ''' the RIN value copied in the Next step. btnNext_Click also calls it for report 8, and an
    ''' empty grid does nothing.
    ''' </summary>
    Private Sub grd_RiskInsNotification_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grd_RiskInsNotification.DoubleClick
        If grd_RiskInsNotification.Rows.Count > 0 Then
            Dim selectedrowindex As Integer = grd_RiskInsNotification.CurrentRow.Index
            Dim tmp1 As New frm_rptTest

            Dim dt1 As DataTable = Rin.GetCurrentRinTbl(grd_RiskInsNotification.Item(0, selectedrowindex).Value)
            Dim rpt2 As New rptRiskInsNotification
            rpt2.DataSource = dt1
            rpt2.Run()
            ' The title key uses the same number as the list index, 8.
            tmp1.Text = rm.GetString("Report_Title8_" + SharedSettings.Value("lang").ToString.Trim)
            tmp1.Viewer1.Document = rpt2.Document
            tmp1.ShowDialog()
            tmp1.Dispose()

        End If
    End Sub

End Class
