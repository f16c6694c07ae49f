''' <summary>
''' The Language property reads and writes the shared sellang field, so every instance sees the same
''' value.
''' </summary>
Public Class clsGlobal
    Public Shared sellang As String = ""
    Public Property Language() As String
        Get
            Return sellang
        End Get
        Set(ByVal value As String)
            sellang = value
        End Set
    End Property
End Class
