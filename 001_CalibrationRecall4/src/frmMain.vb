Imports System.IO

Partial Public Class frmMain

    ''' <summary>
    ''' Holds the DataTable field declared for this form.
    ''' </summary>
    Private dt As DataTable
    Private _tableHeight As Integer
    ''' <summary>
    ''' Set to True when the Reports view has just been shown in NavBar1_NavGroupChanged. The next
    ''' switch to any other view reads it to move the reports grid back into that view's layout,
    ''' then clears it.
    ''' </summary>
    Public reports As Boolean

    ' ----------------------------------------------------
#Region "Form Initialization"
    ' ----------------------------------------------------

    Private Sub frmMain_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        ' Localized text is applied to the form and the language menu is marked before the views
        ' are built. Any text set later in this method therefore comes from the current language.
        LanguageSupport.LoadLanguageElements(Me)
        CheckedLanguageMenu()

        ' An empty message shows the default status text and restores the normal cursor.
        SetStatus(Nothing)
        ' Views and NavBar option controls are paired by position. The order of GetViews (Gage,
        ' Rin, User, Workgroup, Reports) must match the order of option controls that NavBar1
        ' hands out for indexes 0 to 4.
        Dim viewNumber As Integer = 0
        Dim view As ViewBase
        For Each view In GetViews()
            view.Dock = DockStyle.Fill
            view.Initialize()
            view.ViewOptions = NavBar1.GetViewOptionsControl(viewNumber)
            viewNumber += 1
        Next
        ' Wires every menu and tool strip item to the shared HandleMenuItem dispatcher, then sets
        ' the activation and mail menu states.
        InitializeMenus()
        ' Resize handlers are added only after the views are initialized, because they call
        ' CurrentView and refresh its data.
        SetResizeHandler()

        ' Clears any login state left over from a previous session before any database is opened.
        SetAppVariables()

        'Setup Spell Checker
        If Not LanguageSupport.SetupTelerikSpellCheck(RadSpellChecker1) Then
            ' If the spell checker cannot be set up, the spell-check buttons are hidden on the
            ' four data views. The Reports view is not touched here.
            GageView1.btnSpellCheck.Visible = False
            RinView1.btnSpellCheck.Visible = False
            UserView1.btnSpellCheck.Visible = False
            WorkgroupView1.btnSpellCheck.Visible = False

        End If

        ' Passing Nothing takes the empty-path branch of OpenDatabase. That branch runs
        ' SetCurrentDatabase with an invalid connection, which hides the menus and main panel
        ' reserved for an authenticated user. The real database opens later, in the Shown handler.
        OpenDatabase(Nothing)
    End Sub
    Private Sub frmMain_Shown(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles Me.Shown
        ' A Static local keeps its value between calls, so the licence check and database open
        ' below run on the first Shown event only.
        Static m_OneTimeDone As Boolean
        ' do this here (rather than in Activated handler) to ensure
        ' that main parent form is visible before dialogs might use it.
        If Not m_OneTimeDone Then
            m_OneTimeDone = True

            ' A failed licence check closes the main form. No database is opened in that case.
            If Not HaveValidLicense() Then
                Me.Close()
            Else
                ' The saved path can hold a whole connection string, because SetCurrentDatabase
                ' stores ci.ConnectionString in this setting. Everything after the last ";DATA
                ' SOURCE=" (13 characters) is kept. For example, "…;DATA SOURCE=C:\Data\cal.mdb"
                ' becomes "C:\Data\cal.mdb". The Contains test is case-sensitive, so a lower-case
                ' marker is left as it is.
                If My.Settings.DatabasePath.Contains(";DATA SOURCE=") Then
                    My.Settings.DatabasePath = My.Settings.DatabasePath.Substring(My.Settings.DatabasePath.LastIndexOf(";DATA SOURCE=") + 13)
                End If
                ' Expands the %CommonDocuments% token to the machine's public documents folder, so
                ' a stored default path works on any machine.
                If My.Settings.DatabasePath.Contains("%CommonDocuments%") Then
                    My.Settings.DatabasePath = My.Settings.DatabasePath.Replace("%CommonDocuments%", Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments))
                End If
                ' With no remembered path, the user is asked to create or open a database instead.
                If Not String.IsNullOrEmpty(My.Settings.DatabasePath) Then
                    OpenDatabase(My.Settings.DatabasePath)
                Else
                    ShowNoDatabaseDialog()


                End If
            End If
        End If
        Dim email As String = My.Settings.ActivationEmail.ToString
        Dim textactive As Boolean = My.Settings.Activated.ToString
        Dim testkey As String = My.Settings.ProductKey.ToString
    End Sub
    ''' <summary>
    ''' Shared entry point for the "no database" state. It is used at startup, after closing a
    ''' database and after a failed login. Create goes to NewDatabase and Open goes to the
    ''' file-picker OpenDatabase. Any other OK choice only restores the cursor, and Cancel does
    ''' nothing. This can re-enter the open/login flow from inside SetCurrentDatabase, so the prompt
    ''' repeats until the user opens a database they can log into or dismisses it.
    ''' </summary>
    Public Sub ShowNoDatabaseDialog()
        ' using a local variable here ensures proper disposal of the dialog,
        ' as well as resource containership.
        Using f As New frmNoDatabase
            ' Only an OK result acts on the dialog's Choice. Closing the dialog any other way
            ' leaves the form with no database open.
            If f.ShowDialog() = DialogResult.OK Then
                If f.Choice = frmNoDatabase.Choices.Create Then
                    NewDatabase()
                ElseIf f.Choice = frmNoDatabase.Choices.Open Then
                    OpenDatabase()
                Else
                    Me.Cursor = Cursors.Default
                End If
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Has three outcomes: activated and verified online, activated but rejected, or not activated.
    ''' An exception from the online check counts as valid. The update-accepted path and the
    ''' rejected path have no Return, so they fall through to the final Unregister and give the
    ''' default False, which makes frmMain_Shown close the form.
    ''' </summary>
    Private Function HaveValidLicense() As Boolean
        If Activation.IsActived Then

            Dim verificationResponse As Object = Nothing
            Try
                ' VerifyActivation returns a plain Object. The checks below cast it to
                ' activationServer.VerificationResponse each time they read it.
                verificationResponse = VerifyActivation()
            Catch ex As Exception
                'Call the deactivate limit if web service is not work 
                Return True
            End Try
            'Activation info    
            If (CType(verificationResponse, activationServer.VerificationResponse)).Result = "Valid" Then

                ' The server version is compared with My.Application.Info.Version as text, using
                ' the string ">" operator, not as a Version object.
                If (CType(verificationResponse, activationServer.VerificationResponse)).Version > My.Application.Info.Version.ToString Then
                    'Application is out of date.

                    MessageBoxManager.Yes = LanguageSupport.GetText("t000207")  ' "Yes"
                    MessageBoxManager.No = LanguageSupport.GetText("t000208")   ' "No"
                    ' Register makes the following MessageBox use the localized Yes/No captions.
                    ' Every path after it must call Unregister, which each branch here and the
                    ' final line of the function do.
                    MessageBoxManager.Register()

                    If MessageBox.Show(String.Format(LanguageSupport.GetText("t000335"), _
                                                     My.Application.Info.Version), LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then

                        MessageBoxManager.Unregister()

                        ' Application.Exit only asks the message loop to end, so the lines after
                        ' it still run. They start the updater executable next to the program. If
                        ' the updater is missing, the exception is not caught in this function and
                        ' goes back to the caller.
                        Application.Exit()
                        Dim fileName = Path.Combine(Application.StartupPath, "DownloadUpdates.exe")
                        If Not (File.Exists(fileName)) Then
                            Throw New Exception(LanguageSupport.GetText("t000336"))    'Could not find your updater application.  Please manually download the latest version from our web site.")
                        End If
                        Process.Start(fileName)
                    Else
                        MessageBoxManager.Unregister()
                        Return True
                    End If
                Else
                    Return True
                End If

            Else
                'Inform the user that their activation is no longer valid
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
                MessageBoxManager.Register()
                MessageBox.Show(String.Format(LanguageSupport.GetText("t000337"), My.Settings.ProductKey), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()

                ' The local activation is cleared before the application is asked to exit, so the
                ' next start takes the "not activated" branch.
                Deactiveproduct()
                Application.Exit()
            End If

        Else
            ' Not activated: the user is first asked whether to activate. The activation dialog is
            ' shown only when that first dialog returns OK.
            Dim results As Boolean = False
            Using f As New frmActivationRequired()
                results = f.ShowDialog() = Windows.Forms.DialogResult.OK
            End Using

            If results Then
                ShowActivationDialog()
            End If

            ' Running is allowed if activation has just succeeded or demo days remain. For
            ' example, DemoDays = 3 with no activation still returns True, while DemoDays = 0
            ' returns False and the form closes.
            If Activation.IsActived Or Activation.DemoDays > 0 Then
                Return True
            Else
                'display message 
                Return False
            End If
        End If
        ' Reached only by the two paths above that have no Return. It makes sure the message box
        ' hook is released before the default False is returned.
        MessageBoxManager.Unregister()
    End Function


    ''' <summary>
    ''' Tells the activation web service to deactivate this key and e-mail address. Whatever the
    ''' service answers, the local activation is then cleared with Activation.Activate(False, …), so
    ''' an offline machine is deactivated locally too.
    ''' </summary>
    Private Sub Deactiveproduct()
        Dim value As String = String.Empty
        'No Response, no connectin found
        value = Web.DeactiveProduct(My.Settings.ProductKey, My.Settings.ActivationEmail)
        If value = "deactivate" Then
            Activation.Activate(False, My.Settings.ProductKey.ToString, My.Settings.ActivationEmail.ToString)
        Else
            Activation.Activate(False, My.Settings.ProductKey.ToString, My.Settings.ActivationEmail.ToString)
        End If

    End Sub
    ''' <summary>
    ''' Sends the stored product key, the product name and MyGlobals.MachineName to the activation
    ''' service. A network or service failure is left as an exception for HaveValidLicense to catch.
    ''' </summary>
    Private Function VerifyActivation() As Object
        Dim verificationResponse = Web.VerifyActivation(My.Settings.ProductKey, My.Application.Info.ProductName, MyGlobals.MachineName)
        Return verificationResponse
    End Function

    ''' <summary>
    ''' Runs the activation dialog. If the user picks activation by phone, a second dialog opens
    ''' with the e-mail and product key already typed in the first. The Activate/Deactivate menu
    ''' items are then switched to match the new state.
    ''' </summary>
    Private Sub ShowActivationDialog()
        ' using a local variable here ensures proper disposal of the dialog,
        ' as well as containership
        Using f As New frmActivate()
            f.ShowDialog()
            If f.ActivateByPhone Then
                Using fPhone As New frmActivateByPhone
                    fPhone.txtEmail.Text = f.txtEmail.Text
                    fPhone.txtProductKey.Text = f.txtProductKey.Text
                    fPhone.ShowDialog()
                End Using
            End If
        End Using


        SetupActivationMenuOptions()
    End Sub

    ''' <summary>
    ''' Saves the open database's file path, or an empty string when no database is loaded. An empty
    ''' path makes the next start show the no-database dialog instead of reopening a file. The
    ''' selected navigation group and each data view's grid layout are saved too.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' save the important settings
        Dim DatabasePath As String = String.Empty
        ' Gage is Nothing whenever no database is set on the Gage view, so this check also tells
        ' whether a database is open.
        If Not IsNothing(Gage) Then DatabasePath = Gage.ConnectionInfo.DatabasePath
        My.Settings.DatabasePath = DatabasePath
        ' save selected view type
        My.Settings.DefaultViewIndex = ViewIndex
        GageView1.SaveGridSettings()
        RinView1.SaveGridSettings()
        UserView1.SaveGridSettings()
        WorkgroupView1.SaveGridSettings()

    End Sub

#End Region

    ' ----------------------------------------------------
#Region "Special Form Handlers"
    ' ----------------------------------------------------

    Private Sub mnuActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuActivate.Click
        ' Because InitializeMenus also hooks this item to HandleMenuItem, that handler runs as
        ' well. It finds no matching case for this name and does nothing.
        ShowActivationDialog()
    End Sub

    ''' <summary>
    ''' Deactivation is done inside frmDeactivate. Afterwards only the menus are refreshed to show
    ''' whichever of Activate or Deactivate now applies.
    ''' </summary>
    Private Sub mnuDeactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeactivate.Click

        ' using a local variable here ensures proper disposal of the dialog,
        ' as well as containership.
        Using fDeactivate As New frmDeactivate
            fDeactivate.ShowDialog()
        End Using

        SetupActivationMenuOptions()
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the two activation menu items visible, based on the current activation
    ''' state.
    ''' </summary>
    Private Sub SetupActivationMenuOptions()
        ' show only one or the other of activate / deactivate
        If Activation.IsActived Then
            mnuActivate.Visible = False
            mnuDeactivate.Visible = True
        Else
            mnuActivate.Visible = True
            mnuDeactivate.Visible = False
        End If
    End Sub
    '
    Private Sub SetupMailMenuButtons()
        ' Send Mail controls are enabled only when the SMTP settings are configured. Otherwise a
        ' tooltip tells the user to configure e-mail first. InitializeRights sets some of these
        ' same controls again from the user's permissions, so the later call wins.
        Dim smtp As New SMTPConfig
        If smtp.IsConfigured Then
            SendMailToolStripMenuItem.Enabled = True
            SendMailToolStripMenuItem.ToolTipText = ""
            GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.Enabled = True
            GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.ToolTipText = ""
            RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled = True
            RinView1.RinDetailsInfoPanel1.btnSendMail.ToolTipText = ""
        Else
            SendMailToolStripMenuItem.Enabled = False
            SendMailToolStripMenuItem.ToolTipText = LanguageSupport.GetText("t000518") 'Email setting is not found, goto Tools>>Email setting and configure the settings  
            GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.Enabled = False
            GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.ToolTipText = LanguageSupport.GetText("t000519") 'Email can not be sent because email setting was not configured 
            RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled = False
            RinView1.RinDetailsInfoPanel1.btnSendMail.ToolTipText = LanguageSupport.GetText("t000519") 'Email can not be sent because email setting was not configured 
        End If
    End Sub
    ''' <summary>
    ''' The trial-reset dialog does all the work. This handler only shows it and disposes it.
    ''' </summary>
    Private Sub ResetDemoPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDemoPeriodToolStripMenuItem.Click

        'use the ShowDialog method, which makes the dialog modal so the user cannot
        'switch applications while using it.
        Using fDemoReset As New frmResetTrialMode()
            fDemoReset.ShowDialog()
        End Using

    End Sub

