' Stand-in for the image board web server, which can't be had here. It serves the files under the
' folder it is given by the request's path, whatever host the request names, and answers 404 for
' any other path. It listens on 127.0.0.1; the program reaches it through the http_proxy setting,
' so links to the image host reach it too.
Public Class BoardServer
    Private ReadOnly _root As String
    Private ReadOnly _listener As TcpListener

    ''' <summary>Starts serving root on 127.0.0.1; port 0 takes any free port.</summary>
    Public Sub New(ByVal root As String, ByVal port As Integer)
        _root = root
        _listener = New TcpListener(IPAddress.Loopback, port)
        _listener.Start()
        Dim acceptor As New Thread(AddressOf Serve)
        acceptor.IsBackground = True
        acceptor.Start()
    End Sub

    ReadOnly Property Port As Integer
        Get
            Return CType(_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Do
            Dim client As TcpClient = _listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Answer(client))
        Loop
    End Sub

    Private Sub Answer(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim target As String = reader.ReadLine().Split(" "c)(1)
            Do While reader.ReadLine() <> ""
            Loop
            ' A proxy request names the whole URL; only its path counts.
            Dim url As Uri = Nothing
            If Uri.TryCreate(target, UriKind.Absolute, url) Then target = url.AbsolutePath
            Dim file As String = Path.Combine(_root, Uri.UnescapeDataString(target).TrimStart("/"c))
            Dim found As Boolean = IO.File.Exists(file)
            Console.WriteLine(If(found, "200 ", "404 ") & target)
            Dim body As Byte() = If(found, IO.File.ReadAllBytes(file), Encoding.ASCII.GetBytes("Not Found"))
            Dim head As Byte() = Encoding.ASCII.GetBytes(If(found, "HTTP/1.1 200 OK", "HTTP/1.1 404 Not Found") & vbCrLf &
                "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub

    ''' <summary>BoardServer folder [port]: serves folder on 127.0.0.1:port (8080 when not given).</summary>
    Shared Sub Main(ByVal args As String())
        Dim server As New BoardServer(args(0), If(args.Length > 1, CInt(args(1)), 8080))
        Console.WriteLine("Serving " & args(0) & " on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
