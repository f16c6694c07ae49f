<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NavBar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NavBar))
        Me.stackStrip = New System.Windows.Forms.ToolStrip()
        Me.GageStackButton = New System.Windows.Forms.ToolStripButton()
        Me.RinStackButton = New System.Windows.Forms.ToolStripButton()
        Me.UserStackButton = New System.Windows.Forms.ToolStripButton()
        Me.WorkGroupStackButton = New System.Windows.Forms.ToolStripButton()
        Me.MainOptionsPanel = New System.Windows.Forms.Panel()
        Me.WorkgroupViewOptions1 = New CalibrationRecall4.WGViewOptions()
        Me.UserViewOptions1 = New CalibrationRecall4.UserViewOptions()
        Me.RinViewOptions1 = New CalibrationRecall4.RinViewOptions()
        Me.GageViewOptions1 = New CalibrationRecall4.GageViewOptions()
        Me.ReportsViewOptions1 = New CalibrationRecall4.ReportsViewOptions()
        Me.HeaderToolStrip1 = New CalibrationRecall4.HeaderToolStrip()
        Me.stackStrip.SuspendLayout
        Me.MainOptionsPanel.SuspendLayout
        Me.SuspendLayout
        '
        'stackStrip
        '
        Me.stackStrip.BackColor = System.Drawing.Color.DimGray
        Me.stackStrip.CanOverflow = false
        resources.ApplyResources(Me.stackStrip, "stackStrip")
        Me.stackStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.stackStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stackStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GageStackButton, Me.RinStackButton, Me.UserStackButton, Me.WorkGroupStackButton})
        Me.stackStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.stackStrip.Name = "stackStrip"
        Me.stackStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.stackStrip.Stretch = true
        '
        'GageStackButton
        '
        Me.GageStackButton.ForeColor = System.Drawing.Color.White
        Me.GageStackButton.Image = My.Resources.Resources.CalRecall24
        resources.ApplyResources(Me.GageStackButton, "GageStackButton")
        Me.GageStackButton.Margin = New System.Windows.Forms.Padding(0)
        Me.GageStackButton.Name = "GageStackButton"
        Me.GageStackButton.Padding = New System.Windows.Forms.Padding(3)
        Me.GageStackButton.Tag = "t000044"
        '
        'RinStackButton
        '
        Me.RinStackButton.ForeColor = System.Drawing.Color.White
        Me.RinStackButton.Image = My.Resources.Resources.RIN24
        resources.ApplyResources(Me.RinStackButton, "RinStackButton")
        Me.RinStackButton.Margin = New System.Windows.Forms.Padding(0)
        Me.RinStackButton.Name = "RinStackButton"
        Me.RinStackButton.Padding = New System.Windows.Forms.Padding(3)
        Me.RinStackButton.Tag = "t000045"
        '
        'UserStackButton
        '
        Me.UserStackButton.ForeColor = System.Drawing.Color.White
        Me.UserStackButton.Image = My.Resources.Resources.User24
        resources.ApplyResources(Me.UserStackButton, "UserStackButton")
        Me.UserStackButton.Margin = New System.Windows.Forms.Padding(0)
        Me.UserStackButton.Name = "UserStackButton"
        Me.UserStackButton.Padding = New System.Windows.Forms.Padding(3)
        Me.UserStackButton.Tag = "t000046"
        '
        'WorkGroupStackButton
        '
        Me.WorkGroupStackButton.ForeColor = System.Drawing.Color.White
        Me.WorkGroupStackButton.Image = My.Resources.Resources.Workgroup241
        resources.ApplyResources(Me.WorkGroupStackButton, "WorkGroupStackButton")
        Me.WorkGroupStackButton.Margin = New System.Windows.Forms.Padding(0)
        Me.WorkGroupStackButton.Name = "WorkGroupStackButton"
        Me.WorkGroupStackButton.Padding = New System.Windows.Forms.Padding(3)
        Me.WorkGroupStackButton.Tag = "t000047"
        '
        'MainOptionsPanel
        '
        Me.MainOptionsPanel.Controls.Add(Me.RinViewOptions1)
        Me.MainOptionsPanel.Controls.Add(Me.WorkgroupViewOptions1)
        Me.MainOptionsPanel.Controls.Add(Me.UserViewOptions1)
        Me.MainOptionsPanel.Controls.Add(Me.GageViewOptions1)
        Me.MainOptionsPanel.Controls.Add(Me.ReportsViewOptions1)
        resources.ApplyResources(Me.MainOptionsPanel, "MainOptionsPanel")
        Me.MainOptionsPanel.Name = "MainOptionsPanel"
        '
        'WorkgroupViewOptions1
        '
        resources.ApplyResources(Me.WorkgroupViewOptions1, "WorkgroupViewOptions1")
        Me.WorkgroupViewOptions1.Name = "WorkgroupViewOptions1"
        '
        'UserViewOptions1
        '
        resources.ApplyResources(Me.UserViewOptions1, "UserViewOptions1")
        Me.UserViewOptions1.Name = "UserViewOptions1"
        '
        'RinViewOptions1
        '
        resources.ApplyResources(Me.RinViewOptions1, "RinViewOptions1")
        Me.RinViewOptions1.Name = "RinViewOptions1"
        '
        'GageViewOptions1
        '
        resources.ApplyResources(Me.GageViewOptions1, "GageViewOptions1")
        Me.GageViewOptions1.Name = "GageViewOptions1"
        '
        'ReportsViewOptions1
        '
        resources.ApplyResources(Me.ReportsViewOptions1, "ReportsViewOptions1")
        Me.ReportsViewOptions1.Name = "ReportsViewOptions1"
        '
        'HeaderToolStrip1
        '
        Me.HeaderToolStrip1.BackgroundImage = My.Resources.Resources.GreenGradientSwatch
        Me.HeaderToolStrip1.CanOverflow = false
        Me.HeaderToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderToolStrip1.HeadingText = "العربونات"
        Me.HeaderToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        resources.ApplyResources(Me.HeaderToolStrip1, "HeaderToolStrip1")
        Me.HeaderToolStrip1.Name = "HeaderToolStrip1"
        Me.HeaderToolStrip1.ShowSizer = true
        '
        'NavBar
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MainOptionsPanel)
        Me.Controls.Add(Me.stackStrip)
        Me.Controls.Add(Me.HeaderToolStrip1)
        Me.Name = "NavBar"
        Me.stackStrip.ResumeLayout(false)
        Me.stackStrip.PerformLayout
        Me.MainOptionsPanel.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Private WithEvents stackStrip As System.Windows.Forms.ToolStrip
    Private WithEvents GageStackButton As System.Windows.Forms.ToolStripButton
    Private WithEvents RinStackButton As System.Windows.Forms.ToolStripButton
    Private WithEvents UserStackButton As System.Windows.Forms.ToolStripButton
    Private WithEvents WorkGroupStackButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainOptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderToolStrip1 As CalibrationRecall4.HeaderToolStrip
    Friend WithEvents GageViewOptions1 As CalibrationRecall4.GageViewOptions
    Friend WithEvents UserViewOptions1 As CalibrationRecall4.UserViewOptions
    Friend WithEvents ReportsViewOptions1 As CalibrationRecall4.ReportsViewOptions
    Friend WithEvents WorkgroupViewOptions1 As CalibrationRecall4.WGViewOptions
    Friend WithEvents RinViewOptions1 As CalibrationRecall4.RinViewOptions

End Class
