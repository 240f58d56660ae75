' Stand-in for the download servers the programs name (content.makersite.example,
' www.uploadcentral.com, content.brightfield.example, files.example, content.files.example,
' content.example), which can't be reached here. It listens on 127.0.0.1 as the HTTP proxy that
' http_proxy names and serves the files of a folder laid out as <folder>/<host>/<path>, or 404.
' An https address comes as CONNECT host:443: the tunnel is granted and spoken in TLS with the
' self-signed certificate for these hosts beside this program (cert.pfx; machine.sh makes Mono
' trust cert.pem), and the request inside it is served by the CONNECT host.
' Usage: ContentServer.exe <port, 0 for any free one> <folder>; it prints the port it took.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Module ContentServer
    Private ReadOnly certificate As New X509Certificate2(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cert.pfx"), "")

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
            Answer(client.GetStream(), root, Nothing)
        End Using
    End Sub

    ' Answers one request read from the stream; tunnel is the host of the CONNECT it came through.
    Private Sub Answer(ByVal stream As Stream, ByVal root As String, ByVal tunnel As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        Dim host As String = tunnel
        Dim line As String = reader.ReadLine()
        Do While Not String.IsNullOrEmpty(line)
            If tunnel Is Nothing AndAlso line.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = line.Substring(5).Trim()
            line = reader.ReadLine()
        Loop
        If requestLine Is Nothing Then Exit Sub
        Dim target As String = requestLine.Split(" "c)(1)
        If requestLine.StartsWith("CONNECT ") Then
            Dim established As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
            stream.Write(established, 0, established.Length)
            Using tls As New SslStream(stream)
                tls.AuthenticateAsServer(certificate)
                Answer(tls, root, target.Split(":"c)(0))
            End Using
            Exit Sub
        End If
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
        Catch ex As Exception
            ' The client stopped reading (a cancelled download); over TLS the IOException comes
            ' wrapped in an AggregateException.
        End Try
    End Sub
End Module
