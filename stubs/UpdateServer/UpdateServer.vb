' Stand-in for the update server (www.vendor.example), which can't be reached here.
' Serves the files of a folder over plain HTTP on a loopback port, to direct requests and to
' proxy-style ones (GET http://host/path), so the program reaches it through http_proxy:
'   mono UpdateServer.exe PORT FOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module UpdateServer
    Public Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("Serving " & args(1) & " on 127.0.0.1:" & args(0))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request() As String = (reader.ReadLine() & "  ").Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop
                Dim target As String = request(1)
                If target.StartsWith("http://") Then target = New Uri(target).AbsolutePath
                Dim file As String = Path.Combine(args(1), Uri.UnescapeDataString(target).TrimStart("/"c))
                Dim status As String = "404 Not Found"
                Dim body() As Byte = Encoding.ASCII.GetBytes("Not Found")
                If request(0) = "GET" AndAlso IO.File.Exists(file) Then
                    status = "200 OK"
                    body = IO.File.ReadAllBytes(file)
                End If
                Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
                Console.WriteLine(request(0) & " " & request(1) & " " & status)
            End Using
        Loop
    End Sub
End Module
