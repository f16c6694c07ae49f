Public Class InfoPanelHeadingControl
    Public Property HeadingText() As String
        Get
            Return lblHeading.Text
        End Get
        Set(ByVal value As String)
            lblHeading.Text = value
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If SharedSettings.Value("lang") = "ja-JP" Or SharedSettings.Value("lang") = "zh-CN" Then
            ' Japanese and Chinese get SimSun at 8.25 points in place of the 14.25-point Tahoma
            ' set in the designer.
            Me.lblHeading.Font = New System.Drawing.Font("SimSun", 8.25!, System.Drawing.FontStyle.Regular)
        End If
    End Sub

End Class
