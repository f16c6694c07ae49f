''' <summary>
''' Holds the subject and body text that EmailTemplateProcessor.Process produces for one data row;
''' both stay Nothing until set.
''' </summary>
Public Class EmailTemplateProcessorResult
    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal value As String)
            _Subject = value
        End Set
    End Property
    Private _Subject As String

    Public Property Body() As String
        Get
            Return _Body
        End Get
        Set(ByVal value As String)
            _Body = value
        End Set
    End Property
    Private _Body As String
End Class
