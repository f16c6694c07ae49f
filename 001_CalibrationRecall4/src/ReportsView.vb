' Hosts the reports grid and one details panel: the saved language is applied before the designer
' builds controls, InfoPanels gives the base view that panel, and loading localizes the heading
' and grid font.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class ReportsView
    Inherits ViewBase

    Public Sub New()
        MyBase.New()
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Protected Overrides Function InfoPanels() As InfoPanelBase()
        Return {ReportsDetailsInfoPanel1}
    End Function

    Private Sub navBtn_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(CType(sender, ToolStripButton))
    End Sub

    Private Sub ReportsView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000048")
        ' Only the hi-IN, ja-JP and zh-CN settings change the grid font; any other language keeps
        ' the designer's font.
        If SharedSettings.Value("lang") = "hi-IN" Then
            SetGridFont(gridViewReports, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            SetGridFont(gridViewReports, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            SetGridFont(gridViewReports, "zh-CN")
        End If
    End Sub

End Class
