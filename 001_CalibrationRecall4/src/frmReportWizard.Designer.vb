<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportWizard
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportWizard))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picPan0 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstReports = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.picPan1 = New System.Windows.Forms.PictureBox()
        Me.grp_insoverdue = New System.Windows.Forms.GroupBox()
        Me.btn_filter0 = New System.Windows.Forms.Button()
        Me.rdb_filteredlist = New System.Windows.Forms.RadioButton()
        Me.rdb_allgagelist = New System.Windows.Forms.RadioButton()
        Me.lbl_insoverdue = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_reportdesc = New System.Windows.Forms.Label()
        Me.picPan2 = New System.Windows.Forms.PictureBox()
        Me.grp_schforecast = New System.Windows.Forms.GroupBox()
        Me.btn_filter2 = New System.Windows.Forms.Button()
        Me.rdb_filteredlist2 = New System.Windows.Forms.RadioButton()
        Me.rdb_allgagelist2 = New System.Windows.Forms.RadioButton()
        Me.lbl_schforecast = New System.Windows.Forms.Label()
        Me.lbl_schforecaststart = New System.Windows.Forms.Label()
        Me.lbl_schforecastend = New System.Windows.Forms.Label()
        Me.picPan3 = New System.Windows.Forms.PictureBox()
        Me.lbl_CertificateCalComp = New System.Windows.Forms.Label()
        Me.grd_CertificateCalComp = New System.Windows.Forms.DataGridView()
        Me.picPan5 = New System.Windows.Forms.PictureBox()
        Me.grp_insRecallNotification = New System.Windows.Forms.GroupBox()
        Me.cmb_insRecallCustodian = New System.Windows.Forms.ComboBox()
        Me.rdb_insRecallCustodian = New System.Windows.Forms.RadioButton()
        Me.cmb_insRecallToolID = New System.Windows.Forms.ComboBox()
        Me.rdb_insRecallToolID = New System.Windows.Forms.RadioButton()
        Me.rdb_insDueForCal = New System.Windows.Forms.RadioButton()
        Me.lbl_insRecallDateBefore = New System.Windows.Forms.Label()
        Me.picPan6 = New System.Windows.Forms.PictureBox()
        Me.grp_insRecallStatus = New System.Windows.Forms.GroupBox()
        Me.cmb_insRecallStatusCustodian = New System.Windows.Forms.ComboBox()
        Me.rdb_insRecallStatusCustodian = New System.Windows.Forms.RadioButton()
        Me.rdb_insRecallStatusDueBefore = New System.Windows.Forms.RadioButton()
        Me.picPan8 = New System.Windows.Forms.PictureBox()
        Me.grp_GenInsStatusReport = New System.Windows.Forms.GroupBox()
        Me.btn_filter3 = New System.Windows.Forms.Button()
        Me.rdb_GenInsStatusFilter = New System.Windows.Forms.RadioButton()
        Me.rdb_GenInsStatusAllGages = New System.Windows.Forms.RadioButton()
        Me.picPan9 = New System.Windows.Forms.PictureBox()
        Me.lbl_RiskInsNotification = New System.Windows.Forms.Label()
        Me.grd_RiskInsNotification = New System.Windows.Forms.DataGridView()
        Me.picPan10 = New System.Windows.Forms.PictureBox()
        Me.grp_RiskInsNotificationStatus = New System.Windows.Forms.GroupBox()
        Me.rdb_OpenNotification = New System.Windows.Forms.RadioButton()
        Me.btn_filter4 = New System.Windows.Forms.Button()
        Me.rdb_FilteredListNotification = New System.Windows.Forms.RadioButton()
        Me.rdb_RiskInsNotification = New System.Windows.Forms.RadioButton()
        Me.dtp_insRecallBeforeDt = New CalibrationRecall4.DBDateTimePicker()
        Me.dtp_schforecastend = New CalibrationRecall4.DBDateTimePicker()
        Me.dtp_schforecaststart = New CalibrationRecall4.DBDateTimePicker()
        Me.dtp_insoverdue = New CalibrationRecall4.DBDateTimePicker()
        Me.dtp_insRecallStatusDueBefore = New CalibrationRecall4.DBDateTimePicker()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPan0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPan1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_insoverdue.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picPan2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_schforecast.SuspendLayout()
        CType(Me.picPan3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_CertificateCalComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPan5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_insRecallNotification.SuspendLayout()
        CType(Me.picPan6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_insRecallStatus.SuspendLayout()
        CType(Me.picPan8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_GenInsStatusReport.SuspendLayout()
        CType(Me.picPan9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_RiskInsNotification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPan10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_RiskInsNotificationStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.reportwizard2
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'picPan0
        '
        resources.ApplyResources(Me.picPan0, "picPan0")
        Me.picPan0.Name = "picPan0"
        Me.picPan0.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lstReports
        '
        resources.ApplyResources(Me.lstReports, "lstReports")
        Me.lstReports.FormattingEnabled = True
        Me.lstReports.Items.AddRange(New Object() {resources.GetString("lstReports.Items"), resources.GetString("lstReports.Items1"), resources.GetString("lstReports.Items2"), resources.GetString("lstReports.Items3"), resources.GetString("lstReports.Items4"), resources.GetString("lstReports.Items5"), resources.GetString("lstReports.Items6"), resources.GetString("lstReports.Items7"), resources.GetString("lstReports.Items8"), resources.GetString("lstReports.Items9")})
        Me.lstReports.Name = "lstReports"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label3.Name = "Label3"
        '
        'btnBack
        '
        resources.ApplyResources(Me.btnBack, "btnBack")
        Me.btnBack.Name = "btnBack"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Name = "btnNext"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'picPan1
        '
        resources.ApplyResources(Me.picPan1, "picPan1")
        Me.picPan1.Name = "picPan1"
        Me.picPan1.TabStop = False
        '
        'grp_insoverdue
        '
        resources.ApplyResources(Me.grp_insoverdue, "grp_insoverdue")
        Me.grp_insoverdue.Controls.Add(Me.btn_filter0)
        Me.grp_insoverdue.Controls.Add(Me.rdb_filteredlist)
        Me.grp_insoverdue.Controls.Add(Me.rdb_allgagelist)
        Me.grp_insoverdue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_insoverdue.Name = "grp_insoverdue"
        Me.grp_insoverdue.TabStop = False
        '
        'btn_filter0
        '
        resources.ApplyResources(Me.btn_filter0, "btn_filter0")
        Me.btn_filter0.Name = "btn_filter0"
        Me.btn_filter0.UseVisualStyleBackColor = True
        '
        'rdb_filteredlist
        '
        resources.ApplyResources(Me.rdb_filteredlist, "rdb_filteredlist")
        Me.rdb_filteredlist.Name = "rdb_filteredlist"
        Me.rdb_filteredlist.TabStop = True
        Me.rdb_filteredlist.UseVisualStyleBackColor = True
        '
        'rdb_allgagelist
        '
        resources.ApplyResources(Me.rdb_allgagelist, "rdb_allgagelist")
        Me.rdb_allgagelist.Checked = True
        Me.rdb_allgagelist.Name = "rdb_allgagelist"
        Me.rdb_allgagelist.TabStop = True
        Me.rdb_allgagelist.UseVisualStyleBackColor = True
        '
        'lbl_insoverdue
        '
        resources.ApplyResources(Me.lbl_insoverdue, "lbl_insoverdue")
        Me.lbl_insoverdue.Name = "lbl_insoverdue"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.lbl_reportdesc)
        Me.Panel2.Name = "Panel2"
        '
        'lbl_reportdesc
        '
        resources.ApplyResources(Me.lbl_reportdesc, "lbl_reportdesc")
        Me.lbl_reportdesc.Name = "lbl_reportdesc"
        Me.lbl_reportdesc.UseCompatibleTextRendering = True
        '
        'picPan2
        '
        resources.ApplyResources(Me.picPan2, "picPan2")
        Me.picPan2.Name = "picPan2"
        Me.picPan2.TabStop = False
        '
        'grp_schforecast
        '
        resources.ApplyResources(Me.grp_schforecast, "grp_schforecast")
        Me.grp_schforecast.Controls.Add(Me.btn_filter2)
        Me.grp_schforecast.Controls.Add(Me.rdb_filteredlist2)
        Me.grp_schforecast.Controls.Add(Me.rdb_allgagelist2)
        Me.grp_schforecast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_schforecast.Name = "grp_schforecast"
        Me.grp_schforecast.TabStop = False
        '
        'btn_filter2
        '
        resources.ApplyResources(Me.btn_filter2, "btn_filter2")
        Me.btn_filter2.Name = "btn_filter2"
        Me.btn_filter2.UseVisualStyleBackColor = True
        '
        'rdb_filteredlist2
        '
        resources.ApplyResources(Me.rdb_filteredlist2, "rdb_filteredlist2")
        Me.rdb_filteredlist2.Name = "rdb_filteredlist2"
        Me.rdb_filteredlist2.TabStop = True
        Me.rdb_filteredlist2.UseVisualStyleBackColor = True
        '
        'rdb_allgagelist2
        '
        resources.ApplyResources(Me.rdb_allgagelist2, "rdb_allgagelist2")
        Me.rdb_allgagelist2.Checked = True
        Me.rdb_allgagelist2.Name = "rdb_allgagelist2"
        Me.rdb_allgagelist2.TabStop = True
        Me.rdb_allgagelist2.UseVisualStyleBackColor = True
        '
        'lbl_schforecast
        '
        resources.ApplyResources(Me.lbl_schforecast, "lbl_schforecast")
        Me.lbl_schforecast.Name = "lbl_schforecast"
        '
        'lbl_schforecaststart
        '
        resources.ApplyResources(Me.lbl_schforecaststart, "lbl_schforecaststart")
        Me.lbl_schforecaststart.Name = "lbl_schforecaststart"
        '
        'lbl_schforecastend
        '
        resources.ApplyResources(Me.lbl_schforecastend, "lbl_schforecastend")
        Me.lbl_schforecastend.Name = "lbl_schforecastend"
        '
        'picPan3
        '
        resources.ApplyResources(Me.picPan3, "picPan3")
        Me.picPan3.Name = "picPan3"
        Me.picPan3.TabStop = False
        '
        'lbl_CertificateCalComp
        '
        resources.ApplyResources(Me.lbl_CertificateCalComp, "lbl_CertificateCalComp")
        Me.lbl_CertificateCalComp.Name = "lbl_CertificateCalComp"
        '
        'grd_CertificateCalComp
        '
        resources.ApplyResources(Me.grd_CertificateCalComp, "grd_CertificateCalComp")
        Me.grd_CertificateCalComp.AllowUserToAddRows = False
        Me.grd_CertificateCalComp.AllowUserToDeleteRows = False
        Me.grd_CertificateCalComp.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.grd_CertificateCalComp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd_CertificateCalComp.BackgroundColor = System.Drawing.Color.White
        Me.grd_CertificateCalComp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd_CertificateCalComp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grd_CertificateCalComp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("SimSun", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd_CertificateCalComp.DefaultCellStyle = DataGridViewCellStyle2
        Me.grd_CertificateCalComp.MultiSelect = False
        Me.grd_CertificateCalComp.Name = "grd_CertificateCalComp"
        Me.grd_CertificateCalComp.ReadOnly = True
        Me.grd_CertificateCalComp.RowHeadersVisible = False
        Me.grd_CertificateCalComp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'picPan5
        '
        resources.ApplyResources(Me.picPan5, "picPan5")
        Me.picPan5.Name = "picPan5"
        Me.picPan5.TabStop = False
        '
        'grp_insRecallNotification
        '
        resources.ApplyResources(Me.grp_insRecallNotification, "grp_insRecallNotification")
        Me.grp_insRecallNotification.Controls.Add(Me.cmb_insRecallCustodian)
        Me.grp_insRecallNotification.Controls.Add(Me.rdb_insRecallCustodian)
        Me.grp_insRecallNotification.Controls.Add(Me.cmb_insRecallToolID)
        Me.grp_insRecallNotification.Controls.Add(Me.rdb_insRecallToolID)
        Me.grp_insRecallNotification.Controls.Add(Me.rdb_insDueForCal)
        Me.grp_insRecallNotification.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_insRecallNotification.Name = "grp_insRecallNotification"
        Me.grp_insRecallNotification.TabStop = False
        '
        'cmb_insRecallCustodian
        '
        resources.ApplyResources(Me.cmb_insRecallCustodian, "cmb_insRecallCustodian")
        Me.cmb_insRecallCustodian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_insRecallCustodian.FormattingEnabled = True
        Me.cmb_insRecallCustodian.Name = "cmb_insRecallCustodian"
        '
        'rdb_insRecallCustodian
        '
        resources.ApplyResources(Me.rdb_insRecallCustodian, "rdb_insRecallCustodian")
        Me.rdb_insRecallCustodian.Name = "rdb_insRecallCustodian"
        Me.rdb_insRecallCustodian.TabStop = True
        Me.rdb_insRecallCustodian.UseVisualStyleBackColor = True
        '
        'cmb_insRecallToolID
        '
        resources.ApplyResources(Me.cmb_insRecallToolID, "cmb_insRecallToolID")
        Me.cmb_insRecallToolID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_insRecallToolID.FormattingEnabled = True
        Me.cmb_insRecallToolID.Name = "cmb_insRecallToolID"
        '
        'rdb_insRecallToolID
        '
        resources.ApplyResources(Me.rdb_insRecallToolID, "rdb_insRecallToolID")
        Me.rdb_insRecallToolID.Name = "rdb_insRecallToolID"
        Me.rdb_insRecallToolID.TabStop = True
        Me.rdb_insRecallToolID.UseVisualStyleBackColor = True
        '
        'rdb_insDueForCal
        '
        resources.ApplyResources(Me.rdb_insDueForCal, "rdb_insDueForCal")
        Me.rdb_insDueForCal.Checked = True
        Me.rdb_insDueForCal.Name = "rdb_insDueForCal"
        Me.rdb_insDueForCal.TabStop = True
        Me.rdb_insDueForCal.UseVisualStyleBackColor = True
        '
        'lbl_insRecallDateBefore
        '
        resources.ApplyResources(Me.lbl_insRecallDateBefore, "lbl_insRecallDateBefore")
        Me.lbl_insRecallDateBefore.Name = "lbl_insRecallDateBefore"
        '
        'picPan6
        '
        resources.ApplyResources(Me.picPan6, "picPan6")
        Me.picPan6.Name = "picPan6"
        Me.picPan6.TabStop = False
        '
        'grp_insRecallStatus
        '
        resources.ApplyResources(Me.grp_insRecallStatus, "grp_insRecallStatus")
        Me.grp_insRecallStatus.Controls.Add(Me.dtp_insRecallStatusDueBefore)
        Me.grp_insRecallStatus.Controls.Add(Me.cmb_insRecallStatusCustodian)
        Me.grp_insRecallStatus.Controls.Add(Me.rdb_insRecallStatusCustodian)
        Me.grp_insRecallStatus.Controls.Add(Me.rdb_insRecallStatusDueBefore)
        Me.grp_insRecallStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_insRecallStatus.Name = "grp_insRecallStatus"
        Me.grp_insRecallStatus.TabStop = False
        '
        'cmb_insRecallStatusCustodian
        '
        resources.ApplyResources(Me.cmb_insRecallStatusCustodian, "cmb_insRecallStatusCustodian")
        Me.cmb_insRecallStatusCustodian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_insRecallStatusCustodian.FormattingEnabled = True
        Me.cmb_insRecallStatusCustodian.Name = "cmb_insRecallStatusCustodian"
        '
        'rdb_insRecallStatusCustodian
        '
        resources.ApplyResources(Me.rdb_insRecallStatusCustodian, "rdb_insRecallStatusCustodian")
        Me.rdb_insRecallStatusCustodian.Name = "rdb_insRecallStatusCustodian"
        Me.rdb_insRecallStatusCustodian.TabStop = True
        Me.rdb_insRecallStatusCustodian.UseVisualStyleBackColor = True
        '
        'rdb_insRecallStatusDueBefore
        '
        resources.ApplyResources(Me.rdb_insRecallStatusDueBefore, "rdb_insRecallStatusDueBefore")
        Me.rdb_insRecallStatusDueBefore.Checked = True
        Me.rdb_insRecallStatusDueBefore.Name = "rdb_insRecallStatusDueBefore"
        Me.rdb_insRecallStatusDueBefore.TabStop = True
        Me.rdb_insRecallStatusDueBefore.UseVisualStyleBackColor = True
        '
        'picPan8
        '
        resources.ApplyResources(Me.picPan8, "picPan8")
        Me.picPan8.Name = "picPan8"
        Me.picPan8.TabStop = False
        '
        'grp_GenInsStatusReport
        '
        resources.ApplyResources(Me.grp_GenInsStatusReport, "grp_GenInsStatusReport")
        Me.grp_GenInsStatusReport.Controls.Add(Me.btn_filter3)
        Me.grp_GenInsStatusReport.Controls.Add(Me.rdb_GenInsStatusFilter)
        Me.grp_GenInsStatusReport.Controls.Add(Me.rdb_GenInsStatusAllGages)
        Me.grp_GenInsStatusReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_GenInsStatusReport.Name = "grp_GenInsStatusReport"
        Me.grp_GenInsStatusReport.TabStop = False
        '
        'btn_filter3
        '
        resources.ApplyResources(Me.btn_filter3, "btn_filter3")
        Me.btn_filter3.Name = "btn_filter3"
        Me.btn_filter3.UseVisualStyleBackColor = True
        '
        'rdb_GenInsStatusFilter
        '
        resources.ApplyResources(Me.rdb_GenInsStatusFilter, "rdb_GenInsStatusFilter")
        Me.rdb_GenInsStatusFilter.Name = "rdb_GenInsStatusFilter"
        Me.rdb_GenInsStatusFilter.TabStop = True
        Me.rdb_GenInsStatusFilter.UseVisualStyleBackColor = True
        '
        'rdb_GenInsStatusAllGages
        '
        resources.ApplyResources(Me.rdb_GenInsStatusAllGages, "rdb_GenInsStatusAllGages")
        Me.rdb_GenInsStatusAllGages.Checked = True
        Me.rdb_GenInsStatusAllGages.Name = "rdb_GenInsStatusAllGages"
        Me.rdb_GenInsStatusAllGages.TabStop = True
        Me.rdb_GenInsStatusAllGages.UseVisualStyleBackColor = True
        '
        'picPan9
        '
        resources.ApplyResources(Me.picPan9, "picPan9")
        Me.picPan9.Name = "picPan9"
        Me.picPan9.TabStop = False
        '
        'lbl_RiskInsNotification
        '
        resources.ApplyResources(Me.lbl_RiskInsNotification, "lbl_RiskInsNotification")
        Me.lbl_RiskInsNotification.Name = "lbl_RiskInsNotification"
        '
        'grd_RiskInsNotification
        '
        resources.ApplyResources(Me.grd_RiskInsNotification, "grd_RiskInsNotification")
        Me.grd_RiskInsNotification.AllowUserToAddRows = False
        Me.grd_RiskInsNotification.AllowUserToDeleteRows = False
        Me.grd_RiskInsNotification.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.grd_RiskInsNotification.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grd_RiskInsNotification.BackgroundColor = System.Drawing.Color.White
        Me.grd_RiskInsNotification.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd_RiskInsNotification.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grd_RiskInsNotification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("SimSun", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd_RiskInsNotification.DefaultCellStyle = DataGridViewCellStyle4
        Me.grd_RiskInsNotification.MultiSelect = False
        Me.grd_RiskInsNotification.Name = "grd_RiskInsNotification"
        Me.grd_RiskInsNotification.ReadOnly = True
        Me.grd_RiskInsNotification.RowHeadersVisible = False
        Me.grd_RiskInsNotification.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'picPan10
        '
        resources.ApplyResources(Me.picPan10, "picPan10")
        Me.picPan10.Name = "picPan10"
        Me.picPan10.TabStop = False
        '
        'grp_RiskInsNotificationStatus
        '
        resources.ApplyResources(Me.grp_RiskInsNotificationStatus, "grp_RiskInsNotificationStatus")
        Me.grp_RiskInsNotificationStatus.Controls.Add(Me.rdb_OpenNotification)
        Me.grp_RiskInsNotificationStatus.Controls.Add(Me.btn_filter4)
        Me.grp_RiskInsNotificationStatus.Controls.Add(Me.rdb_FilteredListNotification)
        Me.grp_RiskInsNotificationStatus.Controls.Add(Me.rdb_RiskInsNotification)
        Me.grp_RiskInsNotificationStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_RiskInsNotificationStatus.Name = "grp_RiskInsNotificationStatus"
        Me.grp_RiskInsNotificationStatus.TabStop = False
        '
        'rdb_OpenNotification
        '
        resources.ApplyResources(Me.rdb_OpenNotification, "rdb_OpenNotification")
        Me.rdb_OpenNotification.Name = "rdb_OpenNotification"
        Me.rdb_OpenNotification.TabStop = True
        Me.rdb_OpenNotification.UseVisualStyleBackColor = True
        '
        'btn_filter4
        '
        resources.ApplyResources(Me.btn_filter4, "btn_filter4")
        Me.btn_filter4.Name = "btn_filter4"
        Me.btn_filter4.UseVisualStyleBackColor = True
        '
        'rdb_FilteredListNotification
        '
        resources.ApplyResources(Me.rdb_FilteredListNotification, "rdb_FilteredListNotification")
        Me.rdb_FilteredListNotification.Name = "rdb_FilteredListNotification"
        Me.rdb_FilteredListNotification.TabStop = True
        Me.rdb_FilteredListNotification.UseVisualStyleBackColor = True
        '
        'rdb_RiskInsNotification
        '
        resources.ApplyResources(Me.rdb_RiskInsNotification, "rdb_RiskInsNotification")
        Me.rdb_RiskInsNotification.Checked = True
        Me.rdb_RiskInsNotification.Name = "rdb_RiskInsNotification"
        Me.rdb_RiskInsNotification.TabStop = True
        Me.rdb_RiskInsNotification.UseVisualStyleBackColor = True
        '
        'dtp_insRecallBeforeDt
        '
        resources.ApplyResources(Me.dtp_insRecallBeforeDt, "dtp_insRecallBeforeDt")
        Me.dtp_insRecallBeforeDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_insRecallBeforeDt.Name = "dtp_insRecallBeforeDt"
        Me.dtp_insRecallBeforeDt.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'dtp_schforecastend
        '
        resources.ApplyResources(Me.dtp_schforecastend, "dtp_schforecastend")
        Me.dtp_schforecastend.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_schforecastend.Name = "dtp_schforecastend"
        Me.dtp_schforecastend.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'dtp_schforecaststart
        '
        resources.ApplyResources(Me.dtp_schforecaststart, "dtp_schforecaststart")
        Me.dtp_schforecaststart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_schforecaststart.Name = "dtp_schforecaststart"
        Me.dtp_schforecaststart.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'dtp_insoverdue
        '
        resources.ApplyResources(Me.dtp_insoverdue, "dtp_insoverdue")
        Me.dtp_insoverdue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_insoverdue.Name = "dtp_insoverdue"
        Me.dtp_insoverdue.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'dtp_insRecallStatusDueBefore
        '
        resources.ApplyResources(Me.dtp_insRecallStatusDueBefore, "dtp_insRecallStatusDueBefore")
        Me.dtp_insRecallStatusDueBefore.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_insRecallStatusDueBefore.Name = "dtp_insRecallStatusDueBefore"
        Me.dtp_insRecallStatusDueBefore.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'frmReportWizard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtp_insRecallBeforeDt)
        Me.Controls.Add(Me.dtp_schforecastend)
        Me.Controls.Add(Me.dtp_schforecaststart)
        Me.Controls.Add(Me.dtp_insoverdue)
        Me.Controls.Add(Me.grp_RiskInsNotificationStatus)
        Me.Controls.Add(Me.picPan10)
        Me.Controls.Add(Me.grd_RiskInsNotification)
        Me.Controls.Add(Me.lbl_RiskInsNotification)
        Me.Controls.Add(Me.picPan9)
        Me.Controls.Add(Me.grp_GenInsStatusReport)
        Me.Controls.Add(Me.picPan8)
        Me.Controls.Add(Me.grp_insRecallStatus)
        Me.Controls.Add(Me.picPan6)
        Me.Controls.Add(Me.lbl_insRecallDateBefore)
        Me.Controls.Add(Me.grp_insRecallNotification)
        Me.Controls.Add(Me.picPan5)
        Me.Controls.Add(Me.grd_CertificateCalComp)
        Me.Controls.Add(Me.lbl_CertificateCalComp)
        Me.Controls.Add(Me.picPan3)
        Me.Controls.Add(Me.lbl_schforecastend)
        Me.Controls.Add(Me.lbl_schforecaststart)
        Me.Controls.Add(Me.lbl_schforecast)
        Me.Controls.Add(Me.grp_schforecast)
        Me.Controls.Add(Me.picPan2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_insoverdue)
        Me.Controls.Add(Me.grp_insoverdue)
        Me.Controls.Add(Me.picPan1)
        Me.Controls.Add(Me.lstReports)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picPan0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportWizard"
        Me.ShowInTaskbar = False
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPan0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPan1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_insoverdue.ResumeLayout(False)
        Me.grp_insoverdue.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picPan2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_schforecast.ResumeLayout(False)
        Me.grp_schforecast.PerformLayout()
        CType(Me.picPan3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_CertificateCalComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPan5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_insRecallNotification.ResumeLayout(False)
        Me.grp_insRecallNotification.PerformLayout()
        CType(Me.picPan6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_insRecallStatus.ResumeLayout(False)
        Me.grp_insRecallStatus.PerformLayout()
        CType(Me.picPan8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_GenInsStatusReport.ResumeLayout(False)
        Me.grp_GenInsStatusReport.PerformLayout()
        CType(Me.picPan9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_RiskInsNotification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPan10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_RiskInsNotificationStatus.ResumeLayout(False)
        Me.grp_RiskInsNotificationStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPan0 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstReports As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picPan1 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_insoverdue As System.Windows.Forms.GroupBox
    Friend WithEvents btn_filter0 As System.Windows.Forms.Button
    Friend WithEvents rdb_filteredlist As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_allgagelist As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_insoverdue As System.Windows.Forms.Label
    Friend WithEvents dtp_insoverdue As DBDateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_reportdesc As System.Windows.Forms.Label
    Friend WithEvents picPan2 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_schforecast As System.Windows.Forms.GroupBox
    Friend WithEvents btn_filter2 As System.Windows.Forms.Button
    Friend WithEvents rdb_filteredlist2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_allgagelist2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_schforecast As System.Windows.Forms.Label
    Friend WithEvents lbl_schforecaststart As System.Windows.Forms.Label
    Friend WithEvents lbl_schforecastend As System.Windows.Forms.Label
    Friend WithEvents picPan3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_CertificateCalComp As System.Windows.Forms.Label
    Friend WithEvents grd_CertificateCalComp As System.Windows.Forms.DataGridView
    Friend WithEvents picPan5 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_insRecallNotification As System.Windows.Forms.GroupBox
    Friend WithEvents rdb_insRecallToolID As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_insDueForCal As System.Windows.Forms.RadioButton
    Friend WithEvents cmb_insRecallCustodian As System.Windows.Forms.ComboBox
    Friend WithEvents rdb_insRecallCustodian As System.Windows.Forms.RadioButton
    Friend WithEvents cmb_insRecallToolID As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_insRecallDateBefore As System.Windows.Forms.Label
    Friend WithEvents picPan6 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_insRecallStatus As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_insRecallStatusCustodian As System.Windows.Forms.ComboBox
    Friend WithEvents rdb_insRecallStatusCustodian As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_insRecallStatusDueBefore As System.Windows.Forms.RadioButton
    Friend WithEvents picPan8 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_GenInsStatusReport As System.Windows.Forms.GroupBox
    Friend WithEvents btn_filter3 As System.Windows.Forms.Button
    Friend WithEvents rdb_GenInsStatusFilter As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_GenInsStatusAllGages As System.Windows.Forms.RadioButton
    Friend WithEvents picPan9 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_RiskInsNotification As System.Windows.Forms.Label
    Friend WithEvents grd_RiskInsNotification As System.Windows.Forms.DataGridView
    Friend WithEvents picPan10 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_RiskInsNotificationStatus As System.Windows.Forms.GroupBox
    Friend WithEvents rdb_OpenNotification As System.Windows.Forms.RadioButton
    Friend WithEvents btn_filter4 As System.Windows.Forms.Button
    Friend WithEvents rdb_FilteredListNotification As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_RiskInsNotification As System.Windows.Forms.RadioButton
    Friend WithEvents dtp_schforecaststart As DBDateTimePicker
    Friend WithEvents dtp_schforecastend As DBDateTimePicker
    Friend WithEvents dtp_insRecallStatusDueBefore As DBDateTimePicker
    Friend WithEvents dtp_insRecallBeforeDt As DBDateTimePicker
End Class
