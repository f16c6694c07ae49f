<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptInsRecallNotice
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        '
        ' Required for ActiveReports Designer support
        '
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the Visual Basic Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInsRecallNotice))
    Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox
    Me.Label6 = New DataDynamics.ActiveReports.Label
    Me.Label1 = New DataDynamics.ActiveReports.Label
    Me.lbl_date = New DataDynamics.ActiveReports.Label
    Me.Label3 = New DataDynamics.ActiveReports.Label
    Me.txtAttention = New DataDynamics.ActiveReports.TextBox
    Me.Label2 = New DataDynamics.ActiveReports.Label
    Me.Label4 = New DataDynamics.ActiveReports.Label
    Me.Label5 = New DataDynamics.ActiveReports.Label
    Me.Label7 = New DataDynamics.ActiveReports.Label
    Me.txtToolID = New DataDynamics.ActiveReports.TextBox
    Me.txtPartNo = New DataDynamics.ActiveReports.TextBox
    Me.txtDesc = New DataDynamics.ActiveReports.TextBox
    Me.Label8 = New DataDynamics.ActiveReports.Label
    Me.txtCalibrationDue = New DataDynamics.ActiveReports.TextBox
    Me.Label9 = New DataDynamics.ActiveReports.Label
    Me.Label10 = New DataDynamics.ActiveReports.Label
    Me.txtLocation = New DataDynamics.ActiveReports.TextBox
    Me.Label11 = New DataDynamics.ActiveReports.Label
    Me.Shape1 = New DataDynamics.ActiveReports.Shape
    Me.Label12 = New DataDynamics.ActiveReports.Label
    Me.Line1 = New DataDynamics.ActiveReports.Line
    Me.Label13 = New DataDynamics.ActiveReports.Label
    Me.Label14 = New DataDynamics.ActiveReports.Label
    Me.txtAttention2 = New DataDynamics.ActiveReports.TextBox
    Me.Label15 = New DataDynamics.ActiveReports.Label
    Me.txtCalibrationDue2 = New DataDynamics.ActiveReports.TextBox
    Me.Label16 = New DataDynamics.ActiveReports.Label
    Me.Label17 = New DataDynamics.ActiveReports.Label
    Me.Label18 = New DataDynamics.ActiveReports.Label
    Me.txtToolID2 = New DataDynamics.ActiveReports.TextBox
    Me.txtPartNo2 = New DataDynamics.ActiveReports.TextBox
    Me.txtDesc2 = New DataDynamics.ActiveReports.TextBox
    Me.Line2 = New DataDynamics.ActiveReports.Line
    Me.Label19 = New DataDynamics.ActiveReports.Label
    Me.Label20 = New DataDynamics.ActiveReports.Label
    Me.Label21 = New DataDynamics.ActiveReports.Label
    Me.Label22 = New DataDynamics.ActiveReports.Label
    Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
    Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
    Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
    Me.Label23 = New DataDynamics.ActiveReports.Label
    Me.txtCalibrationDue3 = New DataDynamics.ActiveReports.TextBox
    Me.Label24 = New DataDynamics.ActiveReports.Label
    Me.txtCustodian = New DataDynamics.ActiveReports.TextBox
    Me.Label25 = New DataDynamics.ActiveReports.Label
    Me.txtLocation3 = New DataDynamics.ActiveReports.TextBox
    Me.Label26 = New DataDynamics.ActiveReports.Label
    Me.Label27 = New DataDynamics.ActiveReports.Label
    Me.txtLab = New DataDynamics.ActiveReports.TextBox
    Me.txtNotes = New DataDynamics.ActiveReports.TextBox
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
    Me.Detail1 = New DataDynamics.ActiveReports.Detail
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAttention, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPartNo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCalibrationDue, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAttention2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCalibrationDue2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtToolID2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPartNo2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDesc2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCalibrationDue3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLocation3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLab, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'CrossSectionBox1
    '
    Me.CrossSectionBox1.Bottom = 0.003090768!
    resources.ApplyResources(Me.CrossSectionBox1, "CrossSectionBox1")
    Me.CrossSectionBox1.LineColor = System.Drawing.Color.Navy
    Me.CrossSectionBox1.LineWeight = 3.0!
    Me.CrossSectionBox1.Name = "CrossSectionBox1"
    Me.CrossSectionBox1.Right = 6.467!
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
    '
    'lbl_date
    '
    resources.ApplyResources(Me.lbl_date, "lbl_date")
    Me.lbl_date.Name = "lbl_date"
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
    '
    'txtAttention
    '
    resources.ApplyResources(Me.txtAttention, "txtAttention")
    Me.txtAttention.DataField = "Custodian"
    Me.txtAttention.Name = "txtAttention"
    '
    'Label2
    '
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.Name = "Label2"
    '
    'Label4
    '
    resources.ApplyResources(Me.Label4, "Label4")
    Me.Label4.Name = "Label4"
    '
    'Label5
    '
    resources.ApplyResources(Me.Label5, "Label5")
    Me.Label5.Name = "Label5"
    '
    'Label7
    '
    resources.ApplyResources(Me.Label7, "Label7")
    Me.Label7.Name = "Label7"
    '
    'txtToolID
    '
    resources.ApplyResources(Me.txtToolID, "txtToolID")
    Me.txtToolID.DataField = "ToolID"
    Me.txtToolID.Name = "txtToolID"
    '
    'txtPartNo
    '
    resources.ApplyResources(Me.txtPartNo, "txtPartNo")
    Me.txtPartNo.DataField = "PartNo"
    Me.txtPartNo.Name = "txtPartNo"
    '
    'txtDesc
    '
    resources.ApplyResources(Me.txtDesc, "txtDesc")
    Me.txtDesc.DataField = "Description"
    Me.txtDesc.Name = "txtDesc"
    '
    'Label8
    '
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.Name = "Label8"
    '
    'txtCalibrationDue
    '
    resources.ApplyResources(Me.txtCalibrationDue, "txtCalibrationDue")
    Me.txtCalibrationDue.DataField = "CalibrationDue"
    Me.txtCalibrationDue.Name = "txtCalibrationDue"
    '
    'Label9
    '
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.Name = "Label9"
    '
    'Label10
    '
    resources.ApplyResources(Me.Label10, "Label10")
    Me.Label10.Name = "Label10"
    '
    'txtLocation
    '
    resources.ApplyResources(Me.txtLocation, "txtLocation")
    Me.txtLocation.DataField = "Location"
    Me.txtLocation.Name = "txtLocation"
    '
    'Label11
    '
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.Name = "Label11"
    '
    'Shape1
    '
    resources.ApplyResources(Me.Shape1, "Shape1")
    Me.Shape1.LineColor = System.Drawing.Color.Red
    Me.Shape1.Name = "Shape1"
    Me.Shape1.RoundingRadius = 9.999999!
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
    '
    'Line1
    '
    resources.ApplyResources(Me.Line1, "Line1")
    Me.Line1.LineColor = System.Drawing.Color.CornflowerBlue
    Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0.0!
    Me.Line1.X2 = 6.49!
    Me.Line1.Y1 = 3.067!
    Me.Line1.Y2 = 3.065!
    '
    'Label13
    '
    resources.ApplyResources(Me.Label13, "Label13")
    Me.Label13.Name = "Label13"
    '
    'Label14
    '
    resources.ApplyResources(Me.Label14, "Label14")
    Me.Label14.Name = "Label14"
    '
    'txtAttention2
    '
    resources.ApplyResources(Me.txtAttention2, "txtAttention2")
    Me.txtAttention2.DataField = "Custodian"
    Me.txtAttention2.Name = "txtAttention2"
    '
    'Label15
    '
    resources.ApplyResources(Me.Label15, "Label15")
    Me.Label15.Name = "Label15"
    '
    'txtCalibrationDue2
    '
    resources.ApplyResources(Me.txtCalibrationDue2, "txtCalibrationDue2")
    Me.txtCalibrationDue2.DataField = "CalibrationDue"
    Me.txtCalibrationDue2.Name = "txtCalibrationDue2"
    '
    'Label16
    '
    resources.ApplyResources(Me.Label16, "Label16")
    Me.Label16.Name = "Label16"
    '
    'Label17
    '
    resources.ApplyResources(Me.Label17, "Label17")
    Me.Label17.Name = "Label17"
    '
    'Label18
    '
    resources.ApplyResources(Me.Label18, "Label18")
    Me.Label18.Name = "Label18"
    '
    'txtToolID2
    '
    resources.ApplyResources(Me.txtToolID2, "txtToolID2")
    Me.txtToolID2.DataField = "ToolID"
    Me.txtToolID2.Name = "txtToolID2"
    '
    'txtPartNo2
    '
    resources.ApplyResources(Me.txtPartNo2, "txtPartNo2")
    Me.txtPartNo2.DataField = "PartNo"
    Me.txtPartNo2.Name = "txtPartNo2"
    '
    'txtDesc2
    '
    resources.ApplyResources(Me.txtDesc2, "txtDesc2")
    Me.txtDesc2.DataField = "Description"
    Me.txtDesc2.Name = "txtDesc2"
    '
    'Line2
    '
    resources.ApplyResources(Me.Line2, "Line2")
    Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(237, Byte), Integer))
    Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0.0!
    Me.Line2.X2 = 6.49!
    Me.Line2.Y1 = 5.222!
    Me.Line2.Y2 = 5.22!
    '
    'Label19
    '
    resources.ApplyResources(Me.Label19, "Label19")
    Me.Label19.Name = "Label19"
    '
    'Label20
    '
    resources.ApplyResources(Me.Label20, "Label20")
    Me.Label20.Name = "Label20"
    '
    'Label21
    '
    resources.ApplyResources(Me.Label21, "Label21")
    Me.Label21.Name = "Label21"
    '
    'Label22
    '
    resources.ApplyResources(Me.Label22, "Label22")
    Me.Label22.Name = "Label22"
    '
    'TextBox1
    '
    resources.ApplyResources(Me.TextBox1, "TextBox1")
    Me.TextBox1.DataField = "ToolID"
    Me.TextBox1.Name = "TextBox1"
    '
    'TextBox2
    '
    resources.ApplyResources(Me.TextBox2, "TextBox2")
    Me.TextBox2.DataField = "PartNo"
    Me.TextBox2.Name = "TextBox2"
    '
    'TextBox3
    '
    resources.ApplyResources(Me.TextBox3, "TextBox3")
    Me.TextBox3.DataField = "Description"
    Me.TextBox3.Name = "TextBox3"
    '
    'Label23
    '
    resources.ApplyResources(Me.Label23, "Label23")
    Me.Label23.Name = "Label23"
    '
    'txtCalibrationDue3
    '
    resources.ApplyResources(Me.txtCalibrationDue3, "txtCalibrationDue3")
    Me.txtCalibrationDue3.DataField = "CalibrationDue"
    Me.txtCalibrationDue3.Name = "txtCalibrationDue3"
    '
    'Label24
    '
    resources.ApplyResources(Me.Label24, "Label24")
    Me.Label24.Name = "Label24"
    '
    'txtCustodian
    '
    resources.ApplyResources(Me.txtCustodian, "txtCustodian")
    Me.txtCustodian.DataField = "Custodian"
    Me.txtCustodian.Name = "txtCustodian"
    '
    'Label25
    '
    resources.ApplyResources(Me.Label25, "Label25")
    Me.Label25.Name = "Label25"
    '
    'txtLocation3
    '
    resources.ApplyResources(Me.txtLocation3, "txtLocation3")
    Me.txtLocation3.DataField = "Location"
    Me.txtLocation3.Name = "txtLocation3"
    '
    'Label26
    '
    resources.ApplyResources(Me.Label26, "Label26")
    Me.Label26.Name = "Label26"
    '
    'Label27
    '
    resources.ApplyResources(Me.Label27, "Label27")
    Me.Label27.Name = "Label27"
    '
    'txtLab
    '
    resources.ApplyResources(Me.txtLab, "txtLab")
    Me.txtLab.DataField = "Lab"
    Me.txtLab.Name = "txtLab"
    '
    'txtNotes
    '
    resources.ApplyResources(Me.txtNotes, "txtNotes")
    Me.txtNotes.DataField = "Notes"
    Me.txtNotes.Name = "txtNotes"
    '
    'PageHeader1
    '
    Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.CrossSectionBox1})
    Me.PageHeader1.Height = 0.125!
    Me.PageHeader1.Name = "PageHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.Label1, Me.lbl_date, Me.Label3, Me.txtAttention, Me.Label2, Me.Label4, Me.Label5, Me.Label7, Me.txtToolID, Me.txtPartNo, Me.txtDesc, Me.Label8, Me.txtCalibrationDue, Me.Label9, Me.Label10, Me.txtLocation, Me.Label11, Me.Shape1, Me.Label12, Me.Line1, Me.Label13, Me.Label14, Me.txtAttention2, Me.Label15, Me.txtCalibrationDue2, Me.Label16, Me.Label17, Me.Label18, Me.txtToolID2, Me.txtPartNo2, Me.txtDesc2, Me.Line2, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.Label23, Me.txtCalibrationDue3, Me.Label24, Me.txtCustodian, Me.Label25, Me.txtLocation3, Me.Label26, Me.Label27, Me.txtLab, Me.txtNotes})
    Me.Detail1.Height = 9.378585!
    Me.Detail1.Name = "Detail1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Height = 0.2083333!
    Me.PageFooter1.Name = "PageFooter1"
    '
    'rptInsRecallNotice
    '
    Me.MasterReport = False
    resources.ApplyResources(Me, "$this")
    Me.PageSettings.Margins.Bottom = 0.7!
    Me.PageSettings.Margins.Top = 0.5!
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                "lic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAttention, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPartNo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCalibrationDue, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAttention2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCalibrationDue2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtToolID2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPartNo2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDesc2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCalibrationDue3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLocation3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLab, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_date As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents txtAttention As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents txtToolID As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPartNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents txtCalibrationDue As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents txtLocation As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents txtAttention2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents txtCalibrationDue2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    Private WithEvents txtToolID2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPartNo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDesc2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents Label22 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label23 As DataDynamics.ActiveReports.Label
    Private WithEvents txtCalibrationDue3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents txtCustodian As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label25 As DataDynamics.ActiveReports.Label
    Private WithEvents txtLocation3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label26 As DataDynamics.ActiveReports.Label
    Private WithEvents Label27 As DataDynamics.ActiveReports.Label
    Private WithEvents txtLab As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Private WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
End Class
