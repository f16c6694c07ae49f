Imports System.IO

''' <summary>
''' The e-mail jobs, each sent through the program's own forms to an SMTP server on 127.0.0.1 that
''' the test starts (it takes mail only after a login with the configured user and password), and
''' the rules they rest on: the SMTP setting's server and port, and the filling of a template.
''' </summary>
Public Class MailTests
    Implements IDisposable

    ''' <summary>
    ''' User is the SMTP login, the sender and the setting's user name. Together with Password, it
    ''' is passed to the server script as the only login it accepts.
    ''' </summary>
    Private Const User As String = "admin@example.com"
    Private Const Password As String = "secret"
    ''' <summary>
    ''' xUnit builds a new class instance for each test. Each test therefore gets its own server,
    ''' folder and port, and Dispose stops that server afterwards.
    ''' </summary>
    Private ReadOnly Server As New SmtpServer()

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub

    <Fact>
    Public Sub EmailSettingSendsTheTestMailAndReadsBack()
        ' On a new database with no SMTP setting, every mail command starts disabled and shows a
        ' language text as its tooltip.
        Using main = OpenMain(NewDatabase())
            Assert.False(main.SendMailToolStripMenuItem.Enabled)
            Assert.Equal(LanguageSupport.GetText("t000518"), main.SendMailToolStripMenuItem.ToolTipText)
            Assert.False(main.GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.Enabled OrElse main.RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled)
            Assert.Equal(LanguageSupport.GetText("t000519"), main.RinView1.RinDetailsInfoPanel1.btnSendMail.ToolTipText)
            Dim saveEndsDialog As Boolean
            ' The handler must be registered before the menu command opens the dialog.
            ' saveEndsDialog records whether Save ended the dialog with OK; otherwise the dialog
            ' is closed here so the command returns instead of hanging.
            OnDialog(Of frmEmailSetting)(Sub(f)
                                             f.txtSMTP.Text = "127.0.0.1"
                                             f.TextBox1.Text = Server.Port.ToString()
                                             f.txtUserName.Text = User
                                             f.txtPassword.Text = Password
                                             f.btnSave.PerformClick()
                                             saveEndsDialog = f.DialogResult = DialogResult.OK
                                             If Not saveEndsDialog Then f.Close()
                                         End Sub)
            ' Saving a working setting must send a test mail and show no message box. The one mail
            ' on the server goes from User to User with the test subject text.
            Assert.Empty(AnswerMessageBoxes(Sub() main.HandleCommand("mnuEmailSetting")))
            Assert.True(saveEndsDialog)
            Dim mail = Server.Mails.Single()
            Assert.Equal({User, User, LanguageSupport.GetText("t000516")}, {mail.From, mail.To, mail.Subject})
            ' Once a setting has been saved, the gage and RIN mail commands become enabled.
            Assert.True(main.SendMailToolStripMenuItem.Enabled)
            Assert.True(main.RinView1.RinDetailsInfoPanel1.btnSendMail.Enabled)
            Dim shown As String() = Nothing
            ' A second visit only reads the four boxes back. The port box must show the number
            ' saved, as text.
            OnDialog(Of frmEmailSetting)(Sub(f)
                                             shown = {f.txtSMTP.Text, f.TextBox1.Text, f.txtUserName.Text, f.txtPassword.Text}
                                             f.Close()
                                         End Sub)
            main.HandleCommand("mnuEmailSetting")
            Assert.Equal({"127.0.0.1", Server.Port.ToString(), User, Password}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub GageMailGoesToItsCustodianWithTheTemplateFilled()
        ' MailDatabase points the setting at this test's server and adds custodians Carol and
        ' Dave, each with an address.
        Dim db = MailDatabase()
        AddGage(db, "T-100", "Carol", Date.Today.AddDays(3))
        Using main = OpenMain(db)
            ' Registered before the toolbar click that opens the gage mail dialog. SendAndClose
            ' sends and then closes the dialog if it is still open, so a failed send cannot block
            ' the click.
            OnDialog(Of frmGageMail)(Sub(f) SendAndClose(f, f.btnSend))
            Dim messages = AnswerMessageBoxes(Sub() main.GageView1.GageDetailsInfoPanel1.SendMailToolStripButton.PerformClick())
            Assert.Equal({LanguageSupport.GetText("t000374")}, messages)
            Dim mail = Server.Mails.Single()
            Assert.Equal({User, "carol@example.com"}, {mail.From, mail.To})
            ' The date is turned into text with CStr, so the expected subject follows the current
            ' culture, as the program's does. Body lines end in LF because Mails turns CRLF into
            ' LF.
            Assert.Equal("Tool ID T-100: Calibration Due " & CStr(Date.Today.AddDays(3)), mail.Subject)
            Assert.StartsWith("Carol," & vbLf & vbLf & "Tool ID: T-100" & vbLf, mail.Body)
        End Using
    End Sub

    <Fact>
    Public Sub RinMailGoesToItsAssignee()
        Dim db = MailDatabase()
        Call New DataHelper(db).ExecuteNonQuery("INSERT INTO tblRiskInstruments (RIN, RINToolID, Assignee, Problem) VALUES ('R-7', 'T-100', 'admin', 'Worn jaw')")
        Using main = OpenMain(db)
            ' The admin row gets its address only after the program has started. The test expects
            ' the RIN mail to reach that address, which is the assignee's.
            Call New DataHelper(db).ExecuteNonQuery("UPDATE tblUsers SET Email = 'admin@example.com' WHERE UserName = 'admin'")
            OnDialog(Of frmRINMail)(Sub(f) SendAndClose(f, f.btnSend))
            Assert.Equal({LanguageSupport.GetText("t000374")}, AnswerMessageBoxes(Sub() main.RinView1.RinDetailsInfoPanel1.btnSendMail.PerformClick()))
            Dim mail = Server.Mails.Single()
            Assert.Equal({User, "RIN R-7: Tool ID T-100"}, {mail.To, mail.Subject})
            Assert.Contains("Problem: Worn jaw", mail.Body)
        End Using
    End Sub

    <Fact>
    Public Sub DueGageNoticesGoToEachCustodian()
        ' The due list is filtered at 10 days ahead. Gages due in 2, 5 and 1 days fall inside it
        ' (3 rows) and the one due in 60 days does not. Nobody has no custodian row, so only Carol
        ' and Dave are expected to get mail.
        Dim db = MailDatabase()
        AddGage(db, "T-1", "Carol", Date.Today.AddDays(2))
        AddGage(db, "T-2", "Dave", Date.Today.AddDays(5))
        AddGage(db, "T-3", "Nobody", Date.Today.AddDays(1))
        AddGage(db, "T-4", "Carol", Date.Today.AddDays(60))
        Using main = OpenMain(db)
            Dim due As Integer, messages As List(Of String) = Nothing
            OnDialog(Of frmDueGage)(Sub(f)
                                        f.DateTimePicker1.Value = Date.Today.AddDays(10)
                                        due = f.dgvDuegage.Rows.Count
                                        ' Sending answers every message box. Only the success text
                                        ' may appear, even though T-3's custodian has no address.
                                        messages = AnswerMessageBoxes(Sub() f.btnSend.PerformClick())
                                    End Sub)
            ' The due-gage dialog is opened by calling frmMain's non-public click handler through
            ' reflection, with main as the sender.
            GetType(frmMain).GetMethod("SendMailToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
            Assert.Equal(3, due)
            Assert.Equal({LanguageSupport.GetText("t000374")}, messages)
            ' Sorting by recipient puts Carol's mail first. mails(0) is therefore T-1's notice and
            ' mails(1) is Dave's T-2 notice, due in 5 days.
            Dim mails = Server.Mails.OrderBy(Function(m) m.To).ToArray()
            Assert.Equal({"carol@example.com", "dave@example.com"}, mails.Select(Function(m) m.To))
            Assert.Contains("Tool ID: T-1" & vbLf, mails(0).Body)
            Assert.StartsWith("Calibration Due " & CStr(Date.Today.AddDays(5)), mails(1).Subject)
        End Using
    End Sub

    <Fact>
    Public Sub ReportIsSentAsAnAttachment()
        ' The report is written into the server's temporary folder, so it is stored beside the
        ' mails the server writes.
        Dim report = Path.Combine(Server.Folder, "Report.pdf")
        File.WriteAllText(report, "%PDF-1.4 report")
        Using main = OpenMain(MailDatabase())
            Dim messages As List(Of String) = Nothing
            ' f is built and given the attachment first. The handler then runs on the dialog as
            ' shown (d), filling in recipient, subject and body and sending with Button1.
            Using f As New frmSendEmail
                f.AddAttachment(report, "Report")
                OnDialog(Of frmSendEmail)(Sub(d)
                                              d.ToEmail = "carol@example.com"
                                              d.Subject = "Overdue gages"
                                              d.Body = "Attached."
                                              messages = AnswerMessageBoxes(Sub() SendAndClose(d, d.Button1))
                                          End Sub)
                f.ShowDialog()
            End Using
            Assert.Equal({LanguageSupport.GetText("t000374")}, messages)
            Dim mail = Server.Mails.Single()
            Assert.Equal({"carol@example.com", "Overdue gages", "Attached."}, {mail.To, mail.Subject, mail.Body.Trim()})
            ' Attachment maps the file name to the path the script wrote beside this mail's text,
            ' so the attached bytes are read back and compared as text.
            Assert.Equal("%PDF-1.4 report", File.ReadAllText(mail.Attachment("Report.pdf")))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyServerOrUserIsRefusedAndTheSettingStays()
        Using main = OpenMain(MailDatabase())
            ' The first pass empties the server box. The second sets the user name to a single
            ' space, so text that is only blanks must be refused like empty text. Each pass
            ' expects exactly one message, and the form stays open.
            For Each blank In {"server", "user"}
                Using f As New frmEmailSetting
                    f.Show()
                    If blank = "server" Then f.txtSMTP.Text = "" Else f.txtUserName.Text = " "
                    Assert.Equal({LanguageSupport.GetText(If(blank = "server", "t000514", "t000515"))}, AnswerMessageBoxes(Sub() f.btnSave.PerformClick()))
                    Assert.True(f.Visible)
                End Using
            Next
            ' Both refusals leave the setting as MailDatabase wrote it, and no mail was sent.
            Dim setting = New SMTPConfig().GetServer_EmailConfiguration(AppSettings.DatabasePath)
            Assert.Equal({"127.0.0.1", Server.Port.ToString(), User}, {setting.smtpServer, setting.Port, setting.UserName})
            Assert.Empty(Server.Mails)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedOrUnreachableServerGetsTheProgramsMessage()
        Using main = OpenMain(MailDatabase())
            ' In the first pass, the server rejects any recipient starting with "refuse" with a
            ' 550 reply. In the second pass, the setting is moved to a free port where nothing
            ' listens, so the connection itself fails. Each pass needs one non-empty message and
            ' the form left open.
            For Each [to] In {"refuse@example.com", "carol@example.com"}
                If [to] <> "refuse@example.com" Then Call New SMTPConfig().UpdateConfigurationSetting(User, "127.0.0.1", User, Password, FreePort())
                Using f As New frmRINMail
                    f.Show()
                    f.txtTo.Text = [to]
                    f.txtSubject.Text = "RIN"
                    Assert.NotEmpty(AnswerMessageBoxes(Sub() f.btnSend.PerformClick()).Single())
                    Assert.True(f.Visible)
                End Using
            Next
            Assert.Empty(Server.Mails)
        End Using
    End Sub

    <Fact>
    Public Sub SettingKeepsServerAndPortApart()
        Dim db = NewDatabase()
        AppSettings.DatabasePath = db
        Dim smtp As New SMTPConfig()
        ' A new database has no configured setting.
        Assert.False(smtp.GetServer_EmailConfiguration(db).IsConfigured())
        smtp.UpdateConfigurationSetting(User, "mail.example.com", User, Password, 2525)
        Dim setting = smtp.GetServer_EmailConfiguration(db)
        ' The values come back in argument order: from address, server, user name, password and
        ' port. The port comes back as the text "2525", not as part of the server name.
        Assert.Equal({"mail.example.com", "2525", User, User, Password}, {setting.smtpServer, setting.Port, setting.fromEmail, setting.UserName, setting.Password})
        ' Only the SMTPServer column is overwritten, with a bare host. The port is then expected
        ' to read back as 25.
        Call New DataHelper(db).ExecuteNonQuery("UPDATE tblSMTPConfig SET SMTPServer = 'mail.example.com'")
        Assert.Equal({"mail.example.com", "25"}, {smtp.GetServer_EmailConfiguration(db).smtpServer, smtp.GetServer_EmailConfiguration(db).Port})
    End Sub

    <Fact>
    Public Sub TemplateFillsLabelsAndValues()
        Dim gage As New DataTable()
        For Each c In {"ToolID", "Custodian", "PartNo", "CalibrationDue"}
            ' Only CalibrationDue is typed as a date. PartNo gets DBNull below, and Description is
            ' not a column at all.
            gage.Columns.Add(c, If(c = "CalibrationDue", GetType(Date), GetType(String)))
        Next
        Dim row = gage.Rows.Add("T-9", "Carol's", DBNull.Value, #3/4/2025#)
        ' The label lookup gives "Tool #" for ToolID and an empty text for every other column.
        Dim result = New EmailTemplateProcessor("GageEmailTemplate", Function(c) If(c = "ToolID", "Tool #", "")).Process(row)
        ' A label whose lookup is empty keeps its {{name}} placeholder, while its value is still
        ' filled in. For example, the due date's label stays {{CalibrationDue}} and its value is
        ' the CStr of the date.
        Assert.Equal("Tool # T-9: {{CalibrationDue}} " & CStr(#3/4/2025#), result.Subject)
        ' DBNull fills as empty text, giving "{{PartNo}}: " with nothing after it. A name with no
        ' column keeps its [[Description]] placeholder. Lines end in CRLF here because the text
        ' comes straight from the processor rather than through the server files.
        Assert.StartsWith("Carol's," & vbCrLf & vbCrLf & "Tool #: T-9" & vbCrLf & "{{PartNo}}: " & vbCrLf & "{{Description}}: [[Description]]", result.Body)
    End Sub

#Region " Helpers "
    ''' <summary>Sends, and closes the dialog if the send left it open (so that a failure cannot hang).</summary>
    Private Sub SendAndClose(ByVal dialog As Form, ByVal send As Button)
        send.PerformClick()
        If dialog.Visible Then dialog.Close()
    End Sub

    ''' <summary>A new database whose SMTP setting points at the test's server, with custodians Carol and Dave.</summary>
    Private Function MailDatabase() As String
        Dim db = NewDatabase()
        AppSettings.DatabasePath = db
        ' The argument order is from address, server host, user name, password, port, as
        ' SettingKeepsServerAndPortApart reads them back.
        Call New SMTPConfig().UpdateConfigurationSetting(User, "127.0.0.1", User, Password, Server.Port)
        Dim custodians As New Custodian(db)
        custodians.InsertCustodian("Carol", "carol@example.com")
        custodians.InsertCustodian("Dave", "dave@example.com")
        Return db
    End Function

    Private Sub AddGage(ByVal db As String, ByVal toolID As String, ByVal custodian As String, ByVal due As Date)
        ' The three ? placeholders are filled from the parameter array in order, so the array must
        ' follow the column list: ToolID, Custodian, then CalibrationDue. Description is always
        ' 'Caliper'.
        Call New DataHelper(db).ExecuteNonQuery("INSERT INTO tblGages (ToolID, Custodian, Description, CalibrationDue) VALUES (?, ?, 'Caliper', ?)",
            {DataHelper.GetParameter("ToolID", toolID, False), DataHelper.GetParameter("Custodian", custodian, False), DataHelper.GetParameter("CalibrationDue", due)})
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the operating system pick an unused loopback port. The number is read from
        ' the bound endpoint and the listener is stopped, leaving the port unbound for its caller.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
    End Function

    Private Class Mail
        Public From, [To], Subject, Body As String
        Public Attachment As Func(Of String, String)
    End Class

    ''' <summary>
    ''' An SMTP server on 127.0.0.1 (aiosmtpd) that asks for a login as User, taken only after
    ''' STARTTLS with a certificate of its own that this process trusts, and keeps each message as a
    ''' text file (sender, recipients, subject, then the text), its attachments beside it.
    ''' </summary>
    Private Class SmtpServer
        Implements IDisposable

        ''' <summary>
        ''' The folder has a unique name under the temp path and holds the key, the certificate, the
        ''' script, the received mails and their attachments.
        ''' </summary>
        Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "cr4tests", Guid.NewGuid().ToString("N"))
        ''' <summary>
        ''' Field initialisers run before the constructor body, so the port is already chosen when
        ''' the script is started with it.
        ''' </summary>
        Public ReadOnly Port As Integer = FreePort()
        Private ReadOnly Python As Process

        ''' <summary>
        ''' The script arguments are folder, port, user and password. Received mails are numbered
        ''' from 001 and written as NNN.txt: sender, comma-joined recipients, subject, then the
        ''' plain body. Each attachment is written as NNN-filename. A login succeeds only when both
        ''' user and password match, and only after STARTTLS.
        ''' </summary>
        Private Const Script As String = "
