''' <summary>
''' A settings dialog that copies the stored user settings into its controls when it loads and
''' writes them back only when OK is pressed; Cancel closes without saving anything. When map
''' creation is checked, OK turns the light preset chosen in ComboBox4 into a block of quoted
''' key/value lines and saves it in lightSettings. It also saves the preset's name in
''' lightSettingsValue so the next load can select it again. Choosing the "own" entry opens the
''' LightSettings dialog, and OK then uses whatever tempLightSettings holds. The update button asks
''' for confirmation in the saved language before showing Updater.
''' </summary>
Public Class Options

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If CreateMap.Checked = True Then

            ' The match is on the exact display text, so each Case string must equal its list item
            ' character for character. Empty or unmatched text falls to Case Else.
            Select Case ComboBox4.Text
                Case "--- own / eigene / van jou ---"
                    ' The newline is appended so the custom block ends the same way as the
                    ' presets, where every pair ends with vbNewLine.
                    My.Settings.lightSettings = My.Settings.tempLightSettings & vbNewLine
                Case "mp_backlot (Backlot)"
                    ' Each preset builds one line per pair with doubled quotes. For example, the
                    ' first pair here becomes "radiosityScale" "1.8" followed by a newline, and
                    ' nine such lines make up the Backlot block.
                    My.Settings.lightSettings = """radiosityScale"" ""1.8""" & vbNewLine & """contrastGain"" ""0.425""" & vbNewLine & """diffusefraction"" ""0.5""" & vbNewLine & """_color"" "".8 .9 1""" & vbNewLine & """sunlight"" ""1.30""" & vbNewLine & """sundirection"" ""-43.5 25.11 0""" & vbNewLine & """sundiffusecolor"" "".9 0.88 .75""" & vbNewLine & """suncolor"" ""1 0.92 0.88""" & vbNewLine & """ambient"" "".15""" & vbNewLine
                Case "mp_bloc (Bloc)"
                    My.Settings.lightSettings = """radiosityScale"" ""1""" & vbNewLine & """contrastGain"" ""0.15""" & vbNewLine & """diffusefraction"" ""0.25""" & vbNewLine & """_color"" ""0.90 0.90 1""" & vbNewLine & """sunlight"" "".9""" & vbNewLine & """sundirection"" ""-120 -50 0""" & vbNewLine & """sundiffusecolor"" "".9 .92 1""" & vbNewLine & """suncolor"" "".9 .98 1""" & vbNewLine & """ambient"" ""0""" & vbNewLine
                Case "mp_cargoship (Wetwork)"
                    My.Settings.lightSettings = """RadiosityScale"" ""2""" & vbNewLine & """contrastGain"" ""0.15""" & vbNewLine & """diffusefraction"" ""0.15""" & vbNewLine & """_color"" ""0.5 0.5 0.7""" & vbNewLine & """sunlight"" ""1.3""" & vbNewLine & """sundirection"" ""-25 315 0""" & vbNewLine & """sundiffusecolor"" ""0.5 0.5 0.7""" & vbNewLine & """suncolor"" ""0.5 0.6 1.000000""" & vbNewLine & """ambient"" "".1""" & vbNewLine
                Case "mp_citystreets (District)"
                    ' The presets do not share one key set. This one has no contrastGain, and
                    ' Countdown adds brightness and reflection_color_correction, so any code
                    ' reading lightSettings cannot assume a fixed list of keys.
                    My.Settings.lightSettings = """radiosityScale"" ""2.5""" & vbNewLine & """diffusefraction"" ""0.5""" & vbNewLine & """_color"" "".74 .68 .56""" & vbNewLine & """sunlight"" "".78""" & vbNewLine & """sundirection"" ""-67 97 0""" & vbNewLine & """sundiffusecolor"" ""1 .89 .74""" & vbNewLine & """suncolor"" ""1 0.92 0.88""" & vbNewLine & """ambient"" "".2""" & vbNewLine
                Case "mp_convoy (Ambush)"
                    My.Settings.lightSettings = """diffusefraction"" ""0.1""" & vbNewLine & """sundiffusecolor"" "".75 .84 1""" & vbNewLine & """sundirection"" ""-30 -340 0""" & vbNewLine & """suncolor"" "".85 .76 .53""" & vbNewLine & """sunlight"" ""1.6""" & vbNewLine & """ambient"" ""0.3""" & vbNewLine & """_color"" "".75 .84 1""" & vbNewLine
                Case "mp_countdown (Countdown)"
                    My.Settings.lightSettings = """brightness"" ""0.1""" & vbNewLine & """reflection_color_correction"" ""launchfacility_a""" & vbNewLine & """diffusefraction"" ""0.2""" & vbNewLine & """_color"" ""0.02 0.02 .05""" & vbNewLine & """sunlight"" ""1.5""" & vbNewLine & """sundirection"" ""-60 0 0""" & vbNewLine & """sundiffusecolor"" ""0.717647 0.776471 1.000000""" & vbNewLine & """suncolor"" ""1 .8 .6""" & vbNewLine & """ambient"" ""0.2""" & vbNewLine
                Case "mp_crash (Crash)"
                    My.Settings.lightSettings = """radiosityScale"" ""1.5""" & vbNewLine & """contrastGain"" ""0.425""" & vbNewLine & """diffusefraction"" ""0.5""" & vbNewLine & """_color"" "".8 .9 1""" & vbNewLine & """sunlight"" ""1.3""" & vbNewLine & """sundirection"" ""-50 240 0""" & vbNewLine & """sundiffusecolor"" "".9 0.88 .75""" & vbNewLine & """suncolor"" ""1 0.92 0.88""" & vbNewLine & """ambient"" "".02""" & vbNewLine
                Case "mp_crossfire (Crossfire)"
                    My.Settings.lightSettings = """contrastGain"" ""0.425""" & vbNewLine & """diffusefraction"" ""0.5""" & vbNewLine & """_color"" "".8 .9 1""" & vbNewLine & """sunlight"" ""3""" & vbNewLine & """sundirection"" ""-60 136 0""" & vbNewLine & """sundiffusecolor"" "".9 0.88 .75""" & vbNewLine & """suncolor"" ""1 0.92 0.88""" & vbNewLine & """ambient"" "".1""" & vbNewLine
                Case "mp_farm (Downpour)"
                    My.Settings.lightSettings = """reflection_color_correction"" ""mp_farm""" & vbNewLine & """diffusefraction"" ""0.25""" & vbNewLine & """_color"" ""0.90 0.90 1""" & vbNewLine & """sunlight"" ""1""" & vbNewLine & """sundirection"" ""-40 225 0""" & vbNewLine & """sundiffusecolor"" "".9 .92 1""" & vbNewLine & """suncolor"" "".9 .98 1""" & vbNewLine & """ambient"" ""0""" & vbNewLine
                Case "mp_overgrown (Overgrown)"
                    My.Settings.lightSettings = """radiosityScale"" ""2""" & vbNewLine & """diffusefraction"" ""0.25""" & vbNewLine & """_color"" ""0.46 0.64 0.61""" & vbNewLine & """sunlight"" ""1.1""" & vbNewLine & """sundirection"" ""-147 119 0""" & vbNewLine & """sundiffusecolor"" ""0.80 0.88 0.94""" & vbNewLine & """suncolor"" ""0.84 0.81 0.58""" & vbNewLine & """ambient"" "".10""" & vbNewLine
                Case "mp_pipeline (Pipeline)"
                    My.Settings.lightSettings = """radiosityScale"" ""2.5""" & vbNewLine & """diffusefraction"" ""0.25""" & vbNewLine & """_color"" ""0.90 0.90 1""" & vbNewLine & """sunlight"" ""1.15""" & vbNewLine & """sundirection"" ""-44 220 0""" & vbNewLine & """sundiffusecolor"" ""0.80 0.88 0.94""" & vbNewLine & """suncolor"" "".9 .98 1""" & vbNewLine & """ambient"" "".15""" & vbNewLine
                Case "mp_shipment (Shipment)"
                    My.Settings.lightSettings = """radiosityScale"" ""1.2""" & vbNewLine & """diffusefraction"" ""0.2""" & vbNewLine & """_color"" "".8 .9 1""" & vbNewLine & """sunlight"" ""1.3""" & vbNewLine & """sundirection"" ""-43 51.5 0""" & vbNewLine & """sundiffusecolor"" "".9 1 .75""" & vbNewLine & """suncolor"" ""1 1 0.95""" & vbNewLine & """ambient"" "".1""" & vbNewLine
                Case "mp_showdown (Showdown)"
                    My.Settings.lightSettings = """sunlight"" ""1.6""" & vbNewLine & """sundirection"" ""-33.34 117.76 -78.14""" & vbNewLine & """suncolor"" "".85 .76 .53""" & vbNewLine & """sundiffusecolor"" "".75 .84 1""" & vbNewLine & """diffusefraction"" ""0.1""" & vbNewLine & """_color"" ""0.46 0.64 0.61""" & vbNewLine & """ambient"" "".02""" & vbNewLine
                Case "mp_strike (Strike)"
                    My.Settings.lightSettings = """contrastGain"" ""0.425""" & vbNewLine & """diffusefraction"" ""0.5""" & vbNewLine & """_color"" "".8 .9 1""" & vbNewLine & """sunlight"" ""1""" & vbNewLine & """sundirection"" ""-45 -144 0""" & vbNewLine & """sundiffusecolor"" "".9 0.88 .75""" & vbNewLine & """suncolor"" ""1 0.94 0.80""" & vbNewLine & """ambient"" "".02""" & vbNewLine
                Case "mp_vacant (Vacant)"
                    My.Settings.lightSettings = """radiosityScale"" ""1.7""" & vbNewLine & """diffusefraction"" ""0.25""" & vbNewLine & """_color"" ""0.46 0.64 0.61""" & vbNewLine & """sunlight"" ""1.3""" & vbNewLine & """sundirection"" ""-45 25 0""" & vbNewLine & """sundiffusecolor"" ""0.80 0.88 0.94""" & vbNewLine & """suncolor"" ""0.84 0.81 0.58""" & vbNewLine & """ambient"" "".15""" & vbNewLine
                Case Else
                    ' This branch is reached by an empty or unlisted selection while map creation
                    ' is on. The user is warned and the block is cleared rather than left holding
                    ' an older value.
                    MsgBox("You didn't choose a valid light setting." & vbNewLine & "No setting will be used now." & vbNewLine & "You will have to do this on your own in the Radiant.")
                    My.Settings.lightSettings = ""
            End Select

        Else
            My.Settings.lightSettings = ""
        End If

        ' UpdateTime stores the list index, not the text, so reordering the updateTime items
        ' changes which interval an existing saved value refers to.
        My.Settings.autoUpdate = AutoUpdate.Checked
        My.Settings.UpdateTime = updateTime.SelectedIndex

        My.Settings.language = ComboBox3.Text

        My.Settings.inputPath = stdInputPath.Text
        My.Settings.outputPath = stdOutputPath.Text
        My.Settings.outputMapPath = stdOutputMapPath.Text
        ' The texture fields are saved and restored through Text in both directions. Their values
        ' come back exactly as saved, unlike ComboBox3 and ComboBox4.
        My.Settings.texToolsNoDraw = ComboBox1.Text
        My.Settings.texNormal = ComboBox2.Text
        My.Settings.remToolBrushes = remToolBrushes.Checked
        My.Settings.createPrefab = CreatePrefab.Checked
        ' The preset name is kept apart from the generated block because Load needs the name to
        ' reselect the item, while lightSettings holds only the text output.
        My.Settings.lightSettingsValue = ComboBox4.Text

        ' Setting DialogResult before closing lets a caller that used ShowDialog see that the
        ' settings were saved.
        Me.DialogResult = DialogResult.OK
        Me.Close()


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing in My.Settings is touched here, so edits made in the dialog are discarded.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' If the folder dialog is cancelled, the textbox keeps its text. A chosen path is only
        ' saved when OK is pressed.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            stdInputPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FolderBrowserDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            stdOutputPath.Text = FolderBrowserDialog2.SelectedPath
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If FolderBrowserDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
            stdOutputMapPath.Text = FolderBrowserDialog3.SelectedPath
        End If
    End Sub

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assigning SelectedItem selects the item only if the saved string is in the list.
        ComboBox3.SelectedItem = My.Settings.language

        stdInputPath.Text = My.Settings.inputPath
        stdOutputPath.Text = My.Settings.outputPath
        stdOutputMapPath.Text = My.Settings.outputMapPath
        ComboBox1.Text = My.Settings.texToolsNoDraw
        ComboBox2.Text = My.Settings.texNormal
        remToolBrushes.Checked = My.Settings.remToolBrushes
        CreatePrefab.Checked = My.Settings.createPrefab
        ' No setting of its own exists for map creation. It is always the inverse of createPrefab,
        ' so the saved createPrefab value alone decides which mode opens checked.
        CreateMap.Checked = Not My.Settings.createPrefab

        ' ComboBox4 is filled by assignment, which does not raise SelectionChangeCommitted, so
        ' loading a saved "own" preset does not reopen the LightSettings dialog.
        ComboBox4.SelectedItem = My.Settings.lightSettingsValue
        GroupBox4.Enabled = CreateMap.Checked

        AutoUpdate.Checked = My.Settings.autoUpdate
        ' The stored index must lie within updateTime's item range, since it is assigned directly
        ' to SelectedIndex.
        updateTime.SelectedIndex = My.Settings.UpdateTime

    End Sub

    Private Sub CreateMap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMap.CheckedChanged
        ' Disabling GroupBox4 only greys out the light controls. OK still reads CreateMap itself
        ' to decide whether the block is cleared.
        GroupBox4.Enabled = CreateMap.Checked
    End Sub

    Private Sub ComboBox4_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only on a choice made by the user, so the custom-light
        ' dialog opens when that entry is picked in the list.
        If ComboBox4.SelectedItem = "--- own / eigene / van jou ---" Then
            ' The dialog is shown modally, so Options waits until the custom light text has been
            ' edited.
            LightSettings.ShowDialog()
        End If
    End Sub


    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The prompt language follows the saved setting. Any value other than Deutsch or
        ' Nederlands, including an empty one, gets the English prompt.
        If My.Settings.language = "Deutsch" Then
            If System.Windows.Forms.MessageBox.Show("Nach Updates suchen?", "Updater", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                ' Updater is shown non-modally once Yes is chosen, so the Options dialog stays
                ' open behind it.
                Updater.Show()
            End If
        ElseIf My.Settings.language = "Nederlands" Then
            If System.Windows.Forms.MessageBox.Show("Zoeken naar Updates?", "Updater", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                Updater.Show()
            End If
        Else
            If System.Windows.Forms.MessageBox.Show("Check for updates?", "Updater", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                Updater.Show()
            End If
        End If
    End Sub

    Private Sub AutoUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoUpdate.CheckedChanged
        updateTime.Enabled = AutoUpdate.Checked
    End Sub

End Class
