Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that was only read, never assigned, as an empty value; assigning
        ' each one before the save keeps its value for the next start.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each valor As System.Configuration.SettingsPropertyValue In PropertyValues
                valor.PropertyValue = valor.PropertyValue
            Next
        End Sub
    End Class
End Namespace
