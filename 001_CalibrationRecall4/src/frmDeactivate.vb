' Lets the user deactivate a product key over the web from a form prefilled with the saved key and
' email. The Deactivate button is enabled only while the key is non-empty and the email passes a
' regex check, and typing in the email box re-runs that check. A click locks the inputs and sends
' the key and email to the server. An exact "deactivate" reply clears the local activation, shows
' success and runs ApplyChages; any other reply or exception is shown in red.
Imports System.Text.RegularExpressions
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Threading


Public Class frmDeactivate

#Region "Variables"


#End Region

#Region "Form Events"

    Public Sub New()

        ' This runs before InitializeComponent, so whatever language it sets is in place before
        ' the controls are built.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        InitializeComponent()

    End Sub


    Private Sub frmDeactivate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LanguageSupport.LoadLanguageElements(Me)

        txtProductKey.Text = My.Settings.ProductKey.ToString()
        txtEmail.Text = My.Settings.ActivationEmail.ToString()

        EnableControls()
        ' An empty message clears the label, makes it black and resets the cursor to the default.
        ShowMessage(String.Empty, False, False)

    End Sub

   
#End Region


#Region "Private and Public Methods"


    Private Sub EnableControls()

        Dim emailValid As Boolean
        ' AndAlso skips the regex when the text is empty.
        emailValid = Not String.IsNullOrEmpty(txtEmail.Text) AndAlso IsValidEmailAddress(txtEmail.Text)

        btnDeactivate.Enabled = emailValid AndAlso Not String.IsNullOrEmpty(txtProductKey.Text)

        btnCancel.Enabled = True

    End Sub


    Private Sub ShowMessage(message As String, alert As Boolean, waitCursor As Boolean)
        lblMessage.Text = message

        ' A wait cursor is never shown without a message.
        If String.IsNullOrEmpty(message) Then
            waitCursor = False
        End If

        If alert Then
            lblMessage.ForeColor = Color.Red
        Else
            lblMessage.ForeColor = Color.Black
        End If

        If waitCursor Then
            Cursor = Cursors.WaitCursor
        Else
            Cursor = Cursors.Default
        End If

        ' Repaints at once, because the click handler then blocks the UI thread.
        Refresh()

    End Sub


    Function IsValidEmailAddress(ByVal emailAddress As String) As Boolean

        ' local part must begin with a letter; cannot end with a letter-dash-period-underbar
        Dim localPartPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]"

        ' domain part must start with a letter/number; ends with a period followed by a letter
        ' (2 or more characters); letter-dash-period-underbar in between but cannot end with one 
        Dim domainPartPattern As String = "@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"

        Return Regex.Match(emailAddress, localPartPattern & domainPartPattern).Success

    End Function


#End Region

#Region "Control Events"


    Private Sub btnDeactivate_Click(sender As Object, e As EventArgs) Handles btnDeactivate.Click

        ' Locking the inputs stops a second request while the blocking server call runs.
        btnDeactivate.Enabled = False
        btnCancel.Enabled = False
        txtProductKey.Enabled = False
        txtEmail.Enabled = False

        ShowMessage(LanguageSupport.GetText("t000217"), False, True)

        Dim ret As String = String.Empty
        Try

            ' get reply from server
            ret = Web.DeactiveProduct(txtProductKey.Text.Trim().ToString(), txtEmail.Text.Trim().ToString())

            ' Only this exact reply counts as success; any other text is shown as the error.
            If ret = "deactivate" Then

                ' Set the data to a deactive state
                Activation.Activate(False, txtProductKey.Text.Trim().ToString(), txtEmail.Text.Trim().ToString())

                ' Show success and close
                ShowMessage(LanguageSupport.GetText("t000218"), True, False)
                ' The UI thread pauses 1.5 seconds so the already painted success message stays
                ' readable.
                Thread.Sleep(1500)

                ApplyChages()
            Else
                ShowMessage(ret, True, False)
                EnableControls()
            End If

        Catch ex As Exception

            ShowMessage(ex.Message, True, False)
            EnableControls()
        End Try

    End Sub

    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged

        EnableControls()

    End Sub


    Public Sub ApplyChages()

        ' The caption is set before Register so it applies to the message box shown next.
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
        MessageBoxManager.Register()

        If MessageBox.Show(LanguageSupport.GetText("t000346"), LanguageSupport.GetText("t000003"), _
            MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
            MessageBoxManager.Unregister()

            Me.Hide()
            Dim newform As New frmMain
            frmMain.Close()

        End If

    End Sub

#End Region


End Class
