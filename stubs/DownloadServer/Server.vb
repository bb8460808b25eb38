' Stand-in for the maker's download server, which cannot be reached here. A small HTTP server on
' 127.0.0.1 that serves the files of one folder by the requested path's file name, and answers 404
' for what the folder lacks. Reached through http_proxy, it takes the program's own URL as it is.
' Start: mono DownloadServer.exe PORT FOLDER
Module Server

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream)
                ' The request line names the path, through a proxy as a whole URL.
                Dim request = reader.ReadLine()
                If request Is Nothing Then Continue Do
                Dim target = request.Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Dim file = Path.Combine(args(1), Path.GetFileName(New Uri(New Uri("http://127.0.0.1/"), target).AbsolutePath))
                Dim status = "200 OK"
                Dim body As Byte() = {}
                If IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file) Else status = "404 Not Found"
                Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
