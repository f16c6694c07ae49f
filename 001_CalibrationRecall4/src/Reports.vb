Imports System.Collections.Generic
Imports DataDynamics.ActiveReports

Public Class Reports

#Region " Variables/Enums/Constructors "
  ''' <summary>
  ''' Resource lookups against the ReportDetails resources compiled into the executing assembly; the
  ''' base name must match the embedded resource name, or any lookup through it fails.
  ''' </summary>
  Private rm As System.Resources.ResourceManager = New System.Resources.ResourceManager("CalibrationRecall4.ReportDetails", System.Reflection.Assembly.GetExecutingAssembly())
  ''' <summary>
  ''' Set once by the constructor and read only by GetFileBasedReportName to load Settings; the
  ''' shared report methods never touch it.
  ''' </summary>
  Private _ConnectionString As String

#End Region

#Region " Shared Properties "

  ''' <summary>
  ''' An instance exists only to carry the connection string for ShowReport. Nothing checks it here,
  ''' so a bad string shows up later as a swallowed Settings failure, which makes ShowReport use the
  ''' embedded report.
  ''' </summary>
  Friend Sub New(ConnectionString As String)
    _ConnectionString = ConnectionString
  End Sub

  ''' <summary>
  ''' These shared properties hold nothing themselves; each read returns whatever frmMain holds at
  ''' that moment.
  ''' </summary>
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

  ''' <summary>
  ''' Only the first table of ds is bound, under its own TableName, so the report definition's
  ''' dataset must carry that same name; other data reaches subreports only through
  ''' SubReportCallback. Any exception, such as a DataSet with no tables or a missing report, is
  ''' shown in a message box and not rethrown, so the caller cannot tell the report failed.
  ''' </summary>
  Friend Sub ShowReport(ReportName As String, ds As DataSet, SubReportCallback As Microsoft.Reporting.WinForms.SubreportProcessingEventHandler)
    Try

      Dim dataSourceList As List(Of Microsoft.Reporting.WinForms.ReportDataSource) = New List(Of Microsoft.Reporting.WinForms.ReportDataSource)()

      dataSourceList.Add(New Microsoft.Reporting.WinForms.ReportDataSource(ds.Tables(0).TableName, ds.Tables(0)))

      Using f As New frmReport()
        ' A non-empty result means the file was found on disk; in every other case, including no
        ' configured reports path, the embedded resource branch runs. The two SetReportOptions
        ' overloads take their arguments in different orders.
        Dim FileName As String = GetFileBasedReportName(ReportName)
        If Not String.IsNullOrEmpty(FileName) Then
          'file based report
          f.SetReportOptions(dataSourceList, SubReportCallback, FileName)
        Else
          'embedded resource based report - the first parameter is the resource name
          f.SetReportOptions(GetResourceName(ReportName), dataSourceList, SubReportCallback)
        End If
        ' ShowDialog blocks until the user closes the viewer, and the Using block then disposes
        ' the form.
        f.ShowDialog()
      End Using

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' The saved query identified by queryid, with the chosen sort and parameter groups, is turned
  ''' into SQL by Rin and listed in the RINStatus layout. Unlike ShowReport there is no Try here, so
  ''' a missing .rpx file or a failing query propagates to the caller.
  ''' </summary>
  Friend Shared Sub RINStatus(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String
    ' TrimEnd removes any trailing separator from the base directory before the literal backslash
    ' is appended, so a base directory ending in App\ gives App\ActiveReport\RINStatus.rpx with no
    ' doubled separator.
    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\RINStatus.rpx"

    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using

    ' SetupLabels walks the sections of the loaded layout, so it has to run after LoadLayout;
    ' called earlier it would find no labels to rename.
    SetupLabels(rpt)

    Dim sQuery As String = Rin.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    rpt.DataSource = Rin.DataHelper.ExecuteDataset(sQuery)
    ' The report binds by DataMember, set to the first table's name; DirectCast requires that
    ' ExecuteDataset returned a DataSet and throws otherwise.
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    ' Run renders the pages before the document is handed over; Show is non-modal, so the method
    ' returns at once and each call opens another viewer window.
    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()

  End Sub

  ''' <summary>
  ''' Single-record version: RINID is an Integer, so the concatenated text is just its digits, e.g.
  ''' 42 gives a WHERE clause of RINID=42.
  ''' </summary>
  Friend Shared Sub RINDetail(RINID As Integer)
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\RINDetail.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    rpt.DataSource = Rin.DataHelper.ExecuteDataset("Select * From tblRiskInstruments where RINID=" & RINID)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Query-driven version of the same RINDetail layout; it uses the two-argument GetQueriedSQL
  ''' overload, so no sort settings reach the SQL.
  ''' </summary>
  Friend Shared Sub RINDetail(queryid As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\RINDetail.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Rin.GetQueriedSQL(queryid, params)
    rpt.DataSource = Rin.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Same steps as RINStatus, but the SQL comes from Gage and the layout is
  ''' ListGeneralInstrumentStatus.
  ''' </summary>
  Friend Shared Sub GeneralInstrumentStatus(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListGeneralInstrumentStatus.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()

  End Sub

  ''' <summary>
  ''' Shows one gage from tblgages, selected by its integer GageID.
  ''' </summary>
  Friend Shared Sub GeneralInstrumentInformation(GageID As Integer)
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailGeneralInstrumentInfo.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    rpt.DataSource = Gage.DataHelper.ExecuteDataset("Select * From tblgages where gageid=" & GageID)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Fills the same detail layout as the GageID overload, but with every row returned by the saved
  ''' query.
  ''' </summary>
  Friend Shared Sub GeneralInstrumentInformation(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String
    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailGeneralInstrumentInfo.rpx"

    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, params)
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Each Gage call takes the full SQL text and returns a new one, so the order matters: the saved
  ''' query is built first, then the CalibrationDue condition from BuildQueryParameterIsNull is
  ''' added, and AddOrderBy is applied last to the combined text.
  ''' </summary>
  Friend Shared Sub InstrumentRecallStatusReport(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListInstrumentRecallStatus.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using

    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    sQuery = Gage.BuildQueryParameterIsNull("CalibrationDue", sQuery, False)
    sQuery = Gage.AddOrderBy(sQuery, "CalibrationDue")
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()

  End Sub

  ''' <summary>
  ''' Recall notice for one gage, selected by GageID from tblgages.
  ''' </summary>
  Friend Shared Sub InstrumentRecallNotice(GageID As Integer)
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailInstrumentRecall.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    rpt.DataSource = Gage.DataHelper.ExecuteDataset("Select * From tblgages where gageid=" & GageID)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()

  End Sub

  ''' <summary>
  ''' Recall notices for every gage the saved query returns, with the same CalibrationDue condition
  ''' and ordering as InstrumentRecallStatusReport.
  ''' </summary>
  Friend Shared Sub InstrumentRecallNotice(queryid As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailInstrumentRecall.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, params)
    sQuery = Gage.BuildQueryParameterIsNull("CalibrationDue", sQuery, False)
    sQuery = Gage.AddOrderBy(sQuery, "CalibrationDue")
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()

  End Sub

  ''' <summary>
  ''' Master-detail report: the main layout shows the gage row and SubReport1 in the Detail1 section
  ''' shows that gage's tblHistory rows. The history DataSet is fetched once for GageID and bound
  ''' directly to the subreport, not queried again per detail row.
  ''' </summary>
  Friend Shared Sub InstrumentHistoryReport(GageID As Integer)
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String
    Dim ReportDefFileSpecStrSub1 As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailInstrumentHistory.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    ReportDefFileSpecStrSub1 = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailInstrumentHistorySub1.rpx"

    'Detail Level Sub Report
    Using srStream1 As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStrSub1)
      ' The subreport control gets a new ActiveReport, and the Sub1 layout is loaded into it. The
      ' section and control names must match the .rpx; a missing one makes the lookup return
      ' Nothing and the next member access throws.
      DirectCast(rpt.Sections("Detail1").Controls("SubReport1"), SubReport).Report = New DataDynamics.ActiveReports.ActiveReport
      DirectCast(rpt.Sections("Detail1").Controls("SubReport1"), SubReport).Report.LoadLayout(srStream1)
    End Using

    ' Only the main report's sections are passed to SetupLabels, so labels inside the subreport
    ' keep their designer text.
    SetupLabels(rpt)

    rpt.DataSource = Gage.DataHelper.ExecuteDataset("Select * From tblgages where gageid=" & GageID)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    'Detail Level Sub Report
    DirectCast(rpt.Sections("Detail1").Controls("SubReport1"), SubReport).Report.DataSource = Gage.DataHelper.ExecuteDataset("Select * from tblHistory where gageid=" & GageID)
    DirectCast(rpt.Sections("Detail1").Controls("SubReport1"), SubReport).Report.DataMember = DirectCast(DirectCast(rpt.Sections("Detail1").Controls("SubReport1"), SubReport).Report.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Fills a calibration certificate from values the caller passes as strings, plus the gage row
  ''' found by ToolID. Each value is written straight into a named control, and some are Labels and
  ''' some TextBoxes; the CType target must match the control type in the .rpx, or the cast throws
  ''' InvalidCastException.
  ''' </summary>
  Friend Shared Sub CalibrationCertificateReport(ToolID As String, Temperature As String, DateCalibrated As String, Humidity As String, Notes As String, submittedBy As String, SubmittedTo As String, AsReceived As String, AsLeft As String, CalibrationProcedure As String, PerformedBy As String, ApprovedBy As String)
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\DetailCalibrationCertificate.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    ' These values are written after SetupLabels, so they win over any tag-based label text on the
    ' same controls.
    With rpt.Sections("Detail1")
      CType(.Controls("lblTemperature"), DataDynamics.ActiveReports.Label).Text = Temperature
      CType(.Controls("lblDateCalibrated"), DataDynamics.ActiveReports.Label).Text = DateCalibrated
      CType(.Controls("lblHumidity"), DataDynamics.ActiveReports.Label).Text = Humidity
      CType(.Controls("lblNotes"), DataDynamics.ActiveReports.Label).Text = Notes
      CType(.Controls("lblSubmittedBy"), DataDynamics.ActiveReports.TextBox).Text = submittedBy
      CType(.Controls("lblSubmittedTo"), DataDynamics.ActiveReports.TextBox).Text = SubmittedTo
      CType(.Controls("lblAsReceived"), DataDynamics.ActiveReports.Label).Text = AsReceived
      CType(.Controls("lblAsLeft"), DataDynamics.ActiveReports.Label).Text = AsLeft
      CType(.Controls("lblCalibrationProcedure"), DataDynamics.ActiveReports.TextBox).Text = CalibrationProcedure
      CType(.Controls("lblPerformedBy"), DataDynamics.ActiveReports.Label).Text = PerformedBy
      CType(.Controls("lblApprovedBy"), DataDynamics.ActiveReports.Label).Text = ApprovedBy
    End With

    ' ToolID is a string, so it goes through Helpers.HandleApostropheValues before being placed
    ' between single quotes in the WHERE clause.
    rpt.DataSource = Gage.DataHelper.ExecuteDataset("Select * From tblgages where toolid='" & Helpers.HandleApostropheValues(ToolID) & "'")
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Same CalibrationDue condition as the recall reports, with ordering set explicitly to ascending
  ''' so the earliest due dates come first.
  ''' </summary>
  Friend Shared Sub CalibrationScheduleReport(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListCalibrationSchedule.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    sQuery = Gage.BuildQueryParameterIsNull("CalibrationDue", sQuery, False)
    sQuery = Gage.AddOrderBy(sQuery, "CalibrationDue ASC")
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' GageListReport1 and GageListReport2 differ only in the layout file, ListCalibration1 or
  ''' ListCalibration2, bound to the same query result.
  ''' </summary>
  Friend Shared Sub GageListReport1(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListCalibration1.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  Friend Shared Sub GageListReport2(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListCalibration2.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Adds a condition that CalibrationDue is on or before today to the saved query, then orders by
  ''' due date ascending, so the longest-overdue gages come first.
  ''' </summary>
  Friend Shared Sub CalibrationOverdueReport(queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup))
    Dim newRptWindow As New frmActiveReportViewer
    Dim rpt As New ActiveReport
    Dim ReportDefFileSpecStr As String

    ReportDefFileSpecStr = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) + "\ActiveReport\ListCalibrationOverdue.rpx"
    Using srStream As System.Xml.XmlReader = System.Xml.XmlReader.Create(ReportDefFileSpecStr)
      rpt.LoadLayout(srStream)
    End Using
    SetupLabels(rpt)

    Dim sQuery As String = Gage.GetQueriedSQL(queryid, sortfield, sortdirection, params)
    ' Formatting with InvariantCulture keeps month-first order and slash separators whatever the
    ' machine's regional settings; the Date argument and the <= operator are passed on to
    ' Gage.BuildQueryParameter.
    sQuery = Gage.BuildQueryParameter("CalibrationDue", Date.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), sQuery, "<=", "Date")
    sQuery = Gage.AddOrderBy(sQuery, "CalibrationDue ASC")
    rpt.DataSource = Gage.DataHelper.ExecuteDataset(sQuery)
    rpt.DataMember = DirectCast(rpt.DataSource, DataSet).Tables(0).TableName

    rpt.Run()
    newRptWindow.Viewer.Document = rpt.Document
    newRptWindow.Show()
  End Sub

  ''' <summary>
  ''' Only Label controls with a non-empty Tag are changed; TextBoxes and untagged labels keep their
  ''' designer text. The Tag is looked up first with MyGlobals.GetFieldLabel; if that gives nothing
  ''' and the tag starts with t0, LanguageSupport.GetText is tried. If both give nothing, the label
  ''' is left as designed, e.g. a tag with no field label that does not start with t0 changes
  ''' nothing.
  ''' </summary>
  Friend Shared Sub SetupLabels(ByVal rpt As ActiveReport)
    Dim str As String = String.Empty
    For Each sect As Section In rpt.Sections
      For Each rptControl As DataDynamics.ActiveReports.Label In sect.Controls.OfType(Of DataDynamics.ActiveReports.Label)()
        If Not String.IsNullOrEmpty(rptControl.Tag) Then
          str = MyGlobals.GetFieldLabel(CStr(rptControl.Tag))
          If String.IsNullOrEmpty(str) Then
            If rptControl.Tag.ToString.StartsWith("t0") Then
              str = LanguageSupport.GetText(CStr(rptControl.Tag))
            End If
          End If
          If Not String.IsNullOrEmpty(str) Then
            rptControl.Text = str
          End If
          str = String.Empty
        End If
      Next
    Next
  End Sub

#End Region

  ''' <summary>
  ''' Returns a full path only when that file exists, otherwise Nothing. Failures reading Settings
  ''' or building the path are swallowed, so every problem ends in the embedded-resource fallback.
  ''' </summary>
  Private Function GetFileBasedReportName(ReportName As String) As String
    If Not String.IsNullOrEmpty(ReportName) Then
      Dim ReportPath As String = Nothing
      Try
        Dim set0 As Settings = Settings.GetSettings(_ConnectionString)
        If Not IsNothing(set0) Then
          ' With no ReportsPath configured, ReportPath stays Nothing, and File.Exists then returns
          ' False, so ReportName alone is never looked up relative to the working directory.
          If Not String.IsNullOrEmpty(set0.ReportsPath) Then
            ReportPath = set0.ReportsPath
          End If
        End If
      Catch ex As Exception
      End Try
      Try
        If Not String.IsNullOrEmpty(ReportPath) Then
          ' Path.Combine joins folder and name, e.g. a Reports folder and Gages.rdlc give
          ' Reports\Gages.rdlc; a rooted ReportName replaces the folder entirely.
          ReportPath = System.IO.Path.Combine(ReportPath, ReportName)
        End If
        If System.IO.File.Exists(ReportPath) Then
          Return ReportPath
        End If
      Catch ex As Exception
      End Try
    End If
    Return Nothing
  End Function

  ''' <summary>
  ''' Shows any DataSet as a generated report: the first table's rows are sorted to match the
  ''' current grid and registered as MyData, so the generated definition's dataset must use that
  ''' name for rows to appear. Errors are shown in a message box after the cursor is reset.
  ''' </summary>
  Friend Shared Sub ShowDynamicReport(ds As DataSet, FieldInfoList As List(Of Rdl.RdlFieldInfo), HeadingText As String)
    Try
      ' The wait cursor is reset both before the modal dialog opens and in the Catch, so it does
      ' not stay on while viewing or after a failure.
      frmMain.Cursor = Cursors.WaitCursor

      Dim dataSourceList As List(Of Microsoft.Reporting.WinForms.ReportDataSource) = New List(Of Microsoft.Reporting.WinForms.ReportDataSource)()

      Dim dv As DataView

      ' DefaultView belongs to the table, so the Sort set here also changes the order seen by
      ' anything else bound to that view.
      dv = ds.Tables(0).DefaultView
      If IsNothing(frmMain.CurrentView().GetGridView.SortedColumn) Then
        ' With no sorted grid column, the first grid column's property is used; a sort string with
        ' no direction sorts ascending.
        dv.Sort = frmMain.CurrentView().GetGridView().Columns(0).DataPropertyName
      Else
        ' Example: a grid sorted descending on a column whose DataPropertyName is ToolID gives a
        ' Sort of ToolID DESC; any other sort order gives ASC.
        dv.Sort = frmMain.CurrentView().GetGridView.SortedColumn.DataPropertyName & IIf(frmMain.CurrentView().GetGridView.SortOrder = System.Windows.Forms.SortOrder.Descending, " DESC", " ASC")
      End If

      'Using the initial ds (DataView) as the data source
      dataSourceList.Add(New Microsoft.Reporting.WinForms.ReportDataSource("MyData", dv))

      ' A Nothing FieldInfoList is replaced by one built from every column of the first table.
      Dim XmlReport As String = GetDynamicReportXML(ds, FieldInfoList, HeadingText)

      Using f As New frmReport()
        frmMain.Cursor = Cursors.Default
        f.SetXMLReportOptions(XmlReport, dataSourceList)
        f.ShowDialog()
      End Using

    Catch ex As Exception
      frmMain.Cursor = Cursors.Default
      MsgBox(ex.Message)

    End Try

  End Sub

  ''' <summary>
  ''' Manifest resource names are the assembly's simple name, a dot, then reportName; reportName
  ''' must already include any folder prefix and the extension.
  ''' </summary>
  Private Shared Function GetResourceName(reportName As String) As String
    Return Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & reportName
  End Function

  ''' <summary>
  ''' Reads an embedded report definition as text decoded with Encoding.Unicode (UTF-16), so the
  ''' resource must be stored in that encoding. A missing resource makes GetManifestResourceStream
  ''' return Nothing, and the StreamReader constructor then throws.
  ''' </summary>
  Private Shared Function GetReportXML(reportName As String) As String
    Dim resourceName As String = GetResourceName(reportName)
    Dim sb As New System.Text.StringBuilder

    Using strm As System.IO.Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
      Using sr As New System.IO.StreamReader(strm, System.Text.Encoding.Unicode)
        sb.Append(sr.ReadToEnd())
      End Using
    End Using

    Return sb.ToString
  End Function

  ''' <summary>
  ''' Turns the field list and optional heading into report definition XML through Rdl.RdlGenerator
  ''' and returns the generator's GetXml result.
  ''' </summary>
  Private Shared Function GetDynamicReportXML(ds As DataSet, fieldInfoList As List(Of Rdl.RdlFieldInfo), headingText As String) As String

    If IsNothing(fieldInfoList) Then
      fieldInfoList = GetFieldInfoList(ds)
    End If

    Using strm As New System.IO.MemoryStream
      Dim rdlGen As New Rdl.RdlGenerator(fieldInfoList)
      rdlGen.HeadingText = headingText 'could be nothing, that's okay. The HeadingText will not be set in this case.
      Return rdlGen.GetXml
    End Using
  End Function

  ''' <summary>
  ''' Builds one RdlFieldInfo per column of the first table, in column order, passing the column
  ''' name for both name arguments, True, and 2.5. A table with no columns gives an empty list, and
  ''' a DataSet with no tables throws.
  ''' </summary>
  Private Shared Function GetFieldInfoList(ds As DataSet) As List(Of Rdl.RdlFieldInfo)
    Dim fieldList As New List(Of Rdl.RdlFieldInfo)

    Dim dt As DataTable = ds.Tables(0)

    For Each dc As DataColumn In dt.Columns
      fieldList.Add(New Rdl.RdlFieldInfo(dc.ColumnName, dc.ColumnName, True, 2.5D))
    Next

    Return fieldList
  End Function

  ''' <summary>
  ''' Returns the first table's column names in column order; like GetFieldInfoList it throws when
  ''' the DataSet has no tables.
  ''' </summary>
  Private Shared Function GetFields(ds As DataSet) As List(Of String)

    Dim fieldList As New List(Of String)

    Dim dt As DataTable = ds.Tables(0)

    For Each dc As DataColumn In dt.Columns
      fieldList.Add(dc.ColumnName)
    Next

    Return fieldList

  End Function

End Class
