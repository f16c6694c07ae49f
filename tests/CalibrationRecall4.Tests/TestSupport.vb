Imports System.IO

' The tests share the program's settings and its windows: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the main program's settings, a database made from the template in a temp
''' folder, dialogs answered as a user would, and the main window logged in to a database.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly Property AppSettings As CalibrationRecall4.My.MySettings
        Get
            Return CalibrationRecall4.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A new database: a copy of the template the build makes, in a folder of its own.</summary>
    Friend Function NewDatabase() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "cr4tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "test.mdb")
        Dim template = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NewDatabaseTemplate")
        IO.File.Copy(template, file)
        ' The program looks for the template beside its exe (Application.StartupPath), which under
        ' the test host is the host's folder.
        If Not IO.File.Exists(Path.Combine(Application.StartupPath, "NewDatabaseTemplate")) Then IO.File.Copy(template, Path.Combine(Application.StartupPath, "NewDatabaseTemplate"))
        Return file
    End Function

    ''' <summary>
    ''' Runs answer on the first open form of type T, once, while the code under test shows it
    ''' modally on this thread.
    ''' </summary>
    Friend Sub OnDialog(Of T As Form)(ByVal answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.DialogResult = DialogResult.None)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   answer(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box with its first button, and returns its text.</summary>
    Friend Function OnMessageBox(Optional ByVal thenDo As Action = Nothing) As Func(Of String)
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   ' Mono's message box draws its text itself: it keeps it in a field.
                                   text = f.Text & vbLf & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                   Dim b = AllControls(f).OfType(Of Button)().First()
                                   b.PerformClick()
                                   If thenDo IsNot Nothing Then thenDo()
                               End Sub
        timer.Start()
        Return Function() text
    End Function

    Friend Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>As at a first start: not logged in, a trial begun today, the Gages view.</summary>
    Private Sub FirstStartSettings()
        AppSettings.LoggedIn = False
        AppSettings.Activated = False
        AppSettings.FirstDate = Today
        AppSettings.DefaultViewIndex = 0
    End Sub

    ''' <summary>Logs userName in through frmLogin2 when it shows.</summary>
    Friend Sub AnswerLogin(ByVal userName As String, ByVal password As String, Optional ByVal beforeLogin As Action = Nothing)
        OnDialog(Of frmLogin2)(Sub(f)
                                   f.txtUsername.Text = userName
                                   f.txtPassword.Text = password
                                   If beforeLogin IsNot Nothing Then beforeLogin()
                                   f.btnLogin.PerformClick()
                               End Sub)
    End Sub

    ''' <summary>
    ''' The main window, as the program's own default instance (the one the views reach through
    ''' MyGlobals), loaded, with the database open and userName logged in (the first user of a new
    ''' database is created by this login).
    ''' </summary>
    Friend Function OpenMain(ByVal database As String, Optional ByVal userName As String = "admin", Optional ByVal password As String = "", Optional ByVal beforeLogin As Action = Nothing) As frmMain
        AppSettings.DatabasePath = ""
        FirstStartSettings()
        Dim main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
        Dim load = GetType(frmMain).GetMethod("frmMain_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        load.Invoke(main, {main, EventArgs.Empty})
        AnswerLogin(userName, password, beforeLogin)
        main.OpenDatabase(database)
        Return main
    End Function

    ''' <summary>Runs action, answering each message box it shows with its first button; returns their texts.</summary>
    Friend Function AnswerMessageBoxes(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                                       If f Is Nothing Then Return
                                       texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                       AllControls(f).OfType(Of Button)().First().PerformClick()
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' The main window as the program starts: shown, the trial continued, the database of the settings
    ''' opened and userName logged in. Shown, its views bind their grids and fields as a user sees them.
    ''' </summary>
    Friend Function ShowMain(ByVal database As String, Optional ByVal userName As String = "admin", Optional ByVal password As String = "") As frmMain
        AppSettings.DatabasePath = database
        FirstStartSettings()
        OnDialog(Of frmActivationRequired)(Sub(f)
                                               AnswerLogin(userName, password)
                                               f.btnCancel.PerformClick()
                                           End Sub)
        Dim main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>Answers the next open or save file dialog with fileName, as typed into it.</summary>
    Friend Sub AnswerFileDialog(ByVal fileName As String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                   Dim dialog = f.GetType().GetField("owner", flags).GetValue(f)
                                   DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = fileName
                                   DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' AnswerFileDialog, once the dialog has stood a second: Mono's dialog deadlocks when it closes
    ''' while it still makes the thumbnails of the folder it opened in (one with images).
    ''' </summary>
    Friend Sub AnswerSettledFileDialog(ByVal fileName As String)
        Dim shownAt As Date = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible) Then Return
                                   If shownAt = Nothing Then shownAt = Now
                                   If (Now - shownAt).TotalMilliseconds < 1000 Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   AnswerFileDialog(fileName)
                               End Sub
        timer.Start()
    End Sub

End Module
