Imports System.Windows.Forms
Imports System.ComponentModel

Public Class DBNumberText
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ValidateMe(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>
    ''' Returns True to block a key; KCode is the character code as text, converted for the numeric
    ''' checks, so '7' (55) passes and 'a' (97) is blocked.
    ''' </summary>
    Private Function TrapKey(ByVal KCode As String) As Boolean
        ' ignore all key presses except for numbers, backspaces, periods, and dash

        If (KCode >= 48 And KCode <= 57) Or KCode = 8 Or KCode = 46 Or KCode = 45 Then
            Return False
        Else
            Return True
        End If

    End Function


    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Handled set to True stops the character from reaching the text box.
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        RaiseEvent TextChanged(Me, e)
    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles TextBox1.Validating
        ' The key filter still lets through text such as 1.2.3 or 5-, so the whole value is
        ' checked here; empty text passes, and Cancel keeps focus in the field.
        If Not String.IsNullOrEmpty(TextBox1.Text) AndAlso Not IsNumeric(TextBox1.Text) Then
            MsgBox("Please enter a valid numeric value in this field.")
            e.Cancel = True
        Else
            RaiseEvent ValidateMe(sender, e)
        End If
    End Sub

End Class
