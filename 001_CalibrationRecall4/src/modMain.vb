' Program entry point. It allows a single running instance, upgrades user settings once when
' RequiresUpdate is set, applies the last chosen language, and runs the main form until it closes.
Imports System.Threading

Module modmain

    Dim mutex As Mutex
    <STAThread()> _
    Public Sub main()
        Dim IFP As Boolean = True

        ' IFP receives whether this call created the named mutex. It stays True only if
        ' FirstInstance also agrees; otherwise the program exits without showing a form.
        mutex = New Mutex(True, "CalibrationRecall4", IFP)
        IFP = IFP AndAlso MyGlobals.FirstInstance("CalibrationRecall4")
        If My.Settings.RequiresUpdate = True Then
            My.Settings.Upgrade()
            My.Settings.RequiresUpdate = False
            My.Settings.Save()
        End If
        If IFP Then
            SetCulture()
            Application.Run(frmMain)
            mutex.ReleaseMutex()
        Else
            Application.Exit()

        End If
    End Sub

    ''' <summary>
    ''' The language chosen last (Tools > Language) is the program's language from the start.
    ''' </summary>
    Private Sub SetCulture()
        If Not String.IsNullOrEmpty(My.Settings.LastSelectedLanguage) Then SharedSettings.Value("lang") = My.Settings.LastSelectedLanguage
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
    End Sub

End Module
