''' <summary>
''' Closes the form when Escape is pressed; other keys are ignored.
''' </summary>
Public Class frmEasterEgg

    Private Sub frmEasterEgg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
