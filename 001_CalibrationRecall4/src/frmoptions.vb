' Edits application options: the attachments folder and delete-confirmation flag live in a
' Settings object passed in through Init, and the overdue and coming-due highlight flags, colours
' and day threshold live in My.Settings. Init must run before the form loads, because Load reads
' both passed-in objects. The colour link labels keep the chosen colour in their own LinkColor,
' which OK reads back. Only OK calls Save or writes My.Settings.
Imports System.Windows.Forms
Imports System.Configuration

Public Class frmOptions


    Private _settings As Settings
    Private _settingsAttachmentsPath As String
    Private _settingsReportsPath As String
    Private _attachments As Attachments

    Public Sub New()

        ' ShowLanguage runs with the stored "lang" value before the designer creates any controls;
        ' the control texts are loaded later, in Load.
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Must be called before the form is shown, since Load dereferences both objects.
    ''' </summary>
    Friend Sub Init(ByVal settings As Settings, ByVal attachments As Attachments)
        _settings = settings
        _attachments = attachments
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguageElements(Me)
        LoadLanguageElements(Me, ToolTip1)
        Try
            ' An empty stored path falls back to the attachments folder; this changes only the
            ' in-memory Settings, which is saved only if OK is pressed.
            If String.IsNullOrEmpty(_settings.AttachmentsPath) Then
                _settings.AttachmentsPath = _attachments.AttachmentsFolder
            End If
            txtAttachmentsPath.Text = _settings.AttachmentsPath
            chkDeleteConfirm.Checked = _settings.DeleteOption
            CheckBox1.Checked = My.Settings.HighlightOverdue
            CheckBox2.Checked = My.Settings.HighlightComingDue
            ' All three link colours get the same value so the label shows one colour whether
            ' visited or clicked.
            LinkLabel1.LinkColor = My.Settings.OverDueColor
            LinkLabel1.VisitedLinkColor = My.Settings.OverDueColor
            LinkLabel1.ActiveLinkColor = My.Settings.OverDueColor
            LinkLabel2.LinkColor = My.Settings.ComingDueColor
            LinkLabel2.VisitedLinkColor = My.Settings.ComingDueColor
            LinkLabel2.ActiveLinkColor = My.Settings.ComingDueColor
            TextBox1.Text = CStr(My.Settings.ComingDueColorDays)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

   

    ''' <summary>
    ''' Validation runs before the Try, so a rejected day count leaves every setting untouched and
    ''' the dialog open; "abc" fails IsNumeric, "-3" fails the range check, "7" passes and is stored
    ''' as 7.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("Please specify a number of days for the Coming Due for Calibration setting.", , "Calibration Recall 4")
            Exit Sub
        Else
            If CInt(TextBox1.Text) < 0 Then
                MsgBox("Number of days for the coming due color settings must be greater than or equal to 0.", , "Calibration Recall 4")
                Exit Sub
            End If
        End If
        Try
            _settings.AttachmentsPath = txtAttachmentsPath.Text

            _settings.DeleteOption = chkDeleteConfirm.Checked
            ' An exception from Save skips the My.Settings writes and keeps the form open with the
            ' error shown.
            _settings.Save()

            My.Settings.HighlightOverdue = CheckBox1.Checked
            My.Settings.HighlightComingDue = CheckBox2.Checked
            My.Settings.OverDueColor = LinkLabel1.LinkColor
            My.Settings.ComingDueColor = LinkLabel2.LinkColor
            If IsNumeric(TextBox1.Text) Then
                My.Settings.ComingDueColorDays = CInt(TextBox1.Text)
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The browser opens on the current text box path when there is one; a cancelled dialog or an
    ''' empty selection leaves the text unchanged.
    ''' </summary>
    Private Sub PromptForAttachmentsPath()
        Try
            Using oFileDialog As New FolderBrowserDialog
                If Not String.IsNullOrEmpty(txtAttachmentsPath.Text) Then
                    oFileDialog.SelectedPath = txtAttachmentsPath.Text
                End If
                If oFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    If Not String.IsNullOrEmpty(oFileDialog.SelectedPath) Then
                        txtAttachmentsPath.Text = oFileDialog.SelectedPath
                        _settingsAttachmentsPath = txtAttachmentsPath.Text
                    End If
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub browseAttachments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseAttachments.Click
        PromptForAttachmentsPath()
    End Sub

    Private Sub btnClearAttachmentsPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAttachmentsPath.Click
        ' Puts back the path last picked through the browser during this form's lifetime; before
        ' any pick the field is Nothing, which the text box shows as empty.
        txtAttachmentsPath.Text = _settingsAttachmentsPath
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Display the color dialog.
        ColorDialog1.Color = LinkLabel1.LinkColor
        ' The shared dialog is seeded with the label's current colour, so cancelling keeps it.
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' If you click OK, change the color of the link.
            LinkLabel1.LinkColor = ColorDialog1.Color
            LinkLabel1.VisitedLinkColor = ColorDialog1.Color
            LinkLabel1.ActiveLinkColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ColorDialog1.Color = LinkLabel2.LinkColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LinkLabel2.LinkColor = ColorDialog1.Color
            LinkLabel2.VisitedLinkColor = ColorDialog1.Color
            LinkLabel2.ActiveLinkColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits and control keys such as Backspace get through; pasted text can still bypass
        ' this, so OK checks the value again.
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
End Class
