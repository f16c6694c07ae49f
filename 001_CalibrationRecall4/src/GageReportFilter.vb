Imports System.Data.SqlClient
Public Class GageReportFilter

    Public Sub New()

        ' Runs before InitializeComponent, so it precedes every ApplyResources call.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub btn_filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filter.Click

    End Sub
End Class
