<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportsView
    Inherits ViewBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportsView))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelDetails = New CalibrationRecall4.InfoPanelContainer()
        Me.ReportsDetailsInfoPanel1 = New CalibrationRecall4.ReportsDetailsInfoPanel()
        Me.gridViewReports = New System.Windows.Forms.DataGridView()
        Me.PlainToolStrip1 = New CalibrationRecall4.PlainToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnDetailsView = New System.Windows.Forms.ToolStripButton()
        Me.btnListView = New System.Windows.Forms.ToolStripButton()
        Me.btnSplitView = New System.Windows.Forms.ToolStripButton()
        Me.btnMoveUpView = New System.Windows.Forms.ToolStripButton()
        Me.btnMoveDownView = New System.Windows.Forms.ToolStripButton()
        Me.Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HeaderToolStrip1 = New CalibrationRecall4.HeaderToolStrip()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelDetails.SuspendLayout()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainToolStrip1.SuspendLayout()
        Me.HeaderToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelDetails
        '
        resources.ApplyResources(Me.panelDetails, "panelDetails")
        Me.panelDetails.Controls.Add(Me.ReportsDetailsInfoPanel1)
        Me.panelDetails.Name = "panelDetails"
        '
        'ReportsDetailsInfoPanel1
        '
        resources.ApplyResources(Me.ReportsDetailsInfoPanel1, "ReportsDetailsInfoPanel1")
        Me.ReportsDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Workgroup
        Me.ReportsDetailsInfoPanel1.isLoadedGroup = False
        Me.ReportsDetailsInfoPanel1.Name = "ReportsDetailsInfoPanel1"
        Me.ReportsDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.ReportsDetailsInfoPanel1.ParentKeyFieldName = Nothing
        '
        'gridViewReports
        '
        resources.ApplyResources(Me.gridViewReports, "gridViewReports")
        Me.gridViewReports.AllowUserToAddRows = False
        Me.gridViewReports.AllowUserToDeleteRows = False
        Me.gridViewReports.AllowUserToOrderColumns = True
        Me.gridViewReports.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gridViewReports.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridViewReports.BackgroundColor = System.Drawing.Color.White
        Me.gridViewReports.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridViewReports.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewReports.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridViewReports.MultiSelect = False
        Me.gridViewReports.Name = "gridViewReports"
        Me.gridViewReports.ReadOnly = True
        Me.gridViewReports.RowHeadersVisible = False
        Me.gridViewReports.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'PlainToolStrip1
        '
        resources.ApplyResources(Me.PlainToolStrip1, "PlainToolStrip1")
        Me.PlainToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.btnDetailsView, Me.btnListView, Me.btnSplitView, Me.btnMoveUpView, Me.btnMoveDownView, Me.Separator, Me.btnRefresh})
        Me.PlainToolStrip1.Name = "PlainToolStrip1"
        '
        'btnNew
        '
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.Name = "btnNew"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.Name = "btnDelete"
        '
        'btnDetailsView
        '
        resources.ApplyResources(Me.btnDetailsView, "btnDetailsView")
        Me.btnDetailsView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnDetailsView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDetailsView.Image = My.Resources.Resources.DetailsView
        Me.btnDetailsView.Name = "btnDetailsView"
        '
        'btnListView
        '
        resources.ApplyResources(Me.btnListView, "btnListView")
        Me.btnListView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnListView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnListView.Image = My.Resources.Resources.ListView
        Me.btnListView.Name = "btnListView"
        '
        'btnSplitView
        '
        resources.ApplyResources(Me.btnSplitView, "btnSplitView")
        Me.btnSplitView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnSplitView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSplitView.Image = My.Resources.Resources.SplitView
        Me.btnSplitView.Name = "btnSplitView"
        '
        'btnMoveUpView
        '
        resources.ApplyResources(Me.btnMoveUpView, "btnMoveUpView")
        Me.btnMoveUpView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMoveUpView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMoveUpView.Image = My.Resources.Resources.CollapseUp
        Me.btnMoveUpView.Name = "btnMoveUpView"
        '
        'btnMoveDownView
        '
        resources.ApplyResources(Me.btnMoveDownView, "btnMoveDownView")
        Me.btnMoveDownView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMoveDownView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMoveDownView.Image = My.Resources.Resources.CollapseDown
        Me.btnMoveDownView.Name = "btnMoveDownView"
        '
        'Separator
        '
        resources.ApplyResources(Me.Separator, "Separator")
        Me.Separator.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Separator.Name = "Separator"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.Refresh
        Me.btnRefresh.Name = "btnRefresh"
        '
        'PrintToolStripButton
        '
        resources.ApplyResources(Me.PrintToolStripButton, "PrintToolStripButton")
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        '
        'HeaderToolStrip1
        '
        resources.ApplyResources(Me.HeaderToolStrip1, "HeaderToolStrip1")
        Me.HeaderToolStrip1.BackgroundImage = My.Resources.Resources.GreenGradientSwatch
        Me.HeaderToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderToolStrip1.HeadingText = "informes"
        Me.HeaderToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHelp})
        Me.HeaderToolStrip1.Name = "HeaderToolStrip1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.Name = "btnHelp"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.PlainToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gridViewReports, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.panelDetails, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ReportsView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.HeaderToolStrip1)
        Me.Name = "ReportsView"
        Me.panelDetails.ResumeLayout(False)
        Me.panelDetails.PerformLayout()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainToolStrip1.ResumeLayout(False)
        Me.PlainToolStrip1.PerformLayout()
        Me.HeaderToolStrip1.ResumeLayout(False)
        Me.HeaderToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panelDetails As InfoPanelContainer
    Friend WithEvents gridViewReports As DataGridView
    Friend WithEvents PlainToolStrip1 As PlainToolStrip
    Friend WithEvents btnNew As ToolStripButton
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents PrintToolStripButton As ToolStripDropDownButton
    Friend WithEvents HeaderToolStrip1 As HeaderToolStrip
    Friend WithEvents btnHelp As ToolStripButton
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDetailsView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSplitView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveDownView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveUpView As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportsDetailsInfoPanel1 As ReportsDetailsInfoPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
