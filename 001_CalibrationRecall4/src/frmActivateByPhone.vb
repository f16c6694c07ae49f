Imports System.Text
Imports System.Security.Cryptography

Public Class frmActivateByPhone
    ''' <summary>
    ''' The language setting is applied before InitializeComponent builds the form's controls.
    ''' </summary>
    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang")) ' localize application

        InitializeComponent()

    End Sub
    Private Sub frmActivateByPhone_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)

        ' The machine name is shown because it is one of the three inputs the expected activation
        ' code is derived from.
        lblMachineName.Text = My.Computer.Name
        lblMessage.Text = String.Empty

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnActivate_Click(sender As System.Object, e As System.EventArgs) Handles btnActivate.Click
        ' The expected code is recomputed locally, and the comparison is exact and case-sensitive,
        ' so a typed code must match the lowercase result character for character.
        Dim ReturnCode As String = ValidateActivationCode(txtProductKey.Text, txtEmail.Text, My.Computer.Name)
        If txtActivationCode.Text = ReturnCode Then
            Activation.Activate(True, txtProductKey.Text, txtEmail.Text)
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000155"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Me.Close()
        Else
            lblMessage.Text = LanguageSupport.GetText("t000156")
        End If
        ' This also runs after a successful activation, so Unregister is called twice on that
        ' path.
        MessageBoxManager.Unregister()
    End Sub

    Private Function ValidateActivationCode(ProductKey As String, Email As String, MachineName As String) As String
        Dim b As HashAlgorithm = New SHA256Managed()
        ' SHA-256 hashes the lowercased key, email and machine name joined together; only the
        ' first 5 bytes are Base64-encoded, which gives 8 characters ending in one "=" pad.
        Return Convert.ToBase64String(b.ComputeHash(UTF8Encoding.UTF8.GetBytes((ProductKey + Email + MachineName).ToLower())), 0, 5).ToLower()
    End Function

End Class
