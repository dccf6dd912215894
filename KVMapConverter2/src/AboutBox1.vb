''' <summary>
''' An About dialog that fills its labels once, when it loads, from the assembly info and the user
''' settings. It chooses the window title and the description text from the language setting, and it
''' closes when OK is pressed.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty Info.Title falls back to the assembly name without its extension. IIf evaluates
        ' both branches, so GetFileNameWithoutExtension always runs, and it returns Object, which
        ' is why CStr is needed.
        Dim strTitle As String = CStr(IIf(My.Application.Info.Title <> "", My.Application.Info.Title, System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)))
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' Remove(0, 1) drops the first character of the stored version, so "v1.2" shows as
        ' "Version 1.2". The setting must hold at least one character, or Remove throws
        ' ArgumentOutOfRangeException.
        Me.LabelVersion.Text = "Version " & My.Settings.version.Remove(0, 1)
        Me.LabelCopyright.Text = My.Application.Info.Copyright

        ' The language is matched as an exact, case-sensitive string, so any other value,
        ' including an empty one, falls through to the English branch.
        If My.Settings.language = "Deutsch" Then
            Me.Text = String.Format("Info über {0}", strTitle)
            Me.TextBoxDescription.Text = "Dieser Map Umwandler wandelt die Geometrie aus extrahierten Source-Engine Maps (.vmf) zu CoD4 Maps (.map) um." & vbCrLf & vbCrLf & "Du wirst eine Anleitung finden, indem du auf den 'Hilfe' Button klickst." & vbCrLf & vbCrLf & "Kontaktiere den Author:" & vbCrLf & "Xfire: mapauthor" & vbCrLf & "ICQ: 100000001" & vbCrLf & "Homepage: " & _
                                      "http://mapping.example" & vbCrLf & vbCrLf & "Besonderer Dank geht an:" & vbCrLf & "Max Muster (Performance-Optimierung und Updater)" & vbCrLf & "helper42 (Niederländische Oberflächen Übersetzung)"
        ElseIf My.Settings.language = "Nederlands" Then
            Me.Text = String.Format("Over {0}", strTitle)
            Me.TextBoxDescription.Text = "Dit omvormer vakkundig geometrie uit ontrekken Source-Engine Maps (.vmf) tot CoD4 Maps (.map)." & vbCrLf & vbCrLf & "Voor hulp leze hulp." & vbCrLf & vbCrLf & "Contact die auteur:" & vbCrLf & "Xfire: mapauthor" & vbCrLf & "ICQ: 100000001" & vbCrLf & "Homepage: " & _
                                      "http://mapping.example" & vbCrLf & vbCrLf & "Speciaal dank naar:" & vbCrLf & "Max Muster (Performance-optimalisieren en Updater)" & vbCrLf & "helper42 (Nederlands vertaling)"
        Else
            Me.Text = String.Format("Info about {0}", strTitle)
            Me.TextBoxDescription.Text = "This map converter converts the geometry of extracted Source-Engine maps (.vmf) to CoD4 maps (.map)." & vbCrLf & vbCrLf & "You'll find a tutorial by pressing the 'Help' button." & vbCrLf & vbCrLf & "Contact the author:" & vbCrLf & "Xfire: mapauthor" & vbCrLf & "ICQ: 100000001" & vbCrLf & "Homepage: " & _
                                      "http://mapping.example" & vbCrLf & vbCrLf & "Special thank goes to:" & vbCrLf & "Max Muster (performance-optimization and updater)" & vbCrLf & "helper42 (Dutch interface translation)"
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Closing the form is the dialog's only action; it returns no result to the caller.
        Me.Close()
    End Sub

End Class
