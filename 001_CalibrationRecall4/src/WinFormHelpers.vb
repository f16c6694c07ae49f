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
        Return argument.Replace("%", "%25").Replace("&", "%26").Replace(":", "%3A").Replace(vbTab, "%0D").Replace(vbCrLf, "%0A").Replace("?", "%3F").Replace("""", "%22").Replace(" ", "%20")
    End Function

End Class