import sys, os, ssl, threading, email, email.policy
sys.stderr = open(os.devnull, 'w')
tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(os.path.join(sys.argv[1], 'cert.pem'), os.path.join(sys.argv[1], 'key.pem'))
tls.set_ciphers('DEFAULT:@SECLEVEL=0')  # Mono's TLS offers older signature algorithms
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult
folder, port, login = sys.argv[1], int(sys.argv[2]), (sys.argv[3].encode(), sys.argv[4].encode())
class Handler:
    count = 0
    async def handle_RCPT(self, server, session, envelope, address, options):
        if address.startswith('refuse'):
            return '550 mailbox refused'
        envelope.rcpt_tos.append(address)
        return '250 OK'
    async def handle_DATA(self, server, session, envelope):
        Handler.count += 1
        name = os.path.join(folder, '%03d' % Handler.count)
        msg = email.message_from_bytes(envelope.content, policy=email.policy.default)
        for part in msg.iter_attachments():
            open(name + '-' + part.get_filename(), 'wb').write(part.get_payload(decode=True))
        body = msg.get_body(('plain',))
        with open(name + '.txt', 'w') as f:
            f.write('\n'.join([envelope.mail_from, ','.join(envelope.rcpt_tos), str(msg['Subject']), body.get_content() if body else '']))
        return '250 OK'
