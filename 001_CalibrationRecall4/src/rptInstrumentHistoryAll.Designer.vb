<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptInstrumentHistoryAll
    Inherits DataDynamics.ActiveReports.ActiveReport
    Public Sub New()
        MyBase.New()

        'This call is required by the Active Reports Designer
        InitializeComponent()

    End Sub

    'ActiveReports overrides Dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInstrumentHistoryAll))
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.lbl_date1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.lbl_HistoryDate = New DataDynamics.ActiveReports.Label
        Me.lbl_HistoryEvent = New DataDynamics.ActiveReports.Label
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.txtToolID = New DataDynamics.ActiveReports.TextBox
        Me.txtCalibrationdue = New DataDynamics.ActiveReports.TextBox
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.txtLocation = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.txtCustodian = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtDesc = New DataDynamics.ActiveReports.TextBox
        Me.txtCurrentStatus = New DataDynamics.ActiveReports.TextBox
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.txtPartNumber = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_HistoryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_HistoryEvent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lbl_date1
        '
        resources.ApplyResources(Me.lbl_date1, "lbl_date1")
        Me.lbl_date1.Name = "lbl_date1"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Red
        Me.Line1.LineWeight = 5
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.07!
        Me.Line1.X2 = 6.48!
        Me.Line1.Y1 = 0.6440001!
        Me.Line1.Y2 = 0.648!
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.LineWeight = 1
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.04999999!
        Me.Line2.X2 = 6.46!
        Me.Line2.Y1 = 1.333!
        Me.Line2.Y2 = 1.337!
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.LineWeight = 1
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.05!
        Me.Line3.X2 = 6.460001!
        Me.Line3.Y1 = 3.102!
        Me.Line3.Y2 = 3.106!
        '
        'lbl_HistoryDate
        '
        resources.ApplyResources(Me.lbl_HistoryDate, "lbl_HistoryDate")
        Me.lbl_HistoryDate.DataField = "EventDate"
        Me.lbl_HistoryDate.Name = "lbl_HistoryDate"
        '
        'lbl_HistoryEvent
        '
        resources.ApplyResources(Me.lbl_HistoryEvent, "lbl_HistoryEvent")
        Me.lbl_HistoryEvent.DataField = "Event"
        Me.lbl_HistoryEvent.Name = "lbl_HistoryEvent"
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line4.LineWeight = 5
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.05!
        Me.Line4.X2 = 6.460002!
        Me.Line4.Y1 = 0.07700001!
        Me.Line4.Y2 = 0.07099997!
        '
        'txtToolID
        '
        resources.ApplyResources(Me.txtToolID, "txtToolID")
        Me.txtToolID.DataField = "ToolID"
        Me.txtToolID.Name = "txtToolID"
        '
        'txtCalibrationdue
        '
        resources.ApplyResources(Me.txtCalibrationdue, "txtCalibrationdue")
        Me.txtCalibrationdue.DataField = "CalibrationDue"
        Me.txtCalibrationdue.Name = "txtCalibrationdue"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.Name = "txtNotes"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtLocation
        '
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.DataField = "Location"
        Me.txtLocation.Name = "txtLocation"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtCustodian
        '
        resources.ApplyResources(Me.txtCustodian, "txtCustodian")
        Me.txtCustodian.DataField = "Custodian"
        Me.txtCustodian.Name = "txtCustodian"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtDesc
        '
        resources.ApplyResources(Me.txtDesc, "txtDesc")
        Me.txtDesc.DataField = "Description"
        Me.txtDesc.Name = "txtDesc"
        '
        'txtCurrentStatus
        '
        resources.ApplyResources(Me.txtCurrentStatus, "txtCurrentStatus")
        Me.txtCurrentStatus.DataField = "CurrentStatus"
        Me.txtCurrentStatus.Name = "txtCurrentStatus"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtPartNumber
        '
        resources.ApplyResources(Me.txtPartNumber, "txtPartNumber")
        Me.txtPartNumber.DataField = "PartNo"
        Me.txtPartNumber.Name = "txtPartNumber"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0520833!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lbl_HistoryDate, Me.lbl_HistoryEvent})
        Me.Detail1.Height = 0.5020834!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.1770833!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label7, Me.Label8, Me.Line3, Me.Label9, Me.Line2, Me.txtToolID, Me.txtPartNumber, Me.txtDesc, Me.txtCurrentStatus, Me.txtLocation, Me.txtCalibrationdue, Me.txtCustodian, Me.txtNotes})
        Me.GroupHeader1.DataField = "ToolID"
        Me.GroupHeader1.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.GroupHeader1.Height = 3.20025!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line4})
        Me.GroupFooter1.Height = 0.1875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.lbl_date1, Me.Line1})
        Me.ReportHeader1.Height = 0.7187499!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.25!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'rptInstrumentHistoryAll
        '
        Me.MasterReport = False
        resources.ApplyResources(Me, "$this")
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.499917!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" & _
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_HistoryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_HistoryEvent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_date1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents lbl_HistoryDate As DataDynamics.ActiveReports.Label
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents lbl_HistoryEvent As DataDynamics.ActiveReports.Label
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents txtToolID As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents txtPartNumber As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCurrentStatus As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLocation As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCalibrationdue As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustodian As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
End Class
