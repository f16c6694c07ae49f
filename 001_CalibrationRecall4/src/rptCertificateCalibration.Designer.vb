<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptCertificateCalibration
   Inherits DataDynamics.ActiveReports.ActiveReport

  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer 
  'Do not modify it using the code editor.
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
  Protected Overrides Sub Dispose(disposing As Boolean)
    MyBase.Dispose(disposing)
  End Sub

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCertificateCalibration))
    Me.Label6 = New DataDynamics.ActiveReports.Label()
    Me.Line1 = New DataDynamics.ActiveReports.Line()
    Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
    Me.Label8 = New DataDynamics.ActiveReports.Label()
    Me.Label1 = New DataDynamics.ActiveReports.Label()
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.Label3 = New DataDynamics.ActiveReports.Label()
    Me.Label4 = New DataDynamics.ActiveReports.Label()
    Me.Label5 = New DataDynamics.ActiveReports.Label()
    Me.Label7 = New DataDynamics.ActiveReports.Label()
    Me.Label9 = New DataDynamics.ActiveReports.Label()
    Me.Line3 = New DataDynamics.ActiveReports.Line()
    Me.lbltoolid = New DataDynamics.ActiveReports.Label()
    Me.lblPartNo = New DataDynamics.ActiveReports.Label()
    Me.lblDesc = New DataDynamics.ActiveReports.Label()
    Me.Label10 = New DataDynamics.ActiveReports.Label()
    Me.lblLocation = New DataDynamics.ActiveReports.Label()
    Me.Label11 = New DataDynamics.ActiveReports.Label()
    Me.Line4 = New DataDynamics.ActiveReports.Line()
    Me.Label12 = New DataDynamics.ActiveReports.Label()
    Me.Label13 = New DataDynamics.ActiveReports.Label()
    Me.Label14 = New DataDynamics.ActiveReports.Label()
    Me.Line5 = New DataDynamics.ActiveReports.Line()
    Me.Label15 = New DataDynamics.ActiveReports.Label()
    Me.Label16 = New DataDynamics.ActiveReports.Label()
    Me.Label17 = New DataDynamics.ActiveReports.Label()
    Me.Label18 = New DataDynamics.ActiveReports.Label()
    Me.Line6 = New DataDynamics.ActiveReports.Line()
    Me.Label19 = New DataDynamics.ActiveReports.Label()
    Me.txtParameter11 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter21 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter31 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter41 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter51 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter61 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter71 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter81 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter91 = New DataDynamics.ActiveReports.TextBox()
    Me.lblstandard = New DataDynamics.ActiveReports.Label()
    Me.Label2 = New DataDynamics.ActiveReports.Label()
    Me.lblCalibrationDue = New DataDynamics.ActiveReports.Label()
    Me.Label20 = New DataDynamics.ActiveReports.Label()
    Me.Label21 = New DataDynamics.ActiveReports.Label()
    Me.Label22 = New DataDynamics.ActiveReports.Label()
    Me.txtParameter101 = New DataDynamics.ActiveReports.TextBox()
    Me.txtParameter111 = New DataDynamics.ActiveReports.TextBox()
    Me.lbl_date = New DataDynamics.ActiveReports.Label()
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
    Me.Detail1 = New DataDynamics.ActiveReports.Detail()
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
    Me.Parameter1 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter2 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter3 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter4 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter5 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter6 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter7 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter8 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter9 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter10 = New DataDynamics.ActiveReports.Parameter()
    Me.Parameter11 = New DataDynamics.ActiveReports.Parameter()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbltoolid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPartNo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDesc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter31, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter41, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter51, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter61, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter71, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter81, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter91, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblstandard, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCalibrationDue, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter101, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtParameter111, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    '
    'Line1
    '
    resources.ApplyResources(Me.Line1, "Line1")
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 6.467!
    Me.Line1.Y1 = 0.443!
    Me.Line1.Y2 = 0.444!
    '
    'CrossSectionBox1
    '
    Me.CrossSectionBox1.Bottom = 0.6440001!
    resources.ApplyResources(Me.CrossSectionBox1, "CrossSectionBox1")
    Me.CrossSectionBox1.LineWeight = 1.0!
    Me.CrossSectionBox1.Name = "CrossSectionBox1"
    Me.CrossSectionBox1.Right = 6.48!
    '
    'Label8
    '
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.Name = "Label8"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
    '
    'Line2
    '
    resources.ApplyResources(Me.Line2, "Line2")
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0!
    Me.Line2.X2 = 6.467!
    Me.Line2.Y1 = 0.7!
    Me.Line2.Y2 = 0.701!
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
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
    'Label9
    '
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.Name = "Label9"
    '
    'Line3
    '
    resources.ApplyResources(Me.Line3, "Line3")
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.X1 = 0!
    Me.Line3.X2 = 6.467!
    Me.Line3.Y1 = 2.194!
    Me.Line3.Y2 = 2.195!
    '
    'lbltoolid
    '
    resources.ApplyResources(Me.lbltoolid, "lbltoolid")
    Me.lbltoolid.DataField = "ToolID"
    Me.lbltoolid.Name = "lbltoolid"
    '
    'lblPartNo
    '
    resources.ApplyResources(Me.lblPartNo, "lblPartNo")
    Me.lblPartNo.DataField = "PartNo"
    Me.lblPartNo.Name = "lblPartNo"
    '
    'lblDesc
    '
    resources.ApplyResources(Me.lblDesc, "lblDesc")
    Me.lblDesc.DataField = "Description"
    Me.lblDesc.Name = "lblDesc"
    '
    'Label10
    '
    resources.ApplyResources(Me.Label10, "Label10")
    Me.Label10.Name = "Label10"
    '
    'lblLocation
    '
    resources.ApplyResources(Me.lblLocation, "lblLocation")
    Me.lblLocation.DataField = "Location"
    Me.lblLocation.Name = "lblLocation"
    '
    'Label11
    '
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.Name = "Label11"
    '
    'Line4
    '
    resources.ApplyResources(Me.Line4, "Line4")
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.X1 = 0!
    Me.Line4.X2 = 6.467!
    Me.Line4.Y1 = 2.818!
    Me.Line4.Y2 = 2.819!
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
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
    'Line5
    '
    resources.ApplyResources(Me.Line5, "Line5")
    Me.Line5.LineWeight = 1.0!
    Me.Line5.Name = "Line5"
    Me.Line5.X1 = 0!
    Me.Line5.X2 = 6.467!
    Me.Line5.Y1 = 3.432!
    Me.Line5.Y2 = 3.423!
    '
    'Label15
    '
    resources.ApplyResources(Me.Label15, "Label15")
    Me.Label15.Name = "Label15"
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
    'Line6
    '
    resources.ApplyResources(Me.Line6, "Line6")
    Me.Line6.LineWeight = 1.0!
    Me.Line6.Name = "Line6"
    Me.Line6.X1 = 0!
    Me.Line6.X2 = 6.467!
    Me.Line6.Y1 = 4.276004!
    Me.Line6.Y2 = 4.267!
    '
    'Label19
    '
    resources.ApplyResources(Me.Label19, "Label19")
    Me.Label19.Name = "Label19"
    '
    'txtParameter11
    '
    resources.ApplyResources(Me.txtParameter11, "txtParameter11")
    Me.txtParameter11.DataField = "param:Parameter1"
    Me.txtParameter11.Name = "txtParameter11"
    '
    'txtParameter21
    '
    resources.ApplyResources(Me.txtParameter21, "txtParameter21")
    Me.txtParameter21.DataField = "param:Parameter2"
    Me.txtParameter21.Name = "txtParameter21"
    '
    'txtParameter31
    '
    resources.ApplyResources(Me.txtParameter31, "txtParameter31")
    Me.txtParameter31.DataField = "param:Parameter3"
    Me.txtParameter31.Name = "txtParameter31"
    '
    'txtParameter41
    '
    resources.ApplyResources(Me.txtParameter41, "txtParameter41")
    Me.txtParameter41.DataField = "param:Parameter4"
    Me.txtParameter41.Name = "txtParameter41"
    '
    'txtParameter51
    '
    resources.ApplyResources(Me.txtParameter51, "txtParameter51")
    Me.txtParameter51.DataField = "param:Parameter5"
    Me.txtParameter51.Name = "txtParameter51"
    '
    'txtParameter61
    '
    resources.ApplyResources(Me.txtParameter61, "txtParameter61")
    Me.txtParameter61.DataField = "param:Parameter6"
    Me.txtParameter61.Name = "txtParameter61"
    '
    'txtParameter71
    '
    resources.ApplyResources(Me.txtParameter71, "txtParameter71")
    Me.txtParameter71.DataField = "param:Parameter7"
    Me.txtParameter71.Name = "txtParameter71"
    '
    'txtParameter81
    '
    resources.ApplyResources(Me.txtParameter81, "txtParameter81")
    Me.txtParameter81.DataField = "param:Parameter8"
    Me.txtParameter81.Name = "txtParameter81"
    '
    'txtParameter91
    '
    resources.ApplyResources(Me.txtParameter91, "txtParameter91")
    Me.txtParameter91.DataField = "param:Parameter9"
    Me.txtParameter91.Name = "txtParameter91"
    '
    'lblstandard
    '
    resources.ApplyResources(Me.lblstandard, "lblstandard")
    Me.lblstandard.DataField = "CertificateNotes"
    Me.lblstandard.Name = "lblstandard"
    '
    'Label2
    '
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.Name = "Label2"
    '
    'lblCalibrationDue
    '
    resources.ApplyResources(Me.lblCalibrationDue, "lblCalibrationDue")
    Me.lblCalibrationDue.DataField = "CalibrationDue"
    Me.lblCalibrationDue.Name = "lblCalibrationDue"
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
    'txtParameter101
    '
    resources.ApplyResources(Me.txtParameter101, "txtParameter101")
    Me.txtParameter101.DataField = "param:Parameter10"
    Me.txtParameter101.Name = "txtParameter101"
    '
    'txtParameter111
    '
    resources.ApplyResources(Me.txtParameter111, "txtParameter111")
    Me.txtParameter111.DataField = "param:Parameter11"
    Me.txtParameter111.Name = "txtParameter111"
    '
    'lbl_date
    '
    resources.ApplyResources(Me.lbl_date, "lbl_date")
    Me.lbl_date.Name = "lbl_date"
    '
    'PageHeader1
    '
    Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.Line1, Me.CrossSectionBox1})
    Me.PageHeader1.Height = 0.4703334!
    Me.PageHeader1.Name = "PageHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label8, Me.Label1, Me.Line2, Me.Label3, Me.Label4, Me.Label5, Me.Label7, Me.Label9, Me.Line3, Me.lbltoolid, Me.lblPartNo, Me.lblDesc, Me.Label10, Me.lblLocation, Me.Label11, Me.Line4, Me.Label12, Me.Label13, Me.Label14, Me.Line5, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Line6, Me.Label19, Me.txtParameter11, Me.txtParameter21, Me.txtParameter31, Me.txtParameter41, Me.txtParameter51, Me.txtParameter61, Me.txtParameter71, Me.txtParameter81, Me.txtParameter91, Me.lblstandard, Me.Label2, Me.lblCalibrationDue})
    Me.Detail1.Height = 6.208333!
    Me.Detail1.Name = "Detail1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label20, Me.Label21, Me.Label22, Me.txtParameter101, Me.txtParameter111, Me.lbl_date})
    Me.PageFooter1.Height = 0.6770834!
    Me.PageFooter1.Name = "PageFooter1"
    '
    'Parameter1
    '
    Me.Parameter1.DefaultValue = ""
    Me.Parameter1.Key = "Parameter1"
    Me.Parameter1.Prompt = Nothing
    Me.Parameter1.PromptUser = False
    Me.Parameter1.QueryCreated = False
    Me.Parameter1.Tag = Nothing
    Me.Parameter1.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter2
    '
    Me.Parameter2.DefaultValue = ""
    Me.Parameter2.Key = "Parameter2"
    Me.Parameter2.Prompt = Nothing
    Me.Parameter2.PromptUser = False
    Me.Parameter2.QueryCreated = False
    Me.Parameter2.Tag = Nothing
    Me.Parameter2.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter3
    '
    Me.Parameter3.DefaultValue = ""
    Me.Parameter3.Key = "Parameter3"
    Me.Parameter3.Prompt = Nothing
    Me.Parameter3.PromptUser = False
    Me.Parameter3.QueryCreated = False
    Me.Parameter3.Tag = Nothing
    Me.Parameter3.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter4
    '
    Me.Parameter4.DefaultValue = ""
    Me.Parameter4.Key = "Parameter4"
    Me.Parameter4.Prompt = Nothing
    Me.Parameter4.PromptUser = False
    Me.Parameter4.QueryCreated = False
    Me.Parameter4.Tag = Nothing
    Me.Parameter4.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter5
    '
    Me.Parameter5.DefaultValue = ""
    Me.Parameter5.Key = "Parameter5"
    Me.Parameter5.Prompt = Nothing
    Me.Parameter5.PromptUser = False
    Me.Parameter5.QueryCreated = False
    Me.Parameter5.Tag = Nothing
    Me.Parameter5.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter6
    '
    Me.Parameter6.DefaultValue = ""
    Me.Parameter6.Key = "Parameter6"
    Me.Parameter6.Prompt = Nothing
    Me.Parameter6.PromptUser = False
    Me.Parameter6.QueryCreated = False
    Me.Parameter6.Tag = Nothing
    Me.Parameter6.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter7
    '
    Me.Parameter7.DefaultValue = ""
    Me.Parameter7.Key = "Parameter7"
    Me.Parameter7.Prompt = Nothing
    Me.Parameter7.PromptUser = False
    Me.Parameter7.QueryCreated = False
    Me.Parameter7.Tag = Nothing
    Me.Parameter7.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter8
    '
    Me.Parameter8.DefaultValue = ""
    Me.Parameter8.Key = "Parameter8"
    Me.Parameter8.Prompt = Nothing
    Me.Parameter8.PromptUser = False
    Me.Parameter8.QueryCreated = False
    Me.Parameter8.Tag = Nothing
    Me.Parameter8.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter9
    '
    Me.Parameter9.DefaultValue = ""
    Me.Parameter9.Key = "Parameter9"
    Me.Parameter9.Prompt = Nothing
    Me.Parameter9.PromptUser = False
    Me.Parameter9.QueryCreated = False
    Me.Parameter9.Tag = Nothing
    Me.Parameter9.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter10
    '
    Me.Parameter10.DefaultValue = ""
    Me.Parameter10.Key = "Parameter10"
    Me.Parameter10.Prompt = Nothing
    Me.Parameter10.PromptUser = False
    Me.Parameter10.QueryCreated = False
    Me.Parameter10.Tag = Nothing
    Me.Parameter10.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'Parameter11
    '
    Me.Parameter11.DefaultValue = ""
    Me.Parameter11.Key = "Parameter11"
    Me.Parameter11.Prompt = Nothing
    Me.Parameter11.PromptUser = False
    Me.Parameter11.QueryCreated = False
    Me.Parameter11.Tag = Nothing
    Me.Parameter11.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
    '
    'rptCertificateCalibration
    '
    Me.MasterReport = False
    resources.ApplyResources(Me, "$this")
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.Parameters.AddRange(New DataDynamics.ActiveReports.Parameter() {Me.Parameter1, Me.Parameter2, Me.Parameter3, Me.Parameter4, Me.Parameter5, Me.Parameter6, Me.Parameter7, Me.Parameter8, Me.Parameter9, Me.Parameter10, Me.Parameter11})
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbltoolid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPartNo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDesc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter31, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter41, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter51, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter61, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter71, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter81, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter91, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblstandard, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCalibrationDue, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter101, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtParameter111, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

  Private WithEvents Label6 As DataDynamics.ActiveReports.Label
  Private WithEvents Label8 As DataDynamics.ActiveReports.Label
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents Label1 As DataDynamics.ActiveReports.Label
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents Label3 As DataDynamics.ActiveReports.Label
  Private WithEvents Label4 As DataDynamics.ActiveReports.Label
  Private WithEvents Label5 As DataDynamics.ActiveReports.Label
  Private WithEvents Label7 As DataDynamics.ActiveReports.Label
  Private WithEvents Label9 As DataDynamics.ActiveReports.Label
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
  Private WithEvents lbltoolid As DataDynamics.ActiveReports.Label
  Private WithEvents lblPartNo As DataDynamics.ActiveReports.Label
  Private WithEvents lblDesc As DataDynamics.ActiveReports.Label
  Private WithEvents Label10 As DataDynamics.ActiveReports.Label
  Private WithEvents lblLocation As DataDynamics.ActiveReports.Label
  Private WithEvents Label11 As DataDynamics.ActiveReports.Label
  Private WithEvents Line4 As DataDynamics.ActiveReports.Line
  Private WithEvents Label12 As DataDynamics.ActiveReports.Label
  Private WithEvents Label13 As DataDynamics.ActiveReports.Label
  Private WithEvents Label14 As DataDynamics.ActiveReports.Label
  Private WithEvents Line5 As DataDynamics.ActiveReports.Line
  Private WithEvents Label15 As DataDynamics.ActiveReports.Label
  Private WithEvents Label16 As DataDynamics.ActiveReports.Label
  Private WithEvents Label17 As DataDynamics.ActiveReports.Label
  Private WithEvents Label18 As DataDynamics.ActiveReports.Label
  Private WithEvents Line6 As DataDynamics.ActiveReports.Line
  Private WithEvents Label19 As DataDynamics.ActiveReports.Label
  Private WithEvents Label20 As DataDynamics.ActiveReports.Label
  Private WithEvents Label21 As DataDynamics.ActiveReports.Label
  Private WithEvents Label22 As DataDynamics.ActiveReports.Label
  Friend WithEvents txtParameter11 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents Parameter1 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents txtParameter21 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter31 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter41 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter51 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter61 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter71 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter81 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter91 As DataDynamics.ActiveReports.TextBox
  Private WithEvents lblstandard As DataDynamics.ActiveReports.Label
  Friend WithEvents Parameter2 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter3 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter4 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter5 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter6 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter7 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter8 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter9 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents txtParameter101 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents txtParameter111 As DataDynamics.ActiveReports.TextBox
  Friend WithEvents Parameter10 As DataDynamics.ActiveReports.Parameter
  Friend WithEvents Parameter11 As DataDynamics.ActiveReports.Parameter
  Private WithEvents lbl_date As DataDynamics.ActiveReports.Label
  Private WithEvents Label2 As DataDynamics.ActiveReports.Label
  Private WithEvents lblCalibrationDue As DataDynamics.ActiveReports.Label
End Class