auth = lambda server, session, envelope, mechanism, data: AuthResult(success=(data.login, data.password) == login)
Controller(Handler(), hostname='127.0.0.1', port=port, authenticator=auth, auth_required=True, auth_require_tls=True, require_starttls=True, tls_context=tls).start()
print('ready', flush=True)
threading.Event().wait()
"

        Public Sub New()
            Directory.CreateDirectory(Folder)
            ' openssl writes a self-signed key and certificate for the loopback host into the
            ' folder. Standard error is read to the end before waiting, so a full pipe cannot
            ' stall the child.
            Using openssl = Process.Start(New ProcessStartInfo("openssl", "req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=127.0.0.1 -keyout key.pem -out cert.pem") With {.UseShellExecute = False, .WorkingDirectory = Folder, .RedirectStandardError = True})
                openssl.StandardError.ReadToEnd()
                openssl.WaitForExit()
            End Using
            ' The certificate hash is kept, and the process-wide validation callback accepts only
            ' a certificate with this exact hash.
            Dim certificate = New Security.Cryptography.X509Certificates.X509Certificate2(Path.Combine(Folder, "cert.pem")).GetCertHashString()
            Net.ServicePointManager.ServerCertificateValidationCallback = Function(sender, cert, chain, errors) cert IsNot Nothing AndAlso cert.GetCertHashString() = certificate
            Dim file = Path.Combine(Folder, "smtpserver.py")
            IO.File.WriteAllText(file, Script)
            ' Debian's python3, which python3-aiosmtpd serves.
            Dim python3 = If(IO.File.Exists("/usr/bin/python3"), "/usr/bin/python3", "python3")
            ' The script path and folder are quoted because the temp path may contain spaces.
            ' Port, user and password are passed as bare words.
            Python = Process.Start(New ProcessStartInfo(python3, String.Format("""{0}"" ""{1}"" {2} {3} {4}", file, Folder, Port, User, Password)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' ReadLine blocks until the script prints its ready line, so no test connects before
            ' the controller is listening.
            Python.StandardOutput.ReadLine()
        End Sub

        Public Function Mails() As Mail()
            Return Directory.GetFiles(Folder, "*.txt").OrderBy(Function(f) f).Select(Function(f)
                                                                                           Dim lines = IO.File.ReadAllText(f).Replace(vbCrLf, vbLf).Split(vbLf(0))
                                                                                           ' For example, on ...\001.txt the name Report.pdf
                                                                                           ' maps to ...\001-Report.pdf, the name the script
                                                                                           ' gave the attachment.
                                                                                           Return New Mail With {.From = lines(0), .To = lines(1), .Subject = lines(2), .Body = String.Join(vbLf, lines.Skip(3)),
                                                                                               .Attachment = Function(name) f.Replace(".txt", "-" & name)}
                                                                                       End Function).ToArray()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The callback is shared by the whole process, so it is reset before the next test's
            ' server installs its own.
            Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
            ' The script waits forever, so it is killed. WaitForExit makes sure it has ended
            ' before Dispose returns.
            If Not Python.HasExited Then Python.Kill()
            Python.WaitForExit()
        End Sub
    End Class
#End Region

End Class
