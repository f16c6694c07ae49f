''' <summary>
''' Binds the certificate notes and procedure text boxes to the parent panel's binding source, saves
''' through the toolbar button, and sets the panel heading from localized text that includes the
''' record title when one is given.
''' </summary>
Public Class GageICertificateDetailsInfoPanel

    Inherits DetailsInfoPanelBase
    ''' <summary>
    ''' Class constructor.
    ''' </summary>
    Public Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub SaveToolButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub

    Protected Friend Overrides Sub LoadCustomLayout()
        MyBase.LoadCustomLayout()

        ' Clear any previous data bindings.
        txtCertificateNotes.DataBindings.Clear()
        txtCertificateProcedure.DataBindings.Clear()

        ' Bind the controls to the parent binding source.
        Dim parentSource As BindingSource = ParentBindingSource
        txtCertificateNotes.DataBindings.Add(New Binding("Text", parentSource, "CertificateNotes"))
        txtCertificateProcedure.DataBindings.Add(New Binding("Text", parentSource, "CertificateProcedure"))
    End Sub

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        Dim headingText As String = ""
        Dim commentText As String = ""

        ' A null or empty title falls back to a fixed heading.
        If String.IsNullOrEmpty(titleText) Then
            headingText = LanguageSupport.GetText("t000394")
        Else
            ' Ampersands are doubled, the WinForms escape for mnemonic characters, so "A&B"
            ' displays literally.
            headingText = String.Format(LanguageSupport.GetText("t000401"), titleText.Replace("&", "&&"))
        End If

        Me.InfoPanelHeadingControl1.HeadingText = headingText
    End Sub
End Class
