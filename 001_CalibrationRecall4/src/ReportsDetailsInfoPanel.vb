' Builds the report details panel after applying the saved language, sends print-button clicks to
' SaveChanges, and picks its heading text by whether a title is given.
Imports System.Data.SqlClient

Public Class ReportsDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SaveToolButton_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        SaveChanges()
    End Sub

    Protected Overrides Sub SetTitleText(titleText As String)
        Dim val As String = ""
        If String.IsNullOrEmpty(titleText) Then
            val = LanguageSupport.GetText("t000476")
        Else
            ' Doubling each & makes the heading show it literally instead of as a mnemonic marker.
            val = String.Format(LanguageSupport.GetText("t000477"), titleText.Replace("&", "&&"))
        End If
        InfoPanelHeadingControl1.HeadingText = val
    End Sub

End Class
