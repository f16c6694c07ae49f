Public Class frmQueryDetails
    Inherits Form
    Public txtQueryName As New TextBox
    Public Property QueryName As String
    Public Property QueryID As Integer
    Public Sub InitializeEdit(ByVal v As ViewDataBase, ByVal id As Integer)
    End Sub
    Public Sub InitializeNew(ByVal v As ViewDataBase, ByVal t As ViewDataBase.ViewTypes)
    End Sub
End Class
Public Class frmToolSelection
    Inherits Form
    Public Sub InitializeDialog(ByVal f As FieldInfo, ByVal c As hgToolLookUp)
    End Sub
End Class
Public Class frmPreferences
    Inherits Form
    Public Sub LoadDialog(ByVal s As String)
    End Sub
End Class
