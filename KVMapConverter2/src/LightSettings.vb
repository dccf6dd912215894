''' <summary>
''' Dialog for editing the tempLightSettings setting: loading fills LSInput from it, OK writes the
''' edited text back, and Cancel closes leaving the setting unchanged.
''' </summary>
Public Class LightSettings

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.tempLightSettings = LSInput.Text
        ' Setting DialogResult makes ShowDialog return OK to the form that opened this dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LightSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LSInput.Text = My.Settings.tempLightSettings
    End Sub
End Class
