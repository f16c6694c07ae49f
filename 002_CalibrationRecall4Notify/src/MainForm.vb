' Runs a tray-icon notifier for calibration notices. The timer's ticks and left clicks on the tray
' icon both call CheckNotifications. It reads the database path from settings, checks that the
' file is a CalibrationRecall4 database, fetches notices and swaps the tray icon between the plain
' and alert images. The context menu's toggle item turns the timer and the other items off and on.
' Its caption doubles as the shared enabled flag that CheckNotifications reads from the second
' menu item.
Imports System.Windows.Forms
Imports System.Text
Imports CalibrationRecall4.CreateDB
Imports CalibrationRecall4.LanguageSupport
Public Class MainForm
    Dim Seconds As Integer, RetrieveNotifications As Integer = 60
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub LaunchCalibrationRecallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaunchCalibrationRecallToolStripMenuItem.Click
        Dim CR4Path As String = Utility.GetApplicationRootPath(True)
        ' If the launcher path does not exist, the click does nothing.
        If System.IO.File.Exists(CR4Path) Then
            System.Diagnostics.Process.Start(CR4Path)
        End If
    End Sub
    Private Sub DisableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisableToolStripMenuItem.Click
        Dim EnabledText, DisabledText As String
        DisabledText = GetText("t002009")
        EnabledText = GetText("t002008")
        ' The toggle's state is taken from its own localized caption, so the comparison only works
        ' after LoadLanguageElements has set these texts.
        If CType(sender, ToolStripMenuItem).Text = EnabledText Then
            'Current status is enabled and being clicked so we disable CR4 Notify
            tmrNotification.Enabled = False
            ' Every item except the toggle is greyed out, and the toggle is relabelled with the
            ' disabled text so the next click takes the Else branch.
            For Each item In cmsMenus.Items
                If item.text <> EnabledText Then
                    item.enabled = False
                Else
                    item.text = DisabledText
                End If
            Next
        Else
            tmrNotification.Enabled = True
            For Each item In cmsMenus.Items
                If item.text <> DisabledText Then
                    item.enabled = True
                Else
                    item.text = EnabledText
                End If
            Next
        End If
        ' Exit is switched back on after the loops so the user can still quit while notifications
        ' are disabled.
        ExitToolStripMenuItem.Enabled = True
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Under Mono the tray icon's finalizer throws once the message loop has ended, and a program
        ' started by Launch keeps the process waiting: the icon is taken off and the process ends now.
        niNotification.Dispose()
        Environment.Exit(0)
    End Sub
    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim frmOptions As New Options
        frmOptions.ShowDialog()
    End Sub
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With an auto-startup request and AutoRun turned off in settings, the application exits
        ' instead of staying in the tray.
        Select Case RT
            Case RequestType.AutoStartup
                If Not My.Settings.AutoRun Then
                    Application.Exit()
                End If
        End Select
        LoadLanguageElements(cmsMenus)
        LoadLanguageElements(niNotification)
    End Sub
    Public Shared Sub SetNotifyIconText(ni As NotifyIcon, text As String)
        ' Cuts the text to at most 127 characters, so a 200-character text keeps its first 127.
        ' The private field is then written directly instead of through the public Text property.
        If text.Length >= 128 Then text = text.Substring(0, 127)
        Dim t As Type = GetType(NotifyIcon)
        Dim hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        t.GetField("text", hidden).SetValue(ni, text)
        ' UpdateIcon is invoked only when the private added flag is true.
        If CBool(t.GetField("added", hidden).GetValue(ni)) Then
            t.GetMethod("UpdateIcon", hidden).Invoke(ni, New Object() {True})
        End If
    End Sub
    Private Sub niNotification_MouseClick(sender As Object, e As MouseEventArgs) Handles niNotification.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                DisplayNotifications()
            End If
        Catch exp As Exception
            ' Failures while reading notices are shown in a message box instead of ending the
            ' program.
            MsgBox(exp.Message, MsgBoxStyle.Critical, GetText("t000003"))
        End Try
    End Sub
    Private Sub tmrNotification_Tick(sender As Object, e As EventArgs) Handles tmrNotification.Tick
        CheckNotifications()
    End Sub
    Private Function CheckNotifications() As List(Of String)
        ' Each early exit returns this empty list, so callers can always read Count.
        CheckNotifications = New List(Of String)
        ' Disabled notifications, an empty path or a file that fails the database check leave the
        ' icon unchanged and the list empty.
        If cmsMenus.Items(1).Text = GetText("t002008") Then
            Dim DBPath As String = My.Settings.DatabasePath
            If String.IsNullOrEmpty(DBPath) Then Exit Function
            If Not IsCalibrationRecall4DB(DBPath) Then Exit Function
            Dim cn As New CalibrationNotifications
            Dim notifications = cn.GetNotices(DBPath)
            If notifications.Count > 0 Then
                niNotification.Icon = My.Resources.NotifyIcon
                Return notifications
            Else
                niNotification.Icon = My.Resources.Icon
            End If
        End If
    End Function
    Private Sub DisplayNotifications()
        Dim notifications = CheckNotifications()
        If notifications.Count > 0 Then
            Dim msg As New StringBuilder
            For Each note In notifications
                ' Each notice is followed by a blank line in the tooltip.
                msg.Append(note & vbCrLf & vbCrLf)
            Next
            CustomToolTip.NotificationToolTip(msg.ToString).Show()
        ElseIf Not String.IsNullOrWhiteSpace(My.Settings.DatabasePath) AndAlso cmsMenus.Items(1).Text = GetText("t002008") Then
            MsgBox(GetText("t002013"), MsgBoxStyle.OkCancel, GetText("t000003"))
        End If
    End Sub
End Class
