' Stand-in for the update server that the converter's Form1 and Updater ask for the newest version
' (updates.example and update-server.example, TCP port 1313). It is not the real server: it
' answers every request with the version and the file that it is started with, logs the program
' name of each request, and serves that file over HTTP on loopback at the address that it sends.
' Start: mono UpdateServer.exe <version> <file>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program

    Sub Main(ByVal args() As String)
        Dim version As String = args(0)
        Dim file As String = Path.GetFullPath(args(1))
        Dim address As String = "http://127.0.0.1:1314/" & Path.GetFileName(file)

        Dim http As New HttpListener()
        http.Prefixes.Add("http://127.0.0.1:1314/")
        http.Start()
        Dim download As New Thread(Sub() Serve(http, file))
        download.IsBackground = True
        download.Start()

        Dim listener As New TcpListener(IPAddress.Loopback, 1313)
        listener.Start()
        Console.WriteLine("Update server on 127.0.0.1:1313: version {0} at {1}", version, address)
        While True
            Using client As TcpClient = listener.AcceptTcpClient()
                ' One length byte and the program name in, then the version and the address out,
                ' each after its length byte.
                Dim stream As NetworkStream = client.GetStream()
                Dim name(stream.ReadByte() - 1) As Byte
                Dim read As Integer = 0
                While read < name.Length
                    read += stream.Read(name, read, name.Length - read)
                End While
                Console.WriteLine("Request for {0}", Encoding.Default.GetString(name))
                For Each text As String In {version, address}
                    Dim data() As Byte = Encoding.Default.GetBytes(text)
                    stream.WriteByte(CByte(data.Length))
                    stream.Write(data, 0, data.Length)
                Next
            End Using
        End While
    End Sub

    Private Sub Serve(ByVal http As HttpListener, ByVal file As String)
        While True
            Dim context As HttpListenerContext = http.GetContext()
            Dim data() As Byte = IO.File.ReadAllBytes(file)
            Console.WriteLine("Download of {0}", context.Request.Url)
            context.Response.ContentLength64 = data.Length
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
        End While
    End Sub

End Module
