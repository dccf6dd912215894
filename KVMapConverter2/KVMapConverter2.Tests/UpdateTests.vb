''' <summary>
''' One test acts as the update server on local port 1313. It answers the form's start-up request
''' with the protocol of a length byte followed by text, then waits until the form records the
''' check. The other test checks that the bRenamer resource is a loadable assembly.
''' </summary>
Public Class UpdateTests
    Inherits FormTest

    ' The check at start asks the server for the converter and records the check.
    <Fact>
    Public Sub AutomaticCheckAsksTheServerAndRecordsTheCheck()
        ' Must listen before the form loads, since the check connects at start.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 1313)
        listener.Start()
        Try
            Settings.autoUpdate = True
            ' An interval of 0 and an old last-check time make the check due at once.
            Settings.UpdateTime = 0
            Settings.lastUpdate = New Date(2000, 1, 1)
            LoadForm1()
            Dim accept As Threading.Tasks.Task(Of Net.Sockets.TcpClient) = listener.AcceptTcpClientAsync()
            Assert.True(accept.Wait(10000))
            Using client As Net.Sockets.TcpClient = accept.Result
                Dim stream As Net.Sockets.NetworkStream = client.GetStream()
                ' The first byte gives the length of the program name that follows.
                Dim name(stream.ReadByte() - 1) As Byte
                stream.Read(name, 0, name.Length)
                Assert.Equal("KV_Map_Converter_2", Text.Encoding.Default.GetString(name))
                For Each value As String In {Settings.version, "http://127.0.0.1:1314/KV_Map_Converter_2.exe"}
                    Dim data() As Byte = Text.Encoding.Default.GetBytes(value)
                    stream.WriteByte(CByte(data.Length))
                    stream.Write(data, 0, data.Length)
                Next
            End Using
            ' Polls up to 100 times at 100 ms, about ten seconds, for lastUpdate to change.
            For waited As Integer = 1 To 100
                If Settings.lastUpdate.Year <> 2000 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotEqual(2000, Settings.lastUpdate.Year)
        Finally
            listener.Stop()
        End Try
    End Sub

    ' The updater writes bRenamer.exe out of the converter's resources.
    <Fact>
    Public Sub ResourcesHoldTheBRenamerProgram()
        ' Loading the resource bytes as an assembly proves they are a valid one named bRenamer.
        Assert.Equal("bRenamer", Reflection.Assembly.Load(KV_Map_Converter_2.My.Resources.bRenamer).GetName().Name)
    End Sub
End Class
