' Stand-in for the download servers the programs name (content.makersite.example,
' www.uploadcentral.com, content.brightfield.example, files.example, content.files.example),
' which can't be reached here. It listens on 127.0.0.1 as the HTTP proxy that http_proxy names
' and serves the files of a folder laid out as <folder>/<host>/<path>, or 404.
' Usage: ContentServer.exe <port, 0 for any free one> <folder>; it prints the port it took.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module ContentServer
    Sub Main(ByVal args As String())
        Dim root As String = Path.GetFullPath(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine(CType(listener.LocalEndpoint, IPEndPoint).Port)
        Console.Out.Flush()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client, root))
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient, ByVal root As String)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Dim host As String = Nothing
            Dim line As String = reader.ReadLine()
            Do While Not String.IsNullOrEmpty(line)
                If line.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = line.Substring(5).Trim()
                line = reader.ReadLine()
            Loop
            If requestLine Is Nothing Then Exit Sub
            Dim target As String = requestLine.Split(" "c)(1)
            ' A proxy request carries the whole address; a direct one only the path.
            Dim url As Uri = If(target.StartsWith("http://"), New Uri(target), New Uri("http://" & host & target))
            Dim file As String = Path.GetFullPath(Path.Combine(root, url.Host & Uri.UnescapeDataString(url.AbsolutePath)))
            Dim body As Byte() = Nothing
            If file.StartsWith(root & Path.DirectorySeparatorChar) AndAlso IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file)
            Dim status As String = If(body Is Nothing, "404 Not Found", "200 OK")
            If body Is Nothing Then body = Encoding.ASCII.GetBytes("Not found")
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf &
                                                         "Content-Type: application/octet-stream" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Try
                stream.Write(head, 0, head.Length)
                If Not requestLine.StartsWith("HEAD ") Then stream.Write(body, 0, body.Length)
            Catch ex As IOException
                ' The client stopped reading (a cancelled download).
            End Try
        End Using
    End Sub
End Module
