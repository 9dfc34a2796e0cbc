Namespace My

    'Handles events of the settings class.
    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider writes a setting that still holds its default value as an
        ' empty value, which reads back as empty: each value is set to itself, so Save writes
        ' every value as it stands.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
        End Sub

    End Class
End Namespace
