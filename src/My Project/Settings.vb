Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono writes a setting that still holds its default value, or that was never read, as an
        ' empty value. Assigning each value back to itself before saving makes it be written.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Setting As System.Configuration.SettingsProperty In Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
        End Sub
    End Class
End Namespace
