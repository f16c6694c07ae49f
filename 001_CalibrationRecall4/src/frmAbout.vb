''' <summary>
''' Help > About: the product's name, version and copyright.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
        With My.Application.Info
            Me.Text = .Title
            lblProduct.Text = .ProductName
            lblVersion.Text = String.Format("Version {0}", .Version)
            lblCopyright.Text = .Copyright
        End With
    End Sub

End Class
