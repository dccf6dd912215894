''' <summary>
''' These tests check what the settings and dialogs keep. Settings are saved and reloaded; Options
''' and LightSettings are filled in and confirmed or cancelled; the window texts are checked for
''' each language; About and Help are checked for their content. Each test works on the default form
''' instances and then reads the shared Settings object. Options only writes to Settings on OK, and
''' its light settings come from the chosen preset.
''' </summary>
Public Class WindowsTests
    Inherits FormTest

    ' What is saved on exit comes back, the line end of the light settings among it, while
    ' a setting never set follows the default of the build that runs, as after an update.
    <Fact>
    Public Sub SavedSettingsComeBackAfterAReload()
        ' The value closes with CRLF, the line end that the XML form of the settings has to keep.
        Settings.lightSettings = """sunlight"" ""1""" & vbCrLf
        Settings.Save()
        Dim version As Configuration.SettingsProperty = Settings.Properties("version")
        Dim saved As Object = version.DefaultValue
        Try
            ' String defaults are held as XML by the MySettings constructor, so the new default
            ' needs the same wrapping. Since version was never set, it is not saved, and Reload
            ' must pick up this default.
            version.DefaultValue = "<string>v0.9.0.3</string>"
            Settings.Reload()
            ' Stripping CR lets either CRLF or LF pass; all that is required is that the trailing
            ' line end survives.
            Assert.Equal("""sunlight"" ""1""" & vbLf, Settings.lightSettings.Replace(vbCr, ""))
            Assert.Equal("v0.9.0.3", Settings.version)
        Finally
            ' Restoring the default and reloading gives later tests the build's real version.
            version.DefaultValue = saved
            Settings.Reload()
        End Try
    End Sub

    ' OK stores the dialog's values and the preset's light settings.
    <Fact>
    Public Sub OptionsOkStoresTheDialogsValues()
        Dim dialog As Options = Forms.Options
        dialog.Show()
        dialog.ComboBox3.SelectedItem = "Deutsch"
        dialog.stdInputPath.Text = "in"
        dialog.stdOutputPath.Text = "prefabs"
        dialog.stdOutputMapPath.Text = "maps"
        ' The assert pairs ComboBox1 with texToolsNoDraw and ComboBox2 with texNormal.
        dialog.ComboBox1.Text = "me_plaster_01"
        dialog.ComboBox2.Text = "icbm_tunnelfloor"
        dialog.remToolBrushes.Checked = False
        ' Checking CreateMap stores createPrefab as False.
        dialog.CreateMap.Checked = True
        dialog.ComboBox4.SelectedItem = "mp_bloc (Bloc)"
        dialog.AutoUpdate.Checked = False
        dialog.updateTime.SelectedIndex = 2
        dialog.OK_Button.PerformClick()

        Assert.Equal({"Deutsch", "in", "prefabs", "maps", "me_plaster_01", "icbm_tunnelfloor", "mp_bloc (Bloc)"},
                     {Settings.language, Settings.inputPath, Settings.outputPath, Settings.outputMapPath, Settings.texToolsNoDraw, Settings.texNormal, Settings.lightSettingsValue})
        Assert.False(Settings.remToolBrushes)
        Assert.False(Settings.createPrefab)
        Assert.False(Settings.autoUpdate)
        Assert.Equal(2, Settings.UpdateTime)
        ' The Bloc preset's light settings begin with these two lines, joined by vbNewLine.
        Assert.StartsWith("""radiosityScale"" ""1""" & vbNewLine & """contrastGain"" ""0.15""", Settings.lightSettings)
    End Sub

    <Fact>
    Public Sub OptionsDistrictPresetStoresAColourOfFractions()
        Dim dialog As Options = Forms.Options
        dialog.Show()
        dialog.CreateMap.Checked = True
        dialog.ComboBox4.SelectedItem = "mp_citystreets (District)"
        dialog.OK_Button.PerformClick()
        ' The District preset writes its colour as fractions with no leading zero.
        Assert.Contains("""_color"" "".74 .68 .56""", Settings.lightSettings)
    End Sub

    <Fact>
    Public Sub OptionsOwnPresetStoresTheOwnLightSettings()
        Settings.tempLightSettings = """sunlight"" ""2"""
        Dim dialog As Options = Forms.Options
        dialog.Show()
        dialog.CreateMap.Checked = True
        dialog.ComboBox4.SelectedItem = "--- own / eigene / van jou ---"
        dialog.OK_Button.PerformClick()
        ' The own preset copies tempLightSettings and adds vbNewLine after it.
        Assert.Equal("""sunlight"" ""2""" & vbNewLine, Settings.lightSettings)
    End Sub

    <Fact>
    Public Sub OptionsCancelStoresNothing()
        Dim input As String = Settings.inputPath
        Dim dialog As Options = Forms.Options
        dialog.Show()
        dialog.stdInputPath.Text = "elsewhere"
        dialog.CreatePrefab.Checked = True
        dialog.Cancel_Button.PerformClick()
        Assert.Equal(input, Settings.inputPath)
        ' Neither the typed path nor the checked box reaches Settings.
        Assert.False(Settings.createPrefab)
    End Sub

    ' OK keeps the typed light settings, Cancel the old ones.
    <Fact>
    Public Sub LightSettingsOkStoresTheTextAndCancelKeepsTheOld()
        Settings.tempLightSettings = "old"
        Forms.LightSettings.Show()
        Forms.LightSettings.LSInput.Text = "typed"
        Forms.LightSettings.Cancel_Button.PerformClick()
        Assert.Equal("old", Settings.tempLightSettings)
        Forms.LightSettings.Show()
        ' Reopening shows the stored text, not the text typed before Cancel, so the dialog reloads
        ' its text each time it is shown.
        Assert.Equal("old", Forms.LightSettings.LSInput.Text)
        Forms.LightSettings.LSInput.Text = "typed"
        Forms.LightSettings.OK_Button.PerformClick()
        Assert.Equal("typed", Settings.tempLightSettings)
    End Sub

    ' The main window and Options in the chosen language.
    <Theory>
    <InlineData("Deutsch", "1. Wähle Eingabeordner", "Optionen")>
    <InlineData("Nederlands", "1. Bron", "Instellen")>
    Public Sub MainWindowAndOptionsSpeakTheLanguage(ByVal language As String, ByVal button1 As String, ByVal options As String)
        ' The language is set before the form loads, so the texts come out translated; Options is
        ' checked without being shown.
        Settings.language = language
        Assert.Equal(button1, LoadForm1().Button1.Text)
        Assert.Equal(options, Forms.Options.Text)
    End Sub

    ' About shows the settings' version and the description in the chosen language.
    <Fact>
    Public Sub AboutShowsTheVersionAndTheDescription()
        Settings.language = "Deutsch"
        Forms.AboutBox1.Show()
        ' The label comes from Settings.version, which the tests never set, so it shows the
        ' build's default.
        Assert.Equal("Version 0.9.0.2", Forms.AboutBox1.LabelVersion.Text)
        Assert.StartsWith("Dieser Map Umwandler", Forms.AboutBox1.TextBoxDescription.Text)
    End Sub

    ' Help shows the tutorial from Help.rtf.
    <Fact>
    Public Sub HelpShowsTheTutorial()
        Forms.Help.Show()
        Assert.Contains("1. Select input folder", Forms.Help.rtf.Text)
    End Sub
End Class
