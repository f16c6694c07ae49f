''' <summary>
''' A Panel subclass that adds nothing beyond the base constructor.
''' </summary>
Public Class InfoPanelContainer
    Inherits Panel

    'Constructor
    Public Sub New()
        MyBase.New()

    End Sub
End Class
