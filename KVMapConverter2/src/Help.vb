Public Class Help
    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''''''''''''''''' This will load the correct Tutorial in different languages ;) '''''''''''''''''
        If My.Settings.language = "Deutsch" Then
            Me.Text = "Hilfe"
            If IO.File.Exists("Help.rtf") = True Then
                MsgBox("Die deutsche Hilfe wird in einem Update folgen.")
                rtf.LoadFile("Help.rtf")
            Else
                MsgBox("Hilfedatei nicht gefunden.")
            End If
        ElseIf My.Settings.language = "Nederlands" Then
            Me.Text = "Hulp"
            If IO.File.Exists("Help.rtf") Then
                MsgBox("The Dutch help will follow in a further update.")
                rtf.LoadFile("Help.rtf")
            Else
                MsgBox("Helpfile not found.")
            End If
        Else
            Me.Text = "Help"
            If IO.File.Exists("Help.rtf") Then
                rtf.LoadFile("Help.rtf")
            Else
                MsgBox("Helpfile not found.")
            End If
        End If
        ''''''''''''''''' This is the end of the language matching '''''''''''''''''
    End Sub

    Private Sub YBGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YBGo.Click
        ''''''''''''''''' The navigation to the URL of your YourBrowser'''''''''''''''''
        YourBrowser.Navigate(YBUrl.Text)
        ''''''''''''''''' And then the closing of the tools :) '''''''''''''''''
        YBUrl.Hide()
        ' Both stay hidden until TabPage4 is selected again, which runs the handler below.
        YBGo.Hide()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ''''''''''''''''' This will show the tools in the YourBrowsers tabpage. '''''''''''''''''
        If TabControl1.SelectedIndex = 3 Then
            YBUrl.Show()
            YBGo.Show()
        End If
    End Sub
End Class
