''' <summary>
''' A form whose Load event handler runs when it opens but takes no action.
''' </summary>
Public Class frmDbExport

    Private Sub frmDbExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
