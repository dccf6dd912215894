''' <summary>
''' These tests drive Form1 through its own controls against the empty input and output folders that
''' FormTest creates for each test. Each test writes files into Settings.inputPath, loads the form,
''' clicks buttons or calls convert, and then checks the list boxes or the text of the written file.
''' ConvertTests builds a small .vmf world from the Brush helper. Its Convert helper reads test.map
''' back from whichever output folder the chosen mode should have used.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    ' Only the .vmf files of the input folder, sorted, at start and on "Reload input list".
    <Fact>
    Public Sub ListsTheVmfFilesOfTheInputFolder()
        ' Names are written out of order and mixed with other extensions, so the expected list
        ' checks both the filter and the sort; the files stay empty because only their names are
        ' listed.
        For Each name As String In {"b.vmf", "a.vmf", "c.map", "notes.txt"}
            File.WriteAllText(Path.Combine(Settings.inputPath, name), "")
        Next
        Dim form As Form1 = LoadForm1()
        ' Items are full paths joined with a backslash, for example inputPath & "\a.vmf".
        Assert.Equal({Settings.inputPath & "\a.vmf", Settings.inputPath & "\b.vmf"}, form.liste.Items.Cast(Of String)())

        ' "0.vmf" sorts before "a.vmf", so the reload has to re-sort the list rather than append
        ' to it; only the part after the last backslash is compared.
        File.WriteAllText(Path.Combine(Settings.inputPath, "0.vmf"), "")
        form.Button11.PerformClick()
        Assert.Equal({"0.vmf", "a.vmf", "b.vmf"}, form.liste.Items.Cast(Of String)().Select(Function(s) s.Substring(s.LastIndexOf("\") + 1)))
    End Sub

    ' A missing input folder leaves the list empty; a folder on a network share keeps its "\\".
    <Fact>
    Public Sub ListsNothingForAMissingFolderAndKeepsAShareFolder()
        File.WriteAllText(Path.Combine(Settings.inputPath, "a.vmf"), "")
        ' Drops the first character and switches to backslashes, so a temp path "/tmp/abc" becomes
        ' "\\tmp\abc".
        Dim share As String = "\\" & Settings.inputPath.Substring(1).Replace("/", "\")
        ' The subfolder is never created, so the form starts with nothing to list.
        Settings.inputPath &= "\missing"
        Dim form As Form1 = LoadForm1()
        Assert.Empty(form.liste.Items)

        ' The reload reads its folder from FolderBrowserDialog1.SelectedPath, so setting the
        ' dialog path is enough to point Button11 at the share.
        form.FolderBrowserDialog1.SelectedPath = share
        form.Button11.PerformClick()
        Assert.Equal({share & "\a.vmf"}, form.liste.Items.Cast(Of String)())
    End Sub
End Class

Public Class ConvertTests
    Inherits FormTest

    ' A .vmf brush with two sides; a displacement brush has a "row0" line in its side.
    Private Shared Function Brush(ByVal id As Integer, ByVal material As String, Optional ByVal displacement As Boolean = False) As String
        Dim sides As String = ""
        For side As Integer = 1 To 2
            sides &= vbTab & vbTab & "side" & vbCrLf & vbTab & vbTab & "{" & vbCrLf &
                vbTab & vbTab & vbTab & """plane"" ""(" & id & " 0 " & side & ") (0 64 0) (64 64 0)""" & vbCrLf &
                vbTab & vbTab & vbTab & """material"" """ & material & """" & vbCrLf &
                If(displacement, vbTab & vbTab & vbTab & """row0"" ""0 0 1""" & vbCrLf, "") &
                vbTab & vbTab & "}" & vbCrLf
        Next
        Return vbTab & "solid" & vbCrLf & vbTab & "{" & vbCrLf & sides & vbTab & "}" & vbCrLf
    End Function

    ''' <summary>
    ''' Writes four brushes: 1 and 4 plain, 2 a tool clip and 3 a displacement. Only 1 and 4 count
    ''' as good brushes.
    ''' </summary>
    Private Function Convert(ByVal outputFolder As String) As String
        Dim vmf As String = Path.Combine(Settings.inputPath, "test.vmf")
        File.WriteAllText(vmf, "world" & vbCrLf & "{" & vbCrLf & vbTab & """classname"" ""worldspawn""" & vbCrLf &
            Brush(1, "BRICK/WALL01") & Brush(2, "TOOLS/TOOLSCLIP") & Brush(3, "NATURE/DIRT", True) & Brush(4, "CONCRETE/FLOOR") & "}" & vbCrLf)
        LoadForm1().convert(Settings.inputPath & "\test.vmf")
        Return File.ReadAllText(Path.Combine(outputFolder, "test.map"))
    End Function

    ' Map mode writes the header, the light settings and every good brush.
    <Fact>
    Public Sub MapModeWritesEveryGoodBrush()
        Dim map As String = Convert(Settings.outputMapPath)
        Assert.StartsWith("iwmap 4" & vbCrLf, map)
        Assert.Contains("{" & vbCrLf & Settings.lightSettings & """classname"" ""worldspawn""", map)
        ' Splitting on the marker yields one more part than there are markers, so 2 means brushes
        ' 1 and 4: the clip brush is removed and the displacement brush is left out.
        Assert.Equal(2, map.Split({"// brush"}, StringSplitOptions.None).Length - 1)
        ' Every side of a kept brush takes texNormal, whatever its .vmf material, followed by the
        ' fixed rest of the texture line.
        Dim texture As String = " me_plaster_01 64 64 0 0 0 0 lightmap_gray 16384 16384 0 0 0 0" & vbCrLf
        For Each id As Integer In {1, 4}
            Assert.Contains(" (" & id & " 0 1) (0 64 0) (64 64 0)" & texture & " (" & id & " 0 2) (0 64 0) (64 64 0)" & texture & "}", map)
        Next
        ' The file ends with the last brush's and the world's closing braces, with no line end
        ' after them.
        Assert.EndsWith("}" & vbCrLf & "}", map)
    End Sub

    <Fact>
    Public Sub PrefabModeWritesNoLightSettingsIntoThePrefabFolder()
        ' With createPrefab set, convert writes to outputPath instead of outputMapPath.
        Settings.createPrefab = True
        Dim map As String = Convert(Settings.outputPath)
        Assert.Contains("{" & vbCrLf & """classname"" ""worldspawn""", map)
        Assert.False(File.Exists(Path.Combine(Settings.outputMapPath, "test.map")))
    End Sub

    <Fact>
    Public Sub ToolBrushesStayWithTheNoDrawTextureWhenNotRemoved()
        Settings.remToolBrushes = False
        Dim map As String = Convert(Settings.outputMapPath)
        ' Three markers: brushes 1, 2 and 4; the displacement brush is still left out.
        Assert.Equal(3, map.Split({"// brush"}, StringSplitOptions.None).Length - 1)
        ' A kept tool brush takes texToolsNoDraw instead of texNormal.
        Assert.Contains(" (2 0 1) (0 64 0) (64 64 0) caulk 64 64", map)
    End Sub

    ' The list buttons add without duplicates and remove.
    <Fact>
    Public Sub ListButtonsAddWithoutDuplicatesAndRemove()
        For Each name As String In {"a.vmf", "b.vmf", "c.vmf"}
            File.WriteAllText(Path.Combine(Settings.inputPath, name), "")
        Next
        Dim form As Form1 = LoadForm1()
        form.liste.SelectedIndex = 1
        form.Button4.PerformClick()
        ' The second click must not add the same item again.
        form.Button4.PerformClick()
        Assert.Equal({form.liste.Items(1)}, form.listeConv.Items.Cast(Of Object)())
        ' Button6 appends every listed file not already present, in list order, after the existing
        ' entry: b, then a, then c.
        form.Button6.PerformClick()
        Assert.Equal({form.liste.Items(1), form.liste.Items(0), form.liste.Items(2)}, form.listeConv.Items.Cast(Of Object)())
        form.listeConv.SelectedIndex = 0
        form.Button5.PerformClick()
        Assert.Equal({form.liste.Items(0), form.liste.Items(2)}, form.listeConv.Items.Cast(Of Object)())
        form.Button7.PerformClick()
        Assert.Empty(form.listeConv.Items)
    End Sub

    ' The fixed copy leaves out the weapon clip lines and keeps the rest.
    <Fact>
    Public Sub FixOldFilesDropsTheWeaponClipLines()
        Dim folder As String = NewFolder()
        File.WriteAllText(Path.Combine(folder, "old.map"), "{" & vbCrLf & " contents weaponClip;" & vbCrLf & " (0 0 0) (0 64 0) (64 64 0) caulk" & vbCrLf & "}")
        Forms.FixOldFiles.fix(folder & "\old.map")
        ' The fixed copy is written next to the input with "_fixed" added to its name, and every
        ' line, the last one too, ends with CRLF.
        Assert.Equal("{" & vbCrLf & " (0 0 0) (0 64 0) (64 64 0) caulk" & vbCrLf & "}" & vbCrLf, File.ReadAllText(Path.Combine(folder, "old_fixed.map")))
    End Sub
End Class
