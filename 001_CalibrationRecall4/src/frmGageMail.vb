' Sends an email either through the SMTP settings stored in an Access database or by handing a
' mailto link to the desktop mail client, with optional spell checking of the subject and body
' first. The direct path checks the recipient, reads the server settings through SMTPConfig on
' each send and passes them to Utility.SendMail, reporting the result in localized message boxes.
' SpellChecker has to be assigned before the spell-check button is used.
Imports System.Data.OleDb

Public Class frmGageMail

    Private smtp As New SMTPConfig
    Private utility As New Utility
    ''' <summary>
    ''' Reloaded from the database on every send, so it holds the configuration read by the most
    ''' recent attempt.
    ''' </summary>
    Public dt As CalRecallSMTPConfig
    Private _RadSpell As Telerik.WinControls.UI.RadSpellChecker
    Public Sub New()

        ' Show language
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Mono draws right-aligned label text past the label's right edge, which cuts its last letter
        ' ("Tc", "Subjec"): these two labels read from the left.
        Label1.TextAlign = ContentAlignment.TopLeft
        Label2.TextAlign = ContentAlignment.TopLeft

    End Sub


    Friend Property SpellChecker() As Telerik.WinControls.UI.RadSpellChecker
        Set(ByVal Value As Telerik.WinControls.UI.RadSpellChecker)
            _RadSpell = Value
        End Set
        Get
            Return _RadSpell
        End Get
    End Property
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Disabled while the SMTP call runs so that a second click cannot start another send, and
        ' re-enabled at the end of every path.
        btnSend.Enabled = False
        If Validation.EmailValidation(txtTO) AndAlso Not String.IsNullOrEmpty(txtTO.Text.Trim) Then

            Try

                Dim mailTo As String = txtTO.Text.Trim.ToString
                Dim body As String = txtBody.Text.ToString
                Dim subject As String = txtSubject.Text.Trim.ToString
                ' The Jet provider string wraps ConnectionString as its DATA SOURCE, so
                ' ConnectionString must hold the database file path and not a full connection
                ' string.
                dt = smtp.GetServer_EmailConfiguration(String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", ConnectionString))
                If dt.IsConfigured Then
                    Try
                        ' If SendMail returns False without throwing, no message appears and the
                        ' form stays open.
                        If utility.SendMail(dt.smtpServer, dt.fromEmail, mailTo, subject, body, dt.UserName, dt.Password, dt.Port) Then
                            ' The localized OK caption is applied only between Register and
                            ' Unregister.
                            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                            MessageBoxManager.Register()
                            MessageBox.Show(LanguageSupport.GetText("t000374"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            MessageBoxManager.Unregister()
                            Me.Close()
                        End If
                    Catch ex As Exception
                        ' When there is an inner exception, its message is shown after a blank
                        ' line below the outer message.
                        If (IsNothing(ex.InnerException) = True) Then
                            MessageBox.Show(ex.Message, LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Else
                            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + ex.InnerException.Message, LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End If
                    End Try

                Else
                    MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                    MessageBoxManager.Register()
                    MessageBox.Show(LanguageSupport.GetText("t000375"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MessageBoxManager.Unregister()
                End If
            Catch ex As Exception

                MessageBox.Show("Error : " & ex.Message.ToString)
            End Try

        Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000192"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
        End If
        MessageBoxManager.Unregister()
        btnSend.Enabled = True
    End Sub

    Private Sub btnSendViaOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendViaOL.Click

        Try

            ' Each field is escaped separately so that characters such as & or ? in the text do
            ' not break up the mailto query string, and any failure to launch is ignored.
            Web.OpenWithDesktop(String.Format("mailto:{0}?subject={1}&body={2}", WinFormHelpers.FormatMailToArgument(txtTO.Text), WinFormHelpers.FormatMailToArgument(txtSubject.Text), WinFormHelpers.FormatMailToArgument(txtBody.Text)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        ' The subject is checked first and the body second, and the confirmation appears only
        ' after both checks have run.
        SpellChecker.Check(txtSubject)
        SpellChecker.Check(txtBody)
        MsgBox(LanguageSupport.GetText("t000555"), MsgBoxStyle.OkOnly, LanguageSupport.GetText("t000003"))
    End Sub
End Class
