''' <summary>
''' Collects a product key and e-mail address, sends them to the activation web service, and acts on
''' the reply: it records the activation, resets the demo, or shows the failure reason. The Activate
''' button is enabled only when a key is entered and the e-mail matches the address pattern.
''' EnableControls runs on every text change and after any failure, so the user can retry. The phone
''' link instead closes the form with ActivateByPhone set, which the caller can read afterwards.
''' </summary>
Public Class frmActivate
#Region " Public Methods "
    Public Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Private _ActivateByPhone As Boolean
    Public ReadOnly Property ActivateByPhone() As Boolean
        Get
            Return _ActivateByPhone
        End Get
    End Property
#End Region
#Region " Private - Form and Control Methods "
    Private Sub frmActivate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs after InitializeComponent, so the designer-created controls already exist when
        ' their texts are replaced.
        LanguageSupport.LoadLanguageElements(Me)

        EnableControls()
        ShowMessage(String.Empty, False, False)
    End Sub
    Private Sub EnableControls()
        Dim bKeys As Boolean = (Not String.IsNullOrEmpty(txtEmail.Text)) AndAlso (IsValidEmailAddress(txtEmail.Text))

        btnActivate.Enabled = (bKeys AndAlso (Not String.IsNullOrEmpty(txtProductKey.Text)))
        btnCancel.Enabled = True
        txtProductKey.Enabled = True
        txtEmail.Enabled = True
    End Sub
    Private Sub ShowMessage(ByVal message As String, ByVal alert As Boolean, ByVal waitCursor As Boolean)
        lblMessage.Text = message
        ' Clearing the message always restores the default cursor, whatever the caller passed.
        If String.IsNullOrEmpty(message) Then waitCursor = False

        If alert Then
            lblMessage.ForeColor = Color.Red
        Else
            lblMessage.ForeColor = Color.Black
        End If

        If waitCursor Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If

        ' Repaints at once because the web call below runs on the UI thread and blocks painting
        ' until it returns.
        Me.Refresh()

    End Sub
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click

        ' disable control to avoid multiple clicks
        btnActivate.Enabled = False
        ' All inputs stay locked until a failure path calls EnableControls again.
        btnCancel.Enabled = False
        txtProductKey.Enabled = False
        txtEmail.Enabled = False

        ShowMessage(LanguageSupport.GetText("t000148"), False, True)

        Dim PublicText As String = String.Empty

        Try
            ' The activation web service  returns either activate, resetdemo or the reason the activation failed
            ' the only acceptable value is activate
            ' resetdemo activates the demo

            PublicText = Web.ActivateProduct(txtProductKey.Text, txtEmail.Text)
            ' Only the exact string "activate" records a licence; "resetdemo" resets the demo; any
            ' other reply is treated as an error text.
            If PublicText = "activate" Then

                Activation.Activate(True, txtProductKey.Text, txtEmail.Text)

                ShowMessage(LanguageSupport.GetText("t000149"), False, False)
                ' Blocks for 1.5 seconds so the success message stays visible before the form
                ' closes.
                System.Threading.Thread.Sleep(1500)
                Me.Close()
            ElseIf PublicText = "resetdemo" Then
                ShowMessage(LanguageSupport.GetText("t000077"), False, False)
                Activation.ResetDemo(txtEmail.Text)
                System.Threading.Thread.Sleep(1500)
                Me.Close()
            Else
                ' The server's reply is shown in red as the reason, and the inputs are unlocked
                ' for another attempt.
                ShowMessage(PublicText, True, False)
                EnableControls()
            End If

        Catch ex As Exception
            ' Exceptions from either the web call or the activation step are reported the same way
            ' as a refused reply.
            ShowMessage(ex.Message, True, False)
            EnableControls()
        End Try


    End Sub
    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductKey.TextChanged, txtEmail.TextChanged
        EnableControls()
    End Sub
    Public Function IsValidEmailAddress(ByVal emailAddress As String) As Boolean

        ' Return true if emailAddress is in valid e-mail format.
        Dim strPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim theMatch As System.Text.RegularExpressions.Match
        theMatch = System.Text.RegularExpressions.Regex.Match(emailAddress, strPattern)

        Return theMatch.Success
    End Function
    Private Sub llActivateByPhone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llActivateByPhone.LinkClicked
        ' Read through ActivateByPhone after the form closes.
        _ActivateByPhone = True
        Me.Close()
    End Sub
#End Region

End Class
