''' <summary>
''' Shows how many demo days remain and lets the user either activate (OK) or dismiss (Cancel). The
''' caller decides what to do from DialogResult, since both buttons just set it and close.
''' </summary>
Public Class frmActivationRequired
    Private Sub frmActivationRequired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LanguageSupport.LoadLanguageElements(Me)

        ' The label's localized text is a format template; DemoDays fills its placeholder.
        Me.lblDaysRemaining.Text = String.Format(Me.lblDaysRemaining.Text, Activation.DemoDays)

        ' With no demo days left, the cancel button gets a different localized caption.
        If Activation.DemoDays < 1 Then
            Me.btnCancel.Text = GetText("t000008")
        End If
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
