<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RinView
    Inherits CalibrationRecall4.ViewBase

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteRin = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuFieldChooser = New System.Windows.Forms.MenuItem
        Me.navBtnHistory = New System.Windows.Forms.ToolStripButton
        Me.HeaderToolStrip1 = New CalibrationRecall4.HeaderToolStrip
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        Me.PlainToolStrip1 = New CalibrationRecall4.PlainToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnSpellCheck = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnPreviewList = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPreviewDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPreviewDetailsAll = New System.Windows.Forms.ToolStripMenuItem
        Me.RiskInstrumentStatusReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDetailsView = New System.Windows.Forms.ToolStripButton
        Me.btnListView = New System.Windows.Forms.ToolStripButton
        Me.btnSplitView = New System.Windows.Forms.ToolStripButton
        Me.btnMoveUpView = New System.Windows.Forms.ToolStripButton
        Me.btnMoveDownView = New System.Windows.Forms.ToolStripButton
        Me.Separator = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.gridViewRins = New System.Windows.Forms.DataGridView
        Me.InfoPanelSelector1 = New CalibrationRecall4.InfoPanelSelector
        Me.navBtnDetails = New System.Windows.Forms.ToolStripButton
        Me.navBtnAttachments = New System.Windows.Forms.ToolStripButton
        Me.RinDetailsInfoPanel1 = New CalibrationRecall4.RinDetailsInfoPanel
        Me.AttachmentsInfoPanel1 = New CalibrationRecall4.AttachmentsInfoPanel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.HeaderToolStrip1.SuspendLayout()
        Me.PlainToolStrip1.SuspendLayout()
        CType(Me.gridViewRins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InfoPanelSelector1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mnuDeleteRin
        '
        Me.mnuDeleteRin.Index = 2
        Me.mnuDeleteRin.Text = "Delete Rin"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFieldChooser, Me.MenuItem1, Me.mnuDeleteRin})
        '
        'mnuFieldChooser
        '
        Me.mnuFieldChooser.Index = 0
        Me.mnuFieldChooser.Text = "Field Chooser..."
        '
        'navBtnHistory
        '
        Me.navBtnHistory.Name = "navBtnHistory"
        Me.navBtnHistory.Size = New System.Drawing.Size(23, 23)
        '
        'HeaderToolStrip1
        '
        Me.HeaderToolStrip1.BackgroundImage = My.Resources.Resources.GreenGradientSwatch
        Me.HeaderToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderToolStrip1.HeadingText = "instruments de risque"
        Me.HeaderToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHelp})
        Me.HeaderToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.HeaderToolStrip1.Name = "HeaderToolStrip1"
        Me.HeaderToolStrip1.ShowSizer = False
        Me.HeaderToolStrip1.Size = New System.Drawing.Size(1009, 25)
        Me.HeaderToolStrip1.TabIndex = 44
        Me.HeaderToolStrip1.Tag = "t000045"
        Me.HeaderToolStrip1.Text = "HeaderToolStrip1"
        '
        'btnHelp
        '
        Me.btnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.Tag = "t000070"
        Me.btnHelp.Text = "He&lp"
        '
        'PlainToolStrip1
        '
        Me.PlainToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.btnSpellCheck, Me.PrintToolStripButton, Me.btnDetailsView, Me.btnListView, Me.btnSplitView, Me.btnMoveUpView, Me.btnMoveDownView, Me.Separator, Me.btnRefresh})
        Me.PlainToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.PlainToolStrip1.Name = "PlainToolStrip1"
        Me.PlainToolStrip1.Padding = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.PlainToolStrip1.Size = New System.Drawing.Size(1009, 33)
        Me.PlainToolStrip1.TabIndex = 46
        Me.PlainToolStrip1.Text = "PlainToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(123, 20)
        Me.btnNew.Tag = "t000432"
        Me.btnNew.Text = "Create RIN Record"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeftAutoMirrorImage = True
        Me.btnDelete.Size = New System.Drawing.Size(122, 20)
        Me.btnDelete.Tag = "t000433"
        Me.btnDelete.Text = "Delete RIN Record"
        '
        'btnSpellCheck
        '
        Me.btnSpellCheck.Image = My.Resources.Resources.SpellCheck
        Me.btnSpellCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpellCheck.Name = "btnSpellCheck"
        Me.btnSpellCheck.Size = New System.Drawing.Size(88, 20)
        Me.btnSpellCheck.Tag = "t000099"
        Me.btnSpellCheck.Text = "Spell Check"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPreviewList, Me.btnPreviewDetails, Me.btnPreviewDetailsAll, Me.RiskInstrumentStatusReportToolStripMenuItem})
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(45, 20)
        Me.PrintToolStripButton.Tag = "t000100"
        Me.PrintToolStripButton.Text = "Print"
        '
        'btnPreviewList
        '
        Me.btnPreviewList.Name = "btnPreviewList"
        Me.btnPreviewList.Size = New System.Drawing.Size(229, 22)
        Me.btnPreviewList.Tag = "t000022"
        Me.btnPreviewList.Text = "Current List"
        '
        'btnPreviewDetails
        '
        Me.btnPreviewDetails.Name = "btnPreviewDetails"
        Me.btnPreviewDetails.Size = New System.Drawing.Size(229, 22)
        Me.btnPreviewDetails.Tag = "t000023"
        Me.btnPreviewDetails.Text = "Details for current record"
        '
        'btnPreviewDetailsAll
        '
        Me.btnPreviewDetailsAll.Name = "btnPreviewDetailsAll"
        Me.btnPreviewDetailsAll.Size = New System.Drawing.Size(229, 22)
        Me.btnPreviewDetailsAll.Tag = "t000024"
        Me.btnPreviewDetailsAll.Text = "Details for each record"
        '
        'RiskInstrumentStatusReportToolStripMenuItem
        '
        Me.RiskInstrumentStatusReportToolStripMenuItem.Name = "RiskInstrumentStatusReportToolStripMenuItem"
        Me.RiskInstrumentStatusReportToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.RiskInstrumentStatusReportToolStripMenuItem.Tag = "t000530"
        Me.RiskInstrumentStatusReportToolStripMenuItem.Text = "Risk Instrument Status Report"
        '
        'btnDetailsView
        '
        Me.btnDetailsView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnDetailsView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDetailsView.Image = My.Resources.Resources.DetailsView
        Me.btnDetailsView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDetailsView.Name = "btnDetailsView"
        Me.btnDetailsView.Size = New System.Drawing.Size(23, 20)
        Me.btnDetailsView.Tag = "t000043"
        Me.btnDetailsView.Text = "Details View"
        '
        'btnListView
        '
        Me.btnListView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnListView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnListView.Image = My.Resources.Resources.ListView
        Me.btnListView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnListView.Name = "btnListView"
        Me.btnListView.Size = New System.Drawing.Size(23, 20)
        Me.btnListView.Tag = "t000042"
        Me.btnListView.Text = "List View"
        '
        'btnSplitView
        '
        Me.btnSplitView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnSplitView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSplitView.Image = My.Resources.Resources.SplitView
        Me.btnSplitView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSplitView.Name = "btnSplitView"
        Me.btnSplitView.Size = New System.Drawing.Size(23, 20)
        Me.btnSplitView.Tag = "t000041"
        Me.btnSplitView.Text = "Split View"
        '
        'btnMoveUpView
        '
        Me.btnMoveUpView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMoveUpView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMoveUpView.Image = My.Resources.Resources.CollapseUp
        Me.btnMoveUpView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMoveUpView.Name = "btnMoveUpView"
        Me.btnMoveUpView.Size = New System.Drawing.Size(23, 20)
        Me.btnMoveUpView.Tag = "t000103"
        Me.btnMoveUpView.Text = "Move Up"
        '
        'btnMoveDownView
        '
        Me.btnMoveDownView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMoveDownView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMoveDownView.Image = My.Resources.Resources.CollapseDown
        Me.btnMoveDownView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMoveDownView.Name = "btnMoveDownView"
        Me.btnMoveDownView.Size = New System.Drawing.Size(23, 20)
        Me.btnMoveDownView.Tag = "t000102"
        Me.btnMoveDownView.Text = "Move Down"
        '
        'Separator
        '
        Me.Separator.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Separator.Name = "Separator"
        Me.Separator.Size = New System.Drawing.Size(6, 23)
        '
        'btnRefresh
        '
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.Refresh
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 20)
        Me.btnRefresh.Tag = "t000101"
        Me.btnRefresh.Text = "Refresh"
        '
        'gridViewRins
        '
        Me.gridViewRins.AllowUserToAddRows = False
        Me.gridViewRins.AllowUserToDeleteRows = False
        Me.gridViewRins.AllowUserToOrderColumns = True
        Me.gridViewRins.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gridViewRins.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridViewRins.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.gridViewRins.BackgroundColor = System.Drawing.Color.White
        Me.gridViewRins.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewRins.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridViewRins.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewRins.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridViewRins.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridViewRins.Location = New System.Drawing.Point(0, 58)
        Me.gridViewRins.Margin = New System.Windows.Forms.Padding(0)
        Me.gridViewRins.MultiSelect = False
        Me.gridViewRins.Name = "gridViewRins"
        Me.gridViewRins.ReadOnly = True
        Me.gridViewRins.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridViewRins.RowHeadersVisible = False
        Me.gridViewRins.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridViewRins.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewRins.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridViewRins.Size = New System.Drawing.Size(1009, 107)
        Me.gridViewRins.TabIndex = 47
        '
        'InfoPanelSelector1
        '
        Me.InfoPanelSelector1.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.InfoPanelSelector1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.InfoPanelSelector1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.navBtnDetails, Me.navBtnAttachments})
        Me.InfoPanelSelector1.Location = New System.Drawing.Point(0, 170)
        Me.InfoPanelSelector1.Name = "InfoPanelSelector1"
        Me.InfoPanelSelector1.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.InfoPanelSelector1.Size = New System.Drawing.Size(1009, 25)
        Me.InfoPanelSelector1.TabIndex = 48
        Me.InfoPanelSelector1.Text = "InfoPanelSelector1"
        '
        'navBtnDetails
        '
        Me.navBtnDetails.ForeColor = System.Drawing.Color.White
        Me.navBtnDetails.Image = My.Resources.Resources.Details
        Me.navBtnDetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnDetails.Name = "navBtnDetails"
        Me.navBtnDetails.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnDetails.Size = New System.Drawing.Size(82, 22)
        Me.navBtnDetails.Tag = "t000426"
        Me.navBtnDetails.Text = "Details"
        '
        'navBtnAttachments
        '
        Me.navBtnAttachments.Checked = True
        Me.navBtnAttachments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.navBtnAttachments.ForeColor = System.Drawing.Color.White
        Me.navBtnAttachments.Image = My.Resources.Resources.Attachment
        Me.navBtnAttachments.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnAttachments.Name = "navBtnAttachments"
        Me.navBtnAttachments.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnAttachments.Size = New System.Drawing.Size(115, 22)
        Me.navBtnAttachments.Tag = "t000320"
        Me.navBtnAttachments.Text = "Attachments"
        '
        'RinDetailsInfoPanel1
        '
        Me.RinDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Rin
        Me.RinDetailsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RinDetailsInfoPanel1.isLoadedGroup = False
        Me.RinDetailsInfoPanel1.Location = New System.Drawing.Point(0, 195)
        Me.RinDetailsInfoPanel1.Name = "RinDetailsInfoPanel1"
        Me.RinDetailsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.RinDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.RinDetailsInfoPanel1.ParentKeyFieldName = Nothing
        Me.RinDetailsInfoPanel1.Size = New System.Drawing.Size(1009, 441)
        Me.RinDetailsInfoPanel1.TabIndex = 49
        '
        'AttachmentsInfoPanel1
        '
        Me.AttachmentsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Rin
        Me.AttachmentsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AttachmentsInfoPanel1.isLoadedGroup = False
        Me.AttachmentsInfoPanel1.Location = New System.Drawing.Point(0, 195)
        Me.AttachmentsInfoPanel1.Name = "AttachmentsInfoPanel1"
        Me.AttachmentsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.AttachmentsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.AttachmentsInfoPanel1.ParentKeyFieldName = Nothing
        Me.AttachmentsInfoPanel1.Size = New System.Drawing.Size(1009, 441)
        Me.AttachmentsInfoPanel1.TabIndex = 51
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 165)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1009, 5)
        Me.Splitter1.TabIndex = 52
        Me.Splitter1.TabStop = False
        '
        'RinView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.AttachmentsInfoPanel1)
        Me.Controls.Add(Me.RinDetailsInfoPanel1)
        Me.Controls.Add(Me.InfoPanelSelector1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.gridViewRins)
        Me.Controls.Add(Me.PlainToolStrip1)
        Me.Controls.Add(Me.HeaderToolStrip1)
        Me.Name = "RinView"
        Me.Size = New System.Drawing.Size(1009, 636)
        Me.HeaderToolStrip1.ResumeLayout(False)
        Me.HeaderToolStrip1.PerformLayout()
        Me.PlainToolStrip1.ResumeLayout(False)
        Me.PlainToolStrip1.PerformLayout()
        CType(Me.gridViewRins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InfoPanelSelector1.ResumeLayout(False)
        Me.InfoPanelSelector1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteRin As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFieldChooser As System.Windows.Forms.MenuItem
    Friend WithEvents navBtnHistory As System.Windows.Forms.ToolStripButton

    Friend WithEvents HeaderToolStrip1 As CalibrationRecall4.HeaderToolStrip
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents PlainToolStrip1 As CalibrationRecall4.PlainToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpellCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPreviewList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPreviewDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPreviewDetailsAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDetailsView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSplitView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveUpView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveDownView As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton

    Friend WithEvents gridViewRins As System.Windows.Forms.DataGridView
    Friend WithEvents InfoPanelSelector1 As CalibrationRecall4.InfoPanelSelector
    Friend WithEvents navBtnDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnAttachments As System.Windows.Forms.ToolStripButton
    Friend WithEvents RinDetailsInfoPanel1 As CalibrationRecall4.RinDetailsInfoPanel
    Friend WithEvents AttachmentsInfoPanel1 As CalibrationRecall4.AttachmentsInfoPanel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents RiskInstrumentStatusReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
