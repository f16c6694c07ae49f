<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportsDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportsDetailsInfoPanel))
        Me.InfoPanelHeadingControl1 = New CalibrationRecall4.InfoPanelHeadingControl()
        Me.btnPrintReport = New System.Windows.Forms.ToolStripButton()
        Me.PlainBindingNavigator1 = New CalibrationRecall4.PlainBindingNavigator()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'InfoPanelHeadingControl1
        '
        resources.ApplyResources(Me.InfoPanelHeadingControl1, "InfoPanelHeadingControl1")
        Me.InfoPanelHeadingControl1.HeadingText = "Détails du rapport d'un rapport spécifique"
        Me.InfoPanelHeadingControl1.Name = "InfoPanelHeadingControl1"
        '
        'btnPrintReport
        '
        resources.ApplyResources(Me.btnPrintReport, "btnPrintReport")
        Me.btnPrintReport.Image = My.Resources.Resources.Save
        Me.btnPrintReport.Name = "btnPrintReport"
        '
        'PlainBindingNavigator1
        '
        resources.ApplyResources(Me.PlainBindingNavigator1, "PlainBindingNavigator1")
        Me.PlainBindingNavigator1.AddNewItem = Nothing
        Me.PlainBindingNavigator1.CountItem = Nothing
        Me.PlainBindingNavigator1.DeleteItem = Nothing
        Me.PlainBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintReport})
        Me.PlainBindingNavigator1.MoveFirstItem = Nothing
        Me.PlainBindingNavigator1.MoveLastItem = Nothing
        Me.PlainBindingNavigator1.MoveNextItem = Nothing
        Me.PlainBindingNavigator1.MovePreviousItem = Nothing
        Me.PlainBindingNavigator1.Name = "PlainBindingNavigator1"
        Me.PlainBindingNavigator1.PositionItem = Nothing
        '
        'ReportsDetailsInfoPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.PlainBindingNavigator1)
        Me.Controls.Add(Me.InfoPanelHeadingControl1)
        Me.Name = "ReportsDetailsInfoPanel"
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainBindingNavigator1.ResumeLayout(False)
        Me.PlainBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents InfoPanelHeadingControl1 As InfoPanelHeadingControl
    Friend WithEvents btnPrintReport As ToolStripButton
    Friend WithEvents PlainBindingNavigator1 As PlainBindingNavigator
End Class
