Public Class Utility

    Public Shared Function GetApplicationRootPath(ByVal isLaunchingTrainingManager As Object) As String
        Dim ExecutablePath As String = Application.ExecutablePath
        Dim RootPath As String
        Dim PathParts As String()
        Dim ResultPath As String
        PathParts = ExecutablePath.Split("\"c)
        ' Drops the file name and its folder, so the target is looked up in a sibling folder.
        ResultPath = String.Join("\\", PathParts, 0, PathParts.Count() - 2) & "\\Calibration Recall 4\\CalibrationRecall4.exe"
        RootPath = ResultPath
        Return RootPath
    End Function

End Class
