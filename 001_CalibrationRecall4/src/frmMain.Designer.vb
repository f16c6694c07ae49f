<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlWS = New System.Windows.Forms.Panel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDBOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpgradeDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogonUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddGage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteGage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddRin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddWorkgroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteWorkgroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSplitView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDetailsView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewGages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewRins = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewWorkGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripToolsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCustMaintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocationMaintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparatorToolsMenu = New System.Windows.Forms.ToolStripSeparator()
        Me.SendMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmailSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrenchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpenishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RussianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArabicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChineseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GermanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JapaneseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortugueseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HindiUrduToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HebrewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTechnicalSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContactUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuActivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeactivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActiveReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInstallationGuide = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetDemoPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.RadSpellChecker1 = New Telerik.WinControls.UI.RadSpellChecker()
        Me.ActivationService1 = New CalibrationRecall4.activationServer.ActivationService()
        Me.WorkgroupView1 = New CalibrationRecall4.WGView()
        Me.UserView1 = New CalibrationRecall4.UserView()
        Me.RinView1 = New CalibrationRecall4.RinView()
        Me.GageView1 = New CalibrationRecall4.GageView()
        Me.ReportsView1 = New CalibrationRecall4.ReportsView()
        Me.NavBar1 = New CalibrationRecall4.NavBar()
        Me.pnlWS.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlWS
        '
        Me.pnlWS.BackColor = System.Drawing.Color.White
        Me.pnlWS.Controls.Add(Me.WorkgroupView1)
        Me.pnlWS.Controls.Add(Me.UserView1)
        Me.pnlWS.Controls.Add(Me.RinView1)
        Me.pnlWS.Controls.Add(Me.GageView1)
        Me.pnlWS.Controls.Add(Me.ReportsView1)
        resources.ApplyResources(Me.pnlWS, "pnlWS")
        Me.pnlWS.Name = "pnlWS"
        '
        'mnuMain
        '
        resources.ApplyResources(Me.mnuMain, "mnuMain")
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuTools, Me.mnuHelp})
        Me.mnuMain.Name = "mnuMain"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDBOptions, Me.mnuLogonUser, Me.toolStripSeparator, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        Me.mnuFile.Tag = "t000013"
        '
        'mnuDBOptions
        '
        Me.mnuDBOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewDatabase, Me.mnuOpenDatabase, Me.mnuUpgradeDatabase, Me.mnuCloseDatabase})
        Me.mnuDBOptions.Image = My.Resources.Resources.Database
        resources.ApplyResources(Me.mnuDBOptions, "mnuDBOptions")
        Me.mnuDBOptions.Name = "mnuDBOptions"
        Me.mnuDBOptions.Tag = "t000014"
        '
        'mnuNewDatabase
        '
        Me.mnuNewDatabase.Image = My.Resources.Resources.AddDatabase
        Me.mnuNewDatabase.Name = "mnuNewDatabase"
        resources.ApplyResources(Me.mnuNewDatabase, "mnuNewDatabase")
        Me.mnuNewDatabase.Tag = "t000015"
        '
        'mnuOpenDatabase
        '
        Me.mnuOpenDatabase.Image = My.Resources.Resources.OpenDatabase
        resources.ApplyResources(Me.mnuOpenDatabase, "mnuOpenDatabase")
        Me.mnuOpenDatabase.Name = "mnuOpenDatabase"
        Me.mnuOpenDatabase.Tag = "t000016"
        '
        'mnuUpgradeDatabase
        '
        Me.mnuUpgradeDatabase.Image = My.Resources.Resources.UpgradeDatabase
        Me.mnuUpgradeDatabase.Name = "mnuUpgradeDatabase"
        resources.ApplyResources(Me.mnuUpgradeDatabase, "mnuUpgradeDatabase")
        Me.mnuUpgradeDatabase.Tag = "t000017"
        '
        'mnuCloseDatabase
        '
        Me.mnuCloseDatabase.Image = My.Resources.Resources.CloseDatabase
        Me.mnuCloseDatabase.Name = "mnuCloseDatabase"
        resources.ApplyResources(Me.mnuCloseDatabase, "mnuCloseDatabase")
        Me.mnuCloseDatabase.Tag = "t000018"
        '
        'mnuLogonUser
        '
        Me.mnuLogonUser.Image = My.Resources.Resources.mnuLogin
        Me.mnuLogonUser.Name = "mnuLogonUser"
        resources.ApplyResources(Me.mnuLogonUser, "mnuLogonUser")
        Me.mnuLogonUser.Tag = "t000019"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'mnuExit
        '
        Me.mnuExit.Image = My.Resources.Resources.ExitProgram
        Me.mnuExit.Name = "mnuExit"
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        Me.mnuExit.Tag = "t000021"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator3, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuUndo, Me.mnuClear, Me.ToolStripSeparator4, Me.mnuAddGage, Me.mnuDeleteGage, Me.mnuAddRin, Me.mnuDeleteRin, Me.mnuAddUser, Me.mnuDeleteUser, Me.mnuAddWorkgroup, Me.mnuDeleteWorkgroup, Me.mnuAddReport, Me.mnuDeleteReport})
        Me.mnuEdit.Name = "mnuEdit"
        resources.ApplyResources(Me.mnuEdit, "mnuEdit")
        Me.mnuEdit.Tag = "t000025"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        resources.ApplyResources(Me.toolStripSeparator3, "toolStripSeparator3")
        '
        'mnuCut
        '
        Me.mnuCut.Image = My.Resources.Resources.CutDoc
        Me.mnuCut.Name = "mnuCut"
        resources.ApplyResources(Me.mnuCut, "mnuCut")
        Me.mnuCut.Tag = "t000026"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = My.Resources.Resources.Copy
        Me.mnuCopy.Name = "mnuCopy"
        resources.ApplyResources(Me.mnuCopy, "mnuCopy")
        Me.mnuCopy.Tag = "t000027"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = My.Resources.Resources.Paste
        Me.mnuPaste.Name = "mnuPaste"
        resources.ApplyResources(Me.mnuPaste, "mnuPaste")
        Me.mnuPaste.Tag = "t000028"
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = My.Resources.Resources.Undo
        Me.mnuUndo.Name = "mnuUndo"
        resources.ApplyResources(Me.mnuUndo, "mnuUndo")
        Me.mnuUndo.Tag = "t000029"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'mnuAddGage
        '
        Me.mnuAddGage.Image = My.Resources.Resources.Add
        Me.mnuAddGage.Name = "mnuAddGage"
        resources.ApplyResources(Me.mnuAddGage, "mnuAddGage")
        Me.mnuAddGage.Tag = "t000097"
        '
        'mnuDeleteGage
        '
        Me.mnuDeleteGage.Image = My.Resources.Resources.Delete
        Me.mnuDeleteGage.Name = "mnuDeleteGage"
        resources.ApplyResources(Me.mnuDeleteGage, "mnuDeleteGage")
        Me.mnuDeleteGage.Tag = "t000098"
        '
        'mnuAddRin
        '
        Me.mnuAddRin.Image = My.Resources.Resources.Add
        Me.mnuAddRin.Name = "mnuAddRin"
        resources.ApplyResources(Me.mnuAddRin, "mnuAddRin")
        Me.mnuAddRin.Tag = "t000432"
        '
        'mnuDeleteRin
        '
        Me.mnuDeleteRin.Image = My.Resources.Resources.Delete
        Me.mnuDeleteRin.Name = "mnuDeleteRin"
        resources.ApplyResources(Me.mnuDeleteRin, "mnuDeleteRin")
        Me.mnuDeleteRin.Tag = "t000433"
        '
        'mnuAddUser
        '
        Me.mnuAddUser.Image = My.Resources.Resources.Add
        Me.mnuAddUser.Name = "mnuAddUser"
        resources.ApplyResources(Me.mnuAddUser, "mnuAddUser")
        Me.mnuAddUser.Tag = "t000444"
        '
        'mnuDeleteUser
        '
        Me.mnuDeleteUser.Image = My.Resources.Resources.Delete
        Me.mnuDeleteUser.Name = "mnuDeleteUser"
        resources.ApplyResources(Me.mnuDeleteUser, "mnuDeleteUser")
        Me.mnuDeleteUser.Tag = "t000445"
        '
        'mnuAddWorkgroup
        '
        Me.mnuAddWorkgroup.Image = My.Resources.Resources.Add
        Me.mnuAddWorkgroup.Name = "mnuAddWorkgroup"
        resources.ApplyResources(Me.mnuAddWorkgroup, "mnuAddWorkgroup")
        Me.mnuAddWorkgroup.Tag = "t000460"
        '
        'mnuDeleteWorkgroup
        '
        Me.mnuDeleteWorkgroup.Image = My.Resources.Resources.Delete
        Me.mnuDeleteWorkgroup.Name = "mnuDeleteWorkgroup"
        resources.ApplyResources(Me.mnuDeleteWorkgroup, "mnuDeleteWorkgroup")
        Me.mnuDeleteWorkgroup.Tag = "t000037"
        '
        'mnuAddReport
        '
        Me.mnuAddReport.Image = My.Resources.Resources.Add
        Me.mnuAddReport.Name = "mnuAddReport"
        resources.ApplyResources(Me.mnuAddReport, "mnuAddReport")
        Me.mnuAddReport.Tag = "t000038"
        '
        'mnuDeleteReport
        '
        Me.mnuDeleteReport.Image = My.Resources.Resources.Delete
        Me.mnuDeleteReport.Name = "mnuDeleteReport"
        resources.ApplyResources(Me.mnuDeleteReport, "mnuDeleteReport")
        Me.mnuDeleteReport.Tag = "t000039"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSplitView, Me.mnuListView, Me.mnuDetailsView, Me.ToolStripSeparator1, Me.mnuViewGages, Me.mnuViewRins, Me.mnuViewUsers, Me.mnuViewWorkGroups, Me.mnuViewReports})
        Me.mnuView.Name = "mnuView"
        resources.ApplyResources(Me.mnuView, "mnuView")
        Me.mnuView.Tag = "t000040"
        '
        'mnuSplitView
        '
        Me.mnuSplitView.Image = My.Resources.Resources.SplitView
        Me.mnuSplitView.Name = "mnuSplitView"
        resources.ApplyResources(Me.mnuSplitView, "mnuSplitView")
        Me.mnuSplitView.Tag = "t000041"
        '
        'mnuListView
        '
        Me.mnuListView.Image = My.Resources.Resources.ListView
        Me.mnuListView.Name = "mnuListView"
        resources.ApplyResources(Me.mnuListView, "mnuListView")
        Me.mnuListView.Tag = "t000042"
        '
        'mnuDetailsView
        '
        Me.mnuDetailsView.Image = My.Resources.Resources.DetailsView
        Me.mnuDetailsView.Name = "mnuDetailsView"
        resources.ApplyResources(Me.mnuDetailsView, "mnuDetailsView")
        Me.mnuDetailsView.Tag = "t000043"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'mnuViewGages
        '
        Me.mnuViewGages.Image = My.Resources.Resources.CalRecall16
        Me.mnuViewGages.Name = "mnuViewGages"
        resources.ApplyResources(Me.mnuViewGages, "mnuViewGages")
        Me.mnuViewGages.Tag = "t000044"
        '
        'mnuViewRins
        '
        Me.mnuViewRins.Image = My.Resources.Resources.RIN16
        Me.mnuViewRins.Name = "mnuViewRins"
        resources.ApplyResources(Me.mnuViewRins, "mnuViewRins")
        Me.mnuViewRins.Tag = "t000045"
        '
        'mnuViewUsers
        '
        Me.mnuViewUsers.Image = My.Resources.Resources.User16
        Me.mnuViewUsers.Name = "mnuViewUsers"
        resources.ApplyResources(Me.mnuViewUsers, "mnuViewUsers")
        Me.mnuViewUsers.Tag = "t000046"
        '
        'mnuViewWorkGroups
        '
        Me.mnuViewWorkGroups.Image = My.Resources.Resources.Workgroup16
        Me.mnuViewWorkGroups.Name = "mnuViewWorkGroups"
        resources.ApplyResources(Me.mnuViewWorkGroups, "mnuViewWorkGroups")
        Me.mnuViewWorkGroups.Tag = "t000047"
        '
        'mnuViewReports
        '
        Me.mnuViewReports.Image = My.Resources.Resources.Reports16
        Me.mnuViewReports.Name = "mnuViewReports"
        resources.ApplyResources(Me.mnuViewReports, "mnuViewReports")
        Me.mnuViewReports.Tag = "t000048"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomize, Me.mnuOptions, Me.ToolStripToolsSeparator, Me.mnuCustMaintenance, Me.mnuLocationMaintenance, Me.mnuFormNumbers, Me.ActiveReportToolStripMenuItem, Me.mnuPreferences, Me.toolStripSeparatorToolsMenu, Me.SendMailToolStripMenuItem, Me.mnuEmailSetting, Me.LanguageToolStripMenuItem})
        Me.mnuTools.Name = "mnuTools"
        resources.ApplyResources(Me.mnuTools, "mnuTools")
        Me.mnuTools.Tag = "t000049"
        '
        'mnuCustomize
        '
        Me.mnuCustomize.Image = My.Resources.Resources.Settings
        Me.mnuCustomize.Name = "mnuCustomize"
        resources.ApplyResources(Me.mnuCustomize, "mnuCustomize")
        Me.mnuCustomize.Tag = "t000050"
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = My.Resources.Resources.Options
        Me.mnuOptions.Name = "mnuOptions"
        resources.ApplyResources(Me.mnuOptions, "mnuOptions")
        Me.mnuOptions.Tag = "t000051"
        '
        'ToolStripToolsSeparator
        '
        Me.ToolStripToolsSeparator.Name = "ToolStripToolsSeparator"
        resources.ApplyResources(Me.ToolStripToolsSeparator, "ToolStripToolsSeparator")
        '
        'mnuCustMaintenance
        '
        Me.mnuCustMaintenance.Image = My.Resources.Resources.Custodian
        Me.mnuCustMaintenance.Name = "mnuCustMaintenance"
        resources.ApplyResources(Me.mnuCustMaintenance, "mnuCustMaintenance")
        Me.mnuCustMaintenance.Tag = "t000052"
        '
        'mnuLocationMaintenance
        '
        Me.mnuLocationMaintenance.Image = My.Resources.Resources.Globe
        Me.mnuLocationMaintenance.Name = "mnuLocationMaintenance"
        resources.ApplyResources(Me.mnuLocationMaintenance, "mnuLocationMaintenance")
        Me.mnuLocationMaintenance.Tag = "t000053"
        '
        'toolStripSeparatorToolsMenu
        '
        Me.toolStripSeparatorToolsMenu.Name = "toolStripSeparatorToolsMenu"
        resources.ApplyResources(Me.toolStripSeparatorToolsMenu, "toolStripSeparatorToolsMenu")
        '
        'SendMailToolStripMenuItem
        '
        Me.SendMailToolStripMenuItem.Image = My.Resources.Resources.send_mail
        Me.SendMailToolStripMenuItem.Name = "SendMailToolStripMenuItem"
        resources.ApplyResources(Me.SendMailToolStripMenuItem, "SendMailToolStripMenuItem")
        Me.SendMailToolStripMenuItem.Tag = "t000056"
        '
        'mnuEmailSetting
        '
        Me.mnuEmailSetting.Image = My.Resources.Resources.email_setting
        Me.mnuEmailSetting.Name = "mnuEmailSetting"
        resources.ApplyResources(Me.mnuEmailSetting, "mnuEmailSetting")
        Me.mnuEmailSetting.Tag = "t000057"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.FrenchToolStripMenuItem, Me.SpenishToolStripMenuItem, Me.RussianToolStripMenuItem, Me.ArabicToolStripMenuItem, Me.ChineseToolStripMenuItem, Me.GermanToolStripMenuItem, Me.JapaneseToolStripMenuItem, Me.PortugueseToolStripMenuItem, Me.HindiUrduToolStripMenuItem, Me.HebrewToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Image = My.Resources.Resources.Language
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        Me.LanguageToolStripMenuItem.Tag = "t000058"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Image = My.Resources.Resources.English
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        Me.EnglishToolStripMenuItem.Tag = "t000059"
        '
        'FrenchToolStripMenuItem
        '
        Me.FrenchToolStripMenuItem.CheckOnClick = True
        Me.FrenchToolStripMenuItem.Image = My.Resources.Resources.French
        Me.FrenchToolStripMenuItem.Name = "FrenchToolStripMenuItem"
        resources.ApplyResources(Me.FrenchToolStripMenuItem, "FrenchToolStripMenuItem")
        Me.FrenchToolStripMenuItem.Tag = "t000060"
        '
        'SpenishToolStripMenuItem
        '
        Me.SpenishToolStripMenuItem.Image = My.Resources.Resources.Spanish
        Me.SpenishToolStripMenuItem.Name = "SpenishToolStripMenuItem"
        resources.ApplyResources(Me.SpenishToolStripMenuItem, "SpenishToolStripMenuItem")
        Me.SpenishToolStripMenuItem.Tag = "t000061"
        '
        'RussianToolStripMenuItem
        '
        Me.RussianToolStripMenuItem.Image = My.Resources.Resources.russia
        Me.RussianToolStripMenuItem.Name = "RussianToolStripMenuItem"
        resources.ApplyResources(Me.RussianToolStripMenuItem, "RussianToolStripMenuItem")
        Me.RussianToolStripMenuItem.Tag = "t000062"
        '
        'ArabicToolStripMenuItem
        '
        Me.ArabicToolStripMenuItem.Image = My.Resources.Resources.arebic
        Me.ArabicToolStripMenuItem.Name = "ArabicToolStripMenuItem"
        resources.ApplyResources(Me.ArabicToolStripMenuItem, "ArabicToolStripMenuItem")
        Me.ArabicToolStripMenuItem.Tag = "t000063"
        '
        'ChineseToolStripMenuItem
        '
        Me.ChineseToolStripMenuItem.Image = My.Resources.Resources.china
        Me.ChineseToolStripMenuItem.Name = "ChineseToolStripMenuItem"
        resources.ApplyResources(Me.ChineseToolStripMenuItem, "ChineseToolStripMenuItem")
        Me.ChineseToolStripMenuItem.Tag = "t000064"
        '
        'GermanToolStripMenuItem
        '
        Me.GermanToolStripMenuItem.Image = My.Resources.Resources.German
        Me.GermanToolStripMenuItem.Name = "GermanToolStripMenuItem"
        resources.ApplyResources(Me.GermanToolStripMenuItem, "GermanToolStripMenuItem")
        Me.GermanToolStripMenuItem.Tag = "t000065"
        '
        'JapaneseToolStripMenuItem
        '
        Me.JapaneseToolStripMenuItem.Image = My.Resources.Resources.Japanese
        Me.JapaneseToolStripMenuItem.Name = "JapaneseToolStripMenuItem"
        resources.ApplyResources(Me.JapaneseToolStripMenuItem, "JapaneseToolStripMenuItem")
        Me.JapaneseToolStripMenuItem.Tag = "t000066"
        '
        'PortugueseToolStripMenuItem
        '
        Me.PortugueseToolStripMenuItem.Image = My.Resources.Resources.portugues
        Me.PortugueseToolStripMenuItem.Name = "PortugueseToolStripMenuItem"
        resources.ApplyResources(Me.PortugueseToolStripMenuItem, "PortugueseToolStripMenuItem")
        Me.PortugueseToolStripMenuItem.Tag = "t000067"
        '
        'HindiUrduToolStripMenuItem
        '
        Me.HindiUrduToolStripMenuItem.Image = My.Resources.Resources.Hindi
        Me.HindiUrduToolStripMenuItem.Name = "HindiUrduToolStripMenuItem"
        resources.ApplyResources(Me.HindiUrduToolStripMenuItem, "HindiUrduToolStripMenuItem")
        Me.HindiUrduToolStripMenuItem.Tag = "t000068"
        '
        'HebrewToolStripMenuItem
        '
        Me.HebrewToolStripMenuItem.Image = My.Resources.Resources.hebrew
        Me.HebrewToolStripMenuItem.Name = "HebrewToolStripMenuItem"
        resources.ApplyResources(Me.HebrewToolStripMenuItem, "HebrewToolStripMenuItem")
        Me.HebrewToolStripMenuItem.Tag = "t000069"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.mnuInstallationGuide, Me.mnuTechnicalSupport, Me.mnuContactUs, Me.ToolStripSeparator9, Me.mnuActivate, Me.mnuDeactivate, Me.ResetDemoPeriodToolStripMenuItem, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        Me.mnuHelp.Tag = "t000070"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Image = My.Resources.Resources.Help
        Me.mnuHelpContents.Name = "mnuHelpContents"
        resources.ApplyResources(Me.mnuHelpContents, "mnuHelpContents")
        Me.mnuHelpContents.Tag = "t000071"
        '
        'mnuTechnicalSupport
        '
        Me.mnuTechnicalSupport.Image = My.Resources.Resources.TechSupport
        Me.mnuTechnicalSupport.Name = "mnuTechnicalSupport"
        resources.ApplyResources(Me.mnuTechnicalSupport, "mnuTechnicalSupport")
        Me.mnuTechnicalSupport.Tag = "t000072"
        '
        'mnuContactUs
        '
        Me.mnuContactUs.Image = My.Resources.Resources.ContactUs
        Me.mnuContactUs.Name = "mnuContactUs"
        resources.ApplyResources(Me.mnuContactUs, "mnuContactUs")
        Me.mnuContactUs.Tag = "t000074"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'mnuActivate
        '
        Me.mnuActivate.Image = My.Resources.Resources.Activate
        Me.mnuActivate.Name = "mnuActivate"
        resources.ApplyResources(Me.mnuActivate, "mnuActivate")
        Me.mnuActivate.Tag = "t000075"
        '
        'mnuDeactivate
        '
        Me.mnuDeactivate.Image = My.Resources.Resources.deactivate
        Me.mnuDeactivate.Name = "mnuDeactivate"
        resources.ApplyResources(Me.mnuDeactivate, "mnuDeactivate")
        Me.mnuDeactivate.Tag = "t000076"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = My.Resources.Resources.About
        Me.mnuAbout.Name = "mnuAbout"
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        Me.mnuAbout.Tag = "t000078"
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.Tag = "t002002"
        Me.mnuClear.Text = "Clear"
        '
        'mnuFormNumbers
        '
        Me.mnuFormNumbers.Name = "mnuFormNumbers"
        Me.mnuFormNumbers.Tag = "t000054"
        Me.mnuFormNumbers.Text = "Setup Form Numbers..."
        '
        'ActiveReportToolStripMenuItem
        '
        Me.ActiveReportToolStripMenuItem.Name = "ActiveReportToolStripMenuItem"
        Me.ActiveReportToolStripMenuItem.Tag = "t002015"
        Me.ActiveReportToolStripMenuItem.Text = "Report Wizard..."
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Name = "mnuPreferences"
        Me.mnuPreferences.Tag = "t002016"
        Me.mnuPreferences.Text = "Preferences..."
        '
        'mnuInstallationGuide
        '
        Me.mnuInstallationGuide.Name = "mnuInstallationGuide"
        Me.mnuInstallationGuide.Tag = "t002017"
        Me.mnuInstallationGuide.Text = "Installation Guide..."
        '
        'ResetDemoPeriodToolStripMenuItem
        '
        Me.ResetDemoPeriodToolStripMenuItem.Name = "ResetDemoPeriodToolStripMenuItem"
        Me.ResetDemoPeriodToolStripMenuItem.Tag = "t002018"
        Me.ResetDemoPeriodToolStripMenuItem.Text = "Reset Demo Period..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripStatusLabel1})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        resources.ApplyResources(Me.StatusLabel, "StatusLabel")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Spring = True
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.Gray
        Me.PanelMain.Controls.Add(Me.pnlWS)
        Me.PanelMain.Controls.Add(Me.Splitter1)
        Me.PanelMain.Controls.Add(Me.NavBar1)
        resources.ApplyResources(Me.PanelMain, "PanelMain")
        Me.PanelMain.Name = "PanelMain"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'RadSpellChecker1
        '
        Me.RadSpellChecker1.EnableCompleteMessageBox = False
        '
        'ActivationService1
        '
        Me.ActivationService1.Url = "http://localhost:49371/ActivationService.asmx"
        Me.ActivationService1.UseDefaultCredentials = True
        '
        'WorkgroupView1
        '
        resources.ApplyResources(Me.WorkgroupView1, "WorkgroupView1")
        Me.WorkgroupView1.Name = "WorkgroupView1"
        Me.WorkgroupView1.ParentDisplayFieldName = "GroupName"
        Me.WorkgroupView1.ParentKeyFieldName = "GroupID"
        Me.WorkgroupView1.PrintDropDown = Nothing
        Me.WorkgroupView1.SaveGridSettingsEnabled = False
        Me.WorkgroupView1.ViewType = CalibrationRecall4.ViewDataBase.ViewTypes.Workgroup
        '
        'UserView1
        '
        resources.ApplyResources(Me.UserView1, "UserView1")
        Me.UserView1.Name = "UserView1"
        Me.UserView1.ParentDisplayFieldName = "UserName"
        Me.UserView1.ParentKeyFieldName = "UserID"
        Me.UserView1.PrintDropDown = Nothing
        Me.UserView1.SaveGridSettingsEnabled = False
        Me.UserView1.ViewType = CalibrationRecall4.ViewDataBase.ViewTypes.User
        '
        'RinView1
        '
        resources.ApplyResources(Me.RinView1, "RinView1")
        Me.RinView1.Name = "RinView1"
        Me.RinView1.ParentDisplayFieldName = "RIN"
        Me.RinView1.ParentKeyFieldName = "RinID"
        Me.RinView1.PrintDropDown = Nothing
        Me.RinView1.SaveGridSettingsEnabled = False
        Me.RinView1.ViewType = CalibrationRecall4.ViewDataBase.ViewTypes.Rin
        '
        'GageView1
        '
        Me.GageView1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GageView1, "GageView1")
        Me.GageView1.Name = "GageView1"
        Me.GageView1.ParentDisplayFieldName = "ToolID"
        Me.GageView1.ParentKeyFieldName = "GageID"
        Me.GageView1.PrintDropDown = Nothing
        Me.GageView1.SaveGridSettingsEnabled = False
        Me.GageView1.ViewType = CalibrationRecall4.ViewDataBase.ViewTypes.Gage
        '
        'ReportsView1
        '
        Me.ReportsView1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ReportsView1, "ReportsView1")
        Me.ReportsView1.Name = "ReportsView1"
        Me.ReportsView1.ParentDisplayFieldName = "ReportName"
        Me.ReportsView1.ParentKeyFieldName = "ReportsID"
        Me.ReportsView1.PrintDropDown = Nothing
        Me.ReportsView1.SaveGridSettingsEnabled = False
        Me.ReportsView1.ViewType = CalibrationRecall4.ViewDataBase.ViewTypes.Reports
        '
        'NavBar1
        '
        Me.NavBar1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.NavBar1, "NavBar1")
        Me.NavBar1.Name = "NavBar1"
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlWS.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlWS As System.Windows.Forms.Panel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddGage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteGage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddRin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddWorkgroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteWorkgroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewGages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewRins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewWorkGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripToolsSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparatorToolsMenu As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTechnicalSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContactUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActiveReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInstallationGuide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetDemoPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents NavBar1 As NavBar
    Friend WithEvents mnuCloseDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserView1 As UserView
    Friend WithEvents WorkgroupView1 As WGView
    Friend WithEvents mnuSplitView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDetailsView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLogonUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDBOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpgradeDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustMaintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLocationMaintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RinView1 As RinView
    Friend WithEvents GageView1 As GageView
    Friend WithEvents ReportsView1 As ReportsView
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrenchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpenishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RussianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArabicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JapaneseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortugueseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HindiUrduToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HebrewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivationService1 As CalibrationRecall4.activationServer.ActivationService
    Friend WithEvents mnuEmailSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendMailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeactivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadSpellChecker1 As Telerik.WinControls.UI.RadSpellChecker
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel

End Class
