' A stand-in for the product-updates web service (updates_v2) that MirDotNet's Help > Check for updates asks
' through ProductUpdatesService.updates_v2SoapClient. It listens on http://127.0.0.1:<port>/ and
' - answers the two SOAP 1.1 calls (basicHttpBinding) IsProductUpdateAvailable and GetUpdateInformation from a
'   folder of update files named <name>-<version>.zip (e.g. MirDotNet-4.1.0.0.zip): the newest version there is
'   offered when it is newer than the productVersion asked about, with the file's address on this listener and
'   its CRC32 computed by the program's own Crc.vb;
' - serves those files over HTTP (HEAD and GET), as FileDownloader fetches them.
' Start: mono UpdateService.exe [port (default 80)] [folder (default ./updates)]
' FileDownloader always connects to port 80, so downloads need the stand-in on port 80.
Module Program

    Private Const ServiceNamespace As String = "http://www.gartano.com/productupdatesservice/updates_v2"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private _port As Integer = 80
    Private _folder As String = "updates"

    Sub Main(ByVal args() As String)
        If args.Length > 0 Then _port = CInt(args(0))
        If args.Length > 1 Then _folder = args(1)
        _folder = Path.GetFullPath(_folder)
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & _port & "/")
        listener.Start()
        Console.WriteLine("Update service stand-in on http://127.0.0.1:" & _port & "/ serving " & _folder)
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Try
                If context.Request.HttpMethod = "POST" Then
                    AnswerSoap(context)
                Else
                    ServeFile(context)
                End If
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Try
                    WriteSoap(context, 500, New XElement(XName.Get("Fault", SoapNamespace), New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message)))
                Catch
                End Try
            End Try
        Loop
    End Sub

    ' The newest <name>-<version>.zip in the folder, or Nothing when there is none.
    Private Function NewestUpdateFile(ByRef newestVersion As Version) As String
        Dim newest As String = Nothing
        newestVersion = Nothing
        If Not Directory.Exists(_folder) Then Return Nothing
        For Each file As String In Directory.GetFiles(_folder, "*-*.zip")
            Dim name As String = Path.GetFileNameWithoutExtension(file)
            Dim fileVersion As Version = Nothing
            If Version.TryParse(name.Substring(name.LastIndexOf("-"c) + 1), fileVersion) AndAlso (newestVersion Is Nothing OrElse fileVersion > newestVersion) Then
                newestVersion = fileVersion
                newest = file
            End If
        Next
        Return newest
    End Function

    Private Sub AnswerSoap(ByVal context As Net.HttpListenerContext)
        Dim ns As XNamespace = ServiceNamespace
        Dim request As XElement = XDocument.Load(context.Request.InputStream).Root.Element(XName.Get("Body", SoapNamespace)).Elements().First()
        Dim askedVersion As Version = Version.Parse(request.Element(ns + "productVersion").Value)
        Dim newestVersion As Version = Nothing
        Dim newest As String = NewestUpdateFile(newestVersion)
        Dim available As Boolean = newest IsNot Nothing AndAlso newestVersion > askedVersion
        Console.WriteLine(request.Name.LocalName & " " & askedVersion.ToString & " -> " & If(available, Path.GetFileName(newest), "no update"))
        Select Case request.Name.LocalName
            Case "IsProductUpdateAvailable"
                WriteSoap(context, 200, <IsProductUpdateAvailableResponse xmlns="http://www.gartano.com/productupdatesservice/updates_v2">
                                            <IsProductUpdateAvailableResult><%= If(available, "true", "false") %></IsProductUpdateAvailableResult>
                                        </IsProductUpdateAvailableResponse>)
            Case "GetUpdateInformation"
                Dim answer As XElement = <GetUpdateInformationResponse xmlns="http://www.gartano.com/productupdatesservice/updates_v2"/>
                If available Then
                    Dim fileUrl As String = New UriBuilder("http", context.Request.Url.Host, _port, "/" & Path.GetFileName(newest)).Uri.AbsoluteUri
                    answer.Add(<GetUpdateInformationResult xmlns="http://www.gartano.com/productupdatesservice/updates_v2">
                                   <UpdateVersion><%= newestVersion.ToString %></UpdateVersion>
                                   <UpdateFiles><string><%= fileUrl %></string></UpdateFiles>
                                   <CRCFiles><string><%= Crc.CreateCrc32(newest) %></string></CRCFiles>
                               </GetUpdateInformationResult>)
                End If
                WriteSoap(context, 200, answer)
            Case Else
                Throw New InvalidOperationException("Unknown operation " & request.Name.LocalName)
        End Select
    End Sub

    Private Sub WriteSoap(ByVal context As Net.HttpListenerContext, ByVal status As Integer, ByVal body As XElement)
        Dim soap As XNamespace = SoapNamespace
        Dim envelope As New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNamespace), New XElement(soap + "Body", body))
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    ' HEAD and GET of /<file name> in the folder.
    Private Sub ServeFile(ByVal context As Net.HttpListenerContext)
        Dim file As String = Path.Combine(_folder, Path.GetFileName(Uri.UnescapeDataString(context.Request.Url.AbsolutePath)))
        Console.WriteLine(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath)
        If Not IO.File.Exists(file) Then
            context.Response.StatusCode = 404
            context.Response.Close()
            Return
        End If
        Dim bytes As Byte() = IO.File.ReadAllBytes(file)
        context.Response.ContentType = "application/octet-stream"
        context.Response.ContentLength64 = bytes.Length
        If context.Request.HttpMethod = "GET" Then context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

End Module
