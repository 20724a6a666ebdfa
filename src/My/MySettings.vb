Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes every setting, and one that was never read or is still at
        ''' its default as an empty value, which reads back as an empty string. Each setting is read
        ''' and made an explicit value before saving, so that it is written as it is.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each setting As Global.System.Configuration.SettingsProperty In Properties
                Dim value As Object = Me(setting.Name)
                If PropertyValues(setting.Name).UsingDefaultValue Then Me(setting.Name) = value
            Next
        End Sub
    End Class
End Namespace
