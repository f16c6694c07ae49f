''' <summary>
''' A dialog that changes a user's password; LoadDialog must supply the user ID before OK is
''' pressed. On OK, a password containing a space or not matching its confirmation is rejected, and
''' the dialog stays open. Otherwise the user ID and the encrypted password are passed to
''' HashPassword, the result is saved, and the dialog closes with DialogResult.OK.
''' </summary>
Public Class frmChangePassword

    ''' <summary>
    ''' Set only by LoadDialog, so it stays 0 if the dialog is shown without calling it first.
    ''' </summary>
    Private _UserID As Integer

    Public Sub New()

        ' This call is required by the designer. 
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Friend Sub LoadDialog(ByVal UserID As Integer)
        _UserID = UserID
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles Me.Load


        LanguageSupport.LoadLanguageElements(Me)

        Me.Size = New Size(334, 206)

        Me.txtNewPassword.Focus()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim NewPassword As String = Me.txtNewPassword.Text
        Dim VerifyPassword As String = Me.txtVerifyPassword.Text

        If (NewPassword.Contains(" ")) Then
            MsgBox("The password cannot contain any spaces", MsgBoxStyle.OkOnly, "Calibration Recall 4")
            Return
        End If

        ' With no options, String.Compare is case-sensitive, so "Abc" and "abc" count as a
        ' mismatch.
        If String.Compare(NewPassword, VerifyPassword) = 0 Then
            ' Save New Password In DB
            MyGlobals.User.ChangePassword(_UserID, MyGlobals.HashPassword(CStr(_UserID), MyGlobals.EncryptString(VerifyPassword)))
        Else
            ' The OK caption is set and Register is called before Show, then Unregister right
            ' after, so the custom caption applies only to this message box.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000185"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()

            Return

        End If

        Try

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
        MessageBoxManager.Unregister()

    End Sub

End Class
