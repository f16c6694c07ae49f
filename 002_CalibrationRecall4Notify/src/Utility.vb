Public Class Utility

    Public Shared Function GetApplicationRootPath(ByVal isLaunchingTrainingManager As Object) As String
        Dim ExecutablePath As String = Application.ExecutablePath
        Dim RootPath As String
        Dim PathParts As String()
        Dim ResultPath As String
        PathParts = ExecutablePath.Split(IO.Path.DirectorySeparatorChar)
        ' Drops the file name and the notifier's folders (002_CalibrationRecall4Notify/src/bin/Debug/net48),
        ' so the target is looked up in the main program's sibling folder.
        ResultPath = String.Join("/", PathParts, 0, PathParts.Count() - 6) & "/001_CalibrationRecall4/src/bin/Debug/net48/CalibrationRecall4.exe"
        RootPath = ResultPath
        Return RootPath
    End Function

End Class
