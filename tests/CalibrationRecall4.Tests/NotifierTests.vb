Imports System.IO
Imports CalibrationRecall4Notify

''' <summary>
''' The tray notifier's jobs: its start, the minute check and the notices on a database with gages
''' overdue, coming due and not due, disabling the check, and its options.
''' </summary>
Public Class NotifierTests

    ''' <summary>
    ''' Returns the one shared default settings instance, so whatever a test writes here is still
    ''' there for the tests that run after it, unless a test sets it again.
    ''' </summary>
    Private ReadOnly Property Settings As CalibrationRecall4Notify.My.MySettings
        Get
            Return CalibrationRecall4Notify.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A new database with the gages OVER (due 3 days ago), SOON (in 3 days) and LATER (in 30 days).</summary>
    Private Function DatabaseWithGages(ParamArray dueInDays() As Integer) As String
        ' Each number gives a gage due that many days from today, and its sign and size pick its
        ' name: below 0 gives OVER, 0 to 6 gives SOON, 7 and up gives LATER. For example, (-3, 30)
        ' gives OVER and LATER. With no numbers, the result is a valid database that holds no
        ' gages.
        Dim db = NewDatabase()
        Dim dh As New DataHelper(New ConnectionInfo(db).ConnectionString)
        ' Only the columns of this result are used, as the template for NewRow; its rows are never
        ' read.
        Dim gages = dh.ExecuteDatatable("SELECT * FROM tblGages WHERE GageID = 0")
        For Each days In dueInDays
            Dim row = gages.NewRow()
            row("ToolID") = If(days < 0, "OVER", If(days < 7, "SOON", "LATER"))
            row("CalibrationDue") = Date.Today.AddDays(days)
            ' The row is never added to the table. The generated insert command writes it straight
            ' to tblGages.
            dh.ExecuteInsertQuery(dh.GetInsertCommand(row, "tblGages"))
        Next
        Return db
    End Function

    ''' <summary>The tray form, loaded as ModMain starts it, with the notifier's settings given.</summary>
    Private Function StartNotifier(ByVal database As String) As MainForm
        ' The settings are written before the form loads, because the load and each later tick are
        ' expected to read them.
        Settings.DatabasePath = database
        Settings.CalibrationDays = 7
        CalibrationRecall4Notify.ModMain.RT = CalibrationRecall4Notify.ModMain.RequestType.ManualStartup
        Dim f As New MainForm
        ' The form is never shown. Its Load handler is called directly, so no message loop is
        ' needed.
        Invoke(f, "MainForm_Load", EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' Looks up a non-public instance handler by name and calls it with the form as sender. The
    ''' handler must take (sender, e), and a misspelt name makes GetMethod return Nothing, so the
    ''' call throws.
    ''' </summary>
    Private Sub Invoke(ByVal f As MainForm, ByVal handler As String, ByVal e As EventArgs)
        GetType(MainForm).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, e})
    End Sub

    Private Sub LeftClick(ByVal f As MainForm)
        Invoke(f, "niNotification_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>
    ''' Turns an icon into its saved bytes, so two icons are compared by content rather than by
    ''' reference.
    ''' </summary>
    Private Function IconBytes(ByVal icon As Drawing.Icon) As Byte()
        Using s As New MemoryStream
            icon.Save(s)
            Return s.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub StartsWithItsMenuInTheSharedLanguage()
        ' An empty database path is enough here, because only the menu, the tip text and the timer
        ' are checked.
        Using f = StartNotifier("")
            Assert.Equal({"Launch Calibration Recall", "Disable", "Options", "E&xit"}, f.cmsMenus.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            Assert.Equal("Calibration Recall Notifications (right-click for options)", f.niNotification.Text)
            Assert.Same(f.cmsMenus, f.niNotification.ContextMenuStrip)
            Assert.True(f.tmrNotification.Enabled)
            ' 60000 ms is the one-minute check.
            Assert.Equal(60000, f.tmrNotification.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub ASecondCopyAndAnAutomaticStartWithAutoRunOffExit()
        ' Starts the built notifier under mono with its quoted path and one argument.
        ' UseShellExecute must be False to run the program directly.
        Dim run = Function(arg As String) Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CalibrationRecall4Notify.exe") & """ " & arg) With {.UseShellExecute = False})
        Dim first = run("ManualStartup"), other As Process = Nothing
        Try
            ' WaitForExit returning False after 3 s means the first copy is still running.
            Assert.False(first.WaitForExit(3000))
            ' A second copy, started while the first runs, must end by itself with exit code 0
            ' within 20 s.
            other = run("")
            Assert.True(other.WaitForExit(20000))
            Assert.Equal(0, other.ExitCode)
            ' The first copy is ended here, so the AutoStartup run that follows is not judged as a
            ' second copy.
            first.Kill()
            first.WaitForExit()
            other = run("AutoStartup")
            Assert.True(other.WaitForExit(20000))
            Assert.Equal(0, other.ExitCode)
        Finally
            ' Any copy still running after a failed assert is killed here, so it cannot affect
            ' later tests.
            If Not first.HasExited Then first.Kill()
            If other IsNot Nothing AndAlso Not other.HasExited Then other.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ExitFromTheTrayMenuEndsTheNotifierAtOnce()
        ' trayer is a system tray on the test display: the icon and its menu show as a user sees them.
        Dim tray = Process.Start(New ProcessStartInfo("trayer", "--edge top --align left --widthtype pixel --width 200 --height 32") With {.UseShellExecute = False})
        Dim notifier = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CalibrationRecall4Notify.exe") & """ ManualStartup") With {.UseShellExecute = False})
        ' Runs one xdotool command and waits for it, so each mouse step finishes before the next
        ' sleep.
        Dim xdotool = Sub(args As String) Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False}).WaitForExit()
        Try
            ' Gives the tray and the notifier time to start and dock the icon before it is
            ' clicked.
            Threading.Thread.Sleep(5000)
            ' A right-click at (12, 14) lands inside the 200 by 32 tray at the top left, where the
            ' icon sits.
            xdotool("mousemove 12 14 click 3")
            Threading.Thread.Sleep(1500)
            ' Exit is the menu's fourth item, under the icon.
            xdotool("mousemove 60 93 click 1")
            ' Choosing Exit must end the process with code 0 within 5 s.
            Assert.True(notifier.WaitForExit(5000))
            Assert.Equal(0, notifier.ExitCode)
        Finally
            If Not notifier.HasExited Then notifier.Kill()
            tray.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub MinuteCheckShowsTheAlertIconWhileGagesAreDue()
        ' One gage is overdue (-3) and one is due far off (30), so the first tick must show the
        ' alert icon.
        Using f = StartNotifier(DatabaseWithGages(-3, 30))
            Invoke(f, "tmrNotification_Tick", EventArgs.Empty)
            Assert.Equal(IconBytes(CalibrationRecall4Notify.My.Resources.NotifyIcon), IconBytes(f.niNotification.Icon))
            ' The new path holds only a gage due in 30 days, beyond the 7 days set in
            ' StartNotifier. So the path is read again on the next tick, and the icon goes back to
            ' the plain one.
            Settings.DatabasePath = DatabaseWithGages(30)
            Invoke(f, "tmrNotification_Tick", EventArgs.Empty)
            Assert.Equal(IconBytes(CalibrationRecall4Notify.My.Resources.Icon), IconBytes(f.niNotification.Icon))
        End Using
    End Sub

    <Fact>
    Public Sub ClickListsTheOverdueAndComingDueGagesWithTheirDates()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' en-US makes the dates in the tip read M/d/yyyy, matching the day helper below.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' The gages are inserted as LATER, SOON, OVER. The expected text lists OVER first,
            ' then SOON, and leaves LATER out, because 30 days is past the 7-day window.
            Using f = StartNotifier(DatabaseWithGages(30, 3, -3))
                LeftClick(f)
                ' Single also checks that exactly one tip window is open.
                Dim tip = Application.OpenForms.OfType(Of CustomToolTip)().Single()
                Dim day = Function(n As Integer) Date.Today.AddDays(n).ToString("M/d/yyyy")
                Assert.Equal("OVER is overdue for calibration." & vbCrLf & "Calibration was due " & day(-3) & "." & vbCrLf & vbCrLf &
                             "SOON is coming due for calibration." & vbCrLf & "Calibration is due " & day(3) & "." & vbCrLf & vbCrLf, tip.txtToolNotificationTips.Text)
                Assert.True(tip.Visible)
                tip.Close()

                Settings.DatabasePath = DatabaseWithGages(30)
                ' The message box is hooked before the click that raises it.
                Dim message = OnMessageBox()
                LeftClick(f)
                Assert.Equal("Calibration Recall" & vbLf & "No tools are due for calibration.", message())
            End Using
        Finally
            ' The thread culture is restored even when an assert fails.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub DisableStopsTheCheckAndEnableStartsIt()
        Using f = StartNotifier(DatabaseWithGages(-3))
            ' The plain icon is set first, so the later check proves that neither the tick nor the
            ' click changed it while the check was disabled.
            f.niNotification.Icon = CalibrationRecall4Notify.My.Resources.Icon
            ' The first click disables: the item reads Enable, the timer stops, and only Exit
            ' stays usable.
            f.DisableToolStripMenuItem.PerformClick()
            Assert.Equal("Enable", f.DisableToolStripMenuItem.Text)
            Assert.False(f.tmrNotification.Enabled)
            Assert.False(f.LaunchCalibrationRecallToolStripMenuItem.Enabled)
            Assert.False(f.OptionsToolStripMenuItem.Enabled)
            Assert.True(f.ExitToolStripMenuItem.Enabled)
            ' While disabled, a tick and a left click must change nothing and open no tip.
            Invoke(f, "tmrNotification_Tick", EventArgs.Empty)
            LeftClick(f)
            Assert.Equal(IconBytes(CalibrationRecall4Notify.My.Resources.Icon), IconBytes(f.niNotification.Icon))
            Assert.Empty(Application.OpenForms.OfType(Of CustomToolTip)())

            ' The same item enables again, and a tick then shows the alert, because the database
            ' still has a gage 3 days overdue.
            f.DisableToolStripMenuItem.PerformClick()
            Assert.Equal("Disable", f.DisableToolStripMenuItem.Text)
            Assert.True(f.tmrNotification.Enabled)
            Assert.True(f.OptionsToolStripMenuItem.Enabled)
            Invoke(f, "tmrNotification_Tick", EventArgs.Empty)
            Assert.Equal(IconBytes(CalibrationRecall4Notify.My.Resources.NotifyIcon), IconBytes(f.niNotification.Icon))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        ' A valid database with no gages, used as the path saved through the dialog.
        Dim db = DatabaseWithGages()
        ' AutoRun is set off so the first dialog must show the box unchecked.
        Settings.AutoRun = False
        Dim shown As New List(Of Object)
        Using f = StartNotifier("")
            ' The handler runs when the Options dialog opens. It records what the dialog shows,
            ' then edits the fields and saves.
            OnDialog(Of Options)(Sub(o)
                                     shown.AddRange({o.chkRunOnStartup.Checked, o.txtCalibrationDays.Text, o.txtDatabasePath.Text})
                                     o.chkRunOnStartup.Checked = True
                                     o.txtCalibrationDays.Text = "14"
                                     o.txtDatabasePath.Text = db
                                     o.btnSave.PerformClick()
                                 End Sub)
            f.OptionsToolStripMenuItem.PerformClick()
            ' Reload reads the stored values back, proving Save persisted them and did not only
            ' change memory.
            Settings.Reload()
            Assert.True(Settings.AutoRun)
            Assert.Equal(14, Settings.CalibrationDays)
            Assert.Equal(db, Settings.DatabasePath)

            OnDialog(Of Options)(Sub(o)
                                     shown.AddRange({o.chkRunOnStartup.Checked, o.txtCalibrationDays.Text, o.txtDatabasePath.Text})
                                     o.btnClear.PerformClick()
                                     o.btnSave.PerformClick()
                                 End Sub)
            f.OptionsToolStripMenuItem.PerformClick()
            Settings.Reload()
            ' The first showing is off, "7" (set by StartNotifier) and an empty path. The second
            ' is on, "14" and the saved database, which shows the first save was read back.
            Assert.Equal(New Object() {False, "7", "", True, "14", db}, shown.ToArray())
            ' Clear followed by Save leaves the stored path empty.
            Assert.Equal("", Settings.DatabasePath)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsRefuseAFileThatIsNotADatabase()
        ' A text file with a database's extension, in the folder of a fresh database.
        Dim notADatabase = Path.Combine(Path.GetDirectoryName(NewDatabase()), "notes.mdb")
        File.WriteAllText(notADatabase, "not a database")
        Settings.DatabasePath = ""
        Dim message As Func(Of String) = Nothing
        OnDialog(Of Options)(Sub(o)
                                 o.txtDatabasePath.Text = notADatabase
                                 ' The message box is hooked inside the dialog handler. When the
                                 ' box appears, Cancel is pressed, which closes the dialog and
                                 ' ends the ShowDialog below.
                                 message = OnMessageBox(Sub() o.btnCancel.PerformClick())
                                 o.btnSave.PerformClick()
                             End Sub)
        ' The dialog is shown on its own, without the tray form.
        Using o As New Options
            o.ShowDialog()
        End Using
        Assert.Equal("Calibration Recall" & vbLf & "Invalid Calibration Recall database", message())
        ' The refused path is not saved, so the setting stays empty.
        Assert.Equal("", Settings.DatabasePath)
    End Sub

End Class
