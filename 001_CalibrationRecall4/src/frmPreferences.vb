''' <summary>
''' The grid highlight preferences kept in My.Settings: overdue and coming-due highlighting, their
''' colours and the coming-due days. OK saves them; Cancel leaves them as they were.
''' </summary>
Public Class frmPreferences

    Public Sub New()
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Shows the current values. These preferences belong to the user, not to the database, so
    ''' the database path is not used.
    ''' </summary>
    Friend Sub LoadDialog(ByVal databasePath As String)
        chkOverdue.Checked = My.Settings.HighlightOverdue
        chkComingDue.Checked = My.Settings.HighlightComingDue
        SetLinkColor(lnkOverdueColor, My.Settings.OverDueColor)
        SetLinkColor(lnkComingDueColor, My.Settings.ComingDueColor)
        numDays.Value = Math.Max(numDays.Minimum, Math.Min(numDays.Maximum, My.Settings.ComingDueColorDays))
    End Sub

    ''' <summary>
    ''' The link shows the colour in all three states, and holds it until OK is pressed.
    ''' </summary>
    Private Sub SetLinkColor(ByVal link As LinkLabel, ByVal c As Color)
        link.LinkColor = c
        link.VisitedLinkColor = c
        link.ActiveLinkColor = c
    End Sub

    Private Sub PickColor(ByVal link As LinkLabel)
        ColorDialog1.Color = link.LinkColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SetLinkColor(link, ColorDialog1.Color)
        End If
    End Sub

    Private Sub lnkOverdueColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOverdueColor.LinkClicked
        PickColor(lnkOverdueColor)
    End Sub

    Private Sub lnkComingDueColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkComingDueColor.LinkClicked
        PickColor(lnkComingDueColor)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.HighlightOverdue = chkOverdue.Checked
        My.Settings.HighlightComingDue = chkComingDue.Checked
        My.Settings.OverDueColor = lnkOverdueColor.LinkColor
        My.Settings.ComingDueColor = lnkComingDueColor.LinkColor
        My.Settings.ComingDueColorDays = CInt(numDays.Value)
        My.Settings.Save()
        ' The gage grid reads these settings when it paints its rows.
        For Each f As Form In Application.OpenForms
            If f IsNot Me Then f.Invalidate(True)
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
    End Sub
End Class
