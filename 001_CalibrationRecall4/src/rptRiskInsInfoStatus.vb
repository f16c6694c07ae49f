' Partial class whose constructor runs InitializeComponent when each instance is created.
Partial Public Class rptRiskInsInfoStatus

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
