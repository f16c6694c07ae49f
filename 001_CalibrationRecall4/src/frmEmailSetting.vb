#Region "Option Statements"

Option Strict On
Option Explicit On

#End Region

#Region "Imports"

Imports CalibrationRecall4.Utility


#End Region

''' -----------------------------------------------------------------------------
''' Class	 : frmEmailSetting
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Following Form is design to Setup SMTP configuration  
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class frmEmailSetting


#Region "Variables"

    'to store email information
    Private smtp As New SMTPConfig()

    'Database Utility member obj which used for execute query and get the records
    Private dbUtility As New Utility

    'used to store the email configuration information
    Public dt As CalRecallSMTPConfig
#End Region


#Region "Constructor"
    ''' <summary>
    ''' The display language is set before InitializeComponent, so it is already in effect when the
    ''' designer builds the controls.
    ''' </summary>
    Public Sub New()

        'to show desired language file at run time
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Friend Sub LoadDialog(ByVal conStr As String)
    End Sub

    ''' <summary>
    ''' Fields stay empty unless a configuration has been saved, as reported by IsConfigured.
    ''' </summary>
    Private Sub frmEmailSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
        ' to read email config information
        dt = smtp.GetServer_EmailConfiguration(String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", MyGlobals.ConnectionString))
        ' Showing values of Email configuration on form
        If dt.IsConfigured Then
            txtSMTP.Text = dt.smtpServer
            txtUserName.Text = dt.UserName
            txtPassword.Text = dt.Password
            ' TextBox1 is the port field, limited to 5 characters by the designer.
            TextBox1.Text = dt.Port
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Following Code update SMTP server Configutaion  information to Database  by calling Smtp functions

        Dim IsValidate As Boolean = True 
        ' A blank server or user name (IsSave) or a failed check (IsValidate) leaves the settings unwritten.
        Dim IsSave As Boolean = True

        ' Disabled so a second click cannot start another test mail; it is re-enabled at the end
        ' of the handler.
        btnSave.Enabled = False

        ' To Provide Ok Button Cation
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
        ' The OK caption applies until Unregister at the end of this handler, so the two calls
        ' must stay paired.
        MessageBoxManager.Register()

        Try
            ' Following Code Check Smtp Server information 
            If (String.IsNullOrEmpty(txtSMTP.Text.Trim)) Then

                MessageBox.Show(LanguageSupport.GetText("t000514"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                IsSave = False

                ' Following Code Check Smtp User Name is valid or not
            ElseIf (String.IsNullOrEmpty(txtUserName.Text.Trim)) Then

                MessageBox.Show(LanguageSupport.GetText("t000515"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                IsSave = False

                ' Following Code Check Smtp User Email is valid or not
            ElseIf Not Validation.EmailValidation(txtUserName) Then

                MessageBox.Show(LanguageSupport.GetText("t000192"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                IsValidate = False
            Else
                'Following Code check Smtp Email setting are valid by  sending Test E-mail 
                If Not (dbUtility.SendMail(txtSMTP.Text.Trim().ToString(), txtUserName.Text.Trim().ToString(), txtUserName.Text.Trim().ToString(), LanguageSupport.GetText("t000516"), LanguageSupport.GetText("t000516") & "  " & LanguageSupport.GetText("t000517"), txtUserName.Text.Trim().ToString(), txtPassword.Text.Trim().ToString(), TextBox1.Text.Trim().ToString())) Then

                    ' The test mail goes from the sender address to that same address, using it as
                    ' the login, so a failure here leaves the settings unsaved.
                    MessageBox.Show(LanguageSupport.GetText("t000231"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    IsValidate = False
                End If
            End If

        Catch ex As Exception
            If IsNothing(ex.InnerException) Then
                MessageBox.Show(ex.Message(), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                MessageBox.Show(ex.Message() + vbNewLine + vbNewLine + ex.InnerException.Message(), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

            ' Any exception during the checks or the test mail also blocks saving.
            IsValidate = False
        End Try

        If IsValidate AndAlso IsSave Then
            ' Following code save SMTP information authenticate information 
            Dim smtpPort As Integer = 25
            ' Text that is not numeric, such as "" or "25a", keeps the default port 25.
            If IsNumeric(TextBox1.Text.Trim().ToString()) Then
                smtpPort = CType(TextBox1.Text.Trim().ToString(), Integer)
            End If
            smtp.UpdateConfigurationSetting(txtUserName.Text.Trim().ToString(), txtSMTP.Text.Trim().ToString(), txtUserName.Text.Trim().ToString(), txtPassword.Text.Trim().ToString(), smtpPort)

            ' To know  whether save or update configuration information

            If (IsSave) Then
                ' Ends ShowDialog (Mono keeps the modal loop of a hidden form) and leaves the form undisposed for the caller.
                Me.DialogResult = DialogResult.OK
            End If

        End If
        btnSave.Enabled = True
        MessageBoxManager.Unregister()
    End Sub
End Class
