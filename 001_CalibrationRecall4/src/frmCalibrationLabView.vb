Public Class frmCalibrationLabView
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' With ControlBox off, this button is the only close button on the form.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmCalibrationLabView_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
    End Sub
End Class
