''' <summary>
''' Help > Reset Demo Period: sends the reset code the user was given to the activation service;
''' only its "resetdemo" answer starts the trial again, any other answer is shown as the reason.
''' </summary>
Public Class frmResetTrialMode

    Private Sub frmResetTrialMode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
        txtProductKey.Text = My.Settings.ProductKey
        txtEmail.Text = My.Settings.ActivationEmail
        EnableControls()
    End Sub

    Private Sub EnableControls() Handles txtResetCode.TextChanged, txtEmail.TextChanged
        btnReset.Enabled = txtResetCode.Text.Trim <> "" AndAlso EmailValidation(txtEmail)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            Dim reply As String = Web.ResetDemoProduct(txtProductKey.Text.Trim, txtResetCode.Text.Trim, txtEmail.Text.Trim, txtSalesRep.Text.Trim)
            If reply = "resetdemo" Then
                Activation.ResetDemo(txtEmail.Text.Trim)
                lblMessage.ForeColor = Color.Black
                lblMessage.Text = LanguageSupport.GetText("t000077")
                Me.DialogResult = DialogResult.OK
            Else
                lblMessage.ForeColor = Color.Red
                lblMessage.Text = reply
            End If
        Catch ex As Exception
            lblMessage.ForeColor = Color.Red
            lblMessage.Text = ex.Message
        End Try
    End Sub

End Class
