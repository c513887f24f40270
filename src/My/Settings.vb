Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting still at its default value as empty, so every
        ''' later read (in the next start too) gives an empty value. Assigning each setting its own
        ''' value first makes it written as it is.
        ''' </summary>
        Public Overrides Sub Save()
            For Each Setting As Global.System.Configuration.SettingsProperty In Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
