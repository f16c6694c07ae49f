''' <summary>
''' Lets the user set a new password for the account whose ID was passed to LoadDialog. OK rejects a
''' password containing spaces or two entries that do not match, and the dialog stays open in both
''' cases. Otherwise it stores the hashed value and closes with DialogResult.OK.
''' </summary>
Public Class frmSetPassword
    Private _UserID As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Must be called before the user presses OK, or the change is applied to user ID 0, the
    ''' field's default.
    ''' </summary>
    Friend Sub LoadDialog(ByVal UserID As Integer)
        _UserID = UserID
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
        Me.Size = New Size(334, 206)
        txtNewPassword.Focus()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim pass1 As String = txtNewPassword.Text
        Dim pass2 As String = txtVerifyPassword.Text

        If pass1.Contains(" ") Then
            MsgBox("The password cannot contain any spaces", MsgBoxStyle.OkOnly, "Calibration Recall 4")
            Exit Sub
        End If

        ' String.Compare is case-sensitive, so entries that differ only in case count as a
        ' mismatch.
        If String.Compare(pass1, pass2) = 0 Then
            ' The second entry is encrypted and then hashed together with the user ID text, and
            ' only that result is passed to ChangePassword.
            MyGlobals.User.ChangePassword(_UserID, HashPassword(CStr(_UserID), EncryptString(pass2)))
        Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000185"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Exit Sub
        End If

        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
