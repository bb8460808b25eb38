Imports System.Net
Imports System.Net.Sockets

''' <summary>Menu ? > Update against the download-server stand-in, reached through http_proxy.</summary>
Module UpdateTests

    Private Server As Process
    ''' <summary>
    ''' Each test process gets its own served directory, named by its process id and created once
    ''' when the module initialises.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ixdim-downloads-" & Process.GetCurrentProcess().Id)).FullName
    Private Port As Integer

    ''' <summary>Puts the version file on the stand-in (Nothing: none), starting the stand-in if it is not running.</summary>
    Sub Serve(version As String)
        Dim file = Path.Combine(Folder, "ixdim.version")
        If version Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, version & vbLf)
        ' A running server is reused, so later calls only rewrite the version file and keep the
        ' same port and proxy setting.
        If Server IsNot Nothing AndAlso Not Server.HasExited Then Return
        ' The port is picked once. Binding port 0 lets the OS assign a free loopback port, which
        ' is released again for the server. Setting http_proxy to that port sends the program's
        ' update requests to the local server.
        If Port = 0 Then
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Port = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port)
        End If
        Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DownloadServer.exe") & """ " & Port & " """ & Folder & """") With {.UseShellExecute = False})
        Dim watch = Stopwatch.StartNew()
        ' This polls by connecting every 100 ms. After 10 seconds the exception filter no longer
        ' matches, so the SocketException escapes.
        Do
            Try
                Using New TcpClient("127.0.0.1", Port)
                End Using
                Return
            Catch ex As SocketException When watch.ElapsedMilliseconds < 10000
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Sub VersionComparison()
        Dim main As New iXDim.Form1
        Serve("1.1.20")
        Same(1, main.isCurrentVersion(), "1.1.20 is padded to 10120, older than 1.2.3")
        Serve("1.3")
        Same(2, main.isCurrentVersion(), "fewer than three parts")
        Serve("1.2.0000003")
        Same(2, main.isCurrentVersion(), "longer than ten characters")
    End Sub

    Sub UpdateMenu()
        Dim main = ShowMain()
        Dim check As Action = AddressOf main.ToolStripMenuItem_2_Update.PerformClick
        Try
            Serve("1.12.3")
            Same("iXDim 1.2.3" & vbCrLf & vbCrLf & "A new version is available!" & vbCrLf & vbCrLf & "Version: 1.12.3" & vbCrLf & vbCrLf & "Open the homepage?",
                 Boxes(check, "Cancel").Single())
            Serve("1.2.3")
            Same("The program is up to date!", Boxes(check).Single())
            Serve(Nothing)
            Same("The update check failed!", Boxes(check).Single(), "no version file")
            ' A valid version file is written before the kill, so the failure message can only
            ' come from the unreachable server.
            Serve("1.12.3")
            Server.Kill()
            Server.WaitForExit()
            Same("The update check failed!", Boxes(check).Single(), "server stopped")
        Finally
            ' This kills the server if it is still running, so it does not outlive the test.
            If Not Server.HasExited Then Server.Kill()
        End Try
    End Sub

End Module
