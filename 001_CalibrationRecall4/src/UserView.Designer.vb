<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserView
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuDeleteUser = New System.Windows.Forms.MenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuFieldChooser = New System.Windows.Forms.MenuItem()
        Me.HeaderToolStrip1 = New CalibrationRecall4.HeaderToolStrip()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.panelDetails = New CalibrationRecall4.InfoPanelContainer()
        Me.UserDetailsInfoPanel1 = New CalibrationRecall4.UserDetailsInfoPanel()
        Me.InfoPanelSelector1 = New CalibrationRecall4.InfoPanelSelector()
        Me.navBtnDetails = New System.Windows.Forms.ToolStripButton()
        Me.gridViewUsers = New System.Windows.Forms.DataGridView()
        Me.PlainToolStrip1 = New CalibrationRecall4.PlainToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnSpellCheck = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPreviewList = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetailsView = New System.Windows.Forms.ToolStripButton()
        Me.btnListView = New System.Windows.Forms.ToolStripButton()
        Me.btnSplitView = New System.Windows.Forms.ToolStripButton()
        Me.btnMoveUpView = New System.Windows.Forms.ToolStripButton()
        Me.btnMoveDownView = New System.Windows.Forms.ToolStripButton()
        Me.Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.HeaderToolStrip1.SuspendLayout()
        Me.panelDetails.SuspendLayout()
        Me.InfoPanelSelector1.SuspendLayout()
        CType(Me.gridViewUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mnuDeleteUser
        '
        Me.mnuDeleteUser.Index = 2
        Me.mnuDeleteUser.Text = "Delete User"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gray
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 211)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(708, 5)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFieldChooser, Me.MenuItem1, Me.mnuDeleteUser})
        '
        'mnuFieldChooser
        '
        Me.mnuFieldChooser.Index = 0
        Me.mnuFieldChooser.Text = "Field Chooser..."
        '
        'HeaderToolStrip1
        '
        Me.HeaderToolStrip1.BackgroundImage = My.Resources.Resources.GreenGradientSwatch
        Me.HeaderToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderToolStrip1.HeadingText = "Users"
        Me.HeaderToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHelp})
        Me.HeaderToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.HeaderToolStrip1.Name = "HeaderToolStrip1"
        Me.HeaderToolStrip1.ShowSizer = False
        Me.HeaderToolStrip1.Size = New System.Drawing.Size(1004, 25)
        Me.HeaderToolStrip1.TabIndex = 44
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
        'panelDetails
        '
        Me.panelDetails.Controls.Add(Me.UserDetailsInfoPanel1)
        Me.panelDetails.Controls.Add(Me.InfoPanelSelector1)
        Me.panelDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDetails.Location = New System.Drawing.Point(0, 184)
        Me.panelDetails.Name = "panelDetails"
        Me.panelDetails.Size = New System.Drawing.Size(1004, 286)
        Me.panelDetails.TabIndex = 46
        '
        'UserDetailsInfoPanel1
        '
        Me.UserDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.User
        Me.UserDetailsInfoPanel1.isLoadedGroup = False
        Me.UserDetailsInfoPanel1.Location = New System.Drawing.Point(3, 28)
        Me.UserDetailsInfoPanel1.Name = "UserDetailsInfoPanel1"
        Me.UserDetailsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.UserDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.UserDetailsInfoPanel1.ParentKeyFieldName = Nothing
        Me.UserDetailsInfoPanel1.Size = New System.Drawing.Size(220, 80)
        Me.UserDetailsInfoPanel1.TabIndex = 47
        '
        '
        '
        '
        '
        'InfoPanelSelector1
        '
        Me.InfoPanelSelector1.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.InfoPanelSelector1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.InfoPanelSelector1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.navBtnDetails})
        Me.InfoPanelSelector1.Location = New System.Drawing.Point(0, 0)
        Me.InfoPanelSelector1.Name = "InfoPanelSelector1"
        Me.InfoPanelSelector1.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.InfoPanelSelector1.Size = New System.Drawing.Size(1004, 25)
        Me.InfoPanelSelector1.TabIndex = 46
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
        '
        '
        '
        '
        'gridViewUsers
        '
        Me.gridViewUsers.AllowUserToAddRows = False
        Me.gridViewUsers.AllowUserToDeleteRows = False
        Me.gridViewUsers.AllowUserToOrderColumns = True
        Me.gridViewUsers.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gridViewUsers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridViewUsers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.gridViewUsers.BackgroundColor = System.Drawing.Color.White
        Me.gridViewUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewUsers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gridViewUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewUsers.DefaultCellStyle = DataGridViewCellStyle9
        Me.gridViewUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridViewUsers.Location = New System.Drawing.Point(0, 58)
        Me.gridViewUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.gridViewUsers.MultiSelect = False
        Me.gridViewUsers.Name = "gridViewUsers"
        Me.gridViewUsers.ReadOnly = True
        Me.gridViewUsers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridViewUsers.RowHeadersVisible = False
        Me.gridViewUsers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridViewUsers.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridViewUsers.Size = New System.Drawing.Size(1004, 121)
        Me.gridViewUsers.TabIndex = 47
        '
        'PlainToolStrip1
        '
        Me.PlainToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.btnSpellCheck, Me.PrintToolStripButton, Me.btnDetailsView, Me.btnListView, Me.btnSplitView, Me.btnMoveUpView, Me.btnMoveDownView, Me.Separator, Me.btnRefresh})
        Me.PlainToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.PlainToolStrip1.Name = "PlainToolStrip1"
        Me.PlainToolStrip1.Padding = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.PlainToolStrip1.Size = New System.Drawing.Size(1004, 33)
        Me.PlainToolStrip1.TabIndex = 48
        Me.PlainToolStrip1.Text = "PlainToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(164, 20)
        Me.btnNew.Tag = "t000444"
        Me.btnNew.Text = "Create User Record"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeftAutoMirrorImage = True
        Me.btnDelete.Size = New System.Drawing.Size(163, 20)
        Me.btnDelete.Tag = "t000445"
        Me.btnDelete.Text = "Delete User Record"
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
        Me.PrintToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPreviewList})
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(45, 20)
        Me.PrintToolStripButton.Tag = "t000100"
        Me.PrintToolStripButton.Text = "Print"
        '
        'btnPreviewList
        '
        Me.btnPreviewList.Name = "btnPreviewList"
        Me.btnPreviewList.Size = New System.Drawing.Size(135, 22)
        Me.btnPreviewList.Tag = "t000022"
        Me.btnPreviewList.Text = "Current List"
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
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 179)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1004, 5)
        Me.Splitter2.TabIndex = 49
        Me.Splitter2.TabStop = False
        '
        'UserView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelDetails)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.gridViewUsers)
        Me.Controls.Add(Me.PlainToolStrip1)
        Me.Controls.Add(Me.HeaderToolStrip1)
        Me.Name = "UserView"
        Me.Size = New System.Drawing.Size(1004, 470)
        Me.HeaderToolStrip1.ResumeLayout(False)
        Me.HeaderToolStrip1.PerformLayout()
        Me.panelDetails.ResumeLayout(False)
        Me.panelDetails.PerformLayout()
        Me.InfoPanelSelector1.ResumeLayout(False)
        Me.InfoPanelSelector1.PerformLayout()
        CType(Me.gridViewUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainToolStrip1.ResumeLayout(False)
        Me.PlainToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteUser As System.Windows.Forms.MenuItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFieldChooser As System.Windows.Forms.MenuItem

    Public Sub New()

        InitializeComponent()

    End Sub
    Friend WithEvents HeaderToolStrip1 As CalibrationRecall4.HeaderToolStrip
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelDetails As CalibrationRecall4.InfoPanelContainer
    Friend WithEvents UserDetailsInfoPanel1 As CalibrationRecall4.UserDetailsInfoPanel
    Friend WithEvents InfoPanelSelector1 As CalibrationRecall4.InfoPanelSelector
    Friend WithEvents navBtnDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridViewUsers As System.Windows.Forms.DataGridView
    Friend WithEvents PlainToolStrip1 As CalibrationRecall4.PlainToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpellCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDetailsView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSplitView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveUpView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveDownView As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPreviewList As System.Windows.Forms.ToolStripMenuItem
End Class