#End Region

    ' ----------------------------------------------------
#Region " AppVariables "
    ' ----------------------------------------------------
    ' initialize our application variables to desired default state
    Public Sub SetAppVariables()
        ' set app variables to desired default state here
        My.Settings.LoggedIn = False
        ' Called before every database switch, so a login from the previous database never carries
        ' over to the next one.
        My.Settings.CurrentUserAccess = String.Empty
    End Sub

#End Region

    ' ----------------------------------------------------
#Region " View Properties "
    ' ----------------------------------------------------

    ' current database properties
    Friend ReadOnly Property Gage() As Gage
        Get
            ' Returns the Gage data object held by the Gage view. It is set by InitializeViewBases
            ' and is Nothing after an invalid connection.
            Return GageView1.GetViewDataBase()
        End Get
    End Property
    ''' <summary>
    ''' Returns the RIN data object held by the RIN view, set the same way as Gage.
    ''' </summary>
    Friend ReadOnly Property Rin() As Rin
        Get
            Return RinView1.GetViewDataBase()
        End Get
    End Property
    ''' <summary>
    ''' Returns the user data object held by the Users view.
    ''' </summary>
    Friend ReadOnly Property User() As User
        Get
            Return UserView1.GetViewDataBase()
        End Get
    End Property
    ''' <summary>
    ''' Returns the workgroup data object held by the Workgroups view.
    ''' </summary>
    Friend ReadOnly Property Workgroup() As Workgroup
        Get
            Return WorkgroupView1.GetViewDataBase()
        End Get
    End Property
    ''' <summary>
    ''' Returns the Reports view's data object. InitializeViewBases never sets this one.
    ''' </summary>
    Friend ReadOnly Property Report() As Report
        Get
            Return ReportsView1.GetViewDataBase()
        End Get
    End Property
#End Region

    ' ----------------------------------------------------
#Region "Menu Handlers"
    ' ----------------------------------------------------

    'Take all menu items on form and assign a common handler
    'This is in lieu of a click method.  When a menuitem is clicked,
    'the HandleMenuItem event handler will be called.
    Private Sub InitializeMenus()
        ' The walk starts from the top-level items of the main menu. InitializeMenuItem then goes
        ' down through every level of submenus.
        Dim FirstLevelMenuItem As ToolStripMenuItem

        'Create a click event handler for every item in the menu system
        'The Initialize MenuItem method will loop through all the first
        'level menuitems and call InitialzeSubItems for every sub item
        'level menuItem and so on and so on.
        For Each FirstLevelMenuItem In mnuMain.Items
            ' Each top-level item and all of its descendants get the shared click handler. Items
            ' that also have their own Handles clause therefore run both handlers.
            InitializeMenuItem(FirstLevelMenuItem)
        Next
        SetupActivationMenuOptions()
        SetupMailMenuButtons()
    End Sub

    'Add a common click event handler to every menu item on form
    'and call itself for the sub menus
    Friend Sub InitializeMenuItem(ByVal item As ToolStripItem)
        'Add the common handler to every menu item
        If TypeOf item Is ToolStripMenuItem OrElse TypeOf item Is ToolStripButton Then AddHandler item.Click, AddressOf HandleMenuItem

        'Look for subitems underneath each menu item and assign
        'a common handler for every sub item
        If TypeOf item Is ToolStripDropDownItem Then
            ' ToolStripMenuItem derives from ToolStripDropDownItem, so the recursion reaches
            ' nested menus at any depth. Separators are visited but get no handler, because only
            ' menu items and buttons are wired.
            For Each subitem As ToolStripItem In CType(item, ToolStripDropDownItem).DropDownItems
                InitializeMenuItem(subitem)
            Next
        End If
    End Sub
    ''' <summary>
    ''' ResizeEnd covers a finished drag resize. Resize is watched as well so that maximizing the
    ''' window also refreshes the grid.
    ''' </summary>
    Private Sub SetResizeHandler()

        ' Resize handling is added here, not in the designer, so it starts only after the views
        ' exist.
        AddHandler Me.ResizeEnd, AddressOf HandleResizeEvent
        AddHandler Me.Resize, AddressOf HandleMaximizeEvent

    End Sub
    Private Sub HandleResizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Refreshes only when the current view has a database object, so resizing with no database
        ' open does nothing.
        If Not CurrentView.GetViewDataBase() Is Nothing Then CurrentView.RefreshData()
    End Sub
    Private Sub HandleMaximizeEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Resize fires many times during a drag, so this handler refreshes only when the new state
        ' is Maximized. The drag case is left to HandleResizeEvent.
        If Not CurrentView.GetViewDataBase() Is Nothing Then
            If Me.WindowState = FormWindowState.Maximized Then CurrentView.RefreshData()
        End If
    End Sub
    'Handles all menu clicks.  Each menu name is being used as a string
    'to sent to HandleCommand via cmd parameter
    Private Sub HandleMenuItem(ByVal sender As System.Object, ByVal e As EventArgs)
        ' ValidateChildren lets the control being edited validate before the command runs. If
        ' validation fails, the command is dropped. The item's Name, such as "mnuCopy", is the
        ' command key.
        If Me.ValidateChildren Then
            HandleCommand(CType(sender, ToolStripItem).Name)
        End If

    End Sub

    ' ----------------------------------------------------
