Imports System.Net
Imports System.Text
Imports MirDotNet

' Check for updates: the CRC the download is checked with, and the download itself.
Public Class UpdateTests

    <Fact>
    Public Sub Crc32IsStandardAndPaddedToEightUpperCaseDigits()
        ' CBF43926 is the standard CRC-32 check value for the ASCII digits 1 to 9. The second call
        ' below passes a file path instead of bytes.
        Assert.Equal("CBF43926", Crc.CreateCrc32(Encoding.ASCII.GetBytes("123456789")))
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "ae")
        ' The CRC of ae has leading zero digits, so the expected text shows the result padded to
        ' eight upper-case digits.
        Assert.Equal("00E7DDCE", Crc.CreateCrc32(file))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub DownloadsTheUpdateFileFromALoopbackServer()
        ' content(70000) holds 70001 bytes, and the fixed seed 24 makes them the same on every
        ' run.
        Dim content(70000) As Byte
        Call New Random(24).NextBytes(content)
        Dim port As Integer
        ' StartServer returns the port it chose through its ByRef argument.
        Dim server As HttpListener = StartServer("MirDotNet-1.0.0.1.zip", content, port)
        Dim target As String = Path.GetTempFileName()
        Try
            ' Direct downloads always go to port 80, so the test server is reached as the downloader's proxy.
            Dim downloader As New FileDownloader With {.UseProxy = True, .ProxyAddress = IPAddress.Loopback.ToString(), .ProxyPort = port}
            downloader.DownloadUrl = "http://" & IPAddress.Loopback.ToString() & "/MirDotNet-1.0.0.1.zip"
            Assert.True(downloader.DoDownload(target))
            Assert.Equal(content, IO.File.ReadAllBytes(target))
            ' The server answers 404 for any other path, and the downloader then reports failure.
            downloader.DownloadUrl = "http://" & IPAddress.Loopback.ToString() & "/missing.zip"
            Assert.False(downloader.DoDownload(target))
        Finally
            server.Close()
            IO.File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub ADownloadWithItsHeaderInPiecesAndCutShortIsNotReportedAsComplete()
        ' Port 0 lets the system pick a free port, and a raw socket lets the test control exactly
        ' how the reply bytes arrive.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' The HEAD reply is whole; the GET reply's header comes in two pieces and its body stops at 10 of the 100 bytes promised.
        Dim replies = New String()() {New String() {"HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 100" & vbCrLf & vbCrLf},
                                      New String() {"HTTP/1.1 200 OK" & vbCrLf, "Content-Length: 100" & vbCrLf & vbCrLf & "0123456789"}}
        ' The connections are served in order, first the HEAD and then the GET. Each request is
        ' read once into a throwaway buffer, and the 200 ms pause after each piece makes the
        ' pieces arrive separately.
        Threading.Tasks.Task.Run(Sub()
                                     For Each pieces In replies
                                         Using client = listener.AcceptTcpClient()
                                             client.GetStream().Read(New Byte(1023) {}, 0, 1024)
                                             For Each piece In pieces
                                                 client.GetStream().Write(Encoding.ASCII.GetBytes(piece), 0, piece.Length)
                                                 Threading.Thread.Sleep(200)
                                             Next
                                         End Using
                                     Next
                                 End Sub)
        Dim target As String = Path.GetTempFileName()
        Try
            Dim downloader As New FileDownloader With {.UseProxy = True, .ProxyAddress = IPAddress.Loopback.ToString(), .ProxyPort = port}
            downloader.DownloadUrl = "http://" & IPAddress.Loopback.ToString() & "/MirDotNet-1.0.0.1.zip"
            ' The download runs on its own task, so a downloader that waits forever for the
            ' missing 90 bytes fails the 20-second Wait instead of stalling the test.
            Dim download = Threading.Tasks.Task.Run(Function() downloader.DoDownload(target))
            Assert.True(download.Wait(20000))
            Assert.False(download.Result)
        Finally
            listener.Stop()
            IO.File.Delete(target)
        End Try
    End Sub

    ' Serves one file (HEAD and GET) on a free loopback port; anything else is 404.
    Private Shared Function StartServer(ByVal name As String, ByVal content As Byte(), ByRef port As Integer) As HttpListener
        ' Binding port 0 and stopping at once finds a port that was free a moment ago, which the
        ' HttpListener then claims.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener()
        ' An HttpListener prefix must end with a slash.
        listener.Prefixes.Add("http://" & IPAddress.Loopback.ToString() & ":" & port & "/")
        listener.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Try
                                         Do
                                             ' When server.Close() stops the listener, GetContext
                                             ' throws and the empty Catch ends the serving task.
                                             Dim context As HttpListenerContext = listener.GetContext()
                                             If context.Request.Url.AbsolutePath = "/" & name Then
                                                 ' HEAD gets the same Content-Length as GET but no
                                                 ' body.
                                                 context.Response.ContentLength64 = content.Length
                                                 If context.Request.HttpMethod = "GET" Then context.Response.OutputStream.Write(content, 0, content.Length)
                                             Else
                                                 context.Response.StatusCode = 404
                                             End If
                                             context.Response.Close()
                                         Loop
                                     Catch ex As Exception
                                     End Try
                                 End Sub)
        Return listener
    End Function

End Class
