''' <summary>
''' Layout, text and positions come from the resource file, so edit them in the ActiveReports
''' Designer.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class GageDetails
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Inherits DataDynamics.ActiveReports.ActiveReport
    ''' <summary>
    ''' New calls InitializeComponent once, which creates every control, applies its layout from
    ''' resources, binds the text boxes to data columns and adds the header, detail and footer
    ''' sections in that order, so code that uses the controls must run after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the ActiveReports Designer
        InitializeComponent()
    End Sub


    'Required by the ActiveReports Designer
    'Do not modify the following code.  You can modify it using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Cleanup is left to the base report; this class releases nothing of its own.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' The header is 0.42 in tall, holds only Label1 and lbl_date, and prints at the top of each
    ''' page.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Header 0.42 in + detail 6.58 in + footer 0.06 in is about 7.07 in, and a second detail would
    ''' need about 13.65 in on 11 in paper, so each page holds one gage.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' The footer is 0.0625 in tall and has no controls, so it only reserves a thin strip at the
    ''' foot of each page.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    'Do not modify the following code.  You can modify it using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GageDetails))
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lbl_date = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        'lbl_date
        resources.ApplyResources(Me.lbl_date, "lbl_date")
        Me.lbl_date.Name = "lbl_date"
        'Picture1
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        'Label2
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        'Label4
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        'TextBox1
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.DataField = "PartNo"
        Me.TextBox1.Name = "TextBox1"
        'Shape1
        resources.ApplyResources(Me.Shape1, "Shape1")
        Me.Shape1.LineColor = System.Drawing.Color.Navy
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        'Label5
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        'Label6
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        'Label7
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        'Label8
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        'Label9
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        'Label10
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        'Label11
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        'Label12
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        'Label13
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        'Label14
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        'TextBox2
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.DataField = "ToolID"
        Me.TextBox2.Name = "TextBox2"
        'TextBox3
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.DataField = "Description"
        Me.TextBox3.Name = "TextBox3"
        'TextBox4
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.DataField = "PartNo"
        Me.TextBox4.Name = "TextBox4"
        'TextBox5
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.DataField = "Custodian"
        Me.TextBox5.Name = "TextBox5"
        'TextBox6
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.DataField = "Location"
        Me.TextBox6.Name = "TextBox6"
        'TextBox7
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.DataField = "Path"
        Me.TextBox7.Name = "TextBox7"
        'TextBox8
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.DataField = "Lab"
        Me.TextBox8.Name = "TextBox8"
        'TextBox9
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.DataField = "Custodian"
        Me.TextBox9.Name = "TextBox9"
        'TextBox10
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.DataField = "CalibrationDue"
        Me.TextBox10.Name = "TextBox10"
        'TextBox11
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.DataField = "Notes"
        Me.TextBox11.Name = "TextBox11"
        'PageHeader1
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.lbl_date})
        Me.PageHeader1.Height = 0.4204167!
        Me.PageHeader1.Name = "PageHeader1"
        'Detail1
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture1, Me.Label2, Me.Label3, Me.Label4, Me.TextBox1, Me.Shape1, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11})
        Me.Detail1.Height = 6.583333!
        Me.Detail1.Name = "Detail1"
        'PageFooter1
        Me.PageFooter1.Height = 0.0625!
        Me.PageFooter1.Name = "PageFooter1"
        'GageDetails
        Me.MasterReport = False
        resources.ApplyResources(Me, "$this")
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.645!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' lbl_date has no DataField, so its content comes from its resource entry and not from the
    ''' data.
    ''' </summary>
    Private WithEvents lbl_date As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The image is embedded in the resources and stretched to the control's box, so its aspect
    ''' ratio is not kept.
    ''' </summary>
    Private WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' Label2 to Label14 are all static captions placed in Detail1, with their text taken from
    ''' resources.
    ''' </summary>
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Bound to PartNo, as is TextBox4, so renaming that column must change both.
    ''' </summary>
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Shape1 draws a navy rounded frame in the detail band, and its size and position come from
    ''' resources.
    ''' </summary>
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' TextBox2 to TextBox11 each read one column by its DataField name, so every name must match a
    ''' column in the report's data source.
    ''' </summary>
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to Custodian, as is TextBox5.
    ''' </summary>
    Private WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' TextBox10 shows CalibrationDue as the data source supplies it, since no format is set here.
    ''' </summary>
    Private WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
End Class
