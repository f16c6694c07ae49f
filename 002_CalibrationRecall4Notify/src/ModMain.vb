Module ModMain
    Enum RequestType
        AutoStartup
        ManualStartup
    End Enum

    Public RT As RequestType = RequestType.ManualStartup

    <STAThread()>
    Sub Main(args() As String)
        Dim CreatedNew As Boolean
        ' Only the first process to create this named mutex shows notices; later copies exit
        ' silently. Mono keeps a named mutex to its own process, so a lock on a file stands in too
        ' (MyGlobals.FirstInstance).
        Using mutexApp = New System.Threading.Mutex(True, "CalibrationNotifier4", CreatedNew)
            CreatedNew = CreatedNew AndAlso CalibrationRecall4.MyGlobals.FirstInstance("CalibrationNotifier4")
            If CreatedNew Then
                If Not args Is Nothing And args.Length > 0 Then
                    For Each str As String In args
                        ' Only the first argument is used. Text that matches no RequestType name
                        ' throws.
                        RT = System.Enum.Parse(GetType(RequestType), str)
                        Exit For
                    Next
                End If
                Application.Run(New MainForm)
                mutexApp.ReleaseMutex()
            End If
        End Using
    End Sub
End Module
