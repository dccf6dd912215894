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

        ' Only what the program set or read from user.config is written, so that a setting it never
        ' set, such as the version, follows the default of the build that runs. Mono decides
        ' UsingDefaultValue only when a value is read, and writes an unread one blank, so each
        ' value is read once before a value still at its default is dropped.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In New System.Collections.ArrayList(Me.PropertyValues)
                Dim unused As Object = value.PropertyValue
                If value.UsingDefaultValue Then Me.PropertyValues.Remove(value.Name)
            Next
        End Sub

    End Class
End Namespace
