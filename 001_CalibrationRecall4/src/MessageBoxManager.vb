''' <summary>
''' Relabels the buttons of the message boxes shown between Register and Unregister with the
''' texts set here, so a message box speaks the program's language.
''' </summary>
Public NotInheritable Class MessageBoxManager

    Public Shared OK As String = "&OK"
    Public Shared Cancel As String = "&Cancel"
    Public Shared Yes As String = "&Yes"
    Public Shared No As String = "&No"

    Private Shared WithEvents _watch As Timer

    Private Sub New()
    End Sub

    Public Shared Sub Register()
        If _watch Is Nothing Then _watch = New Timer With {.Interval = 20}
        _watch.Start()
    End Sub

    Public Shared Sub Unregister()
        If _watch IsNot Nothing Then _watch.Stop()
    End Sub

    ' Mono's message box is a form whose buttons carry no dialog result of their own (Yes has
    ' none, No has Cancel's): a button's role is the text Mono gave it, kept in its Tag.
    Private Shared Sub Relabel(ByVal sender As Object, ByVal e As EventArgs) Handles _watch.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            For Each b As Button In f.Controls.OfType(Of Button)()
                If b.Tag Is Nothing Then b.Tag = b.Text
                Select Case CStr(b.Tag)
                    Case "OK" : b.Text = OK
                    Case "Cancel" : b.Text = Cancel
                    Case "Yes" : b.Text = Yes
                    Case "No" : b.Text = No
                End Select
            Next
        Next
    End Sub

End Class
