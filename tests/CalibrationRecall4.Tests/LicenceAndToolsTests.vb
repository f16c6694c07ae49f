''' <summary>
''' Start-up, licence and trial, languages, and the Tools dialogs, driven as a user would.
''' </summary>
Public Class LicenceAndToolsTests

    ''' <summary>
    ''' Looks up a non-public instance handler by name and invokes it with the form as sender and
    ''' EventArgs.Empty, so load and show run as they would for a real window; a misspelt name makes
    ''' GetMethod return Nothing and the Invoke call then throws.
    ''' </summary>
    Private Shared Sub RaiseFormEvent(ByVal main As frmMain, ByVal handler As String)
        GetType(frmMain).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TrialPromptShowsTheDaysLeftAndTheProgramClosesOnceItIsOver()
        ' An unactivated copy whose trial began three days ago, with no database path, so start-up
        ' must show the activation prompt.
        AppSettings.Activated = False
        AppSettings.DatabasePath = ""
        AppSettings.FirstDate = Today.AddDays(-3)
        Dim days As String = Nothing
        Using main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
            RaiseFormEvent(main, "frmMain_Load")
            ' The handler is registered before frmMain_Shown runs; the inner frmNoDatabase handler
            ' is registered before Cancel is clicked, so that dialog is closed rather than
            ' blocking the test.
            OnDialog(Of frmActivationRequired)(Sub(f)
                                                   days = f.lblDaysRemaining.Text
                                                   OnDialog(Of frmNoDatabase)(Sub(n) n.Close())
                                                   f.btnCancel.PerformClick()
                                               End Sub)
            RaiseFormEvent(main, "frmMain_Shown")
            ' Three days into the trial the test expects 11 days left, and at fourteen days it
            ' expects 0, which fits a fourteen-day count.
            Assert.Contains("11", days)
            Assert.False(main.IsDisposed)
        End Using

        ' From the fifteenth day the prompt offers only Exit, and the licence check fails, which
        ' makes frmMain_Shown close the program.
        AppSettings.FirstDate = Today.AddDays(-14)
        Dim exitText As String = Nothing
        ' The default instance is reached again after the first Using disposed it, so a new
        ' frmMain is built for this part.
        Using main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
            OnDialog(Of frmActivationRequired)(Sub(f)
                                                   days = f.lblDaysRemaining.Text
                                                   exitText = f.btnCancel.Text
                                                   f.btnCancel.PerformClick()
                                               End Sub)
            ' HaveValidLicense is called directly with no arguments; its boxed result is turned
            ' back into a Boolean with CBool.
            Dim valid = GetType(frmMain).GetMethod("HaveValidLicense", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, Nothing)
            Assert.False(CBool(valid))
            Assert.Contains("0", days)
            ' Compared with the resource text rather than a literal, so the check holds whatever
            ' language is current.
            Assert.Equal(LanguageSupport.GetText("t000008"), exitText)
        End Using
    End Sub

    <Fact>
    Public Sub ASecondStartExitsWhileTheProgramRuns()
        ' This process holds the program's instance lock, as a first start does.
        Assert.True(MyGlobals.FirstInstance("CalibrationRecall4"))
        ' Starts the built executable under mono with its path in quotes, so a folder name with
        ' spaces stays one argument.
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CalibrationRecall4.exe") & """") With {.UseShellExecute = False}
        Using second = Process.Start(start)
            ' Waits at most 30000 ms, that is 30 seconds; a second copy that does not exit is
            ' killed so no process outlives the test, and the test then fails.
            Dim exited = second.WaitForExit(30000)
            If Not exited Then second.Kill()
            Assert.True(exited)
            Assert.Equal(0, second.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedOnlineAndAWrongPhoneCodeToo()
        AppSettings.Activated = False
        Using f As New frmActivate
            ' Cancel is clicked after Activate so the dialog closes and the ShowDialog call below
            ' returns.
            OnDialog(Of frmActivate)(Sub(a)
                                         a.txtEmail.Text = "pat@example.com"
                                         a.txtProductKey.Text = "KEY-1234"
                                         a.btnActivate.PerformClick()
                                         a.btnCancel.PerformClick()
                                     End Sub)
            f.ShowDialog()
            ' A refused online activation must leave a non-empty message shown in red.
            Assert.NotEqual("", f.lblMessage.Text)
            Assert.Equal(Color.Red, f.lblMessage.ForeColor)
        End Using
        ' Fields are filled before ShowDialog, so the handler only has to press Activate and close
        ' the form.
        Using f As New frmActivateByPhone
            f.txtEmail.Text = "pat@example.com"
            f.txtProductKey.Text = "KEY-1234"
            f.txtActivationCode.Text = "wrong"
            OnDialog(Of frmActivateByPhone)(Sub(a)
                                                a.btnActivate.PerformClick()
                                                a.Close()
                                            End Sub)
            f.ShowDialog()
            Assert.Equal(LanguageSupport.GetText("t000156"), f.lblMessage.Text)
        End Using
        ' Neither attempt may leave the program activated.
        Assert.False(Activation.IsActived())
    End Sub

    <Fact>
    Public Sub LanguageMenuSwitchesTextsDatesAndNumbersAndKeepsTheChoice()
        Dim db = NewDatabase()
        ' Try/Finally puts English back even when an assertion fails, so later tests see English
        ' texts.
        Try
            Using main = OpenMain(db)
                ' Registered before the click, so a message box shown during the language switch
                ' does not block the test.
                OnMessageBox()
                main.GermanToolStripMenuItem.PerformClick()
                Assert.Equal("de-DE", AppSettings.LastSelectedLanguage)
                Assert.Equal("de-DE", SharedSettings.Value("lang"))
                ' A German short date, day.month.year, proves the thread culture changed and not
                ' only the menu texts.
                Assert.Equal("15.12.2026", New Date(2026, 12, 15).ToShortDateString())
                Assert.Equal("de-DE", Language.GetSingleTonInstace.CurrentCulture.Name)
                Assert.Equal("&Datei", LanguageSupport.GetText("t000013"))
            End Using
        Finally
            MyGlobals.UpdateLangauge("en-US")
        End Try
        Assert.Equal("&File", LanguageSupport.GetText("t000013"))
    End Sub

    <Fact>
    Public Sub EachLanguageOfTheMenuHasEveryTextAndTheBuildShipsTheHelpFile()
        Dim resources As New Resources.ResourceManager("CalibrationRecall4.applang", GetType(frmMain).Assembly)
        ' tryParents is False, so each culture's own resource set is read without falling back to
        ' the neutral texts; sorting lets two key lists be compared regardless of order.
        Dim keys = Function(culture As Globalization.CultureInfo) resources.GetResourceSet(culture, True, False).Cast(Of DictionaryEntry)().Select(Function(e) CStr(e.Key)).OrderBy(Function(k) k).ToList()
        Dim neutral = keys(Globalization.CultureInfo.InvariantCulture)
        For Each culture In {"ar-BH", "de-DE", "es-ES", "fr-FR", "hi-IN", "ja-JP", "pt-BR", "ru-RU", "zh-CN", "he-IL"}
            ' Equal sorted lists mean the culture has every neutral key and no extra ones.
            Assert.Equal(neutral, keys(New Globalization.CultureInfo(culture)))
        Next
        ' The program's own build folder, as the tests' folder sits in the same layout.
        Dim program = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "001_CalibrationRecall4", "src", "bin", "Debug", "net48")
        ' Compiled HTML Help files begin with the four characters ITSF, so only this prefix is
        ' checked.
        Assert.Equal("ITSF", IO.File.ReadAllText(IO.Path.Combine(program, "Manual.chm")).Substring(0, 4))
    End Sub

    <Fact>
    Public Sub FormNumbersAndOptionsAreSavedAndReadBack()
        Dim db = NewDatabase()
        Using main = OpenMain(db)
            ' The handler is registered before the command opens the dialog; reopening it below
            ' reads the saved value back.
            OnDialog(Of frmFormNumbers)(Sub(f)
                                            f.txtCalForRpt.Text = "CF-7"
                                            f.btnOK.PerformClick()
                                        End Sub)
            main.HandleCommand("mnuFormNumbers")
            Dim shown As String = Nothing
            OnDialog(Of frmFormNumbers)(Sub(f)
                                            shown = f.txtCalForRpt.Text
                                            f.btnCancel.PerformClick()
                                        End Sub)
            main.HandleCommand("mnuFormNumbers")
            Assert.Equal("CF-7", shown)

            Dim folder = IO.Path.GetDirectoryName(db)
            OnDialog(Of frmOptions)(Sub(f)
                                        f.txtAttachmentsPath.Text = folder
                                        f.chkDeleteConfirm.Checked = False
                                        f.TextBox1.Text = "12"
                                        f.btnOK.PerformClick()
                                    End Sub)
            main.HandleCommand("mnuOptions")
            ' Settings are read from the database through the connection string, so the check
            ' covers what was stored and not just what the form showed.
            Dim saved = Settings.GetSettings(main.Gage.ConnectionInfo.ConnectionString)
            Assert.Equal(folder, saved.AttachmentsPath)
            Assert.False(saved.DeleteOption)
            ' The "12" typed into TextBox1 ends up as ComingDueColorDays.
            Assert.Equal(12, AppSettings.ComingDueColorDays)
        End Using
    End Sub

End Class
