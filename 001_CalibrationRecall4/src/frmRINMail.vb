' Sends the text in the To, Subject and Body boxes, either through an SMTP server whose settings
' are read from the Jet database or by handing a mailto link to the desktop mail program. The
' address is checked before an SMTP send, and the form closes only when that send succeeds. Errors
' are shown in message boxes.
Imports System.Windows.Forms
Public Class frmRINMail
    
    Dim smtp As New SMTPConfig
    Dim utility As New Utility
    
    Sub New()
        ' Runs before InitializeComponent, so whatever it sets is in place when the controls are
        ' built.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Mono draws right-aligned label text past the label's right edge, which cuts its last letter
        ' ("Tc", "Subjec"): these two labels read from the left.
        Label1.TextAlign = ContentAlignment.TopLeft
        Label2.TextAlign = ContentAlignment.TopLeft

    End Sub
    ''' <summary>
    ''' Holds the SMTP settings read on the latest Send click and is replaced on each click.
    ''' </summary>
    Public dt As CalRecallSMTPConfig
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' Blocks a second click while a send runs; every path through the handler reaches the line
        ' that re-enables it.
        btnSend.Enabled = False
        ' The address must pass EmailValidation and be non-blank after trimming; otherwise the
        ' message in the Else branch is shown.
        If EmailValidation(txtTo) AndAlso (String.IsNullOrEmpty(txtTo.Text.Trim()) = False) Then
            Try
                dt = smtp.GetServer_EmailConfiguration(String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", MyGlobals.ConnectionString))
                ' When the settings are not complete, nothing is sent and no message appears.
                If dt.IsConfigured() Then
                    Try
                        If (utility.SendMail(dt.smtpServer, dt.fromEmail, txtTo.Text.Trim().ToString(), txtSubject.Text.Trim().ToString(), txtBody.Text.ToString(), dt.UserName, dt.Password, dt.Port)) Then
                            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                            ' Register makes the next MessageBox use the OK caption set above, and
                            ' Unregister turns that off.
                            MessageBoxManager.Register()
                            MessageBox.Show(LanguageSupport.GetText("t000374"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            MessageBoxManager.Unregister()
                            Me.Close()
                        End If
                    Catch ex As Exception
                        If IsNothing(ex.InnerException) Then
                            MessageBox.Show(ex.Message, LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            ' The inner exception's message is appended on its own paragraph when
                            ' there is one.
                            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + ex.InnerException.Message, LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Error : " & ex.Message.ToString())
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
    'This module invokes the clients computer mail client if available
    Private Sub btnSendViaOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendViaOL.Click
        Try
            ' A failure, such as no program handling mailto, is shown by OpenWithDesktop.
            Web.OpenWithDesktop(String.Format("mailto:{0}?subject={1}&body={2}", FormatMailToArgument(txtTo.Text), FormatMailToArgument(txtSubject.Text), FormatMailToArgument(txtBody.Text)))
        Catch ex As Exception

        End Try
    End Sub
End Class
