Imports System.Windows.Forms

Public Class WinFormHelpers

    Public Shared Function FindControl(C As Control, Name As String) As Control
        If C.Name = Name Then Return C

        If C.HasChildren Then
            For Each C2 In C.Controls
                Dim C3 As Control = FindControl(C2, Name)

                If Not IsNothing(C3) Then Return C3
            Next
        Else
            Return Nothing
        End If

        Return Nothing
    End Function

    Public Shared Function FormatMailToArgument(argument As String) As String
        Return argument.Replace("%", "%25").Replace("&", "%26").Replace(":", "%3A").Replace(vbTab, "%09").Replace(vbCrLf, "%0D%0A").Replace("?", "%3F").Replace("""", "%22").Replace(" ", "%20")
    End Function

    ' The ClientSize Mono records as given to a form (no such field under .NET).
    Private Shared ReadOnly given As Reflection.FieldInfo = GetType(Form).GetField("clientsize_set", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' Under Mono a form whose designer sets its ClientSize, then ControlBox = False and then its
    ''' caption text is sized without a caption bar, and shows that much less of its ClientSize (the
    ''' bottom of its buttons). Run when the program is idle, this gives each such form shown the
    ''' ClientSize it was given.
    ''' </summary>
    Public Shared Sub ShowGivenClientSizes(ByVal sender As Object, ByVal e As EventArgs)
        If given Is Nothing Then Exit Sub
        For Each f As Form In Application.OpenForms
            Dim size = CType(given.GetValue(f), Size)
            If Not f.ControlBox AndAlso f.Visible AndAlso size.Width = f.ClientSize.Width AndAlso size.Height - f.ClientSize.Height = f.Height - f.ClientSize.Height - (f.Width - f.ClientSize.Width) Then
                ' The controls stay where they were laid out, and are anchored to the new size.
                f.SuspendLayout()
                f.ClientSize = size
                f.ResumeLayout(False)
            End If
        Next
    End Sub

End Class
