Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider writes each setting that was never assigned as an empty value,
        ' which the next start cannot convert back. Assigning every setting its own value before a
        ' save keeps it.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub
    End Class
End Namespace
