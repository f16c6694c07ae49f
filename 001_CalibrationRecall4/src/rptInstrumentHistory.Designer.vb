<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptInstrumentHistory
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInstrumentHistory))
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.lbl_date1 = New DataDynamics.ActiveReports.Label()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.txtParameter11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter21 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter31 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter41 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter51 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter61 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter71 = New DataDynamics.ActiveReports.TextBox()
        Me.txtParameter81 = New DataDynamics.ActiveReports.TextBox()
        Me.lbl_HistoryDate = New DataDynamics.ActiveReports.Label()
        Me.lbl_HistoryEvent = New DataDynamics.ActiveReports.Label()
        Me.Line4 = New DataDynamics.ActiveReports.Line()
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
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_HistoryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_HistoryEvent, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Line1.LineWeight = 5.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.07!
        Me.Line1.X2 = 6.480001!
        Me.Line1.Y1 = 0.6810001!
        Me.Line1.Y2 = 0.675!
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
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
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.07!
        Me.Line2.X2 = 6.48!
        Me.Line2.Y1 = 2.0!
        Me.Line2.Y2 = 2.004!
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.07!
        Me.Line3.X2 = 6.480001!
        Me.Line3.Y1 = 3.707!
        Me.Line3.Y2 = 3.711!
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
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
        Me.Line4.LineWeight = 5.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.07!
        Me.Line4.X2 = 6.480002!
        Me.Line4.Y1 = 0.046!
        Me.Line4.Y2 = 0.03999996!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.lbl_date1, Me.Line1, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Line2, Me.Label5, Me.Label7, Me.Label8, Me.Line3, Me.Label9, Me.txtParameter11, Me.txtParameter21, Me.txtParameter31, Me.txtParameter41, Me.txtParameter51, Me.txtParameter61, Me.txtParameter71, Me.txtParameter81})
        Me.PageHeader1.Height = 3.75!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lbl_HistoryDate, Me.lbl_HistoryEvent})
        Me.Detail1.Height = 0.5020834!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line4})
        Me.PageFooter1.Height = 0.25!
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
        'rptInstrumentHistory
        '
        Me.MasterReport = False
        resources.ApplyResources(Me, "$this")
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Parameters.AddRange(New DataDynamics.ActiveReports.Parameter() {Me.Parameter1, Me.Parameter2, Me.Parameter3, Me.Parameter4, Me.Parameter5, Me.Parameter6, Me.Parameter7, Me.Parameter8})
        Me.PrintWidth = 6.552!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weigh" & _
                    "t: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-styl" & _
                    "e: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_HistoryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_HistoryEvent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_date1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_HistoryDate As DataDynamics.ActiveReports.Label
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents lbl_HistoryEvent As DataDynamics.ActiveReports.Label
    Friend WithEvents txtParameter11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter21 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter31 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter41 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter51 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter61 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter71 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParameter81 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Parameter1 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter2 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter3 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter4 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter5 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter6 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter7 As DataDynamics.ActiveReports.Parameter
    Friend WithEvents Parameter8 As DataDynamics.ActiveReports.Parameter
End Class
