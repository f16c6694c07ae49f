''' <summary>
''' Shows a heading and a subheading label, exposes their text as properties, and switches both
''' labels to 8.25-point SimSun when the shared language setting is ja-JP or zh-CN.
''' </summary>
Public Class DialogBoxHeadingControl

#Region "Properties"
    Public Property HeadingText() As String
        Get
            Return lblHeading.Text
        End Get
        Set(ByVal value As String)
            lblHeading.Text = value
        End Set
    End Property
    Public Property SubHeadingText() As String
        Get
            Return lblSubheading.Text
        End Get
        Set(ByVal value As String)
            lblSubheading.Text = value
        End Set
    End Property


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' This check runs after InitializeComponent so the new fonts replace the ones the labels
        ' were built with; every other language keeps those fonts.
        If (SharedSettings.Value("lang")) = "ja-JP" Or (SharedSettings.Value("lang")) = "zh-CN" Then
            lblHeading.Font = New System.Drawing.Font("SimSun", 8.25!, System.Drawing.FontStyle.Regular)
            lblSubheading.Font = New System.Drawing.Font("SimSun", 8.25!, System.Drawing.FontStyle.Regular)
        End If
    End Sub
#End Region

End Class
