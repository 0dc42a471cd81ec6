Imports System.Net
Imports EvdeLix

Public Class UpdaterTests
    ''' <summary>
    ''' Check opens a new updater and waits up to 10 seconds for the download button to become
    ''' enabled, which marks the end of the check; it returns the status text joined by a space to
    ''' the value in lvInfo's second row.
    ''' </summary>
    Private Shared Function Check() As String
        Dim Updater As New frmUpdater
        Updater.Show()
        ReplayFile.WaitFor(Function() Updater.cmdDownload.Enabled, 10)
        ' Assigning the function's name sets its result, so Close still runs afterwards.
        Check = Updater.lblStatus.Text & " " & Updater.lvInfo.Items(1).SubItems(1).Text
        Updater.Close()
    End Function

    <Fact>
    Public Sub ComparesTheServersVersionWithItsOwn()
        Dim Folder As String = ReplayFile.NewFolder()
        Dim VersionFile As String = Path.Combine(Folder, "EvdeLix .NET.txt")
        File.WriteAllText(VersionFile, "last version is 1.4")
        ' Binding to port 0 lets the system pick a free port, which is read and then released for
        ' the server process to use.
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        Dim ServerProgram As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/UpdateServer/bin/UpdateServer.exe"))
        Dim Server As Process = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}", ServerProgram, Folder, Port)) With {.UseShellExecute = False})
        ' As http_proxy does for the program, the proxy hands the updater's requests to the stand-in.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Port)
        Try
            ' The server starts in the background, so the test tries TCP connections until one
            ' succeeds, for up to 10 seconds, before the first check runs.
            Assert.True(ReplayFile.WaitFor(Function()
                                               Try
                                                   Using New Sockets.TcpClient("127.0.0.1", Port)
                                                   End Using
                                                   Return True
                                               Catch ex As Sockets.SocketException
                                                   Return False
                                               End Try
                                           End Function, 10))
            ' The server's 1.4 counts as newer and 1.3 does not; a file without the version line
            ' reports that no version file was found.
            Assert.Equal("Доступна новая версия 1.4", Check())
            File.WriteAllText(VersionFile, "last version is 1.3")
            Assert.Equal("Программа не нуждается в обновлении 1.3", Check())
            File.WriteAllText(VersionFile, "none")
            Assert.StartsWith("Файл версии не найден", Check())
        Finally
            ' Killing the server in Finally keeps it from outliving a failed assert.
            Server.Kill()
        End Try
        Server.WaitForExit()
        ' With the server gone, the updater gives the same "file not found" status as for a file
        ' without a version.
        Assert.StartsWith("Файл версии не найден", Check())

        ' A server may send the file with no Content-Length, ending it by closing the connection.
        Dim Bare As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Bare.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(Bare.LocalEndpoint, IPEndPoint).Port)
        ' The thread answers a single request by hand with an HTTP/1.0 reply that has no
        ' Content-Length, and the end of the Using closes the connection to end the body.
        Dim Answer As New Threading.Thread(Sub()
                                               Using Client As Sockets.TcpClient = Bare.AcceptTcpClient(), Stream As Sockets.NetworkStream = Client.GetStream()
                                                   Dim Request(4095) As Byte
                                                   ' One Read takes up to 4096 bytes of the request,
                                                   ' and the request is never parsed.
                                                   Stream.Read(Request, 0, Request.Length)
                                                   Dim Reply() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & "last version is 1.4")
                                                   Stream.Write(Reply, 0, Reply.Length)
                                               End Using
                                           End Sub)
        Answer.Start()
        Assert.Equal("Доступна новая версия 1.4", Check())
        Bare.Stop()
    End Sub
End Class
