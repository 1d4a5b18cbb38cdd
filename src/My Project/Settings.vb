Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono writes a setting that still holds its default value as an empty value. Assigning
        ' each such value back to itself before saving makes it be written.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As System.Configuration.SettingsPropertyValue In PropertyValues
                If Value.UsingDefaultValue Then Me(Value.Name) = Value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
