''' <summary>
''' Holds a workgroup's ID and name, fixed at construction, and returns the name from ToString so
''' controls that list items by ToString show the name.
''' </summary>
Public Class WGInfo
    Private _GroupName As String
    Private _GroupID As Integer

    Public Overrides Function ToString() As String
        Return GroupName
    End Function

    Public ReadOnly Property GroupName As String
        Get
            Return _GroupName
        End Get
    End Property

    Public ReadOnly Property GroupID As Integer
        Get
            Return _GroupID
        End Get
    End Property

    Public Sub New(GroupID As Integer, GroupName As String)
        _GroupID = GroupID
        _GroupName = GroupName

    End Sub
End Class
