''' <summary>
''' A borderless-style notice form sized to its text box and pinned to the bottom-right corner of
''' the primary screen's working area. The shared NotificationToolTip reuses one instance and swaps
''' its text.
''' </summary>
Public Class CustomToolTip
    Private Shared ctt As CustomToolTip
    Private Sub CustomToolTip_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        txtToolNotificationTips.Location = New System.Drawing.Point(0, 0)

        Me.Height = Me.txtToolNotificationTips.Height
        Me.Width = Me.txtToolNotificationTips.Width
        Me.StartPosition = FormStartPosition.Manual

        ' For example, a working area whose right edge is 1920 and a width of 300 gives x 1620.
        Dim x As Integer = Screen.PrimaryScreen.WorkingArea.Right - Me.Width
        Dim y As Integer = Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height
        Me.Bounds = New System.Drawing.Rectangle(x, y, Me.Width, Me.Height)

        txtToolNotificationTips.BackColor = System.Drawing.Color.FromArgb(247, 254, 207)
        txtToolNotificationTips.SelectionStart = 0

    End Sub
    Public Shared Function NotificationToolTip(ByVal notificationContentTobeDisplayed As String) As CustomToolTip
        ' A new form is made only when none exists yet or the last one was disposed. Otherwise the
        ' same form is reused with new text.
        If ctt Is Nothing Then
            ctt = New CustomToolTip
        Else
            If ctt.IsDisposed Then
                ctt = New CustomToolTip
            End If
        End If
        ctt.txtToolNotificationTips.Text = notificationContentTobeDisplayed
        Return ctt
    End Function

End Class
