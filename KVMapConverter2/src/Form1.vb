Imports System.IO, System.Drawing, System.Threading, System.Net.Sockets, System.Net, My.Resources

Public Class Form1


    ''' <summary>
    ''' The conversion steps append a status word and the current file name to this prefix to build
    ''' the window title; title_normal puts the plain title back once a batch has finished.
    ''' </summary>
    Dim title As String = "BRARIRA Map Converter #2 BETA 2 ( .vmf -> .map ) - "
    Dim title_normal As String = "BRARIRA Map Converter #2 BETA 2 ( .vmf -> .map ) - Source Engine -> Call of Duty 4"
    ''' <summary>
    ''' Holds the lines of the .vmf file being converted. convert replaces it for each file by
    ''' splitting the whole text on CR LF pairs only.
    ''' </summary>
    Dim zeilen() As String
    Dim eingabe As String
    Dim output As String
    Dim outputMap As String
    ''' <summary>
    ''' Stays True until convert meets the first "solid" line of the current file. This keeps that
    ''' first brush from trying to close a previous brush that does not exist. convert sets it back
    ''' to True before each scan.
    ''' </summary>
    Dim noBrushYet As Boolean = False
    ''' <summary>
    ''' These are texture suffixes that Form1_Load builds from the settings. convert appends one
    ''' after the three plane points of each brush face.
    ''' </summary>
    Dim texturNoDraw As String
    Dim textur As String
    ''' <summary>
    ''' Form1_Load copies this and createPrefab from My.Settings. Changes made in Options take
    ''' effect only after Form1_Load runs again.
    ''' </summary>
    Dim remToolBrushes As Boolean
    Dim createPrefab As Boolean
    ''' <summary>
    ''' Collects the complete .map text for the file being converted. convert starts it with the
    ''' header and writes it to disk at the end.
    ''' </summary>
    Dim tempAusgabe As String
    ''' <summary>
    ''' The last percentage pushed to the progress bar. It lets convert skip setting PB.Value when
    ''' the rounded percentage has not changed.
    ''' </summary>
    Dim tempP As Integer = 0
    Dim clicked As Boolean = False
    ''' <summary>
    ''' Starts out True in a 64-bit process, because pointers are then 8 bytes. update overwrites it
    ''' from its bit argument before the update thread reads it.
    ''' </summary>
    Dim isx64 As Boolean = IntPtr.Size = 8
    ''' <summary>
    ''' updatethread compares this with the version string the server returns. Any difference at all
    ''' counts as a new version.
    ''' </summary>
    Dim version As String = My.Settings.version
    ''' <summary>
    ''' Serves as the product name sent to the update server. It is also the base name of the
    ''' downloaded ".update" file and of the exe that gets replaced.
    ''' </summary>
    Dim program As String = "KV_Map_Converter_2"
    Dim newVersionQuestion As String = "There is a new version available. Do you want download it?"
    Dim newVersionTitle As String = "New version"
    Dim couldNotConnect As String = "Could not connect to the updateserver"


    ''' <summary>
    ''' Fills the input list with the full paths of the .vmf files in the chosen folder, sorted by
    ''' file name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim PFAD As String = FolderBrowserDialog1.SelectedPath
            Dim allefiles As List(Of String) = New List(Of String)
            For Each elem As IO.FileInfo In New IO.DirectoryInfo(PFAD).GetFiles
                allefiles.Add(elem.Name)
            Next
            allefiles.Sort()
            liste.Items.Clear()
            For Each s As String In allefiles
                ' EndsWith here is case-sensitive, so a file named "A.VMF" is not listed.
                If Not s.EndsWith(".vmf") Then
                    Continue For
                Else
                    Dim all As String = PFAD + "\" + s
                    ' Keeps the first character as it is and collapses double backslashes in the
                    ' rest. For a drive root, "C:\" & "\" & "a.vmf" gives "C:\\a.vmf", which
                    ' becomes "C:\a.vmf". A UNC path such as "\\srv\x" keeps its leading pair,
                    ' because only one of those backslashes is in the part that gets replaced.
                    all = all.Substring(0, 1) & all.Substring(1).Replace("\\", "\")
                    liste.Items.Add(all)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Converts every queued file one after another on the UI thread. While the batch runs, the
    ''' window title and progress bar are the only feedback.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        For Each Item In listeConv.Items
            convert(Item.ToString)
        Next
        Me.Text = title_normal
        If My.Settings.language = "Deutsch" Then
            ' In map mode, convert sets output to the map folder, so the folder reported in this
            ' message is the one the files were actually written to.
            MsgBox("Alle Dateien erfolgreich repariert!" & vbCrLf & vbCrLf & "Deine .map Dateien wurden in dem ordner gespeichert, den du gewählt hast:" & vbCrLf & vbCrLf & output & "\", MsgBoxStyle.Information, "BRARIRA Map Converter 2")
        ElseIf My.Settings.language = "Nederlands" Then
            MsgBox("Alle bestand succesrijk omvormt!" & vbCrLf & vbCrLf & ".map bestand van jou opslaan tan output:" & vbCrLf & vbCrLf & output & "\", MsgBoxStyle.Information, "BRARIRA Map Converter 2")
        Else
            MsgBox("All files successfully fixed!" & vbCrLf & vbCrLf & "Your .map files were saved in the folder you chose:" & vbCrLf & vbCrLf & output & "\", MsgBoxStyle.Information, "BRARIRA Map Converter 2")
        End If
    End Sub

    ''' <summary>
    ''' Reads one .vmf file and keeps only its brush geometry, giving each face a replacement
    ''' texture. It writes the result as &lt;name&gt;.map into the prefab or map output folder. The
    ''' return value is always Nothing and Button2_Click ignores it.
    ''' </summary>
    Public Function convert(ByVal file As String)

        '######

        Dim temptemp(3) As String
        ' Buffers the text of the brush being read. The buffer is added to tempAusgabe only when
        ' the next "solid" line or the end of the file shows the brush was not marked bad.
        Dim temp As String = ""
        ' count is the number of lines processed and count1 is the total. Together they give the
        ' progress percentage.
        Dim count As Integer = 0
        Dim count1 As Integer = 0
        Dim step1 As Integer = 0
        ' Marks the brush being collected for removal. It is cleared when the next "solid" line
        ' discards the buffer.
        Dim badbrush As Boolean = False
        Dim brush As String = ""

        '######

        Dim stream As StreamReader = New StreamReader(file)

        If My.Settings.language = "Deutsch" Then
            Me.Text = title & "Lesen: " & file.Substring(file.LastIndexOf("\") + 1)
        ElseIf My.Settings.language = "Nederlands" Then
            Me.Text = title & "Lezen: " & file.Substring(file.LastIndexOf("\") + 1)
        Else
            Me.Text = title & "Reading: " & file.Substring(file.LastIndexOf("\") + 1)
        End If
        eingabe = stream.ReadToEnd()
        ' A CR LF pair is the only separator recognised here, so these are the lines that the
        ' marker tests below check.
        zeilen = Split(eingabe, Chr(13) & Chr(10))
        count1 = zeilen.Length
        stream.Close()

        If My.Settings.language = "Deutsch" Then
            Me.Text = title & "Umwandeln: " & file.Substring(file.LastIndexOf("\") + 1)
        ElseIf My.Settings.language = "Nederlands" Then
            Me.Text = title & "Omvormen: " & file.Substring(file.LastIndexOf("\") + 1)
        Else
            Me.Text = title & "Converting: " & file.Substring(file.LastIndexOf("\") + 1)
        End If

        ' Both headers open entity 0 with "{" and the worldspawn classname; the "}" appended after
        ' the loop closes it. Map mode also inserts the light key/value lines from
        ' My.Settings.lightSettings between the brace and the classname. Prefab mode leaves them
        ' out.
        If createPrefab = True Then
            tempAusgabe = "iwmap 4" & Chr(13) & Chr(10) & Chr(34) & "000_Global" & Chr(34) & " flags  active" & Chr(13) & Chr(10) & Chr(34) & "The Map" & Chr(34) & " flags " & Chr(13) & Chr(10) &
            "//" & Chr(13) & Chr(10) &
            "// Map converted by BeldaTo' Map Converter 2 (.vmf -> .map)" & Chr(13) & Chr(10) &
            "// Xfire: belnoto | ICQ: 123456789 | Homepage: http://homepage.example" & Chr(13) & Chr(10) &
            "//" & Chr(13) & Chr(10) &
            "// entity 0" & Chr(13) & Chr(10) &
            "{" & Chr(13) & Chr(10) &
            Chr(34) & "classname" & Chr(34) & " " & Chr(34) & "worldspawn" & Chr(34)
        Else
            tempAusgabe = "iwmap 4" & Chr(13) & Chr(10) & Chr(34) & "000_Global" & Chr(34) & " flags  active" & Chr(13) & Chr(10) & Chr(34) & "The Map" & Chr(34) & " flags " & Chr(13) & Chr(10) &
            "//" & Chr(13) & Chr(10) &
            "// Map converted by BeldaTo' Map Converter 2 (.vmf -> .map)" & Chr(13) & Chr(10) &
            "// Xfire: belnoto | ICQ: 123456789 | Homepage: http://homepage.example" & Chr(13) & Chr(10) &
            "//" & Chr(13) & Chr(10) &
            "// entity 0" & Chr(13) & Chr(10) &
            "{" & Chr(13) & Chr(10) &
             My.Settings.lightSettings &
             Chr(34) & "classname" & Chr(34) & " " & Chr(34) & "worldspawn" & Chr(34)
        End If

        noBrushYet = True

        Try
            ' Each line is tested against the markers in this order: solid, plane, material, row0.
            ' Because the tests are chained with ElseIf, only the first marker that matches has
            ' any effect.
            For Each elem In zeilen
                If Not elem Is Nothing Then


                    ' The tab before "solid" makes the match require the indented block name. When
                    ' a new solid starts, the previous brush is either flushed with its closing
                    ' "}" or, if it was marked bad, dropped and the flag reset.
                    If elem.Contains(Chr(9) & "solid") Then
                        If noBrushYet = False And badbrush = False Then
                            tempAusgabe += temp & "}"
                            temp = ""
                        ElseIf noBrushYet = False And badbrush = True Then
                            temp = ""
                            badbrush = False
                        End If
                        noBrushYet = False

                        If badbrush = False Then
                            ' Each kept brush starts with a "// brush" comment line and an opening
                            ' brace. The plane and texture text for its faces follows.
                            temp += Chr(13) & Chr(10) & "// brush " & Chr(13) & Chr(10) & "{" & Chr(13) & Chr(10)
                        End If
                    ElseIf elem.Contains(Chr(34) & "plane" & Chr(34) & " " & Chr(34)) Then
                        ' The split is limited to two parts and ignores case. For the line "plane"
                        ' "(0 0 0) (0 64 0) (64 64 0)", part 1 is the three points followed by the
                        ' closing quote. The next step removes that quote.
                        temptemp = Split(elem, Chr(34) & "plane" & Chr(34) & " " & Chr(34), 2, CompareMethod.Text)
                        brush = temptemp(1)
                        brush = brush.Substring(0, brush.Length - 1)
                        ' Only the points are appended, with a leading space. The texture suffix
                        ' from the following material line completes the face line.
                        temp += " " & brush

                    ElseIf elem.Contains(Chr(34) & "material" & Chr(34) & " " & Chr(34)) Then
                        ' If temp already ends with CR LF, the last face has its texture, or no
                        ' face has been added since the brush header. In that case this material
                        ' line adds nothing.
                        If Not temp.EndsWith(vbCrLf) Then

                            ' Matching the opening quote followed by "TOOLS/" means the material
                            ' name starts with TOOLS/. Every tool material gets the nodraw
                            ' texture. When remToolBrushes is on, any tool material other than
                            ' TOOLSNODRAW also drops the whole brush.
                            If elem.Contains(Chr(34) & "TOOLS/") Then
                                If Not elem.Contains("TOOLS/TOOLSNODRAW") Then
                                    If remToolBrushes = True Then
                                        badbrush = True
                                    End If
                                End If
                                temp += texturNoDraw & vbCrLf
                            ElseIf elem.Contains("CS_HAVANA/WHITE") Then
                                If remToolBrushes = True Then
                                    badbrush = True
                                End If

                            Else

                                ' Every other material is replaced by the default texture chosen
                                ' in the options.
                                temp += textur & vbCrLf
                            End If
                        End If
                    ElseIf elem.Contains(Chr(34) & "row0" & Chr(34) & " " & Chr(34)) Then
                        badbrush = True
                    End If
                    count += 1
                    step1 = 100 * (count / count1)
                    If step1 <> tempP Then
                        PB.Value = step1
                        tempP = step1
                    End If
                End If
            Next
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

        ' Flushes the last brush, because no later "solid" line will do it.
        If noBrushYet = False And badbrush = False Then
            tempAusgabe += temp & "}"
        End If
        tempAusgabe += Chr(13) & Chr(10) & "}"

        PB.Value = 0


        ' In prefab mode, output keeps the prefab folder. In map mode, it is overwritten with the
        ' map folder, so later uses of output also see that folder.
        If createPrefab = False Then
            output = outputMap
        End If

        ' CreateDirectory also creates any missing parent folders.
        If Not Directory.Exists(output) Then
            Directory.CreateDirectory(output)
        End If

        ' Swaps the last ".vmf" for ".map", ignoring case. InStrRev gives a 1-based position, so
        ' subtracting 1 gives the length of the part to keep. For "C:\maps\a.vmf" the position is
        ' 10, Substring(0, 9) is "C:\maps\a", and the result is "C:\maps\a.map".
        file = file.Substring(0, InStrRev(file, ".vmf", , CompareMethod.Text) - 1) & ".map"
        ' Keeps only the file name, so the output goes into the output folder and not next to the
        ' source file.
        file = file.Substring(file.LastIndexOf("\") + 1)

        ' False means an existing .map file with the same name is overwritten, not appended to.
        Dim writer As StreamWriter = New StreamWriter(output & "\" & file, False)
        writer.Write(tempAusgabe)
        writer.Close()
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies the selected input entries into the conversion queue. An entry already in the queue
    ''' is skipped, compared as a string.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        For Each Item In liste.SelectedItems
            If Not listeConv.Items.Contains(Item.ToString) Then
                listeConv.Items.Add(Item.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are removed one at a time through SelectedItems(0). The selection shrinks with each
    ''' removal, so the loop ends when nothing is left selected and never enumerates a collection
    ''' that is changing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        While listeConv.SelectedItems.Count > 0
            listeConv.Items.Remove(listeConv.SelectedItems.Item(0))
        End While
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        For Each Item In liste.Items
            If Not listeConv.Items.Contains(Item.ToString) Then
                listeConv.Items.Add(Item.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empties the whole conversion queue, one item at a time from the front.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        While listeConv.Items.Count > 0
            listeConv.Items.Remove(listeConv.Items.Item(0))
        End While
    End Sub

    ''' <summary>
    ''' The persisted createPrefab setting decides whether the prefab folder or the map folder is
    ''' picked. The result is stored both in the settings and in the field, so convert uses it right
    ''' away.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If My.Settings.createPrefab = True Then
            If FolderBrowserDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.outputPath = FolderBrowserDialog2.SelectedPath
                output = FolderBrowserDialog2.SelectedPath
            End If
        Else
            If FolderBrowserDialog3.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.outputMapPath = FolderBrowserDialog3.SelectedPath
                outputMap = FolderBrowserDialog3.SelectedPath
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whatever the dialog returns, Form1_Load runs again. That reloads the option fields and
    ''' captions, but it also repeats the first-start checks, the update check and the input folder
    ''' scan.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Options.ShowDialog = Windows.Forms.DialogResult.OK Then
            Form1_Load(Nothing, Nothing)
        Else
            Form1_Load(Nothing, Nothing)
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Records today as the last update check, so the interval-based checks count from the
        ' first start. The language dialog runs before the message so the message appears in the
        ' chosen language.
        If My.Settings.FirstStart = True Then
            My.Settings.lastUpdate = Today()
            SelectLanguage.ShowDialog()

            If My.Settings.language = "Deutsch" Then
                MsgBox("Dies scheint dein erster Aufruf vom 'BRARIRA Map Converter 2' zu sein." + vbCrLf + vbCrLf + " " +
                       "Bitte beachte, dass dieser Umwandler (Konverter) NUR die geometrie umwandeln kann, somit kann er NICHT folgende Dinge umwandeln:" + vbCrLf + vbCrLf +
                       "- Objekte (manchmal Static Meshes genannt)" + vbCrLf +
                       "- Texturen (alle Texturen werden mit standart Texturen ersetzt)" + vbCrLf +
                       "- Terrain (ich weiß, dass es anstrengend nachzubauen ist :P)" + vbCrLf +
                       "- Spawnpunkte" + vbCrLf +
                       "- und ein paar weitere Dinge wie Lichter oder Trigger" + vbCrLf + vbCrLf +
                       "Du wirst die oben genannten Dinge selber bearbeiten müssen, aber es wird nicht all zu schwer sein, denn du hast ja schon die Geometrie :P" + vbCrLf + vbCrLf +
                       "Viel Spaß beim Mappen" + vbCrLf +
                       "BeldaTo" + vbCrLf + vbCrLf + vbCrLf + _
                       "PS: Falls du ein wenig Hilfe benötigen solltest, lies zuerst die Anleitung (Hilfe-Button). Solltest du immer noch Hilfe benötigen kannst du mich auch gerne ansprechen =)")
            ElseIf My.Settings.language = "Nederlands" Then
                MsgBox("Dit schijn van het allereerstee maal van jou van de 'BRARIRA Map Converter 2'." + vbCrLf + vbCrLf +
                        "Dit omvormer vakkundig alleen geometrie, niet:" + vbCrLf + vbCrLf +
                        "- artikel (Static Meshes genaamd)" + vbCrLf +
                        "- Textuuren (alle textuuren zullen met standaard textuuren vergoed)" + vbCrLf +
                        "- Terrain (ik wees, afmattend :P)" + vbCrLf +
                        "- Beginpunte" + vbCrLf +
                        "- en lichte of trigger" + vbCrLf + vbCrLf +
                        "Dat moete alleen van jou maken." + vbCrLf + vbCrLf +
                        "Veel pret" + vbCrLf +
                        "BeldaTo" + vbCrLf + vbCrLf + vbCrLf +
                        "Voor hulp leze hulp of vraag mij =)")
            Else
                MsgBox("This seems to be your first start of 'BRARIRA Map Converter 2'." + vbCrLf + vbCrLf +
                        "Please notice this converter ONLY converts the geometry so it can NOT convert these things:" + vbCrLf + vbCrLf +
                        "- objects (sometimes called static meshes)" + vbCrLf +
                        "- Textures (all textures will be replaced with standart textures)" + vbCrLf +
                        "- Terrain (i know it's a hard job to re-create it :P)" + vbCrLf +
                        "- Spawnpoints" + vbCrLf +
                        "- and some other things like lights or triggers" + vbCrLf + vbCrLf +
                        "You will have to edit the things listed above by yourself, but it won't be too hard beacuse you already have the geometry :P" + vbCrLf + vbCrLf +
                        "Yours," + vbCrLf +
                        "BeldaTo" + vbCrLf + vbCrLf + vbCrLf +
                        "Ps. if you need some help, first read the tutorial (help-button). If you still need some help, feel free to ask me =)")
            End If
            ' Clearing the flag makes the welcome message appear only once.
            My.Settings.FirstStart = False
        End If

        ' These release notes are shown once, in the chosen language, and then their flag is
        ' cleared.
        If My.Settings.FirstStartUpdate0902 = True Then
            If My.Settings.language = "Deutsch" Then
                MsgBox("Danke, dass du auf Version 0.9.0.2 aktualisiert hast" + vbCrLf + vbCrLf +
                       "Bugfixes v0.9.0.2:" + vbCrLf +
                       "- Werkzeugleiste hinzugefügt" + vbCrLf +
                       "- ""Alte Dateien reparieren""-Funktion hinzugefügt" + vbCrLf +
                       "- Web-Browser bei ""Hilfe"" hinzugefügt" + vbCrLf + vbCrLf +
                       "Bugfixes: v0.9.0.1" + vbCrLf +
                       "- nun sind alle Brushes fest, deshalb fällt man durch sie nicht mehr hindurch :)", MsgBoxStyle.Information, "Update abgeschlossen")
            ElseIf My.Settings.language = "Nederlands" Then
                MsgBox("Dank u well van updating op versie 0.9.0.2" + vbCrLf + vbCrLf +
                       "Bugfixes v0.9.0.2:" + vbCrLf +
                       "- werktuiglies op de proppen komen met" + vbCrLf +
                       "- ""Oud bestand repareren""-function op de proppen komen met" + vbCrLf +
                       "- Browser beg ""Hulp"" op de proppen komen met" + vbCrLf + vbCrLf +
                       "Bugfixes v0.9.0.1:" + vbCrLf +
                       "- wel alle brushes vast, dus u niet mislukken :)", MsgBoxStyle.Information, "Update voleindet")
            Else
                MsgBox("Thanks for updating to version 0.9.0.2" + vbCrLf + vbCrLf +
                       "Bugfixes v0.9.0.2:" + vbCrLf +
                       "- Toolbar added" + vbCrLf +
                       "- ""Fix old files""-function added" + vbCrLf +
                       "- Web-browser added at ""Help""" + vbCrLf + vbCrLf +
                       "Bugfixes v0.9.0.1:" + vbCrLf +
                       "- now all brushes are solid, so you don't fall through them any longer :)", MsgBoxStyle.Information, "Update complete")

            End If

            My.Settings.FirstStartUpdate0902 = False
        End If

        ' If no light settings exist yet, both settings get the same default worldspawn block.
        ' Each line is a quoted key followed by a quoted value and CR LF, and the block ends with
        ' an extra blank line. convert inserts this text as it is into map-mode headers.
        If My.Settings.lightSettings = "" Then
            My.Settings.lightSettings = Chr(34) & "radiosityScale" & Chr(34) & " " & Chr(34) & "1.8" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "contrastGain" & Chr(34) & " " & Chr(34) & "0.425" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "diffusefraction" & Chr(34) & " " & Chr(34) & "0.5" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "_color" & Chr(34) & " " & Chr(34) & ".8 .9 1" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sunlight" & Chr(34) & " " & Chr(34) & "1.30" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sundirection" & Chr(34) & " " & Chr(34) & "-43.5 25.11 0" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sundiffusecolor" & Chr(34) & " " & Chr(34) & ".9 0.88 .75" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "suncolor" & Chr(34) & " " & Chr(34) & "1 0.92 0.88" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "ambient" & Chr(34) & " " & Chr(34) & ".15" & Chr(34) & Chr(13) & Chr(10) & Chr(13) & Chr(10)

            My.Settings.tempLightSettings = Chr(34) & "radiosityScale" & Chr(34) & " " & Chr(34) & "1.8" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "contrastGain" & Chr(34) & " " & Chr(34) & "0.425" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "diffusefraction" & Chr(34) & " " & Chr(34) & "0.5" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "_color" & Chr(34) & " " & Chr(34) & ".8 .9 1" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sunlight" & Chr(34) & " " & Chr(34) & "1.30" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sundirection" & Chr(34) & " " & Chr(34) & "-43.5 25.11 0" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "sundiffusecolor" & Chr(34) & " " & Chr(34) & ".9 0.88 .75" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "suncolor" & Chr(34) & " " & Chr(34) & "1 0.92 0.88" & Chr(34) & Chr(13) & Chr(10) &
            Chr(34) & "ambient" & Chr(34) & " " & Chr(34) & ".15" & Chr(34) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        End If

        ' The remembered input folder is what this load and Button11_Click scan. The two output
        ' fields come from the saved prefab and map folders.
        FolderBrowserDialog1.SelectedPath = My.Settings.inputPath
        FolderBrowserDialog2.SelectedPath = My.Settings.outputPath
        output = My.Settings.outputPath
        outputMap = My.Settings.outputMapPath

        ' Both suffixes put the material name from the settings in front of the same fixed numeric
        ' fields. convert appends them directly after a face's plane points.
        texturNoDraw = " " & My.Settings.texToolsNoDraw & " 64 64 0 0 0 0 lightmap_gray 16384 16384 0 0 0 0"
        textur = " " & My.Settings.texNormal & " 64 64 0 0 0 0 lightmap_gray 16384 16384 0 0 0 0"
        remToolBrushes = My.Settings.remToolBrushes
        createPrefab = My.Settings.createPrefab


        ' Language is compared as an exact string. Any value other than "Deutsch" or "Nederlands"
        ' gets the English texts. Besides this form, the captions of the Options, LightSettings
        ' and Help forms are set here, along with the update messages.
        If My.Settings.language = "Deutsch" Then
            Button1.Text = "1. Wähle Eingabeordner"
            Button9.Text = "2. Wähle Ausgabeordner"
            Button2.Text = "3. Umwandeln"
            Button10.Text = "Optionen"
            Button3.Text = "Hilfe"
            Button8.Text = "Über"
            Options.Text = "Optionen"
            Options.GroupBox2.Text = "Allgemein"
            Options.Label3.Text = "Sprache"
            Options.Label4.Text = "Standart Eingabeordner"
            Options.Label5.Text = "Standart PrefabAusgabeordner"
            Options.Label7.Text = "Standart Map-Ausgabeordner"

            Options.GroupBox1.Text = "Texturen"
            Options.Label1.Text = "Ersetze TOOLS/TOOLSNODRAW mit"
            Options.Label2.Text = "Benutzte diese als standart Textur"
            Options.remToolBrushes.Text = "Entferne Brushes mit TOOL-texturen außer TOOLSNODRAW"
            Options.GroupBox3.Text = "Konvertierung"
            Options.CreatePrefab.Text = "Erstelle ein Prefab"
            Options.CreateMap.Text = "Erstelle eine Map"

            Options.GroupBox4.Text = "Map Einstellungen (nur, wenn 'Erstelle eine Map' ausgewählt ist)"
            Options.Label6.Text = "Licht Einstellungen (vorhandene oder eigene)"

            Options.AutoUpdate.Text = "Autosuche nach Updates"
            Options.updateTime.Items(0) = "jeden Start"
            Options.updateTime.Items(1) = "jeden zweiten Tag"
            Options.updateTime.Items(2) = "jede Woche"


            LightSettings.Text = "Ändere Licht Einstellungen"
            LightSettings.Label1.Text = "Gib deine eigenen Licht Einstellungen ein, du findest Beispiele im IW Wiki."

            Help.Text = "Hilfe"
            ' This branch uses the same English folder dialog descriptions as the default branch.
            FolderBrowserDialog1.Description = "Select the folder where your .vmf files are placed"
            FolderBrowserDialog2.Description = "Select the folder where your prefabs will be placed: eg. C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source\prefabs"
            FolderBrowserDialog3.Description = "Select the standart output folder where your maps will be placed: eg. C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source"
            newVersionQuestion = "Es gibt eine neue Version. Möchtest du sie runterladen?"
            newVersionTitle = "Neue Version"
            couldNotConnect = "Konnte nicht mit dem Updateserver verbinden."

            Button11.Text = "Eingabeliste neu laden"
            Button12.Text = "Alte Dateien reparieren"

        ElseIf My.Settings.language = "Nederlands" Then
            Button1.Text = "1. Bron"
            Button9.Text = "2. Output"
            Button2.Text = "3. Omvormen"
            Button10.Text = "Instellen"
            Button3.Text = "Hulp"
            Button8.Text = "Over"
            Options.Text = "Instellen"
            Options.GroupBox2.Text = "Algemeen"
            Options.Label3.Text = "Taal"
            Options.Label4.Text = "Standaardbron"
            Options.Label5.Text = "Standaardoutput voor Prefabs"
            Options.Label7.Text = "Standaardoutput voor Maps"

            Options.GroupBox1.Text = "Textuuren"
            Options.Label1.Text = "Substituere TOOLS/TOOLSNODRAW met"
            Options.Label2.Text = "Gebruike deze standaardtextuur"
            Options.remToolBrushes.Text = "Brushes meet TOOL-textuuren uit TOOLSNODRAW verwijderen"
            Options.GroupBox3.Text = "Conversie"
            Options.CreatePrefab.Text = "Prefab maken"
            Options.CreateMap.Text = "Map maken"

            Options.GroupBox4.Text = "Map instellen (als Map maken)"
            Options.Label6.Text = "Licht instellen"

            Options.AutoUpdate.Text = "werktuiglijk zoeken naar updates"
            Options.updateTime.Items(0) = "elke begin"
            Options.updateTime.Items(1) = "om de twee Dag"
            Options.updateTime.Items(2) = "om de wekelijk"

            LightSettings.Text = "Licht instellen veranderen"
            LightSettings.Label1.Text = "Licht instellen ingeven. Models ten IW Wiki."

            Help.Text = "Hulp"
            FolderBrowserDialog1.Description = "Bron deze .vmf bestand"
            FolderBrowserDialog2.Description = "Output deze prefabs. Model: C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source\prefabs"
            FolderBrowserDialog3.Description = "Standaart output. Model: C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source"
            newVersionQuestion = "Vernieuwer versie toegankelijk. Nu krakeelend?"
            newVersionTitle = "Vernieuwer versie"
            couldNotConnect = "Gebrek bij verbinden uit Updateserver."

            Button11.Text = "Ingevelies nieuw laden"
            Button12.Text = "Oud bestand repareren"

        Else
            Button1.Text = "1. Select input folder"
            Button9.Text = "2. Select output folder"
            Button2.Text = "3. Convert"
            Button10.Text = "Options"
            Button3.Text = "Help"
            Button8.Text = "About"
            Options.Text = "Options"
            Options.GroupBox2.Text = "general"
            Options.Label3.Text = "Language"
            Options.Label4.Text = "Default input folder"
            Options.Label5.Text = "Default prefab output folder"
            Options.Label7.Text = "Default map output folder"

            Options.GroupBox1.Text = "Textures"
            Options.Label1.Text = "Replace TOOLS/TOOLSNODRAW with"
            Options.Label2.Text = "Use this as default texture"
            Options.remToolBrushes.Text = "Remove brushes with TOOL-textures except TOOLSNODRAW"
            Options.GroupBox3.Text = "Conversion"
            Options.CreatePrefab.Text = "Create a prefab"
            Options.CreateMap.Text = "Create a map"

            Options.GroupBox4.Text = "Map settings (only if 'Create a map' is checked)"
            Options.Label6.Text = "Light settings (use existing or create own)"

            Options.AutoUpdate.Text = "Auto search for updates"
            Options.updateTime.Items(0) = "every start"
            Options.updateTime.Items(1) = "every second day"
            Options.updateTime.Items(2) = "every week"

            LightSettings.Text = "Change light settings"
            LightSettings.Label1.Text = "Type in your own light settings, you can get examples in the IW Wiki."

            Help.Text = "Help"
            FolderBrowserDialog1.Description = "Select the folder where your .vmf files are placed"
            FolderBrowserDialog2.Description = "Select the folder where your prefabs will be placed: eg. C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source\prefabs"
            FolderBrowserDialog3.Description = "Select the standart output folder where your maps will be placed: eg. C:\Programme\Activision\Call of Duty 4 - Modern Warfare\map_source"
            newVersionQuestion = "There is a new version available. Do you want download it?"
            newVersionTitle = "New version"
            couldNotConnect = "Could not connect to the updateserver"

            Button11.Text = "Reload input list"
            Button12.Text = "Fix old files"
        End If

        ' UpdateTime 0 checks on every load, 1 checks once at least one day has passed since
        ' lastUpdate, and 2 once at least six days have. For example, a last check on the 3rd and
        ' today being the 5th gives 2 days, so both 1 and 2 would start a check when 6 is reached
        ' only by the second. Passing bit 0 clears isx64, so the server is sent the name without
        ' the "x64" suffix.
        If My.Settings.autoUpdate = True Then
            If My.Settings.UpdateTime = 0 Then
                update(0, True)
            ElseIf My.Settings.UpdateTime = 1 Then
                If DateDiff(DateInterval.DayOfYear, DateTime.Parse(My.Settings.lastUpdate), Today()) >= 1 Then
                    update(0, True)
                End If
            ElseIf My.Settings.UpdateTime = 2 Then
                If DateDiff(DateInterval.DayOfYear, DateTime.Parse(My.Settings.lastUpdate), Today()) >= 6 Then
                    update(0, True)
                End If
            End If
        End If

        ' This is the same folder scan as Button11_Click. If the folder does not exist, the input
        ' list ends up empty.
        Dim PFAD As String = FolderBrowserDialog1.SelectedPath
        Dim allefiles As List(Of String) = New List(Of String)

        If Directory.Exists(PFAD) Then
            For Each elem As IO.FileInfo In New IO.DirectoryInfo(PFAD).GetFiles
                allefiles.Add(elem.Name)
            Next
        End If
        allefiles.Sort()
        liste.Items.Clear()
        For Each s As String In allefiles
            If Not s.EndsWith(".vmf") Then Continue For
            Dim all As String = PFAD + "\" + s
            all = all.Substring(0, 1) & all.Substring(1).Replace("\\", "\")
            liste.Items.Add(all)
        Next

    End Sub

    ''' <summary>
    ''' Deletes a bRenamer.exe left over from an earlier update. It then sets isx64 from bit (0
    ''' gives False, 1 gives True, any other value leaves it unchanged) and starts the check on a
    ''' new thread. The Function returns Nothing.
    ''' </summary>
    Function update(ByVal bit As Integer, ByVal clicked As Boolean)
        If My.Computer.FileSystem.FileExists("bRenamer.exe") Then
            Try
                My.Computer.FileSystem.DeleteFile("bRenamer.exe")
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
        End If


        clicked = True

        Select Case bit

            Case 0
                isx64 = False
            Case 1
                isx64 = True
        End Select

        ' The network exchange runs on a separate thread so the form stays responsive while it
        ' connects.
        Dim updateThreadNow As New Threading.Thread(AddressOf updatethread)
        updateThreadNow.Start()

    End Function

    ''' <summary>
    ''' The exchange uses length-prefixed messages. It sends one length byte and the product name,
    ''' then receives a length byte and the version string, then another length byte and the
    ''' download link. "KV_Map_Converter_2" is 18 bytes, or 21 with "x64". A length that does not
    ''' fit in a Byte throws, and the exception lands in the Catch below.
    ''' </summary>
    Private Sub updatethread()
        Try
            Dim updateLink As String
            Dim socket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            socket.Connect("updates.example", 1313)
            If socket.Connected = True Then
                Dim temp() As Byte
                temp = System.Text.Encoding.Default.GetBytes(program & IIf(isx64, "x64", ""))
                socket.Send(New Byte() {temp.Length})
                socket.Send(temp)
                ReDim temp(0)
                socket.Receive(temp)
                ' ReDim temp(n - 1) creates exactly n bytes, the length announced in the previous
                ' one-byte receive.
                ReDim temp(temp(0) - 1)
                socket.Receive(temp)
                Dim version As String = System.Text.Encoding.Default.GetString(temp)
                ReDim temp(0)
                socket.Receive(temp)
                ReDim temp(temp(0) - 1)
                socket.Receive(temp)
                socket.Close()

                ' The time is recorded after every completed exchange, whether or not a new
                ' version was offered. The interval checks in Form1_Load read it back.
                My.Settings.lastUpdate = Date.UtcNow
                updateLink = System.Text.Encoding.Default.GetString(temp)
                If String.Compare(version, Me.version) <> 0 Then
                    If MessageBox.Show(newVersionQuestion, newVersionTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                        ' The new build is saved as "<program>.update" in the current working
                        ' directory.
                        My.Computer.Network.DownloadFile(updateLink, program & ".update")

                        ' Writes the bRenamer bytes embedded in the resources out as an exe. It is
                        ' started with the quoted update file name and the quoted program exe
                        ' name, and the application exits straight away.
                        Dim bRen As FileStream = File.Open("bRenamer.exe", FileMode.Create)
                        bRen.Write(bRenamer, 0, bRenamer.Length)
                        bRen.Flush()
                        bRen.Close()


                        Process.Start("bRenamer.exe", Chr(34) & program & ".update" & Chr(34) & " " & Chr(34) & program & ".exe" & Chr(34))
                        Application.Exit()
                    End If
                End If
            Else
                ' Connection problems are reported only when clicked is True. Calls from
                ' Form1_Load pass True.
                If clicked Then
                    MsgBox(couldNotConnect)
                End If
            End If

        Catch exp As Exception
            If clicked Then
                MsgBox(couldNotConnect)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Opens the about box without blocking, so the main form stays usable.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Opens the help form without blocking, so it can stay open next to the main form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Help.Show()
    End Sub

    ''' <summary>
    ''' Rescans the remembered input folder without asking for a new one. This picks up .vmf files
    ''' added since the last scan.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim PFAD As String = FolderBrowserDialog1.SelectedPath
        Dim allefiles As List(Of String) = New List(Of String)

        If Directory.Exists(PFAD) Then
            For Each elem As IO.FileInfo In New IO.DirectoryInfo(PFAD).GetFiles
                allefiles.Add(elem.Name)
            Next
        End If
        allefiles.Sort()
        liste.Items.Clear()
        For Each s As String In allefiles
            If Not s.EndsWith(".vmf") Then Continue For
            Dim all As String = PFAD + "\" + s
            all = all.Substring(0, 1) & all.Substring(1).Replace("\\", "\")
            liste.Items.Add(all)
        Next
    End Sub

    ''' <summary>
    ''' Opens the form for fixing older files modally. The main form waits until it is closed.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        FixOldFiles.ShowDialog()
    End Sub
End Class
