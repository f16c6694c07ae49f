''' <summary>
''' Read-only pair of gage ID and part number, set once in the constructor; ToString returns the
''' part number, so anything showing the object as text shows that.
''' </summary>
Public Class GageInfo
    Private _PartNo As String, _GageID As Integer

    Public Overrides Function ToString() As String
        Return PartNo
    End Function
    Public ReadOnly Property PartNo() As String
        Get
            Return _PartNo
        End Get
    End Property

    Public ReadOnly Property GageID() As Integer
        Get
            Return _GageID
        End Get
    End Property
    Public Sub New(ByVal GageID As Integer, ByVal PartNo As String)
        _GageID = GageID
        _PartNo = PartNo
    End Sub
End Class
