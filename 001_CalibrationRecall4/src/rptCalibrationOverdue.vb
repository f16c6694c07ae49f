''' <summary>
''' Defines a fixed-layout ActiveReports report on letter-size paper, with its layout and bindings
''' built by InitializeComponent and the resource file. The page header holds static labels, a red
''' rounded frame and a text box showing the caller-set Parameter1 value. The detail section repeats
''' once per data-source row, and the footer draws a red rule. The caller supplies both the row data
''' and the parameter value before running the report.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptCalibrationOverdue
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Each row is 0.433 inch tall, and Line2 is drawn at 0.419 inch inside it as a separator under
    ''' the five bound text boxes.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Holds only Line3, a red rule three points thick near the top of a 0.25 inch footer.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Draws a header rule at 1.488 inch, spanning 0.01 to 6.459 inch, inside the 1.75 inch header.
    ''' </summary>
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Detail text boxes bind by DataField to ToolID, Description, Custodian, Location and
    ''' CalibrationDue, so the data source must supply those column names.
    ''' </summary>
    Private WithEvents txtToolID As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_date1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustodian As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLocation As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents txtCalibrationdue As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The key "Parameter1" is what the header text box binds to through "param:Parameter1", so
    ''' renaming it breaks that binding. The user is never prompted, so the caller must set the
    ''' value or the header shows the empty default.
    ''' </summary>
    Friend WithEvents Parameter1 As DataDynamics.ActiveReports.Parameter
    ''' <summary>
    ''' Shows Parameter1's value in the page header.
    ''' </summary>
    Friend WithEvents txtParameter11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' Layout and bindings come from InitializeComponent and the resource file. Change them in the
    ''' designer.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup beyond what the base report does.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCalibrationOverdue))
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.lbl_date1 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.txtParameter11 = New DataDynamics.ActiveReports.TextBox
        Me.txtToolID = New DataDynamics.ActiveReports.TextBox
        Me.txtDesc = New DataDynamics.ActiveReports.TextBox
        Me.txtCustodian = New DataDynamics.ActiveReports.TextBox
        Me.txtLocation = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.txtCalibrationdue = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Parameter1 = New DataDynamics.ActiveReports.Parameter
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 1.0E-2!
        Me.Line1.X2 = 6.459!
        Me.Line1.Y1 = 1.488!
        Me.Line1.Y2 = 1.488!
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Shape1
        '
        resources.ApplyResources(Me.Shape1, "Shape1")
        Me.Shape1.LineColor = System.Drawing.Color.Red
        Me.Shape1.LineWeight = 3.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        '
        'txtParameter11
        '
        resources.ApplyResources(Me.txtParameter11, "txtParameter11")
        Me.txtParameter11.DataField = "param:Parameter1"
        Me.txtParameter11.Name = "txtParameter11"
        '
        'txtToolID
        '
        resources.ApplyResources(Me.txtToolID, "txtToolID")
        Me.txtToolID.DataField = "ToolID"
        Me.txtToolID.Name = "txtToolID"
        '
        'txtDesc
        '
        resources.ApplyResources(Me.txtDesc, "txtDesc")
        Me.txtDesc.DataField = "Description"
        Me.txtDesc.Name = "txtDesc"
        '
        'txtCustodian
        '
        resources.ApplyResources(Me.txtCustodian, "txtCustodian")
        Me.txtCustodian.DataField = "Custodian"
        Me.txtCustodian.Name = "txtCustodian"
        '
        'txtLocation
        '
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.DataField = "Location"
        Me.txtLocation.Name = "txtLocation"
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.459!
        Me.Line2.Y1 = 0.419!
        Me.Line2.Y2 = 0.419!
        '
        'txtCalibrationdue
        '
        resources.ApplyResources(Me.txtCalibrationdue, "txtCalibrationdue")
        Me.txtCalibrationdue.DataField = "CalibrationDue"
        Me.txtCalibrationdue.Name = "txtCalibrationdue"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.03!
        Me.Line3.X2 = 6.459001!
        Me.Line3.Y1 = 0.063!
        Me.Line3.Y2 = 6.050006E-02!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Line1, Me.Label6, Me.lbl_date1, Me.Label8, Me.Shape1, Me.txtParameter11})
        Me.PageHeader1.Height = 1.74975!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtToolID, Me.txtDesc, Me.txtCustodian, Me.txtLocation, Me.Line2, Me.txtCalibrationdue})
        Me.Detail1.Height = 0.4328334!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3})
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
        Me.Parameter1.Type = DataDynamics.ActiveReports.Parameter.DataType.String
        '
        'rptCalibrationOverdue
        '
        Me.MasterReport = False
        resources.ApplyResources(Me, "$this")
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Parameters.AddRange(New DataDynamics.ActiveReports.Parameter() {Me.Parameter1})
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParameter11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