#Region " Delete Button Handlers "
    ' ----------------------------------------------------
    Private _DeleteButtonClickActive As Boolean
    ''' <summary>
    ''' Set to True only while a delete command runs, so other code can read through this property
    ''' whether the current change comes from a delete.
    ''' </summary>
    Public Property DeleteButtonClickActive() As Boolean
        Get
            Return _DeleteButtonClickActive
        End Get

        Set(ByVal value As Boolean)
            _DeleteButtonClickActive = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Dispatches on the control name given by HandleMenuItem. A name with no matching case does
    ''' nothing. The final Unregister always runs, so a branch that registered the message box hook
    ''' and skipped its own Unregister is still cleaned up.
    ''' </summary>
    Friend Sub HandleCommand(ByVal cmd As String)
        Select Case cmd
            Case "mnuCustomize"
                ' The customization dialog edits the layout of whichever view is current. That
                ' view's database object is passed in before the dialog is shown.
                Dim fCustomize As New frmCustomization
                Try
                    fCustomize.ViewData = CurrentView.GetViewDataBase()
                    If fCustomize.ShowDialog() = DialogResult.OK Then
                        Dim GridView As DataGridView = CurrentView.GetGridView()
                        ' The grid is hidden while the custom layout is reloaded and the data
                        ' refreshed, then shown again. The user sees the new layout in one step.
                        GridView.Visible = False
                        CurrentView.LoadCustomLayout()
                        CurrentView.RefreshData()
                        CurrentView.ViewOptions.LoadCustomLayout()
                        GridView.Visible = True
                    End If
                Catch ex As Exception
                    ' error has occured in customization's ShowDialog() method
                    MsgBox(ex.Message)
                Finally
                    ' Disposed in Finally so the dialog is released even when ShowDialog or the
                    ' reload throws.
                    fCustomize.Dispose()
                End Try
            Case "mnuOptions"
                Dim frmOpts As New frmOptions
                Try
                    ' Reads settings and attachments from the open Gage database. The Options item
                    ' is only made Available when a user is authenticated, so a database is open
                    ' when this runs.
                    frmOpts.Init(Me.Gage.Settings, Me.Gage.Attachments)
                    frmOpts.ShowDialog()
                Finally
                    If frmOpts IsNot Nothing Then frmOpts.Dispose()
                End Try
                ' After the options dialog closes, layout is resumed on the Gage grid, but only
                ' when the Gage view is current.
                If CurrentView.Name = "GageView1" Then

                    CurrentView.GetGridView().ResumeLayout()
                End If
            Case "mnuContents"
                HelpManager.HelpContents()
            Case "mnuContactUs"
                Web.OpenContactUsPage()
            Case "mnuInstallationGuide"
                Dim fSetup As New frmFontSetup
                Try
                    fSetup.ShowDialog()
                Finally
                    If fSetup IsNot Nothing Then fSetup.Dispose()
                End Try
            Case "mnuTechnicalSupport"
                Web.OpenTechSupportPage()
            Case "mnuAbout"
                Dim FAbout As New frmAbout
                Try
                    FAbout.ShowDialog()
                Finally
                    If FAbout IsNot Nothing Then FAbout.Dispose()
                End Try
            Case "mnuNewDatabase"
                NewDatabase()
            Case "mnuOpenDatabase"
                OpenDatabase()
            Case "mnuCloseDatabase"
                ' Closing a database clears the login, resets every view to no database, and then
                ' asks the user what to open next.
                SetAppVariables()
                OpenDatabase(String.Empty)
                ShowNoDatabaseDialog()
            Case "mnuUpgradeDatabase"
                ' Upgrading first closes the current database. Passing Nothing lets the user
                ' choose the old file inside the upgrade dialog.
                SetAppVariables()
                OpenDatabase(String.Empty)
                UpgradeDatabase(Nothing)
            Case "btnPreviewList", "mnuPreviewList"                         'we have a very defferent button and menu name so we have to add an extra case here

                ' The toolbar button and the menu item have different names, so both are listed
                ' here to run the same preview.
                CurrentView.PrintList(True)
            Case "btnNew"

                ' Extra step in the RIN view when MyGlobals.flag is set: the gage with id
                ' MyGlobals.GageRinID is looked up, and the user is asked whether the new RIN is
                ' for that gage, named from column 1 of its row. Yes adds a record linked to that
                ' id. No clears the flag and adds an unlinked record. If the gage row is not
                ' found, no record is added.
                If Me.CurrentView.ParentKeyFieldName = "RinID" Then
                    If MyGlobals.flag Then
                        Dim ds As DataSet = MyGlobals.Gage.GetRecord(MyGlobals.GageRinID)
                        If ds.Tables(0).Rows.Count > 0 Then

                            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")   ' "Yes"
                            MessageBoxManager.No = LanguageSupport.GetText("t000208")   ' "No"
                            MessageBoxManager.Register()


                            If MessageBox.Show(LanguageSupport.GetText("t000338") + " " & ds.Tables(0).Rows(0).Item(1), LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                                MessageBoxManager.Unregister()
                                CurrentView.AddRecord(MyGlobals.GageRinID)
                            Else
                                MyGlobals.flag = False
                                CurrentView.AddRecord()
                            End If
                        End If
                    Else
                        CurrentView.AddRecord()
                    End If
                Else
                    CurrentView.AddRecord()
                End If
                ' A new record added in list view (2) switches the view to details view (3).
                If ViewType = 2 Then
                    SetViewType(3)
                End If
            Case "btnDelete"
                ' The flag is raised only for the delete and the panel reload after it, then
                ' lowered again.
                DeleteButtonClickActive = True
                CurrentView().DeleteRecord()
                ' Reloads the info panel so it shows the record that is current after the delete.
                CurrentView().LoadCurrentInfoPanel()
                DeleteButtonClickActive = False
            Case "btnRefresh"
                CurrentView.RefreshData()
            Case "btnDetailsView"
                SetViewType(3)
            Case "btnListView"
                SetViewType(2)
            Case "btnSplitView"
                SetViewType(1)

            Case "btnMoveDownView"
                MoveViewDown()
            Case "btnMoveUpView"
                MoveViewUp()
            Case "mnuExit"
                Me.Close()
            Case "mnuViewGages"
                ' Each view menu item switches only if that view is not already current, so
                ' clicking the current view does nothing.
                If CurrentView.Name <> "GageView1" Then SetView(ViewDataBase.ViewTypes.Gage)
            Case "mnuViewRins"
                If CurrentView.Name <> "RinView1" Then SetView(ViewDataBase.ViewTypes.Rin)
            Case "mnuViewUsers"
                If CurrentView.Name <> "UserView1" Then SetView(ViewDataBase.ViewTypes.User)
            Case "mnuViewWorkGroups"
                If CurrentView.Name <> "WorkgroupView1" Then SetView(ViewDataBase.ViewTypes.Workgroup)
            Case "mnuViewReports"
                If CurrentView.Name <> "ReportsView1" Then SetView(ViewDataBase.ViewTypes.Reports)

            Case "mnuSplitView"
                SetViewType(1)
            Case "mnuListView"
                SetViewType(2)
            Case "mnuDetailsView"
                SetViewType(3)
            Case "mnuAddGage"
                CurrentView.AddRecord()
            Case "mnuDeleteGage"
                DeleteButtonClickActive = True
                CurrentView.DeleteRecord()
                DeleteButtonClickActive = False

            Case "mnuAddRin"
                CurrentView.AddRecord()
            Case "mnuDeleteRin"
                DeleteButtonClickActive = True
                CurrentView.DeleteRecord()
                DeleteButtonClickActive = False

            Case "mnuAddUser"
                CurrentView.AddRecord()
            Case "mnuDeleteUser"
                DeleteButtonClickActive = True
                CurrentView.DeleteRecord()
                DeleteButtonClickActive = False

            Case "mnuAddWorkgroup"
                CurrentView.AddRecord()
            Case "mnuDeleteWorkgroup"
                DeleteButtonClickActive = True
                CurrentView.DeleteRecord()
                DeleteButtonClickActive = False

            Case "mnuAddReport"
                MsgBox(CurrentView().Name)
            Case "mnuDeleteReport"
                MsgBox(CurrentView().Name)
            Case "mnuLogonUser"
                'remember ci if login fails
                Dim ci As ConnectionInfo = MyGlobals.Gage.ConnectionInfo
                SetAppVariables()
                OpenDatabase(Nothing)
                ' The connection info was saved before the reset, so the same database is logged
                ' into again. Passing True means a failed login only shows the no-database dialog
                ' and does not set the "login failed" status.
                SetCurrentDatabase(ci, True)
            Case "mnuUndo"
                ' The number passed here is the command code in DoTextBoxCommand: 0 Undo, 1 Copy,
                ' 2 Cut, 3 Paste, 5 Clear selection.
                GetFocusedControl(0)
            Case "mnuClear"
                GetFocusedControl(5)
            Case "mnuCut"
                GetFocusedControl(2)

            Case "mnuCopy"
                GetFocusedControl(1)

            Case "mnuPaste"
                GetFocusedControl(3)


            Case "mnuHelpContents", "btnHelp"
                HelpManager.HelpContents()

            Case "mnuFormNumbers"
                Dim f As New frmFormNumbers
                Try
                    ' The form numbers dialog loads its data before it is shown. It is disposed in
                    ' Finally even if loading throws.
                    f.LoadDialog()
                    f.ShowDialog()
                Finally
                    If f IsNot Nothing Then f.Dispose()
                End Try


            Case "mnuCustMaintenance"
                Dim f As New frmCustodianMaintenance
                Try
                    'create an appropriate custom field and filter and pass as last parameter
                    Dim Field As New FieldInfo(ViewDataBase.ViewTypes.Gage, False, 0, "Custodian", "Custodian", True, True)
                    f.InitializeDialog(Field, Nothing)
                    f.ShowDialog()
                Finally
                    If f IsNot Nothing Then f.Dispose()
                End Try

            Case "mnuLocationMaintenance"
                Dim f As New frmLocationMaintenance
                Try
                    'null can be used as a last parameter with no filter param
                    'or by specifying the param explicitly as we are doing here
                    f.InitializeDialog(Nothing, Nothing)
                    f.ShowDialog()
                Finally
                    If f IsNot Nothing Then f.Dispose()
                End Try

            Case "mnuPreferences"
                'saving new view not implemented - preferences are view-specific
                Dim f As New frmPreferences
                Try
                    ' The database path setting is passed in. After SetCurrentDatabase it holds
                    ' the full connection string, not only the file name.
                    f.LoadDialog(My.Settings.DatabasePath)
                    f.ShowDialog()
                Finally
                    If f IsNot Nothing Then f.Dispose()
                End Try

            Case "mnuEmailSetting"
                Dim f As New frmEmailSetting
                Try
                    ' The e-mail settings dialog gets the same database path setting as the
                    ' preferences dialog.
                    f.LoadDialog(My.Settings.DatabasePath)
                    f.ShowDialog()

                Finally
                    If f IsNot Nothing Then f.Dispose()
                End Try
                ' Runs after the dialog closes, so the Send Mail controls reflect any SMTP
                ' settings just saved.
                SetupMailMenuButtons()

        End Select
        ' Releases the message box caption hook after every command, whichever branch ran.
        MessageBoxManager.Unregister()

    End Sub
#End Region

    ' ----------------------------------------------------
#Region " Open / New Databases "
    ' ----------------------------------------------------
    Private Sub NewDatabase()
        ' Stays False unless CreateDatabase reports success. Only then is the new file opened.
        Dim b As Boolean
        Try
            Dim FileName As String = String.Empty


            Try
                Using f As New SaveFileDialog
                    f.Filter = "Microsoft Access (*.mdb)| *.mdb"
                    f.CheckFileExists = False
                    ' The file dialog does not ask about overwriting, because the loop below
                    ' refuses any existing file and shows the dialog again.
                    f.OverwritePrompt = False
                    ' Repeats until the user cancels or picks a name that does not exist yet. For
                    ' example, choosing an existing cal.mdb shows the warning and reopens the
                    ' dialog, and choosing new.mdb creates it and leaves the loop.
                    Do While f.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrEmpty(f.FileName)
                        FileName = f.FileName
                        If File.Exists(FileName) Then
                            MsgBox(LanguageSupport.GetText("t000561"), , LanguageSupport.GetText("t000003")) 'file already exists 
                        Else
                            SetAppVariables()
                            ' The current database is closed, and the login cleared, before the
                            ' new file is created. The views no longer point at the old connection
                            ' while the new one is set up.
                            OpenDatabase(String.Empty)
                            b = CreateDB.CreateDatabase(FileName)

                            Exit Do
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

            ' Opening the new database goes through the normal path, so it is checked, its type
            ' recognized and a login requested like any other file.
            If b Then OpenDatabase(FileName)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file. The current database is closed first, and DoEvents lets the
    ''' screen update before the slower load begins. Exceptions from this path are caught here and
    ''' not reported.
    ''' </summary>
    Public Sub OpenDatabase()
        Try
            Using f As New OpenFileDialog
                f.Filter = "Microsoft Access (*.mdb)| *.mdb"
                If f.ShowDialog() = DialogResult.OK Then
                    SetAppVariables()
                    OpenDatabase(String.Empty)
                    Application.DoEvents()
                    OpenDatabase(f.FileName)
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty or Nothing name resets every view to no database and returns. Otherwise the file
    ''' must exist and accept a connection. It is then loaded if it is a CalibrationRecall4
    ''' database, offered for upgrade if it is a CalibrationRecall3 database, and rejected with a
    ''' message otherwise.
    ''' </summary>
    Friend Sub OpenDatabase(ByVal filename As String)
        'caller responsible for calling ShowNoDatabaseDialog or not
        If String.IsNullOrEmpty(filename) Then
            'to accommodate changes to ShowNoDatabaseDialog, 
            'we want to raise first, then setdatabase info.
            SetCurrentDatabase(New ConnectionInfo(Nothing), False)
            ' Leaves right after the reset, so no status or file checks run for the "no database"
            ' case.
            Exit Sub
        End If

        ' Built before the checks because the connection test below needs its connection string.
        Dim ci As New ConnectionInfo(filename)


        Try
            'check if file is there and can be connectioned to
            SetStatus(LanguageSupport.GetText("t000377")) 'Loading database...
            ' A missing file and a failed connection test both throw into the Catch below. Both
            ' failures are reported the same way.
            If Not (File.Exists(filename) AndAlso DataHelper.VerifyCanConnect(ci.ConnectionString)) Then
                ' {0} is a line break and {1} the file name, so the path appears on its own line
                ' with a blank line before the explanation.
                Throw New Exception(String.Format("Unable to open database: {0}{1}{0}{0}The file is missing or inaccessible.", vbCrLf, filename))
            End If
        Catch ex As Exception
            SetStatus(Nothing)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' The CalibrationRecall4 check comes first. A file that passes it is loaded directly,
        ' without the upgrade prompt.
        If CreateDB.IsCalibrationRecall4DB(ci.ConnectionString) Then
            SetCurrentDatabase(ci, False)
        ElseIf CreateDB.IsCalibrationRecall3DB(ci.ConnectionString) Then
            'older database, offer an upgrade
            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")   ' "Yes"
            MessageBoxManager.No = LanguageSupport.GetText("t000208")   ' "No"
            MessageBoxManager.Register()

            If MessageBox.Show(String.Format(LanguageSupport.GetText("t000378"), filename, vbCrLf), LanguageSupport.GetText("t000016"), _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                Windows.Forms.DialogResult.Yes Then
                MessageBoxManager.Unregister()
                ' The upgrade dialog opens with this file preset. If the upgrade produces a new
                ' file, that file is opened instead of this one.
                UpgradeDatabase(filename)
            Else
                ' SetStatus treats an empty string like Nothing: it shows the default text and
                ' restores the normal cursor.
                SetStatus(String.Empty)
            End If
            SetStatus(Nothing)
        Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
            MessageBoxManager.Register()
            ' The file opened but is not recognized as either database version, so nothing is
            ' loaded.
            MsgBox(LanguageSupport.GetText("t000379"), MsgBoxStyle.Information, LanguageSupport.GetText("t000380"))
            MessageBoxManager.Unregister()
            SetStatus(String.Empty)
            Me.Cursor = Cursors.Default
        End If
        MessageBoxManager.Unregister()

    End Sub


    ''' <summary>
    ''' Disables the main menu while a connection is applied. With a valid connection it asks the
    ''' user to log in, then gives the views their data objects, applies rights and loads each view.
    ''' Whatever happens, it then resizes the splitters, shows or hides the menus reserved for an
    ''' authenticated user, and sets the title and status bar before enabling the menu again.
    ''' </summary>
    Public Sub SetCurrentDatabase(ByVal ci As ConnectionInfo, ByVal logon As Boolean)
        'so to reload the databasepath we are expected to 
        'supply a valid databasepath else we run into problems returning the database path or whatever. 

        mnuMain.Enabled = False 'Disable menu until DB is loaded
        ' An invalid connection, as passed by OpenDatabase(String.Empty), skips login and loading.
        ' It only falls through to the menu and title updates below, which hide the data menus.
        If ci.IsValid Then
            ' The whole connection string is stored, which is why frmMain_Shown strips everything
            ' up to "DATA SOURCE=" before reopening.
            My.Settings.DatabasePath = ci.ConnectionString

            ' Authenticate shows the login dialog. Views are loaded only after a successful login,
            ' so an unauthenticated user never sees any data.
            If Authenticate(ci) Then
                ' set all view bases to reference same connection info object
                Me.SuspendLayout()
                ' Each view gets a new data object built from this same ConnectionInfo.
                InitializeViewBases(ci)
                ' Must come after authentication, because it reads the logged-in user's access
                ' string.
                InitializeRights()

                'InitializeViewbases resets the database connection info.  At this point,
                'pass a corresponding userID from this current connection.  
                InitializeUserSettings(ci)

                'now attempt to load each view base
                Try
                    SetStatus(LanguageSupport.GetText("t000339")) 'Loading views...
                    Dim view As ViewBase
                    For Each view In GetViews()

                        ' The Reports view is skipped here. Only the four data views have their
                        ' data loaded.
                        If view.Name <> "ReportsView1" Then
                            Dim status As String = ""
                            If view.ViewDataBase.ViewName = "Gage" Then
                                status = LanguageSupport.GetText("t000044") '"Tools"
                            ElseIf view.ViewDataBase.ViewName = "RIN" Then
                                status = LanguageSupport.GetText("t000045") '"RINs"
                            ElseIf view.ViewDataBase.ViewName = "User" Then
                                status = LanguageSupport.GetText("t000046") '"Users"
                            ElseIf view.ViewDataBase.ViewName = "Workgroup" Then
                                status = LanguageSupport.GetText("t000047") '"Workgroups"

                            End If

                            ' Shows which view is loading, using the localized view name chosen
                            ' above. The name is empty for a view not listed.
                            SetStatus(String.Format(LanguageSupport.GetText("t000344"), status))


                            ' Per view, options data is set first, then the data source is read,
                            ' then the saved custom layout is applied before the data is refreshed
                            ' into it.
                            view.SetViewOptionsData()
                            Dim ds As DataSet = Nothing
                            ds = view.GetViewDataSource

                            view.LoadCustomLayout()
                            view.RefreshData()


                            If view.ViewDataBase.ViewName = "Gage" Then
                                GageView1.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000044") '"Tools"
                            ElseIf view.ViewDataBase.ViewName = "RIN" Then
                                RinView1.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000045") '"RINs"
                            ElseIf view.ViewDataBase.ViewName = "User" Then
                                UserView1.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000046") '"Users"
                            ElseIf view.ViewDataBase.ViewName = "Workgroup" Then
                                WorkgroupView1.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000047") '"Workgroups"

                            End If
                        End If
                    Next

                    SetStatus(Nothing)
                    ' Selects the view that was current when the program last closed. The saved
                    ' index is cast to a view type.
                    SetView(CType(My.Settings.DefaultViewIndex, ViewDataBase.ViewTypes))
                Catch ex As Exception
                    SetStatus(Nothing)
                    'logon failed if we catch here, so reset connection info and
                    'reset access rights
                    ci = New ConnectionInfo(Nothing)

                    InitializeViewBases(ci)
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)

                End Try

                Me.ResumeLayout()
            Else
                'if not authenticated reset access rights 
                If Not logon Then
                    ' A failed first login replaces ci with an empty connection. The title below
                    ' then shows no database, and the "Login Failed" status is set after the
                    ' no-database dialog closes.
                    ci = New ConnectionInfo(Nothing)
                    Me.Cursor = Cursors.Default

                    ShowNoDatabaseDialog()
                    SetStatus(LanguageSupport.GetText("t000345")) 'Login Failed
                    Me.Cursor = Cursors.Default
                Else
                    ' On a re-login from the menu, ci is kept and only the no-database dialog is
                    ' shown.
                    Me.Cursor = Cursors.Default
                    ShowNoDatabaseDialog()
                End If
            End If
        End If

        ' Each data view's splitter starts at half that view's height. The Workgroup view uses its
        ' second splitter.
        GageView1.Splitter1.SplitPosition = CInt(GageView1.Height / 2)
        RinView1.Splitter1.SplitPosition = CInt(RinView1.Height / 2)
        WorkgroupView1.Splitter2.SplitPosition = CInt(WorkgroupView1.Height / 2)
        UserView1.Splitter1.SplitPosition = CInt(UserView1.Height / 2)
        'Setup Menus

        mnuEdit.Available = Authentication.IsAuthenticated
        mnuView.Available = Authentication.IsAuthenticated
        mnuCloseDatabase.Available = Authentication.IsAuthenticated
        toolStripSeparator.Available = Authentication.IsAuthenticated
        mnuLogonUser.Available = Authentication.IsAuthenticated

        mnuCustomize.Available = Authentication.IsAuthenticated
        mnuOptions.Available = Authentication.IsAuthenticated
        ToolStripToolsSeparator.Available = Authentication.IsAuthenticated
        mnuCustMaintenance.Available = Authentication.IsAuthenticated
        mnuLocationMaintenance.Available = Authentication.IsAuthenticated
        mnuTools.Available = Authentication.IsAuthenticated
        ' This separator is always hidden, whatever the login state.
        toolStripSeparatorToolsMenu.Available = False

        ' The whole data area is hidden when no user is logged in.
        PanelMain.Visible = Authentication.IsAuthenticated

        'Set FormText and status bar text
        Dim AppName As String = LanguageSupport.GetText("t000003") 'Calibration Recall
        ' The title reads "<application name> - <connection display text>", built from whatever ci
        ' holds at this point.
        Me.Text = String.Format(AppName & " - {0}", ci.DisplayText)
        If Authentication.IsAuthenticated Then
            ToolStripStatusLabel1.Text = ci.DatabasePath
        Else
            ToolStripStatusLabel1.Text = String.Empty
        End If

        ' Re-enables the menu disabled at the start of this method. Every path through the method
        ' reaches this line.
        mnuMain.Enabled = True 'Reenable menu on load form
    End Sub
    ''' <summary>
    ''' A valid connection gives each of the four data views a new data object. An invalid one
    ''' clears them all to Nothing. The Reports view is not touched.
    ''' </summary>
    Private Sub InitializeViewBases(ByVal ci As ConnectionInfo)

        If ci.IsValid Then
            GageView1.SetViewDB(New Gage(ci))
            RinView1.SetViewDB(New Rin(ci))
            UserView1.SetViewDB(New User(ci))
            WorkgroupView1.SetViewDB(New Workgroup(ci))

        Else
            GageView1.SetViewDB(Nothing)
            RinView1.SetViewDB(Nothing)
            UserView1.SetViewDB(Nothing)
            WorkgroupView1.SetViewDB(Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Receives the connection after the views are rebuilt, but its body is empty.
    ''' </summary>
    Private Sub InitializeUserSettings(ByVal ci As ConnectionInfo)
    End Sub

    'Scan the string passed in and if any ith character in the 
    'substring is a 0, then don't allow the control or menu item 
    'corresponding to i to be enabled.  Otherwise, enable them.
    'The following is a list of the components and menu items disabled if the 
    'bit setting is 0:
    '0      - Gage:
    '           Tools tab: New and Delete tool buttons
    '           Menus: New and Delete Tool menu items
    '1      - Gage:
    '           - toolbar: SpellCheck, Save, and Send Email buttons
    '           - Gage panel: all fields disabled
    '           - Certificate Panel:  Save button and Text Boxes are disabled
    '2      - Gage:
    '           - Status Tab: Both Group boxes (all controls within)
    '           - Status Tab: Save toolbar button
    '           - Detail Panel Attachment area: (Add and Delete Buttons)
    '3      - Gage:
    '           - History Tab:  New, Edit, and Delete Buttons
    ' -----------------------------------------------------------------------
    '4      - RIN:
    '           - Toolbar: New and Delete buttons
    '           - Menus: New and Delete RIN's Menu items
    '           - Gage Pane:  New RIN and Delete buttons
    '5      - RIN:
    '           - RIN Detail Panel Attachments area (Add and Delete Buttons)
    '           - Save, SpellCheck and Send Mail Buttons all disabled
    '           - RIN Detail Panel:  all fields disabled
    '           - Gage Pane:  Edit RIN button
    ' -----------------------------------------------------------------------
    '6      - Menu Items: Customize, Options, Custodian Maintenance, 
    '               Location Maintenance and Email Settings
    ' -----------------------------------------------------------------------
    '7      - Workgroup View: New and Delete group buttons, menu items,
    '               detail panel fields and Save buttons
    '         Users View: New and Delete user buttons, menu items,
    '               detail panel fields, password buttons and Save button
    '         Workgroup People Tab: Add User and Delete User buttons
    ' -----------------------------------------------------------------------
    Private Sub InitializeRights()
        'Create a string var to hold Group or User Permission string.
        Dim sPermit As String = Authentication.UserAccess()
        ' Each permission character is read as a number and compared with zero. Any non-zero digit
        ' enables the matching group of controls.
        Const dZERO As Double = 0
        ' One pass per character of the access string. Only positions 0 to 7 match a case, so
        ' extra characters are ignored. A shorter string leaves the later groups as they were. A
        ' character that is not a number makes CDbl throw. For example, "10111111" turns off only
        ' Gage editing (position 1).
        For c As Integer = 0 To sPermit.Length - 1
            Select Case c
                'Scan Group Permissions - GROUPACCESS
                Case 0
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        GageView1.btnNew.Enabled = False
                        GageView1.btnDelete.Enabled = False
                        mnuAddGage.Enabled = False
                        mnuDeleteGage.Enabled = False

                    Else
                        GageView1.btnNew.Enabled = True
                        GageView1.btnDelete.Enabled = True
                        mnuAddGage.Enabled = True
                        mnuDeleteGage.Enabled = True
                    End If
                Case 1
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        GageView1.btnSpellCheck.Enabled = False

                        GageView1.GageDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.Enabled = False
                        SendMailToolStripMenuItem.Enabled = False
                        'Disable Gage Details Info Panel 
                        For Each c1 As Control In GageView1.GageDetailsInfoPanel1.Controls
                            ' The editable fields sit in TableLayoutPanel1 inside
                            ' FlowLayoutPanel1. Only that inner table is disabled. AutoScroll is
                            ' still set, so the user can scroll and read the fields.
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl1 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl1.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = False
                                    End If
                                Next
                                fl1.AutoScroll = True
                            End If
                        Next
                        'Disable Certificate tab
                        GageView1.GageICertificateDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        GageView1.GageICertificateDetailsInfoPanel1.txtCertificateNotes.Enabled = False
                        GageView1.GageICertificateDetailsInfoPanel1.txtCertificateProcedure.Enabled = False
                    Else
                        GageView1.btnSpellCheck.Enabled = True

                        GageView1.GageDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        ' Even with permission, the Gage Send Mail button and the main Send Mail
                        ' item are enabled only when SMTP is configured.
                        GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.Enabled = New SMTPConfig().IsConfigured()


                        SendMailToolStripMenuItem.Enabled = New SMTPConfig().IsConfigured()

                        'Enable Gage Details Info Panel 

                        For Each c1 As Control In GageView1.GageDetailsInfoPanel1.Controls
                            ' Mirrors the disable loop above, enabling the same inner
                            ' TableLayoutPanel1 of the Gage details panel.
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl2 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl2.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = True
                                    End If
                                Next
                                fl2.AutoScroll = True
                            End If
                        Next

                        'Reenable certifcate tab
                        GageView1.GageICertificateDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        GageView1.GageICertificateDetailsInfoPanel1.txtCertificateNotes.Enabled = True
                        GageView1.GageICertificateDetailsInfoPanel1.txtCertificateProcedure.Enabled = True

                    End If

                Case 2
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        ' Position 2 controls the two status group boxes, the status Save button
                        ' and the Gage attachment Add/Delete buttons.
                        GageView1.GageIStatusDetailsInfoPanel1.GroupBox1.Enabled = False
                        GageView1.GageIStatusDetailsInfoPanel1.GroupBox2.Enabled = False
                        GageView1.GageIStatusDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        GageView1.AttachmentsInfoPanel1.btnAdd.Enabled = False
                        GageView1.AttachmentsInfoPanel1.btnDelete.Enabled = False

                    Else
                        GageView1.GageIStatusDetailsInfoPanel1.GroupBox1.Enabled = True
                        GageView1.GageIStatusDetailsInfoPanel1.GroupBox2.Enabled = True
                        GageView1.GageIStatusDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        GageView1.AttachmentsInfoPanel1.btnAdd.Enabled = True
                        GageView1.AttachmentsInfoPanel1.btnDelete.Enabled = True
                    End If
                Case 3
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        ' Position 3 controls only the three buttons on the Gage history panel.
                        GageView1.GageHistoryInfoPanel1.btnNewHistory.Enabled = False
                        GageView1.GageHistoryInfoPanel1.btnEditHistory.Enabled = False
                        GageView1.GageHistoryInfoPanel1.btnDeleteHistory.Enabled = False
                    Else
                        GageView1.GageHistoryInfoPanel1.btnNewHistory.Enabled = True
                        GageView1.GageHistoryInfoPanel1.btnEditHistory.Enabled = True
                        GageView1.GageHistoryInfoPanel1.btnDeleteHistory.Enabled = True
                    End If
                Case 4
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        ' Position 4 controls adding and deleting RINs, both in the RIN view and
                        ' on the RIN tab of the Gage view.
                        RinView1.btnNew.Enabled = False
                        RinView1.btnDelete.Enabled = False
                        mnuAddRin.Enabled = False
                        mnuDeleteRin.Enabled = False
                        GageView1.GageRINsInfoPanel1.btnNewRIN.Enabled = False
                        GageView1.GageRINsInfoPanel1.btnDelete.Enabled = False
                    Else
                        RinView1.btnNew.Enabled = True
                        RinView1.btnDelete.Enabled = True
                        mnuAddRin.Enabled = True
                        mnuDeleteRin.Enabled = True
                        GageView1.GageRINsInfoPanel1.btnNewRIN.Enabled = True
                        GageView1.GageRINsInfoPanel1.btnDelete.Enabled = True
                    End If
                Case 5
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then

                        'If only gage panel is active and RIN panel is turned off, then, in gage panel:
                        'disable:
                        '   RIN tab above gage panel
                        '   In RIN Detail Panel disable:
                        '       All Fields
                        '       Attachments Panel/area
                        '       Save Button
                        'RIN Detail Panel (Diable all fields in flayoutlayotpanel1 - need to reenable)
                        For Each c1 As Control In RinView1.RinDetailsInfoPanel1.Controls
                            ' Same search as the Gage panel: FlowLayoutPanel1, then its
                            ' TableLayoutPanel1, in the RIN details panel.
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl3 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl3.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = False
                                    End If
                                Next
                                fl3.AutoScroll = True
                            End If
                        Next
                        'RIN tab in Gage Detail Panel 
                        GageView1.GageRINsInfoPanel1.btnEditRIN.Enabled = False
                        'RIN View attachments panel
                        RinView1.AttachmentsInfoPanel1.btnAdd.Enabled = False
                        RinView1.AttachmentsInfoPanel1.btnDelete.Enabled = False
                        RinView1.btnSpellCheck.Enabled = False
                        RinView1.RinDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled = False
                    Else
                        'Turn everything back on
                        'Open ENTIRE RIN Detail Panel
                        For Each c1 As Control In RinView1.RinDetailsInfoPanel1.Controls
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl4 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl4.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = True
                                    End If
                                Next
                                fl4.AutoScroll = True
                            End If
                        Next
                        GageView1.GageRINsInfoPanel1.btnEditRIN.Enabled = True
                        RinView1.AttachmentsInfoPanel1.btnAdd.Enabled = True
                        RinView1.AttachmentsInfoPanel1.btnDelete.Enabled = True
                        RinView1.btnSpellCheck.Enabled = True
                        RinView1.RinDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        ' With permission, the RIN Send Mail button is enabled here regardless of
                        ' the SMTP settings.
                        RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled = True
                    End If
                Case 6
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        ' Position 6 controls the configuration menu items, including e-mail
                        ' settings.
                        mnuCustomize.Enabled = False
                        mnuOptions.Enabled = False
                        mnuCustMaintenance.Enabled = False
                        mnuLocationMaintenance.Enabled = False
                        mnuEmailSetting.Enabled = False
                    Else
                        mnuCustomize.Enabled = True
                        mnuOptions.Enabled = True
                        mnuCustMaintenance.Enabled = True
                        mnuLocationMaintenance.Enabled = True
                        mnuEmailSetting.Enabled = True
                    End If
                Case 7
                    If CDbl(sPermit.Substring(c, 1)) = dZERO Then
                        ' Position 7 controls editing of workgroups and users. It disables the
                        ' field tables of the workgroup and user detail panels the same way as
                        ' above.
                        For Each c1 As Control In WorkgroupView1.WGDetailsInfoPanel1.Controls
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl5 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl5.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = False
                                    End If
                                Next
                                fl5.AutoScroll = True
                            End If
                        Next
                        For Each c1 As Control In UserView1.UserDetailsInfoPanel1.Controls
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl6 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl6.Controls
                                    If ctl.Name = "TableLayoutPanel1" Or c1.Name = "Panel1" Then
                                        ctl.Enabled = False
                                    End If
                                Next
                                fl6.AutoScroll = True
                            End If
                        Next
                        ' Besides the fields, add/delete buttons and menu items, password buttons,
                        ' the workgroup combo, Save buttons and spell check are all turned off for
                        ' both views.
                        WorkgroupView1.btnNew.Enabled = False
                        WorkgroupView1.btnDelete.Enabled = False
                        mnuAddWorkgroup.Enabled = False
                        mnuDeleteWorkgroup.Enabled = False

                        UserView1.btnNew.Enabled = False
                        UserView1.btnDelete.Enabled = False
                        mnuAddUser.Enabled = False
                        mnuDeleteUser.Enabled = False
                        WorkgroupView1.WGUsersInfoPanel1.btnAddUser.Enabled = False
                        WorkgroupView1.WGUsersInfoPanel1.btnDelete.Enabled = False
                        UserView1.UserDetailsInfoPanel1.btnSetPassword.Enabled = False
                        UserView1.UserDetailsInfoPanel1.btnChangePassword.Enabled = False
                        UserView1.UserDetailsInfoPanel1.wgComboBox.Enabled = False
                        UserView1.UserDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        WorkgroupView1.WGDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        WorkgroupView1.WGAccessDetailsInfoPanel1.SaveToolStripButton.Enabled = False
                        UserView1.btnSpellCheck.Enabled = False
                        WorkgroupView1.btnSpellCheck.Enabled = False
                    Else
                        ' Re-enables the same workgroup and user field tables.
                        For Each c1 As Control In WorkgroupView1.WGDetailsInfoPanel1.Controls
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl7 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl7.Controls
                                    If ctl.Name = "TableLayoutPanel1" Then
                                        ctl.Enabled = True
                                    End If
                                Next
                                fl7.AutoScroll = True
                            End If
                        Next
                        For Each c1 As Control In UserView1.UserDetailsInfoPanel1.Controls
                            If c1.Name = "FlowLayoutPanel1" Then
                                Dim fl8 As FlowLayoutPanel = CType(c1, FlowLayoutPanel)
                                For Each ctl As Control In fl8.Controls
                                    If ctl.Name = "TableLayoutPanel1" Or c1.Name = "Panel1" Then
                                        ctl.Enabled = True
                                    End If
                                Next
                                fl8.AutoScroll = True
                            End If
                        Next

                        WorkgroupView1.btnNew.Enabled = True
                        WorkgroupView1.btnDelete.Enabled = True
                        mnuAddWorkgroup.Enabled = True
                        mnuDeleteWorkgroup.Enabled = True
                        UserView1.btnNew.Enabled = True
                        UserView1.btnDelete.Enabled = True
                        mnuAddUser.Enabled = True
                        mnuDeleteUser.Enabled = True
                        WorkgroupView1.WGUsersInfoPanel1.btnAddUser.Enabled = True
                        WorkgroupView1.WGUsersInfoPanel1.btnDelete.Enabled = True
                        UserView1.UserDetailsInfoPanel1.btnSetPassword.Enabled = True
                        UserView1.UserDetailsInfoPanel1.btnChangePassword.Enabled = True
                        UserView1.UserDetailsInfoPanel1.wgComboBox.Enabled = True

                        ' Position 7 also sets the RIN Save and Send Mail buttons. Because it runs
                        ' after position 5, a non-zero digit here enables the RIN Save button
                        ' whatever position 5 set. Send Mail then also depends on SMTP.
                        RinView1.RinDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled = New SMTPConfig().IsConfigured()

                        UserView1.UserDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        WorkgroupView1.WGDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        WorkgroupView1.WGAccessDetailsInfoPanel1.SaveToolStripButton.Enabled = True
                        UserView1.btnSpellCheck.Enabled = True
                        WorkgroupView1.btnSpellCheck.Enabled = True

                    End If

            End Select
        Next


    End Sub
    ''' <summary>
    ''' Returns False for an invalid connection or when the login dialog throws. An OK result
    ''' without a successful login opens the dialog again by calling this method recursively, until
    ''' login succeeds or is cancelled. The final result is always read again from Authentication.
    ''' </summary>
    Public Function Authenticate(ByVal ci As ConnectionInfo) As Boolean
        Dim result As Boolean
        If ci.IsValid Then
            'logon, and get the ID of the logged on user
            SetStatus(LanguageSupport.GetText("t000382")) 'Verifying user access...
            Try
                'If the user logged on successfully, then get the users accesslevel in preparation for rights
                Using f As New frmLogin2
                    ' The login dialog gets the connection, so it checks the user against this
                    ' database.
                    f.LoadDialog(ci)
                    If f.ShowDialog() = DialogResult.OK Then

                        If Not Authentication.IsAuthenticated() Then
                            'form recursion here 
                            Authenticate(ci)
                        End If
                        ' The inner call's return value is not used.
                        ' Authentication.IsAuthenticated is read again, so the result reflects the
                        ' last attempt.
                        result = Authentication.IsAuthenticated()
                    Else
                        SetStatus(LanguageSupport.GetText("t000383")) 'User not authorized in this database
                        result = Authentication.IsAuthenticated()
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        Return result
    End Function
    Private Sub UpgradeDatabase(ByVal oldFileName As String)

        ' Stays Nothing unless the upgrade dialog returns OK.
        Dim NewFileName As String = Nothing
        Using f As New frmUpgrade

            ' A known old file is filled in for the user. With Nothing the field is left for the
            ' user to fill.
            If Not String.IsNullOrEmpty(oldFileName) Then f.txtOriginalDatabase.Text = oldFileName
            If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then NewFileName = f.UpgradedDatabaseFile
            f.Close()
        End Using

        ' The upgraded file goes through OpenDatabase, so it is checked and logged into like any
        ' other file.
        If Not String.IsNullOrEmpty(NewFileName) Then
            OpenDatabase(NewFileName)
        End If

    End Sub
#End Region

    ' ----------------------------------------------------
#Region " Handle Menu Operations "
    ' ----------------------------------------------------

    Public Function GetFocusedControl(ByVal prop As Integer) As Boolean
        'Get handle of focused Control
        'The innermost active control has the focus
        Dim ctrl As Control = Me.ActiveControl
        ' Goes down through ActiveControl in nested containers, such as user controls and split
        ' containers, to reach the innermost focused control.
        Do While TypeOf ctrl Is ContainerControl AndAlso CType(ctrl, ContainerControl).ActiveControl IsNot Nothing
            ctrl = CType(ctrl, ContainerControl).ActiveControl
        Loop
        ' Only a control whose exact type is TextBox is handled. Derived text boxes, grids and
        ' combo boxes return False and the command does nothing.
        If ctrl.GetType() Is GetType(TextBox) Then
            'need to handle conversion to textbox if we want to do this
            DoTextBoxCommand(CType(ctrl, TextBox), prop)
            Return True
        ElseIf ctrl.GetType() Is GetType(DataGridView) Then
            'need to handle conversion to datagridview if we want to do this
            Return False
        ElseIf ctrl.GetType() Is GetType(ComboBox) Then
            Return False
        Else
            Return False
        End If
    End Function


    'Use to perform a text box command.
    Public Function DoTextBoxCommand(ByVal tb As TextBox, ByVal prop As Integer) As Boolean
        ' Every case returns False except 4, which returns whether the text box can undo. The
        ' return value means "handled" only for GetFocusedControl.
        Select Case prop
            Case 0  'Undo
                tb.Undo()
            Case 2  'Cut
                tb.Cut()
            Case 1  'Copy
                tb.Copy()
            Case 3  'Paste
                tb.Paste()
            Case 4  'ToolStripButton1.Enabled
                Return tb.CanUndo
            Case 5
                ' Replacing the selection with an empty string deletes the selected text. Nothing
                ' goes to the clipboard.
                tb.SelectedText = ""
            Case Else
                Return False
        End Select
        Return False
    End Function
#End Region

    ' ----------------------------------------------------
#Region "View Handlers"
    ' ----------------------------------------------------

    Friend Function GetViews() As ViewBase()
        ' The array index is the view's position: 0 Gage, 1 Rin, 2 User, 3 Workgroup, 4 Reports.
        ' CurrentView indexes this array with the NavBar group index, so the nav groups must be in
        ' the same order.
        Dim views(4) As ViewBase    'this needs to represent a maximum of all currently
        'implemented views in the ViewDatabase.ViewTypes 
        views(0) = GageView1
        views(1) = RinView1
        views(2) = UserView1
        views(3) = WorkgroupView1
        views(4) = ReportsView1
        Return views
    End Function

    Friend Function SetView(ByVal view As ViewDataBase.ViewTypes) As Boolean
        ' Only passes the view type to NavBar1, which selects the matching group. The view change
        ' is then handled in NavBar1_NavGroupChanged.
        NavBar1.SetView(view)
    End Function

    Friend Sub SetStatus(ByVal message As String)
        ' Status text uses an 8.25-point font. Hindi uses Mangal, Chinese and Japanese use SimSun,
        ' and other languages keep the generic sans-serif font.
        Dim fntsmall As New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Regular)
        ' An empty or Nothing message shows the default text and the normal cursor. Any other
        ' message shows the wait cursor. Every busy message must therefore be followed by
        ' SetStatus(Nothing) or String.Empty to restore the cursor.
        If String.IsNullOrEmpty(message) Then
            message = LanguageSupport.GetText("t000384")  'No information for this record.
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.WaitCursor
        End If
        If SharedSettings.Value("lang") = "hi-IN" Then
            fntsmall = New Font("Mangal", 8.25, FontStyle.Regular)
        ElseIf SharedSettings.Value("lang") = "zh-CN" Or SharedSettings.Value("lang") = "ja-JP" Then
            fntsmall = New Font("SimSun", 8.25, FontStyle.Regular)
        End If
        Me.StatusLabel.Font = fntsmall
        Me.StatusLabel.Text = message
    End Sub

    ''' <summary>
    ''' Stores the nav splitter position before a collapse, so NavBar1_Expand can restore it.
    ''' </summary>
    Private _splitPosition As Integer
    Private Sub NavBar1_Collapse() Handles NavBar1.Collapse
        ' The splitter is set to 0 and disabled while the nav bar is collapsed, so it cannot be
        ' dragged until the bar is expanded.
        _splitPosition = Splitter1.SplitPosition
        Splitter1.SplitPosition = 0
        Splitter1.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs before the nav group changes. The outgoing view saves its user settings and any pending
    ''' edits before it is hidden.
    ''' </summary>
    Private Sub NavBar1_NavGroupChanging(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavBar1.NavGroupChanging
        If Not IsNothing(CurrentView()) Then
            CurrentView.UpdateUserXMLSettings(CurrentView)
            CurrentView.SavePendingChanges()
        End If
    End Sub

    ' Do Not Change this event
    Private Sub NavBar1_NavGroupChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavBar1.NavGroupChanged

        ' The Reports view gets only the first steps: bring to front, refresh options, load the
        ' info panel. The other views also refresh the print menu and their data.
        If CurrentView().Name <> "ReportsView1" Then
            'Show Current View 1
            CurrentView.BringToFront()
            'Tell view options control to show the options panel (which will refresh it's data)
            CurrentView.ViewOptions.RefreshOptionsData()

            'Tell view to load it's current info panel (same as info panel in options control)
            CurrentView.LoadCurrentInfoPanel()
            CurrentView.RefreshPrintMenu()

            ' Added to make view 1 grid-drops reflect newest list of workgroups, users
            CurrentView.RefreshData()

            ' Added to solve programming error that occurs when selecting reports ,switching to tools nav bar group, then again
            ' selecting reports summary
            If reports = True Then
                Dim c2 As Control
                Dim pnl As TableLayoutPanel
                Dim ctrl As Control
                ' Runs only right after the Reports view was shown. The reports grid is placed in
                ' column 0, row 1 of every TableLayoutPanel directly inside the current view.
                For Each c2 In CurrentView.Controls
                    If TypeOf c2 Is TableLayoutPanel Then
                        pnl = CType(c2, TableLayoutPanel)
                        ctrl = pnl.GetControlFromPosition(0, 1)
                        Dim gv As New DataGridView
                        gv = ReportsView1.gridViewReports
                        pnl.Controls.Add(gv, 0, 1)
                        ReportsView1.gridViewReports = gv
                    End If
                Next
            End If
            ' Cleared after any switch to a non-report view, so the grid move above happens once
            ' per visit to Reports.
            reports = False
        Else
            'Show Current View 1
            CurrentView.BringToFront()
            'Tell view options control to show the options panel (which will refresh it's data)
            CurrentView.ViewOptions.RefreshOptionsData()

            'Tell view to load it's current info panel (same as info panel in options control)
            CurrentView.LoadCurrentInfoPanel()
            ' Marks that Reports was just shown, for the next switch to another view.
            reports = True

        End If

        ' Add and Delete menu items are shown only for the view they belong to.
        Dim IsGage As Boolean = CurrentView() Is GageView1
        mnuAddGage.Available = IsGage
        mnuDeleteGage.Available = IsGage
        Dim IsRin As Boolean = CurrentView() Is RinView1
        mnuAddRin.Available = IsRin
        mnuDeleteRin.Available = IsRin
        If IsRin Then
            ' On entering the RIN view, each user combo box in the first child of the details
            ' layout reloads its list, picking up users changed elsewhere.
            For Each UserCombo In RinView1.RinDetailsInfoPanel1.FlowLayoutPanel1.Controls(0).Controls.OfType(Of hgUserComboBox)
                UserCombo.Reload()
            Next
        End If

        Dim IsUser As Boolean = CurrentView() Is UserView1
        mnuAddUser.Available = IsUser
        mnuDeleteUser.Available = IsUser

        ' Implemented fix to ComboBoxes in Users view not showing correct values of workgroups for
        ' each user
        Dim val As Object
        If IsUser Then
            ' On entering the Users view with a current row, the workgroup list is reloaded and
            ' the current row's GroupID selected. If selecting that value throws, the combo falls
            ' back to value 0.
            If Not IsNothing(CType(CurrentView(), UserView).ParentBindingSource.Current) Then
                val = CType(CType(CurrentView(), UserView).ParentBindingSource.Current, DataRowView)("GroupID")
                MyGlobals.LoadWorkgroupCombo(Me.UserView1.UserDetailsInfoPanel1.wgComboBox)
                Try
                    Me.UserView1.UserDetailsInfoPanel1.wgComboBox.SelectedValue = val
                Catch ex As Exception
                    Me.UserView1.UserDetailsInfoPanel1.wgComboBox.SelectedValue = 0
                End Try
            End If
        End If
        Dim IsWG As Boolean = CurrentView() Is WorkgroupView1
        mnuAddWorkgroup.Available = IsWG
        mnuDeleteWorkgroup.Available = IsWG
        Dim IsReports As Boolean = CurrentView() Is ReportsView1
        mnuAddReport.Available = IsReports
        mnuDeleteReport.Available = IsReports
    End Sub

    ' Default View Index is initially Gage View at the nav bar index 0.  
    Friend ReadOnly Property ViewIndex() As ViewDataBase.ViewTypes
        Get
            ' The selected NavBar group index, read as a view type. CurrentView and the saved
            ' DefaultViewIndex depend on it.
            Return NavBar1.SelectedNavGroup
        End Get
    End Property

    ' There are 3 view types:  1 = split view; 2 = list view; 3 = details view
    Public Shared _ViewType As Integer
    ''' <summary>
    ''' Shared, so all instances and other classes read and write the same 1 (split), 2 (list) or 3
    ''' (details) value.
    ''' </summary>
    Public Shared Property ViewType() As Integer 'I had to make it Shared so it can refer from one of the other class
        Get
            Return _ViewType
        End Get
        Set(ByVal value As Integer)
            _ViewType = value
        End Set
    End Property


    Friend Function CurrentView() As ViewBase
        ' Each call also records the current view index in MyGlobals._ViewTID for code outside
        ' this form.
        MyGlobals._ViewTID = ViewIndex

        ' Indexes the array from GetViews, so the index must stay within 0 to 4.
        Return GetViews()(CInt(ViewIndex))
    End Function

    ''' <summary>
    ''' Jumps to a record: it switches to the view, forces split view, shows the first panel, and
    ''' moves the binding source to the row whose key field equals recordID.
    ''' </summary>
    Friend Sub SelectRecord(ByVal viewType As ViewDataBase.ViewTypes, ByVal recordID As Integer)
        SetView(viewType)
        SetViewType(1)
        CurrentView.ShowPanel(0)
        CurrentView.ParentBindingSource.Position = CurrentView.ParentBindingSource.Find(CurrentView.ParentKeyFieldName, recordID)
    End Sub


    Public Sub SetViewType(ByVal ViewType As Integer)
        ' The parameter has the same name as the Shared property, so the backing field is written
        ' directly.
        _ViewType = ViewType

        ' Only Splitter controls directly inside the current view are changed.
        For Each c As Control In CurrentView.Controls
            If TypeOf c Is Splitter Then
                ' Mono's grid can't move to a row while it shows none (Details View left it only its
                ' header): the grid keeps room for its header, a row and a scroll bar.
                CType(c, Splitter).MinSize = CurrentView.GetGridView.ColumnHeadersHeight + 2 * CurrentView.GetGridView.RowTemplate.Height

                ' Split view places the splitter at 40% of the form height, for example 800 × 0.4
                ' = 320 pixels. List view uses the full form height. Details view uses 0.
                Select Case ViewType

                    Case 1 'Split View Case
                        CType(c, Splitter).SplitPosition = CInt(Me.Height * 0.4)
                    Case 2 'List View Case

                        CType(c, Splitter).SplitPosition = Me.Height
                        'List View
                    Case 3 'Details View Case

                        CType(c, Splitter).SplitPosition = 0
                End Select

            End If
        Next
    End Sub


    ''' <summary>
    ''' Moves 10 units from row 2 to row 1 in every TableLayoutPanel of the current view. For
    ''' example, 60/40 becomes 70/30. When row 2 has fewer than 10 left, it snaps to 100/0.
    ''' </summary>
    Public Sub MoveViewDown()
        For Each c As Control In CurrentView.Controls
            If TypeOf c Is TableLayoutPanel Then
                Dim pnl As TableLayoutPanel = CType(c, TableLayoutPanel)
                If pnl.RowStyles(2).Height >= 10 Then
                    pnl.RowStyles(1).Height = pnl.RowStyles(1).Height + 10
                    pnl.RowStyles(2).Height = pnl.RowStyles(2).Height - 10
                Else
                    pnl.RowStyles(1).Height = 100
                    pnl.RowStyles(2).Height = 0
                End If
            End If
        Next
    End Sub


    'use index 1 of table layout panel rowstyles to minimize the height of 

    Public Sub MoveViewUp()
        ' Moves 10 units from row 1 to row 2, or snaps to 0/100 when row 1 has fewer than 10 left.
        For Each c As Control In CurrentView.Controls
            If TypeOf c Is TableLayoutPanel Then
                Dim pnl As TableLayoutPanel = CType(c, TableLayoutPanel)

                ' Coming from list view, the rows are first reset to 90/10 and the type becomes
                ' split. The step below then gives 80/20 in the same click. Later panels in this
                ' loop skip the reset, because ViewType has already changed.
                If ViewType = 2 Then
                    'This is a special code which is execute only if the List View is active.

                    pnl.RowStyles(1).Height = 90
                    pnl.RowStyles(2).Height = 10
                    ViewType = 1
                End If
                ' Same as "row 1 is at least 10". Below that the rows snap to 0/100 so the height
                ' never goes negative.
                If pnl.RowStyles(1).Height > 0 AndAlso Not pnl.RowStyles(1).Height < 10 Then

                    pnl.RowStyles(1).Height = pnl.RowStyles(1).Height - 10
                    pnl.RowStyles(2).Height = pnl.RowStyles(2).Height + 10

                Else
                    pnl.RowStyles(1).Height = 0
                    pnl.RowStyles(2).Height = 100
                End If


            End If

        Next
    End Sub

#End Region

    ' ----------------------------------------------------
#Region " Event Handlers "
    ' ----------------------------------------------------
    Private Sub ActiveReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveReportToolStripMenuItem.Click

        ' The wizard opens at a fixed 500 × 325 size with Back disabled.
        Dim fReportWizard As New frmReportWizard
        fReportWizard.btnBack.Enabled = False

        'resize report wizard form
        fReportWizard.Height = 325
        fReportWizard.Width = 500

        fReportWizard.ShowDialog()

    End Sub
#End Region

#Region "Localization Support: Spoken Languages"


    Private Sub ArabicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArabicToolStripMenuItem.Click

        ' Each language item stores the new language and shows a localized notice. After OK, the
        ' form closes, so the new language takes effect when the program is started again.
        MyGlobals.UpdateLangauge("ar-BH")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        ' Registered so the notice shows the localized OK caption. Unregistered after OK, before
        ' the form closes.
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub
    Private Sub GermanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GermanToolStripMenuItem.Click
        ' Same sequence as Arabic, for German.
        MyGlobals.UpdateLangauge("de-DE")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If


    End Sub

    Private Sub SpanishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpenishToolStripMenuItem.Click
        ' Same sequence, but the caption is the fixed "CalibrationRecall4" text instead of the
        ' localized application name.
        MyGlobals.UpdateLangauge("es-ES")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                "CalibrationRecall4", MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If


    End Sub

    Private Sub FrenchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenchToolStripMenuItem.Click
        ' French follows the Spanish variant, with the fixed caption text.
        MyGlobals.UpdateLangauge("fr-FR")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                "CalibrationRecall4", MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub

    Private Sub HindiUrduToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HindiUrduToolStripMenuItem.Click
        ' Hindi uses the same sequence. SetStatus switches the status bar to the Mangal font for
        ' this language.
        MyGlobals.UpdateLangauge("hi-IN")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If


    End Sub

    Private Sub JapaneseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JapaneseToolStripMenuItem.Click
        ' Japanese uses the same sequence. SetStatus uses SimSun for this language.
        MyGlobals.UpdateLangauge("ja-JP")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub


    Private Sub PortugueseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortugueseToolStripMenuItem.Click
        ' Same sequence, for Portuguese.
        MyGlobals.UpdateLangauge("pt-BR")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub


    Private Sub EnglishToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Same sequence, for English.
        MyGlobals.UpdateLangauge("en-US")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub
    Private Sub RussianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RussianToolStripMenuItem.Click
        ' Same sequence, for Russian.
        MyGlobals.UpdateLangauge("ru-RU")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub
    Private Sub ChineseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseToolStripMenuItem.Click
        ' Chinese uses the same sequence. SetStatus uses SimSun for this language.
        MyGlobals.UpdateLangauge("zh-CN")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then

            MessageBoxManager.Unregister()
            Me.Close()
        End If
    End Sub
    Private Sub HebrewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HebrewToolStripMenuItem.Click
        ' Same sequence, for Hebrew.
        MyGlobals.UpdateLangauge("he-IL")
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")   '"OK"
        MessageBoxManager.Register()
        If MessageBox.Show(LanguageSupport.GetText("t000346"), _
                LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.OK Then
            MessageBoxManager.Unregister()
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Marks the menu item of the saved language in bold red and removes its Handles-wired click
    ''' handler. Picking the language already in use then does not show the restart notice.
    ''' </summary>
    Sub CheckedLanguageMenu()
        Dim fntlanuagemenu As New Font("", 8, FontStyle.Bold)
        ' The saved language code decides which item is marked. An unlisted code marks no item.
        Dim languagevalue As String = SharedSettings.Value("lang")

        Select Case languagevalue
            Case "en-US"
                EnglishToolStripMenuItem.ForeColor = Color.Red
                EnglishToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler EnglishToolStripMenuItem.Click, AddressOf EnglishToolStripMenuItem_Click_1
            Case "pt-BR"
                PortugueseToolStripMenuItem.ForeColor = Color.Red
                PortugueseToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler PortugueseToolStripMenuItem.Click, AddressOf PortugueseToolStripMenuItem_Click
            Case "ru-RU"
                RussianToolStripMenuItem.ForeColor = Color.Red
                RussianToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler RussianToolStripMenuItem.Click, AddressOf RussianToolStripMenuItem_Click
            Case "es-ES"
                SpenishToolStripMenuItem.ForeColor = Color.Red
                SpenishToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler SpenishToolStripMenuItem.Click, AddressOf SpanishToolStripMenuItem_Click
            Case "de-DE"
                GermanToolStripMenuItem.ForeColor = Color.Red
                GermanToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler GermanToolStripMenuItem.Click, AddressOf GermanToolStripMenuItem_Click
            Case "fr-FR"
                FrenchToolStripMenuItem.ForeColor = Color.Red
                FrenchToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler FrenchToolStripMenuItem.Click, AddressOf FrenchToolStripMenuItem_Click
            Case "ar-BH"
                ArabicToolStripMenuItem.ForeColor = Color.Red
                ArabicToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler ArabicToolStripMenuItem.Click, AddressOf ArabicToolStripMenuItem_Click
            Case "ja-JP"
                JapaneseToolStripMenuItem.ForeColor = Color.Red
                JapaneseToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler JapaneseToolStripMenuItem.Click, AddressOf JapaneseToolStripMenuItem_Click
            Case "zh-CN"
                ChineseToolStripMenuItem.ForeColor = Color.Red
                ChineseToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler ChineseToolStripMenuItem.Click, AddressOf ChineseToolStripMenuItem_Click
            Case "hi-IN"
                HindiUrduToolStripMenuItem.ForeColor = Color.Red
                HindiUrduToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler HindiUrduToolStripMenuItem.Click, AddressOf HindiUrduToolStripMenuItem_Click
            Case "he-IL"
                HebrewToolStripMenuItem.ForeColor = Color.Red
                HebrewToolStripMenuItem.Font = fntlanuagemenu
                RemoveHandler HebrewToolStripMenuItem.Click, AddressOf HebrewToolStripMenuItem_Click
        End Select


    End Sub
    ''' <summary>
    ''' Runs before the Load event. The saved language is applied before InitializeComponent, so
    ''' whatever ShowLanguage sets is in place when the designer code builds the controls.
    ''' </summary>
    Public Sub New()
        'Sub New is loaded before form load, so we can pluck the shared value here
        'But only once.  Otherwise the instance from the language picker is never
        'used.
        Dim fnt2 As Font = SharedSettings.Font


        'This call is required by the Windows Form Designer.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
        ' Removing before adding keeps a single ShowGivenClientSizes subscription on the
        ' application-wide Idle event, even if this constructor runs more than once.
        RemoveHandler Application.Idle, AddressOf WinFormHelpers.ShowGivenClientSizes
        AddHandler Application.Idle, AddressOf WinFormHelpers.ShowGivenClientSizes
    End Sub

    Private Sub SendMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendMailToolStripMenuItem.Click
        ' The due-gage mail dialog is built from MyGlobals.ConnectionString, not from the
        ' connection stored on the views.
        Dim ci As New ConnectionInfo(MyGlobals.ConnectionString)
        Dim fDueGage As New frmDueGage(ci)
        fDueGage.ShowDialog()
    End Sub

    Private Sub NavBar1_Expand() Handles NavBar1.Expand
        ' Restores the position saved on collapse and makes the splitter draggable again.
        Splitter1.SplitPosition = _splitPosition
        Splitter1.Enabled = True
    End Sub

#End Region

End Class
