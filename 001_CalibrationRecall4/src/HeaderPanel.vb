''' <summary>
''' Exposes Label1's text as the panel's heading.
''' </summary>
Public Class HeaderPanel
    Public Property HeadingText() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
        End Set
    End Property

End Class
