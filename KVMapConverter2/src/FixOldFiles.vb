''' <summary>
''' Lists the .map files of a chosen folder and rewrites each selected one without its lines
''' containing "contents weaponClip;", saving the result beside it under a "_fixed" name. Button1
''' fills fixListe with full paths, Button2 hands each selected path to fix, and Button3 closes the
''' form. fix keeps its working text in class fields and updates the window title and the progress
''' bar PB while it runs. Any language setting other than "Deutsch" or "Nederlands" gets English
''' texts.
''' </summary>
Public Class FixOldFiles
    ''' <summary>
    ''' Prefix to which fix appends the name of the file being processed.
    ''' </summary>
    Dim title As String = "KV Map Converter #2 BETA 2 ( .vmf -> .map ) - "
    Dim title_normal As String = "KV Map Converter #2 BETA 2 ( .vmf -> .map ) - Fix old files"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        For Each f In fixListe.SelectedItems
            ' Selected paths are fixed one after another, and a single message then covers the
            ' whole batch.
            fix(f.ToString)
        Next
        ' Resets the per-file title set in fix().
        Me.Text = title_normal
        If My.Settings.language = "Deutsch" Then
            MsgBox("Alle Dateien erfolgreich repariert!" & vbNewLine & vbNewLine & "#mapname#_fixed.map", MsgBoxStyle.Information, "KV Map Converter 2")
        ElseIf My.Settings.language = "Nederlands" Then
            MsgBox("Repareren van alle bestand succesrijk!" & vbNewLine & vbNewLine & "#mapname#_fixed.map", MsgBoxStyle.Information, "KV Map Converter 2")
        Else
            MsgBox("All files successfully fixed!" & vbNewLine & vbNewLine & "#mapname#_fixed.map", MsgBoxStyle.Information, "KV Map Converter 2")
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file, keeps the lines without the flag, and writes them to a new file; the
    ''' result is always Nothing, so callers ignore it.
    ''' </summary>
    Function fix(ByVal file As String) 'File fixer mit Darstellung
        Dim anzahlZeilen As Int32 = 0
        Dim cl As Int32 = 0
        Dim p As Int32 = 0
        Dim tmp As New System.IO.StreamReader(file)
        Dim tempWrite As System.IO.StreamWriter
        If My.Settings.language = "Deutsch" Then
            Me.Text = title & "Reparieren: " & file.Substring(file.LastIndexOf("\") + 1)
        ElseIf My.Settings.language = "Nederlands" Then
            Me.Text = title & "Repareren: " & file.Substring(file.LastIndexOf("\") + 1)
        Else
            Me.Text = title & "Fixing: " & file.Substring(file.LastIndexOf("\") + 1)
        End If
        eingabe = tmp.ReadToEnd
        ' Turning CRLF into LF first lets both line endings split the same way; each kept line is
        ' written back followed by vbNewLine, including an empty last element that follows a final
        ' line break.
        zeilen = Split(eingabe.Replace(vbCrLf, vbLf), vbLf)
        anzahlZeilen = zeilen.Length
        tmp.Close()
        tempAusgabe = ""
        Try
            For Each stringDaten In zeilen
                If Not stringDaten Is Nothing Then
                    ' Case-sensitive match that drops the whole line wherever the flag appears in
                    ' it.
                    If Not stringDaten.Contains("contents weaponClip;") Then
                        tempAusgabe = tempAusgabe & stringDaten & vbNewLine
                    End If
                    cl = cl + 1
                    p = (100 * (cl / anzahlZeilen)) 'progress
                    ' The bar is only set when the percentage changes, so a long file does not
                    ' redraw on every line.
                    If Not p = tempP Then
                        PB.Value = p
                        ' tempP is a class field, so the last percentage carries over into the
                        ' next file.
                        tempP = p
                    End If
                End If
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
        ' Resets the bar after each file, whether or not an exception was caught.
        PB.Value = 0
        ' Cuts at the last ".map", ignoring case, so "C:\maps\bridge.map" becomes
        ' "C:\maps\bridge_fixed.map".
        file = file.Substring(0, InStrRev(file, ".map", , CompareMethod.Text) - 1) & "_fixed" & ".map"

        ' False overwrites any earlier _fixed file.
        tempWrite = New System.IO.StreamWriter(file, False)
        tempWrite.Write(tempAusgabe)
        tempWrite.Close()
        Return Nothing
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancelling the dialog leaves the current list untouched.
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim SourcePath As String = FolderBrowserDialog1.SelectedPath
            Dim myStringList As New List(Of String)
            Dim fiArr As System.IO.FileInfo() = _
            New System.IO.DirectoryInfo(SourcePath).GetFiles()
            For Each fri As System.IO.FileInfo In fiArr
                myStringList.Add(fri.Name)
            Next
            ' Sorting names before building paths orders the list by file name.
            myStringList.Sort()
            fixListe.Items.Clear()
            For Each str As String In myStringList
                ' Only names ending in lowercase ".map" are listed, each as a full path for fix().
                If str.EndsWith(".map") Then
                    Dim strTemp As String = SourcePath & "\" & str
                    ' A drive root ends in "\", so "C:\" & "\" & "a.map" collapses to "C:\a.map"; the
                    ' first character is kept apart, so a share's leading "\\" stays.
                    strTemp = strTemp.Substring(0, 1) & strTemp.Substring(1).Replace("\\", "\")
                    fixListe.Items.Add(strTemp)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Sets the button captions once, from the language stored in the settings.
    ''' </summary>
    Private Sub FixOldFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.language = "Deutsch" Then
            Button1.Text = "Wähle Ordner"
            Button2.Text = "Dateien reparieren"
            Button3.Text = "Schließen"
        ElseIf My.Settings.language = "Nederlands" Then
            Button1.Text = "Selectie ordner"
            Button2.Text = "Bestand repareren"
            Button3.Text = "Sluiting"
        Else
            Button1.Text = "Select folder"
            Button2.Text = "Fix files"
            Button3.Text = "Close"
        End If
    End Sub

    ''' <summary>
    ''' Working state for fix: the lines and raw text of the file most recently read, and the output
    ''' built from it.
    ''' </summary>
    Dim zeilen() As String
    Dim eingabe As String
    Dim tempAusgabe As String
    Dim tempP As Int32 = 0
End Class
