Namespace My

    ''' <summary>
    ''' Mono's settings provider writes a setting empty unless it was changed in this run: the
    ''' defaults are then lost at the next read.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings

        ''' <summary>Writes every setting, each with its current value.</summary>
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub

    End Class

End Namespace
