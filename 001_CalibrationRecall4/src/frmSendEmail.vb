''' <summary>
''' Lets the user write an email with a recipient, subject, body and attached files, then sends it
''' through the SMTP settings read from the application database. Callers can fill in the three text
''' fields through the properties before showing the form. They add files through AddAttachment,
''' which keeps the attachment list and its label in step. The send handler validates the address,
''' loads the server configuration and passes every attachment path to the mail utility. It closes
''' the form only when sending reports success.
''' </summary>
Public Class frmSendEmail

    Private _SMPTHost As String
    ''' <summary>
    ''' Pairs the full file path that is handed to the mailer with the shorter name shown to the
    ''' user.
    ''' </summary>
    Private Class Attachment
        Public Property Path As String
        Public Property DisplayName As String
    End Class

    Private Attachments As New List(Of Attachment)
    Public Property SMTPHost() As String
        Get
            Return _SMPTHost
        End Get
        Set(ByVal value As String)
            _SMPTHost = value
        End Set
    End Property
    ''' <summary>
    ''' These properties read and write the text boxes directly, so values set before the form is
    ''' shown appear in the fields, and the getters return whatever the user has typed since.
    ''' </summary>
    Public Property ToEmail() As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return TextBox2.Text
        End Get
        Set(ByVal value As String)
            TextBox2.Text = value
        End Set
    End Property
    Public Property Body() As String
        Get
            Return TextBox3.Text
        End Get
        Set(ByVal value As String)
            TextBox3.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Added files stay in the list until the form closes because no code removes entries, and
    ''' adding the same path twice puts it in the list twice.
    ''' </summary>
    Public Sub AddAttachment(ByVal Path As String, ByVal DisplayName As String)
        Attachments.Add(New Attachment With {.Path = Path, .DisplayName = DisplayName})
        RefreshAttachmentsList()
    End Sub

    ''' <summary>
    ''' Rebuilds the label from scratch on each call and ends every name with a semicolon, so files
    ''' a.pdf and b.xls show as "a.pdf;b.xls;".
    ''' </summary>
    Private Sub RefreshAttachmentsList()
        lblAttachmentFiles.Text = String.Empty
        For Each att In Attachments
            lblAttachmentFiles.Text &= att.DisplayName & ";"
        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Using dlg As New OpenFileDialog
            If dlg.ShowDialog = DialogResult.OK Then
                ' The full path is kept for sending, while only the file name is displayed.
                AddAttachment(dlg.FileName, IO.Path.GetFileName(dlg.FileName))
            End If
        End Using
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim utilities As New Utility
        Dim smtp As New SMTPConfig

        ' The send button stays disabled while validation and sending run, and it is enabled again
        ' at the end of every path through the handler.
        Button1.Enabled = False
        ' Both the validator and a non-blank check must pass, and AndAlso skips the blank check
        ' when validation fails.
        If Validation.EmailValidation(TextBox1) AndAlso String.IsNullOrEmpty(TextBox1.Text.Trim()) = False Then

            Try
                ' The global value is used as the Jet data source, so it must name the database
                ' file rather than hold a full connection string.
                Dim smtpConfig As CalRecallSMTPConfig = smtp.GetServer_EmailConfiguration(String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", MyGlobals.ConnectionString))
                If smtpConfig.IsConfigured Then
                    Try
                        ' Attachment paths are passed in the order they were added, and an empty
                        ' list gives an empty array; if SendMail returns False, no message appears
                        ' and the form stays open.
                        If (utilities.SendMail(smtpConfig.smtpServer, smtpConfig.fromEmail, TextBox1.Text.Trim.ToString(), TextBox2.Text.Trim.ToString(), TextBox3.Text.ToString, smtpConfig.UserName, smtpConfig.Password, smtpConfig.Port, (From att In Attachments Select att.Path).ToArray())) Then


                            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                            MessageBoxManager.Register()
                            MessageBox.Show(LanguageSupport.GetText("t000374"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            MessageBoxManager.Unregister()

                            Me.Close()
                        End If
                    Catch ex As Exception
                        ' Send failures are reported with the inner exception's message added when
                        ' there is one.
                        If IsNothing(ex.InnerException) Then
                            MessageBox.Show(ex.Message(), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            MessageBox.Show(ex.Message() & vbCrLf & vbCrLf & ex.InnerException.Message(), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    End Try
                Else
                    MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                    MessageBoxManager.Register()
                    MessageBox.Show(LanguageSupport.GetText("t000375"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MessageBoxManager.Unregister()
                End If

            Catch ex As Exception
                ' Reached for failures outside the send itself, such as loading the server
                ' configuration.
                MessageBox.Show("Error : " & ex.Message.ToString())
            End Try
        Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000192"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
        End If


        MessageBoxManager.Unregister()
        Button1.Enabled = True
    End Sub

End Class
