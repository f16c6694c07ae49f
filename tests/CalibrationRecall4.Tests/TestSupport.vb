''' <summary>
''' What the tests share: the main program's settings.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly Property AppSettings As CalibrationRecall4.My.MySettings
        Get
            Return CalibrationRecall4.My.MySettings.Default
        End Get
    End Property

End Module
