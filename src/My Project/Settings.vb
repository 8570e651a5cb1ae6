Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's Save writes a setting that was not read or set in this run as an empty value; touching each
        ' one first keeps its value (the provisioning address, for one) for the next start.
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub
    End Class
End Namespace
