Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes only the values that were serialized, and a value still at its default has
        ' none; giving each value its own PropertyValue again makes every setting be written.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class
End Namespace
