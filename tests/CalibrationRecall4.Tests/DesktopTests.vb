Imports CalibrationRecall4

''' <summary>
''' What the program hands to the desktop and how its dialogs answer a user: URLs opened with the
''' desktop's opener, the phone activation link, message box buttons.
''' </summary>
Public Class DesktopTests

    ''' <summary>
    ''' Puts a fake xdg-open first on PATH that writes its arguments to a file, runs action, and
    ''' returns what the opener was given (waiting for it a few seconds).
    ''' </summary>
    Friend Shared Function OpenedBy(ByVal action As Action) As String
        ' A new folder per call, so an opened.txt left by an earlier call cannot be mistaken for
        ' this one's.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "cr4tests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim record = IO.Path.Combine(folder, "opened.txt")
        Dim opener = IO.Path.Combine(folder, "xdg-open")
        ' The script writes its arguments to a .tmp file and then renames it, so the polling below
        ' never reads a half-written record.
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > """ & record & """.tmp && mv """ & record & ".tmp"" """ & record & """" & vbLf)
        ' WriteAllText leaves the file without the execute bit, so without chmod the shell could
        ' not run it as xdg-open.
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first makes this script the xdg-open that is found, ahead of any real
        ' one; the colon is the Unix path separator.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Try
            action()
            Dim sw = Stopwatch.StartNew()
            ' The opener may be started without being waited for, so the record is polled every 50
            ' ms for up to five seconds.
            While Not IO.File.Exists(record) AndAlso sw.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            End While
            ' Nothing means the opener never ran in time, and then the callers' assertions fail.
            Return If(IO.File.Exists(record), IO.File.ReadAllText(record), Nothing)
        Finally
            ' PATH is restored even when action throws, so later tests search for the real opener.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Function

    <Fact>
    Public Sub HelpLinksOpenWithTheDesktopsOpener()
        Using main = ShowMain(NewDatabase())
            ' Only the start of the argument is checked, so any http or https URL passes.
            Assert.StartsWith("http", OpenedBy(Sub() main.mnuTechnicalSupport.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub TheActivateByPhoneLinkOpensThePhoneDialog()
        Using main = ShowMain(NewDatabase())
            Dim phoneShown = False
            OnDialog(Of frmActivate)(Sub(f)
                                         ' A click on the link's text, where it is drawn.
                                         Dim link = f.llActivateByPhone
                                         ' A LinkLabel acts only on a press over its link text, so
                                         ' the point is taken at half the drawn text's width and
                                         ' half the control's height.
                                         Dim size = TextRenderer.MeasureText(link.Text, link.Font)
                                         Dim e As New MouseEventArgs(MouseButtons.Left, 1, size.Width \ 2, link.Height \ 2, 0)
                                         ' The protected mouse handlers are called through
                                         ' reflection, down then up, as a real click raises them,
                                         ' so LinkClicked fires.
                                         For Each name In {"OnMouseDown", "OnMouseUp"}
                                             GetType(LinkLabel).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {e})
                                         Next
                                     End Sub)
            ' Registered after the frmActivate handler, for the dialog that the link opens from
            ' inside frmActivate.
            OnDialog(Of frmActivateByPhone)(Sub(f)
                                                phoneShown = True
                                                f.Close()
                                            End Sub)
            main.mnuActivate.PerformClick()
            Assert.True(phoneShown)
        End Using
    End Sub

    <Fact>
    Public Sub ADialogWithoutAControlBoxShowsItsWholeClientSize()
        Using main = ShowMain(NewDatabase())
            Dim client As Size
            Dim buttonsBottom As Integer
            ' Looked at once the dialog's loop has been idle.
            OnDialog(Of frmActivate)(Sub(f)
                                         ' The 300 ms timer lets the dialog finish its layout
                                         ' before its sizes are read, and then closes it.
                                         Dim later As New Timer With {.Interval = 300}
                                         AddHandler later.Tick, Sub()
                                                                    later.Dispose()
                                                                    client = f.ClientSize
                                                                    buttonsBottom = f.btnCancel.Bottom
                                                                    f.Close()
                                                                End Sub
                                         later.Start()
                                     End Sub)
            main.mnuActivate.PerformClick()
            ' The dialog's client area must be 437 by 188, and the Cancel button's bottom must
            ' fall inside it, or the button would be cut off.
            Assert.Equal(New Size(437, 188), client)
            Assert.InRange(buttonsBottom, 1, client.Height)
        End Using
    End Sub

    <Fact>
    Public Sub MessageBoxButtonsTakeTheTextsOfTheirRoles()
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       ' The message box's form is found by its type name on each
                                       ' tick; a tick with no such form showing does nothing.
                                       Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                                       If f Is Nothing Then Return
                                       ' The buttons are sorted left to right, so the recorded
                                       ' text keeps their order and Last is the right-most one: No
                                       ' for YesNo, and Cancel for the other two boxes.
                                       Dim buttons = f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).ToList()
                                       texts.Add(String.Join(",", buttons.Select(Function(b) b.Text)))
                                       buttons.Last().PerformClick()
                                   End Sub
            timer.Start()
            ' The four texts are saved so that the Finally block can put them back for other
            ' tests.
            Dim kept = {MessageBoxManager.Yes, MessageBoxManager.No, MessageBoxManager.OK, MessageBoxManager.Cancel}
            MessageBoxManager.Yes = "Ja"
            MessageBoxManager.No = "Nein"
            MessageBoxManager.OK = "Gut"
            MessageBoxManager.Cancel = "Abbrechen"
            ' From here on, the message boxes shown take the texts just set.
            MessageBoxManager.Register()
            Try
                Assert.Equal(DialogResult.No, MessageBox.Show("?", "", MessageBoxButtons.YesNo))
                Assert.Equal(DialogResult.Cancel, MessageBox.Show("?", "", MessageBoxButtons.YesNoCancel))
                Assert.Equal(DialogResult.Cancel, MessageBox.Show("?", "", MessageBoxButtons.OKCancel))
            Finally
                MessageBoxManager.Unregister()
                MessageBoxManager.Yes = kept(0) : MessageBoxManager.No = kept(1) : MessageBoxManager.OK = kept(2) : MessageBoxManager.Cancel = kept(3)
            End Try
        End Using
        ' One entry per box, in the order shown, each made of the role texts set above.
        Assert.Equal({"Ja,Nein", "Ja,Nein,Abbrechen", "Gut,Abbrechen"}, texts)
    End Sub

End Class
