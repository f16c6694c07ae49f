<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GageView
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteGage = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuFieldChooser = New System.Windows.Forms.MenuItem
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridViewGages = New System.Windows.Forms.DataGridView
        Me.panelDetails = New CalibrationRecall4.InfoPanelContainer
        Me.GageDetailsInfoPanel1 = New CalibrationRecall4.GageDetailsInfoPanel
        Me.GageICertificateDetailsInfoPanel1 = New CalibrationRecall4.GageICertificateDetailsInfoPanel
        Me.GageIStatusDetailsInfoPanel1 = New CalibrationRecall4.GageIStatusDetailsInfoPanel
        Me.GageRINsInfoPanel1 = New CalibrationRecall4.GageRINsInfoPanel
        Me.GageHistoryInfoPanel1 = New CalibrationRecall4.GageHistoryInfoPanel
        Me.InfoPanelSelector1 = New CalibrationRecall4.InfoPanelSelector
        Me.navBtnDetails = New System.Windows.Forms.ToolStripButton
        Me.navBtnICertificate = New System.Windows.Forms.ToolStripButton
        Me.navBtnIStatus = New System.Windows.Forms.ToolStripButton
        Me.navBtnRINs = New System.Windows.Forms.ToolStripButton
        Me.navBtnHistory = New System.Windows.Forms.ToolStripButton
        Me.navBtnAttachments = New System.Windows.Forms.ToolStripButton
        Me.AttachmentsInfoPanel1 = New CalibrationRecall4.AttachmentsInfoPanel
        Me.PlainToolStrip1 = New CalibrationRecall4.PlainToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnSpellCheck = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnPreviewList = New System.Windows.Forms.ToolStripMenuItem
        Me.GageListReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GageListReportToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CalibrationOverdueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalibrationScheduleForecastReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentRecallNotificationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EachRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentRecallStatusReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeneralInstrumentInformationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentRecordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EachRecordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentStatusReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDetailsView = New System.Windows.Forms.ToolStripButton
        Me.btnListView = New System.Windows.Forms.ToolStripButton
        Me.btnSplitView = New System.Windows.Forms.ToolStripButton
        Me.btnMoveUpView = New System.Windows.Forms.ToolStripButton
        Me.btnMoveDownView = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.HeaderToolStrip1 = New CalibrationRecall4.HeaderToolStrip
        Me.btnHelp = New System.Windows.Forms.ToolStripButton
        CType(Me.GridViewGages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDetails.SuspendLayout()
        Me.InfoPanelSelector1.SuspendLayout()
        Me.PlainToolStrip1.SuspendLayout()
        Me.HeaderToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'mnuDeleteGage
        '
        Me.mnuDeleteGage.Index = 2
        Me.mnuDeleteGage.Text = "Delete Gage"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFieldChooser, Me.MenuItem1, Me.mnuDeleteGage})
        '
        'mnuFieldChooser
        '
        Me.mnuFieldChooser.Index = 0
        Me.mnuFieldChooser.Text = "Field Chooser..."
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.GrayText
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 272)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1029, 5)
        Me.Splitter1.TabIndex = 53
        Me.Splitter1.TabStop = False
        '
        'GridViewGages
        '
        Me.GridViewGages.AllowUserToAddRows = False
        Me.GridViewGages.AllowUserToDeleteRows = False
        Me.GridViewGages.AllowUserToOrderColumns = True
        Me.GridViewGages.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewGages.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridViewGages.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.GridViewGages.BackgroundColor = System.Drawing.Color.White
        Me.GridViewGages.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewGages.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridViewGages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewGages.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridViewGages.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridViewGages.Location = New System.Drawing.Point(0, 58)
        Me.GridViewGages.Margin = New System.Windows.Forms.Padding(0)
        Me.GridViewGages.MultiSelect = False
        Me.GridViewGages.Name = "GridViewGages"
        Me.GridViewGages.ReadOnly = True
        Me.GridViewGages.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.GridViewGages.RowHeadersVisible = False
        Me.GridViewGages.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridViewGages.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewGages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridViewGages.Size = New System.Drawing.Size(1029, 214)
        Me.GridViewGages.TabIndex = 51
        '
        'panelDetails
        '
        Me.panelDetails.Controls.Add(Me.GageDetailsInfoPanel1)
        Me.panelDetails.Controls.Add(Me.GageICertificateDetailsInfoPanel1)
        Me.panelDetails.Controls.Add(Me.GageIStatusDetailsInfoPanel1)
        Me.panelDetails.Controls.Add(Me.GageRINsInfoPanel1)
        Me.panelDetails.Controls.Add(Me.GageHistoryInfoPanel1)
        Me.panelDetails.Controls.Add(Me.InfoPanelSelector1)
        Me.panelDetails.Controls.Add(Me.AttachmentsInfoPanel1)
        Me.panelDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDetails.Location = New System.Drawing.Point(0, 277)
        Me.panelDetails.Name = "panelDetails"
        Me.panelDetails.Size = New System.Drawing.Size(1029, 189)
        Me.panelDetails.TabIndex = 54
        '
        'GageDetailsInfoPanel1
        '
        Me.GageDetailsInfoPanel1.AutoScroll = True
        Me.GageDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Gage
        Me.GageDetailsInfoPanel1.isLoadedGroup = False
        Me.GageDetailsInfoPanel1.Location = New System.Drawing.Point(357, 28)
        Me.GageDetailsInfoPanel1.Name = "GageDetailsInfoPanel1"
        Me.GageDetailsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.GageDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.GageDetailsInfoPanel1.ParentKeyFieldName = Nothing
        Me.GageDetailsInfoPanel1.Size = New System.Drawing.Size(700, 233)
        Me.GageDetailsInfoPanel1.TabIndex = 47
        '
        'GageICertificateDetailsInfoPanel1
        '
        Me.GageICertificateDetailsInfoPanel1.AutoSize = True
        Me.GageICertificateDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Gage
        Me.GageICertificateDetailsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GageICertificateDetailsInfoPanel1.isLoadedGroup = False
        Me.GageICertificateDetailsInfoPanel1.Location = New System.Drawing.Point(0, 25)
        Me.GageICertificateDetailsInfoPanel1.Name = "GageICertificateDetailsInfoPanel1"
        Me.GageICertificateDetailsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.GageICertificateDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.GageICertificateDetailsInfoPanel1.ParentKeyFieldName = Nothing
        Me.GageICertificateDetailsInfoPanel1.Size = New System.Drawing.Size(1029, 164)
        Me.GageICertificateDetailsInfoPanel1.TabIndex = 47
        '
        'GageIStatusDetailsInfoPanel1
        '
        Me.GageIStatusDetailsInfoPanel1.AutoSize = True
        Me.GageIStatusDetailsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Gage
        Me.GageIStatusDetailsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GageIStatusDetailsInfoPanel1.isLoadedGroup = False
        Me.GageIStatusDetailsInfoPanel1.Location = New System.Drawing.Point(0, 25)
        Me.GageIStatusDetailsInfoPanel1.Name = "GageIStatusDetailsInfoPanel1"
        Me.GageIStatusDetailsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.GageIStatusDetailsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.GageIStatusDetailsInfoPanel1.ParentKeyFieldName = Nothing
        Me.GageIStatusDetailsInfoPanel1.Size = New System.Drawing.Size(1029, 164)
        Me.GageIStatusDetailsInfoPanel1.TabIndex = 47
        '
        'GageRINsInfoPanel1
        '
        Me.GageRINsInfoPanel1.AutoSize = True
        Me.GageRINsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Rin
        Me.GageRINsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GageRINsInfoPanel1.isLoadedGroup = False
        Me.GageRINsInfoPanel1.Location = New System.Drawing.Point(0, 25)
        Me.GageRINsInfoPanel1.Name = "GageRINsInfoPanel1"
        Me.GageRINsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.GageRINsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.GageRINsInfoPanel1.ParentKeyFieldName = Nothing
        Me.GageRINsInfoPanel1.Size = New System.Drawing.Size(1029, 164)
        Me.GageRINsInfoPanel1.TabIndex = 47
        '
        'GageHistoryInfoPanel1
        '
        Me.GageHistoryInfoPanel1.AutoScroll = True
        Me.GageHistoryInfoPanel1.AutoSize = True
        Me.GageHistoryInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Gage
        Me.GageHistoryInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GageHistoryInfoPanel1.isLoadedGroup = False
        Me.GageHistoryInfoPanel1.Location = New System.Drawing.Point(0, 25)
        Me.GageHistoryInfoPanel1.Name = "GageHistoryInfoPanel1"
        Me.GageHistoryInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.GageHistoryInfoPanel1.ParentDisplayFieldName = Nothing
        Me.GageHistoryInfoPanel1.ParentKeyFieldName = Nothing
        Me.GageHistoryInfoPanel1.Size = New System.Drawing.Size(1029, 164)
        Me.GageHistoryInfoPanel1.TabIndex = 47
        '
        'InfoPanelSelector1
        '
        Me.InfoPanelSelector1.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.InfoPanelSelector1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.InfoPanelSelector1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.navBtnDetails, Me.navBtnICertificate, Me.navBtnIStatus, Me.navBtnRINs, Me.navBtnHistory, Me.navBtnAttachments})
        Me.InfoPanelSelector1.Location = New System.Drawing.Point(0, 0)
        Me.InfoPanelSelector1.Name = "InfoPanelSelector1"
        Me.InfoPanelSelector1.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.InfoPanelSelector1.Size = New System.Drawing.Size(1029, 25)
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
        'navBtnICertificate
        '
        Me.navBtnICertificate.ForeColor = System.Drawing.Color.White
        Me.navBtnICertificate.Image = My.Resources.Resources.InsCertificate
        Me.navBtnICertificate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnICertificate.Name = "navBtnICertificate"
        Me.navBtnICertificate.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnICertificate.Size = New System.Drawing.Size(133, 22)
        Me.navBtnICertificate.Tag = "t000427"
        Me.navBtnICertificate.Text = "Instrument Cert."
        '
        'navBtnIStatus
        '
        Me.navBtnIStatus.ForeColor = System.Drawing.Color.White
        Me.navBtnIStatus.Image = My.Resources.Resources.InsStatus
        Me.navBtnIStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnIStatus.Name = "navBtnIStatus"
        Me.navBtnIStatus.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnIStatus.Size = New System.Drawing.Size(140, 22)
        Me.navBtnIStatus.Tag = "t000428"
        Me.navBtnIStatus.Text = "Instrument Status"
        '
        'navBtnRINs
        '
        Me.navBtnRINs.ForeColor = System.Drawing.Color.White
        Me.navBtnRINs.Image = My.Resources.Resources.RIN16
        Me.navBtnRINs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnRINs.Name = "navBtnRINs"
        Me.navBtnRINs.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnRINs.Size = New System.Drawing.Size(71, 22)
        Me.navBtnRINs.Tag = "t000429"
        Me.navBtnRINs.Text = "RINs"
        '
        'navBtnHistory
        '
        Me.navBtnHistory.ForeColor = System.Drawing.Color.White
        Me.navBtnHistory.Image = My.Resources.Resources.History
        Me.navBtnHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.navBtnHistory.Name = "navBtnHistory"
        Me.navBtnHistory.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.navBtnHistory.Size = New System.Drawing.Size(85, 22)
        Me.navBtnHistory.Tag = "t000430"
        Me.navBtnHistory.Text = "History"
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
        Me.navBtnAttachments.Text = "Attachments"
        '
        'AttachmentsInfoPanel1
        '
        Me.AttachmentsInfoPanel1.AutoScroll = True
        Me.AttachmentsInfoPanel1.Category = CalibrationRecall4.ViewDataBase.ViewTypes.Rin
        Me.AttachmentsInfoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AttachmentsInfoPanel1.isLoadedGroup = False
        Me.AttachmentsInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AttachmentsInfoPanel1.Name = "AttachmentsInfoPanel1"
        Me.AttachmentsInfoPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.AttachmentsInfoPanel1.ParentDisplayFieldName = Nothing
        Me.AttachmentsInfoPanel1.ParentKeyFieldName = Nothing
        Me.AttachmentsInfoPanel1.Size = New System.Drawing.Size(1029, 189)
        Me.AttachmentsInfoPanel1.TabIndex = 40
        '
        'PlainToolStrip1
        '
        Me.PlainToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.PlainToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.btnSpellCheck, Me.PrintToolStripButton, Me.btnDetailsView, Me.btnListView, Me.btnSplitView, Me.btnMoveUpView, Me.btnMoveDownView, Me.BindingNavigatorSeparator1, Me.btnRefresh})
        Me.PlainToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.PlainToolStrip1.Name = "PlainToolStrip1"
        Me.PlainToolStrip1.Padding = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.PlainToolStrip1.Size = New System.Drawing.Size(1029, 33)
        Me.PlainToolStrip1.TabIndex = 50
        Me.PlainToolStrip1.Text = "PlainToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(131, 20)
        Me.btnNew.Tag = "t000097"
        Me.btnNew.Text = "Create Gage Record"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeftAutoMirrorImage = True
        Me.btnDelete.Size = New System.Drawing.Size(130, 20)
        Me.btnDelete.Tag = "t000098"
        Me.btnDelete.Text = "Delete Gage Record"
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
        Me.PrintToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPreviewList, Me.GageListReportToolStripMenuItem, Me.GageListReportToolStripMenuItem2, Me.CalibrationOverdueReportToolStripMenuItem, Me.CalibrationScheduleForecastReportToolStripMenuItem, Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem, Me.InstrumentHistoryToolStripMenuItem, Me.InstrumentRecallNotificationReportToolStripMenuItem, Me.InstrumentRecallStatusReportToolStripMenuItem, Me.GeneralInstrumentInformationReportToolStripMenuItem, Me.InstrumentStatusReportToolStripMenuItem})
        Me.PrintToolStripButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(45, 20)
        Me.PrintToolStripButton.Tag = "t000100"
        Me.PrintToolStripButton.Text = "Print"
        '
        'btnPreviewList
        '
        Me.btnPreviewList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPreviewList.Name = "btnPreviewList"
        Me.btnPreviewList.Size = New System.Drawing.Size(302, 22)
        Me.btnPreviewList.Tag = "t000022"
        Me.btnPreviewList.Text = "Current List"
        '
        'GageListReportToolStripMenuItem
        '
        Me.GageListReportToolStripMenuItem.Name = "GageListReportToolStripMenuItem"
        Me.GageListReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.GageListReportToolStripMenuItem.Text = "Gage List Report"
        '
        'GageListReportToolStripMenuItem2
        '
        Me.GageListReportToolStripMenuItem2.Name = "GageListReportToolStripMenuItem2"
        Me.GageListReportToolStripMenuItem2.Size = New System.Drawing.Size(302, 22)
        Me.GageListReportToolStripMenuItem2.Text = "Gage List Report (Landscape)"
        '
        'CalibrationOverdueReportToolStripMenuItem
        '
        Me.CalibrationOverdueReportToolStripMenuItem.Name = "CalibrationOverdueReportToolStripMenuItem"
        Me.CalibrationOverdueReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CalibrationOverdueReportToolStripMenuItem.Tag = "t000241"
        Me.CalibrationOverdueReportToolStripMenuItem.Text = "Calibration Overdue Report"
        '
        'CalibrationScheduleForecastReportToolStripMenuItem
        '
        Me.CalibrationScheduleForecastReportToolStripMenuItem.Name = "CalibrationScheduleForecastReportToolStripMenuItem"
        Me.CalibrationScheduleForecastReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CalibrationScheduleForecastReportToolStripMenuItem.Tag = "t000236"
        Me.CalibrationScheduleForecastReportToolStripMenuItem.Text = "Calibration Schedule/Forecast Report"
        '
        'CertficateOfCalibrationCurrentRecordToolStripMenuItem
        '
        Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem.Name = "CertficateOfCalibrationCurrentRecordToolStripMenuItem"
        Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem.Tag = "t000245"
        Me.CertficateOfCalibrationCurrentRecordToolStripMenuItem.Text = "Certificate of Calibration (Current Record)"
        '
        'InstrumentHistoryToolStripMenuItem
        '
        Me.InstrumentHistoryToolStripMenuItem.Name = "InstrumentHistoryToolStripMenuItem"
        Me.InstrumentHistoryToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.InstrumentHistoryToolStripMenuItem.Tag = "t000238"
        Me.InstrumentHistoryToolStripMenuItem.Text = "Instrument History Report (Current Record)"
        '
        'InstrumentRecallNotificationReportToolStripMenuItem
        '
        Me.InstrumentRecallNotificationReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentRecordToolStripMenuItem, Me.EachRecordToolStripMenuItem})
        Me.InstrumentRecallNotificationReportToolStripMenuItem.Name = "InstrumentRecallNotificationReportToolStripMenuItem"
        Me.InstrumentRecallNotificationReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.InstrumentRecallNotificationReportToolStripMenuItem.Tag = "t000239"
        Me.InstrumentRecallNotificationReportToolStripMenuItem.Text = "Instrument Recall Notification Report"
        '
        'CurrentRecordToolStripMenuItem
        '
        Me.CurrentRecordToolStripMenuItem.Name = "CurrentRecordToolStripMenuItem"
        Me.CurrentRecordToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CurrentRecordToolStripMenuItem.Tag = "t000023"
        Me.CurrentRecordToolStripMenuItem.Text = "Current Record"
        '
        'EachRecordToolStripMenuItem
        '
        Me.EachRecordToolStripMenuItem.Name = "EachRecordToolStripMenuItem"
        Me.EachRecordToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EachRecordToolStripMenuItem.Tag = "t000024"
        Me.EachRecordToolStripMenuItem.Text = "Each Record"
        '
        'InstrumentRecallStatusReportToolStripMenuItem
        '
        Me.InstrumentRecallStatusReportToolStripMenuItem.Name = "InstrumentRecallStatusReportToolStripMenuItem"
        Me.InstrumentRecallStatusReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.InstrumentRecallStatusReportToolStripMenuItem.Tag = "t000242"
        Me.InstrumentRecallStatusReportToolStripMenuItem.Text = "Instrument Recall Status Report"
        '
        'GeneralInstrumentInformationReportToolStripMenuItem
        '
        Me.GeneralInstrumentInformationReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrentRecordToolStripMenuItem1, Me.EachRecordToolStripMenuItem1})
        Me.GeneralInstrumentInformationReportToolStripMenuItem.Name = "GeneralInstrumentInformationReportToolStripMenuItem"
        Me.GeneralInstrumentInformationReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.GeneralInstrumentInformationReportToolStripMenuItem.Tag = "t000240"
        Me.GeneralInstrumentInformationReportToolStripMenuItem.Text = "General Instrument Information Report"
        '
        'CurrentRecordToolStripMenuItem1
        '
        Me.CurrentRecordToolStripMenuItem1.Name = "CurrentRecordToolStripMenuItem1"
        Me.CurrentRecordToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.CurrentRecordToolStripMenuItem1.Tag = "t000023"
        Me.CurrentRecordToolStripMenuItem1.Text = "Current Record"
        '
        'EachRecordToolStripMenuItem1
        '
        Me.EachRecordToolStripMenuItem1.Name = "EachRecordToolStripMenuItem1"
        Me.EachRecordToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.EachRecordToolStripMenuItem1.Tag = "t000024"
        Me.EachRecordToolStripMenuItem1.Text = "Each Record"
        '
        'InstrumentStatusReportToolStripMenuItem
        '
        Me.InstrumentStatusReportToolStripMenuItem.Name = "InstrumentStatusReportToolStripMenuItem"
        Me.InstrumentStatusReportToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.InstrumentStatusReportToolStripMenuItem.Tag = "t000237"
        Me.InstrumentStatusReportToolStripMenuItem.Text = "General Instrument Status Report"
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
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 23)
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
        'HeaderToolStrip1
        '
        Me.HeaderToolStrip1.BackgroundImage = My.Resources.Resources.GreenGradientSwatch
        Me.HeaderToolStrip1.CanOverflow = False
        Me.HeaderToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HeaderToolStrip1.HeadingText = "-"
        Me.HeaderToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHelp})
        Me.HeaderToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.HeaderToolStrip1.Name = "HeaderToolStrip1"
        Me.HeaderToolStrip1.ShowSizer = False
        Me.HeaderToolStrip1.Size = New System.Drawing.Size(1029, 25)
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
        'GageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelDetails)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.GridViewGages)
        Me.Controls.Add(Me.PlainToolStrip1)
        Me.Controls.Add(Me.HeaderToolStrip1)
        Me.Name = "GageView"
        Me.Size = New System.Drawing.Size(1029, 466)
        CType(Me.GridViewGages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDetails.ResumeLayout(False)
        Me.panelDetails.PerformLayout()
        Me.InfoPanelSelector1.ResumeLayout(False)
        Me.InfoPanelSelector1.PerformLayout()
        Me.PlainToolStrip1.ResumeLayout(False)
        Me.PlainToolStrip1.PerformLayout()
        Me.HeaderToolStrip1.ResumeLayout(False)
        Me.HeaderToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeleteGage As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFieldChooser As System.Windows.Forms.MenuItem
    Friend WithEvents HeaderToolStrip1 As CalibrationRecall4.HeaderToolStrip
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton

    Friend WithEvents PlainToolStrip1 As CalibrationRecall4.PlainToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpellCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPreviewList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDetailsView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSplitView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveUpView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMoveDownView As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridViewGages As System.Windows.Forms.DataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents panelDetails As CalibrationRecall4.InfoPanelContainer
    Friend WithEvents GageDetailsInfoPanel1 As CalibrationRecall4.GageDetailsInfoPanel
    Friend WithEvents GageICertificateDetailsInfoPanel1 As CalibrationRecall4.GageICertificateDetailsInfoPanel
    Friend WithEvents GageIStatusDetailsInfoPanel1 As CalibrationRecall4.GageIStatusDetailsInfoPanel
    Friend WithEvents GageRINsInfoPanel1 As CalibrationRecall4.GageRINsInfoPanel
    Friend WithEvents GageHistoryInfoPanel1 As CalibrationRecall4.GageHistoryInfoPanel
    Friend WithEvents InfoPanelSelector1 As CalibrationRecall4.InfoPanelSelector
    Friend WithEvents navBtnDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnICertificate As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnIStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnRINs As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents navBtnAttachments As System.Windows.Forms.ToolStripButton
    Friend WithEvents AttachmentsInfoPanel1 As CalibrationRecall4.AttachmentsInfoPanel
    Friend WithEvents CalibrationOverdueReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationScheduleForecastReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CertficateOfCalibrationCurrentRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentRecallNotificationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EachRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentRecallStatusReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralInstrumentInformationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentRecordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EachRecordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentStatusReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GageListReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GageListReportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
