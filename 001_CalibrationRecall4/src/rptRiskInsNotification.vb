''' <summary>
''' One risk instrument notification a page section: the RIN's fields with their labels. The data
''' source must supply the tblRiskInstruments columns.
''' </summary>
Partial Public Class rptRiskInsNotification

    Public Sub New()
        InitializeComponent()
        ' The labels take the database's field labels (Tag = column name), the title its text.
        Reports.SetupLabels(Me)
    End Sub

End Class
