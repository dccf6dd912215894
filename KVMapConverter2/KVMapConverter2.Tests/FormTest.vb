<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts from settings that skip the first-start dialogs and the update check, with
' new input and output folders, and closes the forms it opened.
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>
    ''' Default is one instance shared by every test, which is why the constructor resets the values
    ''' the tests change and why parallel test runs are turned off for the assembly.
    ''' </summary>
    Friend ReadOnly Settings As KV_Map_Converter_2.My.MySettings = KV_Map_Converter_2.My.MySettings.Default
    Friend ReadOnly Forms As KV_Map_Converter_2.My.MyProject.MyForms = KV_Map_Converter_2.My.MyProject.Forms

    Protected Sub New()
        ' Relative paths resolve against the folder holding the test binaries.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Settings.FirstStart = False
        Settings.FirstStartUpdate0902 = "False"
        Settings.autoUpdate = False
        Settings.language = "English"
        Settings.createPrefab = False
        Settings.remToolBrushes = True
        Settings.texNormal = "me_plaster_01"
        Settings.texToolsNoDraw = "caulk"
        Settings.inputPath = NewFolder()
        Settings.outputPath = NewFolder()
        Settings.outputMapPath = NewFolder()
    End Sub

    Private ReadOnly folders As New Collections.Generic.List(Of String)

    Protected Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        folders.Add(dir)
        Return dir
    End Function

    Protected Function LoadForm1() As Form1
        ' Show runs the default instance's load on first use; tests then work on that same
        ' instance.
        Forms.Form1.Show()
        Return Forms.Form1
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied first because disposing a form removes it from that collection
        ' during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Options may have been created only by reading a property, so it is disposed even when it
        ' was never opened.
        Forms.Options.Dispose()
        For Each dir As String In folders
            Directory.Delete(dir, True)
        Next
    End Sub
End Class
