''' <summary>
''' Checks a TCP update server for a different version of the program and, if the user agrees,
''' downloads it and hands the swap over to a helper executable. Loading the form starts the check
''' on a worker thread and picks message texts by the saved language setting. The worker sends a
''' length-prefixed program name and reads back two length-prefixed strings: the server's version,
''' then a download link. If that version differs from the stored one and the user says yes, the
''' worker downloads the file, writes the embedded bRenamer resource to disk, starts it, saves
''' settings and ends the process. Otherwise the worker disposes the form on the UI thread through
''' Invoke.
''' </summary>
Public Class Updater
#Region "Variables"
    ''' <summary>
    ''' When true, connection failures are shown to the user; update sets it from its argument.
    ''' </summary>
    Private clicked As Boolean = False
    ''' <summary>
    ''' True in a 64-bit process, where pointers are 8 bytes; update overwrites it when bit is 0 or
    ''' 1.
    ''' </summary>
    Private isx64 As Boolean = (IntPtr.Size = 8)
    ''' <summary>
    ''' Compared as a whole string with the server's reply, so any difference, older or newer,
    ''' counts as a new version.
    ''' </summary>
    Private version As String = My.Settings.version
    ''' <summary>
    ''' Serves as the request name, the download file's base name and the target exe name passed to
    ''' bRenamer.
    ''' </summary>
    Private program As String = "KV_Map_Converter_2"
    Private newVersionText As String = "There is a new version available. Do you want download it?"
    Private newVersionTitle As String = "New version"
    Private noNewVersionText As String = "There is no new version available."
    Private noNewVersionTitle As String = "No new version"
    Private couldNotConnect As String = "Could not connect to the updateserver"
#End Region

    Private Sub Updater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bit 0 requests the non-x64 build, and clicked True makes failures visible.
        Me.update(0, True)

        ' Any other value, including an empty one, falls back to English.
        If My.Settings.language = "Deutsch" Then
            Me.newVersionText = "Es gibt eine neue Version. Möchtest du sie runterladen?"
            Me.newVersionTitle = "Neue Version"
            Me.noNewVersionText = "Es gibt keine neue Version."
            Me.noNewVersionTitle = "Keine neue Version"
            Me.couldNotConnect = "Konnte nicht mit dem Updateserver verbinden."
        ElseIf My.Settings.language = "Nederlands" Then
            Me.newVersionText = "Vernieuwer versie toegankelijk. Nu krakeelend?"
            Me.newVersionTitle = "Vernieuwer versie"
            Me.noNewVersionText = "Geen nieuw versie."
            Me.noNewVersionTitle = "Geen nieuw versie"
            Me.couldNotConnect = "Gebrek bij verbinden uit Updateserver."
        Else
            Me.newVersionText = "There is a new version available. Do you want download it?"
            Me.newVersionTitle = "New version"
            Me.noNewVersionText = "There is no new version available."
            Me.noNewVersionTitle = "No new version"
            Me.couldNotConnect = "Could not connect to the updateserver"
        End If
    End Sub

#Region "update"
    Public Function update(ByVal bit As Integer, ByVal clicked As Boolean)
        ' A helper left over from an earlier update is removed first; a failed delete is reported,
        ' but the check still goes on.
        If My.Computer.FileSystem.FileExists("bRenamer.exe") Then
            Try
                My.Computer.FileSystem.DeleteFile("bRenamer.exe")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        Me.clicked = clicked

        ' Any other value of bit keeps the current isx64.
        Select Case bit
            Case 0
                Me.isx64 = False
            Case 1
                Me.isx64 = True
        End Select

        ' The network exchange runs off the UI thread so the form stays responsive.
        Dim myThread As New Threading.Thread(AddressOf updatethread)
        myThread.Start()
    End Function
#End Region

    Private Sub updatethread()
        Dim sock As System.Net.Sockets.Socket
        Dim newVersion As String
        Dim data() As Byte

        Try
            sock = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            sock.Connect("update-server.example", 1313)

            If sock.Connected Then
                ' One length byte, then the name in the default encoding; for example, 18 bytes
                ' become 21 with "x64". CByte throws above 255, which lands in the Catch below.
                data = System.Text.Encoding.Default.GetBytes(program & IIf(Me.isx64, "x64", ""))
                sock.Send(New Byte() {CByte(data.Length)})
                sock.Send(data)

                ' Each reply uses the same framing: one length byte, then that many bytes.
                data = New Byte(0) {}
                sock.Receive(data)
                data = New Byte(data(0) - 1) {}
                sock.Receive(data)
                newVersion = System.Text.Encoding.Default.GetString(data)

                data = New Byte(0) {}
                sock.Receive(data)
                data = New Byte(data(0) - 1) {}
                sock.Receive(data)
                sock.Close()
                ' Set after any completed exchange, whether or not a new version exists.
                My.Settings.lastUpdate = DateTime.UtcNow

                Dim updateLink As String = System.Text.Encoding.Default.GetString(data)

                If Not String.Compare(newVersion, version) = 0 Then
                    If MessageBox.Show(Me.newVersionText, Me.newVersionTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        ' Replaces the UTC timestamp with the local date at midnight.
                        My.Settings.lastUpdate = Today
                        My.Computer.Network.DownloadFile(updateLink, program & ".update")
                        Dim stream As System.IO.FileStream = System.IO.File.Open("bRenamer.exe", IO.FileMode.Create)
                        stream.Write(My.Resources.bRenamer, 0, My.Resources.bRenamer.Length)
                        stream.Flush()
                        stream.Close()
                        ' Each file name is quoted so it reaches bRenamer as a single argument.
                        Process.Start("bRenamer.exe", """" + program + ".update"" """ + program + ".exe""")
                        ' Options is still open as a modal dialog, and Application.Exit does not end
                        ' Mono's main loop then; End does, once the settings are saved as on exit.
                        My.Settings.Save()
                        End
                    End If
                Else
                    MessageBox.Show(Me.noNewVersionText, Me.noNewVersionTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                If Me.clicked Then
                    MsgBox(Me.couldNotConnect)
                End If
            End If
        Catch ex As Exception
            If Me.clicked Then
                MsgBox(Me.couldNotConnect)
            End If
        End Try
        ' The form must be disposed on the thread that owns it, hence Invoke.
        Dim helper As New mydelegate(AddressOf dispo)
        Me.Invoke(helper)
    End Sub

    ''' <summary>
    ''' Parameterless signature matching dispo, so it can be passed to Invoke.
    ''' </summary>
    Delegate Sub mydelegate()

    Sub dispo()
        Me.Dispose()
    End Sub

End Class
