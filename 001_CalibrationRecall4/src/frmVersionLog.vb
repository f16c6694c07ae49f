''' <summary>
''' Dialog that applies the shared "lang" setting through MyGlobals.ShowLanguage before building its
''' controls, then shows the VersionLog resource text and closes when OK is clicked.
''' </summary>
Public NotInheritable Class frmVersionLog

    Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub
    Private Sub frmVersionLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sr As New System.IO.StringReader(My.Resources.VersionLog.ToString())
        TextBoxDescription.Text = sr.ReadToEnd()
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
