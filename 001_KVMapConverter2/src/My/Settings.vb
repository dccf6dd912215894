Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono trims the text of a setting saved as a string when it loads it, so the light
        ' settings would lose the line end that they close with; strings are kept as XML instead.
        Public Sub New()
            For Each setting As System.Configuration.SettingsProperty In Me.Properties
                If setting.PropertyType Is GetType(String) Then
                    setting.SerializeAs = System.Configuration.SettingsSerializeAs.Xml
                    setting.DefaultValue = "<string>" & System.Security.SecurityElement.Escape(CStr(setting.DefaultValue)) & "</string>"
                End If
            Next
        End Sub

        ' Mono writes only the values that were serialized, and a value still at its default has
        ' none; giving each value its own PropertyValue again makes every setting be written.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class
End Namespace
