''' <summary>
''' Label texts and positions load from resource entries keyed by each control's name, so renaming a
''' control without renaming its resource entry leaves that control with defaults.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptInsInformation
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Holds Label6, lbl_date1 and Line1 in a 0.84375 inch band that prints on each page, so Line1
    ''' at about Y 0.758 stays inside it.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Repeats once per data row, 3.760417 inches tall, holding every caption label, Line2 and the
    ''' ten bound text boxes.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' Has no controls; it only keeps a 0.25 inch strip at the bottom of each page.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' InitializeComponent builds every section and control, so any code touching them must run
    ''' after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '  This call is required by the ActiveReports Designer
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Only forwards to the base report; no control is disposed separately here.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    '  NOTE: The following procedure is required by the ActiveReports Designer
    '  It can be modified using the ActiveReports Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInsInformation))
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.lbl_date1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.txtToolID = New DataDynamics.ActiveReports.TextBox
        Me.txtDesc = New DataDynamics.ActiveReports.TextBox
        Me.txtCustodian = New DataDynamics.ActiveReports.TextBox
        Me.txtLocation = New DataDynamics.ActiveReports.TextBox
        Me.txtCalibrationdue = New DataDynamics.ActiveReports.TextBox
        Me.txtCurrentStatus = New DataDynamics.ActiveReports.TextBox
        Me.txtCalibrationDocument = New DataDynamics.ActiveReports.TextBox
        Me.txtCalibrationLab = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.txtPartNumber = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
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
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalibrationDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalibrationLab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartNumber, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.05!
        Me.Line1.X2 = 6.460001!
        Me.Line1.Y1 = 0.7590001!
        Me.Line1.Y2 = 0.757!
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
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.Red
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.02!
        Me.Line2.X2 = 6.458!
        Me.Line2.Y1 = 2.646!
        Me.Line2.Y2 = 2.643!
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
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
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
        'txtCalibrationdue
        '
        resources.ApplyResources(Me.txtCalibrationdue, "txtCalibrationdue")
        Me.txtCalibrationdue.DataField = "CalibrationDue"
        Me.txtCalibrationdue.Name = "txtCalibrationdue"
        '
        'txtCurrentStatus
        '
        resources.ApplyResources(Me.txtCurrentStatus, "txtCurrentStatus")
        Me.txtCurrentStatus.DataField = "CurrentStatus"
        Me.txtCurrentStatus.Name = "txtCurrentStatus"
        '
        'txtCalibrationDocument
        '
        resources.ApplyResources(Me.txtCalibrationDocument, "txtCalibrationDocument")
        Me.txtCalibrationDocument.DataField = "Path"
        Me.txtCalibrationDocument.Name = "txtCalibrationDocument"
        '
        'txtCalibrationLab
        '
        resources.ApplyResources(Me.txtCalibrationLab, "txtCalibrationLab")
        Me.txtCalibrationLab.DataField = "Lab"
        Me.txtCalibrationLab.Name = "txtCalibrationLab"
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.Name = "txtNotes"
        '
        'txtPartNumber
        '
        resources.ApplyResources(Me.txtPartNumber, "txtPartNumber")
        Me.txtPartNumber.DataField = "PartNo"
        Me.txtPartNumber.Name = "txtPartNumber"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.lbl_date1, Me.Line1})
        Me.PageHeader1.Height = 0.84375!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label7, Me.Label8, Me.Line2, Me.Label9, Me.Label10, Me.Label11, Me.txtToolID, Me.txtDesc, Me.txtCustodian, Me.txtLocation, Me.txtCalibrationdue, Me.txtCurrentStatus, Me.txtCalibrationDocument, Me.txtCalibrationLab, Me.txtNotes, Me.txtPartNumber})
        Me.Detail1.Height = 3.760417!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.25!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptInsInformation
        '
        Me.MasterReport = False
        resources.ApplyResources(Me, "$this")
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
        CType(Me.lbl_date1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToolID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustodian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalibrationdue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalibrationDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalibrationLab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents lbl_date1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A 3 point red rule across the header from X 0.05 to 6.46 inches, under the header labels.
    ''' </summary>
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' A 1 point red rule at about 2.645 inches inside each detail block, so every record gets its
    ''' own divider.
    ''' </summary>
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Each of the ten text boxes is filled per row from the column named in its DataField; this
    ''' one reads "ToolID".
    ''' </summary>
    Private WithEvents txtToolID As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCustodian As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLocation As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCalibrationdue As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCurrentStatus As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to the "Path" column, not a column named after the control; the data source must
    ''' supply that name, as it must "Lab" and "PartNo".
    ''' </summary>
    Private WithEvents txtCalibrationDocument As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCalibrationLab As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Reads the "Notes" column; its size and place come only from its resource entry.
    ''' </summary>
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPartNumber As DataDynamics.ActiveReports.TextBox
End Class
