Public Class Form1Tests
    Inherits FormTest

    ' Job 2: only the .vmf files of the input folder, sorted, at start and on "Reload input list".
    <Fact>
    Public Sub ListsTheVmfFilesOfTheInputFolder()
        For Each name As String In {"b.vmf", "a.vmf", "c.map", "notes.txt"}
            File.WriteAllText(Path.Combine(Settings.inputPath, name), "")
        Next
        Dim form As Form1 = LoadForm1()
        Assert.Equal({Settings.inputPath & "\a.vmf", Settings.inputPath & "\b.vmf"}, form.liste.Items.Cast(Of String)())

        File.WriteAllText(Path.Combine(Settings.inputPath, "0.vmf"), "")
        form.Button11.PerformClick()
        Assert.Equal({"0.vmf", "a.vmf", "b.vmf"}, form.liste.Items.Cast(Of String)().Select(Function(s) s.Substring(s.LastIndexOf("\") + 1)))
    End Sub
End Class
