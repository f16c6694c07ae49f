''' <summary>
''' Reports the logged-in user's name, ID and access string from the application settings. Rights
''' checks one permission flag at a given position in that string.
''' </summary>
Public Class Authentication

    ' Positions in the access string (see frmMain.InitializeRights).
    Public Enum Role
        ManageWorkgroup = 7
    End Enum

    Public Shared Function IsAuthenticated() As Boolean
        Return My.Settings.LoggedIn
    End Function

    Public Shared Function AuthenticatedUser() As String
        ' return the name of the user
        Return My.Settings.CurrentUser
    End Function

    Public Shared Function AuthenticatedUserID() As String
        ' return the ID of the user
        Return My.Settings.CurrentUserID
    End Function

    Public Shared Function UserAccess() As String
        Return My.Settings.CurrentUserAccess
    End Function

    Public Shared Function Rights(ByVal right As Integer) As Boolean
        Dim userAccess As String = My.Settings.CurrentUserAccess
        If Not String.IsNullOrEmpty(userAccess) Then
            ' Takes the single character at index right. A "0" denies the right and any other
            ' digit grants it, so with access "00000001", Rights(7) is True. An empty access
            ' string denies every right.
            If CDbl(userAccess.Substring(right, 1)) = 0 Then
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function
End Class
