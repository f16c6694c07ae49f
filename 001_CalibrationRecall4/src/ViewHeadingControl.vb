''' <summary>
''' Passes heading text straight through to HeaderPanel1's HeadingText in both directions, storing
''' no value of its own.
''' </summary>
Public Class ViewHeadingControl

    Public Property HeadingText() As String
        Get
            Return HeaderPanel1.HeadingText
        End Get
        Set(ByVal value As String)
            HeaderPanel1.HeadingText = value
        End Set
    End Property
End Class
