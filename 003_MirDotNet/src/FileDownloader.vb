''' <summary>
''' Download a file via HTTP directly to a specific file
''' </summary>
''' <remarks></remarks>
Friend Class FileDownloader

#Region " Class Variables "
    ''' <summary>
    ''' Set only by SetServerIpEndPoint, which GetHeaderInformation calls; DoDownload runs
    ''' GetHeaderInformation first, so the GET goes to the same endpoint as the HEAD. That endpoint
    ''' is the proxy when UseProxy is on, otherwise the URL's host on port 80.
    ''' </summary>
    Private _theServerEndPoint As System.Net.IPEndPoint
    ''' <summary>
    ''' Reset to False at the start of every DoDownload and set by StopDownload. The receive loop
    ''' checks it only before each Receive, so a stop takes effect once the pending Receive returns.
    ''' </summary>
    Private _shouldStopDownload As Boolean = False
#End Region

#Region " Class Enums "
    ''' <summary>
    ''' Entire sends a plain GET and requires status 200 in the reply; Range adds a Range header and
    ''' requires 206.
    ''' </summary>
    Public Enum DownloadRequestMethod
        Entire = 0
        Range = 1
    End Enum
#End Region

#Region " Class Events "
    ''' <summary>
    ''' PartialComplete is raised on a stop, or on an exception after some body bytes were written;
    ''' otherwise Failed. BytesRecieved fires only for chunks after the one that held the end of the
    ''' header, so body bytes in that first chunk are counted in totalBytes but not reported on
    ''' their own.
    ''' </summary>
    Event PartialComplete(ByVal uniqueID As Integer, ByVal totalBytes As Integer)
    Event Completed(ByVal uniqueID As Integer, ByVal totalBytes As Integer)
    Event Failed(ByVal uniqueID As Integer, ByVal reason As String)
    Event BytesRecieved(ByVal uniqueID As Integer, ByVal bytes As Integer, ByVal totalBytes As Integer)
    Event BytesToDownload(ByVal uniqueID As Integer, ByVal totalBytes As Integer)
#End Region

#Region " Class Properties "
    Private _downloadUrl As String = ""
    Public Property DownloadUrl() As String
        Get
            Return _downloadUrl
        End Get
        Set(ByVal value As String)
            _downloadUrl = value
        End Set
    End Property
    ''' <summary>
    ''' Filled by GetHeaderInformation from DownloadUrl: everything between "://" and the next "/".
    ''' It is sent as the Host header and, without a proxy, resolved through DNS.
    ''' </summary>
    Private _theWebServer As String = ""
    Public ReadOnly Property TheWebServer() As String
        Get
            Return _theWebServer
        End Get
    End Property
    Private _destinationFile As String = ""
    Public Property DestinationFile() As String
        Get
            Return _destinationFile
        End Get
        Set(ByVal value As String)
            _destinationFile = value
        End Set
    End Property
    ''' <summary>
    ''' Never read by the download logic itself; it is only passed back in every event so listeners
    ''' can tell several downloaders apart.
    ''' </summary>
    Private _uniqueID As Integer = -1
    Public Property UniqueID() As Integer
        Get
            Return _uniqueID
        End Get
        Set(ByVal value As Integer)
            _uniqueID = value
        End Set
    End Property
    Private _downloadRequestType As DownloadRequestMethod = DownloadRequestMethod.Entire
    Public Property DownloadRequestType() As DownloadRequestMethod
        Get
            Return _downloadRequestType
        End Get
        Set(ByVal value As DownloadRequestMethod)
            _downloadRequestType = value
        End Set
    End Property
    ''' <summary>
    ''' Written verbatim into "Range: bytes=start-end". The -1 defaults are only replaced by the
    ''' range constructor or the properties, and they are sent only in Range mode.
    ''' </summary>
    Private _rangeStart As Integer = -1
    Public Property RangeStart() As Integer
        Get
            Return _rangeStart
        End Get
        Set(ByVal value As Integer)
            _rangeStart = value
        End Set
    End Property
    Private _rangeEnd As Integer = -1
    Public Property RangeEnd() As Integer
        Get
            Return _rangeEnd
        End Get
        Set(ByVal value As Integer)
            _rangeEnd = value
        End Set
    End Property
    ''' <summary>
    ''' Shared by both requests. GetHeaderInformation fills it from the HEAD reply, and DoDownload
    ''' then overwrites HeaderString with the GET reply header, which re-parses fields and status.
    ''' </summary>
    Private _responseHeader As New ResponseHeader()
    Public ReadOnly Property ResponseHeader() As ResponseHeader
        Get
            Return _responseHeader
        End Get
    End Property

    Private _usingProxy As Boolean = False
    Public Property UseProxy() As Boolean
        Get
            Return _usingProxy
        End Get
        Set(ByVal value As Boolean)
            _usingProxy = value
        End Set
    End Property
    Private _proxyAddress As String = ""
    Public Property ProxyAddress() As String
        Get
            Return _proxyAddress
        End Get
        Set(ByVal value As String)
            _proxyAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Used only when UseProxy is True; a direct connection always uses port 80.
    ''' </summary>
    Private _proxyPort As Integer = 80
    Public Property ProxyPort() As Integer
        Get
            Return _proxyPort
        End Get
        Set(ByVal value As Integer)
            _proxyPort = value
        End Set
    End Property
#End Region

#Region " Constructors "
    Public Sub New()

    End Sub
    Public Sub New(ByVal theDownloadUrl As String)
        _downloadUrl = theDownloadUrl
        _downloadRequestType = DownloadRequestMethod.Entire
    End Sub
    ''' <summary>
    ''' Chains to the URL constructor, then switches to Range mode. Start and end are not checked
    ''' against each other or against the file size.
    ''' </summary>
    Public Sub New(ByVal theDownloadUrl As String, ByVal theRangeStart As Integer, ByVal theRangeEnd As Integer)
        Me.New(theDownloadUrl)
        _rangeStart = theRangeStart
        _rangeEnd = theRangeEnd
        _downloadRequestType = DownloadRequestMethod.Range
    End Sub
#End Region

#Region " Public Methods "
    Public Function DoDownload(ByVal theDestinationFile As String) As Boolean
        _destinationFile = theDestinationFile
        Return DoDownload()
    End Function
    ''' <summary>
    ''' The steps run in a fixed order: require a destination, send a HEAD and require 200, reject
    ''' servers that declare "Accept-Ranges: none" in Range mode, create the file, then GET and
    ''' stream the body. Every failure raises one event and returns False; only a full body returns
    ''' True after Completed.
    ''' </summary>
    Public Function DoDownload() As Boolean

        _shouldStopDownload = False
        ' Make sure the destination file has been specified
        If _destinationFile = "" Then
            RaiseEvent Failed(_uniqueID, "No Destination File was specified")
            Return False
        End If
        ' Retrieve the header information from the destination URL
        If Not GetHeaderInformation() Then
            RaiseEvent Failed(_uniqueID, "Failed to retrieve header information")
            Return False
        End If
        ' The HEAD must answer 200 even when a range will be requested, because HEAD carries no
        ' Range header.
        If _responseHeader.Status.StatusCode <> ResponseStatus.enumStatusCode.OK Then
            RaiseEvent Failed(_uniqueID, "Response Status was not as expected (Status Code = " & _responseHeader.Status.StatusCodeValue & ") when getting only Header Information")
            Return False
        End If
        ' Verify we can proceed with download
        If _downloadRequestType = DownloadRequestMethod.Range Then
            ' Only an explicit "none", compared case-insensitively, stops the download; a missing
            ' Accept-Ranges header lets it continue.
            Dim acceptRange As String = Me.ResponseHeader.HeaderFields.Item("Accept-Ranges")
            If acceptRange IsNot Nothing AndAlso acceptRange.ToUpper = "NONE" Then
                RaiseEvent Failed(_uniqueID, "The server does not accept range values")
                Return False
            End If
        End If

        Dim fileStream As IO.FileStream
        Try
            ' FileMode.Create truncates an existing file, so each call starts the destination from
            ' zero. A range download writes its bytes from offset 0 of the file, not at
            ' RangeStart.
            fileStream = New IO.FileStream(_destinationFile, IO.FileMode.Create, IO.FileAccess.Write)
        Catch ex As Exception
            RaiseEvent Failed(_uniqueID, "Filestream at destination = " & _destinationFile & " failed to be created")
            Return False
        End Try

        ' Begin the download
        Dim socket As Net.Sockets.Socket = Nothing
        Dim totalBytesRead As Integer = 0
        Try
            socket = New Net.Sockets.Socket(_theServerEndPoint.AddressFamily, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
            socket.Connect(_theServerEndPoint)
            If socket Is Nothing Then
                RaiseEvent Failed(_uniqueID, "Socket Failed to Initialise!")
                fileStream.Flush()
                fileStream.Close()
                fileStream = Nothing
                Return False
            End If

            Dim connected As Boolean = socket.Connected
            If connected Then
                ' The full DownloadUrl, including scheme and host, is sent as the request target,
                ' followed by a Host header built from the parsed host.
                Dim getRequest As String = "GET "
                getRequest += _downloadUrl
                getRequest += " HTTP/1.1" & ControlChars.CrLf
                getRequest += "Host: " & _theWebServer & ControlChars.CrLf
                ' If necessary, set the range
                If _downloadRequestType = DownloadRequestMethod.Range Then
                    getRequest += "Range: bytes=" & _rangeStart & "-" & _rangeEnd & ControlChars.CrLf
                End If
                ' The empty line ends the request headers; the server does not answer until it
                ' arrives.
                getRequest += ControlChars.CrLf
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim getRequestBytes As Byte() = encoder.GetBytes(getRequest)
                Dim bytesSent As Integer = socket.Send(getRequestBytes)
                ' Each Receive returns at most 1024 bytes, so the header and body arrive in chunks
                ' of up to this size.
                Dim byteContainer(1023) As Byte
                Dim headerString As String = ""
                Dim headerComplete As Boolean = False
                Dim downloadComplete As Boolean = False
                Dim bodyLength As Integer = 0
                Dim bytesRead As Integer
                While downloadComplete = False
                    ' Stop requested - need to break here
                    If _shouldStopDownload = True Then
                        socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                        socket.Close()
                        socket = Nothing
                        fileStream.Flush()
                        fileStream.Close()
                        fileStream = Nothing
                        RaiseEvent PartialComplete(_uniqueID, totalBytesRead)
                        Return False
                    End If
                    bytesRead = socket.Receive(byteContainer)
                    ' Receive returns 0 only when the server closes the connection. Throwing sends
                    ' control to the Catch below, which reports PartialComplete or Failed
                    ' depending on how many body bytes were saved.
                    If bytesRead = 0 Then
                        Throw New IO.IOException("The connection closed before the download completed")
                    End If
                    If headerComplete = False Then
                        ' The search for CRLF CRLF covers only the current chunk. ASCII decoding
                        ' maps one byte to one character, so eohPos is also the byte offset of the
                        ' terminator inside byteContainer.
                        Dim eohPos As Integer = encoder.GetString(byteContainer, 0, bytesRead).IndexOf(ControlChars.CrLf & ControlChars.CrLf)
                        If eohPos >= 0 Then
                            ' The full header is the text of earlier chunks plus this chunk up to
                            ' the terminator. Assigning it to HeaderString re-parses it, replacing
                            ' the values from the HEAD reply.
                            headerString += encoder.GetString(byteContainer, 0, bytesRead).Substring(0, eohPos)
                            _responseHeader.HeaderString = headerString
                            headerComplete = True
                            ' check the status code 
                            Select Case _downloadRequestType
                                Case DownloadRequestMethod.Entire
                                    If _responseHeader.Status.StatusCode <> ResponseStatus.enumStatusCode.OK Then
                                        ' error
                                        RaiseEvent Failed(_uniqueID, "Response Status was not as expected (Status Code = " & _responseHeader.Status.StatusCodeValue & ")")
                                        socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                                        socket.Close()
                                        socket = Nothing
                                        fileStream.Flush()
                                        fileStream.Close()
                                        fileStream = Nothing
                                        Return False
                                    End If
                                Case DownloadRequestMethod.Range
                                    If _responseHeader.Status.StatusCode <> ResponseStatus.enumStatusCode.Partial_Content Then
                                        ' error
                                        RaiseEvent Failed(_uniqueID, "Response Status was not as expected (Status Code = " & _responseHeader.Status.StatusCodeValue & ")")
                                        socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                                        socket.Close()
                                        socket = Nothing
                                        fileStream.Flush()
                                        fileStream.Close()
                                        fileStream = Nothing
                                        Return False
                                    End If
                            End Select
                            ' Get body length and report to listeners
                            If _responseHeader.HeaderFields.Item("Content-Length") Is Nothing Then
                                Throw New IO.IOException("The response has no Content-Length")
                            End If
                            bodyLength = CInt(_responseHeader.HeaderFields.Item("Content-Length"))
                            RaiseEvent BytesToDownload(_uniqueID, bodyLength)
                            ' and write the rest of the bytes down to file
                            If bytesRead - (eohPos + 4) <> 0 Then
                                fileStream.Write(byteContainer, eohPos + 4, bytesRead - (eohPos + 4))
                            End If
                            totalBytesRead += (bytesRead - (eohPos + 4))
                        Else
                            ' Means we haven't found the header terminator in this packet (or any packet yet)
                            ' so just add the string to the header
                            headerString += encoder.GetString(byteContainer, 0, bytesRead)
                        End If
                    Else
                        ' Header complete, so we are reading the body now, so just strip out the bytes!
                        fileStream.Write(byteContainer, 0, bytesRead)
                        totalBytesRead += bytesRead
                        ' Report bytes read back to caller
                        RaiseEvent BytesRecieved(_uniqueID, bytesRead, totalBytesRead)
                    End If

                    ' Completion is judged only by the count. With Content-Length 2000, the first
                    ' chunk brings 720, the next brings 1744, and the third reaches 2000 or more
                    ' and ends the loop.
                    If headerComplete AndAlso totalBytesRead >= bodyLength Then
                        downloadComplete = True
                    End If
                End While
            End If
            ' Normal exit: the connection and file are closed before the result is reported, so
            ' listeners of Completed find the file closed.
            socket.Shutdown(Net.Sockets.SocketShutdown.Both)
            socket.Close()
            socket = Nothing
            fileStream.Flush()
            fileStream.Close()
            fileStream = Nothing
            ' Reached only when Connect returned without leaving the socket connected; nothing was
            ' sent, and the empty file created above remains.
            If Not connected Then
                RaiseEvent Failed(_uniqueID, "Socket Failed to Connect to Server!")
                Return False
            End If
        Catch ex As Exception
            ' Errors while closing are swallowed so the cleanup of the file and the event below
            ' still run.
            If socket IsNot Nothing Then
                Try
                    socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                    socket.Close()
                Catch ex2 As Exception
                End Try
                socket = Nothing
            End If
            fileStream.Flush()
            fileStream.Close()
            fileStream = Nothing
            ' Any saved body bytes make the outcome PartialComplete rather than Failed; in either
            ' case the method returns False.
            If totalBytesRead > 0 Then
                RaiseEvent PartialComplete(_uniqueID, totalBytesRead)
            Else
                RaiseEvent Failed(_uniqueID, "Total Failure  - " & ex.Message)
            End If
            Return False
        End Try
        RaiseEvent Completed(_uniqueID, totalBytesRead)
        Return True
    End Function

    ''' <summary>
    ''' Does not interrupt a blocked Receive or a HEAD in progress. It only raises the flag that
    ''' DoDownload's loop tests before its next read.
    ''' </summary>
    Public Sub StopDownload()
        _shouldStopDownload = True
    End Sub

    ''' <summary>
    ''' Resolves the target, connects, sends a HEAD and stores the reply in ResponseHeader. Returns
    ''' False for a URL without "://", a DNS failure, a connect failure or any exception. It does
    ''' not look at the status code; DoDownload does that.
    ''' </summary>
    Public Function GetHeaderInformation() As Boolean
        _theWebServer = GetWebDomainNameFromUrl(_downloadUrl)
        If _theWebServer = "" Then
            Return False
        End If
        ' Through a proxy the socket connects to the proxy, but the request text stays the same,
        ' with the absolute URL and the origin Host.
        If _usingProxy Then
            If Not SetServerIpEndPoint(_proxyAddress, _proxyPort) Then
                Return False
            End If
        Else
            ' Port 80 is fixed here, so a port written in the URL is not used for the connection.
            If Not SetServerIpEndPoint(_theWebServer, 80) Then
                Return False
            End If
        End If
        Dim headerString As String = ""
        Dim socket As Net.Sockets.Socket = Nothing
        Try
            socket = New Net.Sockets.Socket(_theServerEndPoint.AddressFamily, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
            socket.Connect(_theServerEndPoint)
            If socket Is Nothing Then
                Return False
            End If
            Dim connected As Boolean = socket.Connected
            If connected Then
                Dim headRequestString As String = "HEAD "
                headRequestString += _downloadUrl
                headRequestString += " HTTP/1.1" & ControlChars.CrLf
                headRequestString += "Host: " & _theWebServer & ControlChars.CrLf
                headRequestString += ControlChars.CrLf
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim headRequestByte As Byte() = encoder.GetBytes(headRequestString)
                Dim bytesSent As Integer = socket.Send(headRequestByte)
                Dim byteContainer(1023) As Byte
                Dim headerCompleted As Boolean = False
                Dim bytesRead As Integer
                ' The read ends right after a Receive when no further bytes are buffered, so the
                ' stored header is whatever had arrived by that moment.
                While headerCompleted = False
                    bytesRead = socket.Receive(byteContainer)
                    ' The raw reply, including the trailing blank lines, is kept;
                    ' ParseHeaderString skips empty lines.
                    headerString += encoder.GetString(byteContainer, 0, bytesRead)
                    If socket.Available = 0 Then
                        headerCompleted = True
                    End If
                End While
            End If
            socket.Shutdown(Net.Sockets.SocketShutdown.Both)
            socket.Close()
            socket = Nothing
            If Not connected Then
                Return False
            End If
        Catch ex As Exception
            If socket IsNot Nothing Then
                Try
                    socket.Shutdown(Net.Sockets.SocketShutdown.Both)
                    socket.Close()
                Catch ex2 As Exception
                End Try
                socket = Nothing
            End If
            Return False
        End Try
        ' We now have a header
        _responseHeader.HeaderString = headerString
        Return True

    End Function

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Resolves the name through DNS and always takes the first address returned. An empty address
    ''' list or a lookup error is caught and reported as False, leaving the previous endpoint in
    ''' place.
    ''' </summary>
    Private Function SetServerIpEndPoint(ByVal strServer As String, ByVal intPort As Integer) As Boolean
        Try
            Dim hostEntry As Net.IPHostEntry = Net.Dns.GetHostEntry(strServer)
            Dim serverEndPoint As Net.IPAddress = hostEntry.AddressList(0)
            _theServerEndPoint = New Net.IPEndPoint(serverEndPoint, intPort)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Private Function GetWebDomainNameFromUrl(ByVal strURL As String) As String
        Dim _regexUrl As New System.Text.RegularExpressions.Regex("(?<proto>\w+)://(?<wwwdomain>[^/]+)", _
                                System.Text.RegularExpressions.RegexOptions.Compiled)
        ' A URL without "://" returns "", which makes GetHeaderInformation fail before any
        ' connection.
        If _regexUrl.Match(strURL).Success Then
            Return _regexUrl.Match(strURL).Result("${wwwdomain}")
        Else
            Return ""
        End If
    End Function
#End Region

End Class

''' <summary>
''' This is a representation of the header retrieved when making a HTTP request
''' </summary>
''' <remarks></remarks>
Friend Class ResponseHeader
#Region " Constructors "
    ''' <summary>
    ''' Stores the text directly without calling ParseHeaderString, so HeaderFields and Status stay
    ''' empty until HeaderString is assigned.
    ''' </summary>
    Public Sub New(ByVal theHeaderString As String)
        _headerString = theHeaderString
    End Sub
    Public Sub New()

    End Sub
#End Region
#Region " Private class Variables"
    Private _headerString As String = ""
    ''' <summary>
    ''' NameValueCollection compares keys case-insensitively by default, so "content-length" and
    ''' "Content-Length" find the same entry. Item returns Nothing for an absent name, which the
    ''' downloader's null checks rely on.
    ''' </summary>
    Private _headers As New Collections.Specialized.NameValueCollection
    Private _statusOfResponse As New ResponseStatus()
    Private _headerLength As Integer = 0
#End Region

#Region " Public class properties "
    Public Property HeaderString() As String
        Get
            Return _headerString
        End Get
        Set(ByVal value As String)
            _headerString = value
            ' Every assignment re-parses, so fields and status always reflect the most recently
            ' assigned text.
            ParseHeaderString()
        End Set
    End Property
    Public ReadOnly Property HeaderFields() As Collections.Specialized.NameValueCollection
        Get
            Return _headers
        End Get
    End Property
    Public ReadOnly Property Status() As ResponseStatus
        Get
            Return _statusOfResponse
        End Get
    End Property
    Public Property HeaderLength() As Integer
        Get
            Return _headerLength
        End Get
        Set(ByVal value As Integer)
            _headerLength = value
        End Set
    End Property
#End Region

#Region " Private Methods "
    Private Sub ParseHeaderString()
        ' Fields and status are discarded first so values from a previous reply, such as the HEAD
        ' headers, never mix with the new one.
        _headers.Clear()
        _statusOfResponse = New ResponseStatus()
        Dim headerLines As String() = Split(_headerString, ControlChars.CrLf)
        ' Requires version, one space, digits, one space and a non-empty reason phrase. "HTTP/1.1
        ' 206 Partial Content" gives HTTP/1.1, 206 and "Partial Content"; a line like "HTTP/1.1
        ' 200" without a reason does not match.
        Dim rgxStatusLine As New System.Text.RegularExpressions.Regex("^(?<httpversion>[^ ]+)[ ](?<statuscode>\d+)[ ](?<reasonphrase>.+)")
        ' The name runs up to the first colon, which must be followed by one space and at least
        ' one character, so "Name:value" without the space is skipped.
        Dim rgxHeader As New System.Text.RegularExpressions.Regex("^(?<name>[^:]+):[ ](?<value>.+)")
        For Each header As String In headerLines
            If header = "" Then Continue For
            ' The status pattern is tried before the header pattern, and if several lines match it
            ' the last one wins.
            If rgxStatusLine.Match(header).Success Then
                _statusOfResponse.HttpVersion = rgxStatusLine.Match(header).Result("${httpversion}")
                ' The captured digit string is converted to Integer when it is assigned to the
                ' property.
                _statusOfResponse.StatusCodeValue = rgxStatusLine.Match(header).Result("${statuscode}")
                _statusOfResponse.StatusReason = rgxStatusLine.Match(header).Result("${reasonphrase}")
            ElseIf rgxHeader.Match(header).Success Then
                Dim theName As String = rgxHeader.Match(header).Result("${name}")
                Dim theValue As String = rgxHeader.Match(header).Result("${value}")
                ' Add keeps repeated names; reading one through Item returns all its values joined
                ' with commas.
                _headers.Add(theName, theValue)
            End If
        Next
    End Sub
#End Region

End Class

''' <summary>
''' This class represents the Response Status from the Response Header 
''' </summary>
''' <remarks></remarks>
Friend Class ResponseStatus
    ''' <summary>
    ''' 0 stays until a status line is parsed, and it corresponds to UNKOWN.
    ''' </summary>
    Private _statusCode As Integer = 0
    Private _statusReason As String = ""
    Private _httpVersion As String = ""

    ''' <summary>
    ''' Member values equal the numeric HTTP codes, so casting the parsed number selects the
    ''' matching member directly.
    ''' </summary>
    Public Enum enumStatusCode
        [Continue] = 100
        Switching_Protocols = 101
        OK = 200
        Created = 201
        Accepted = 202
        Non_Authoritative_Information = 203
        No_Content = 204
        Reset_Content = 205
        Partial_Content = 206
        Multiple_Choices = 300
        Moved_Permanently = 301
        Found = 302
        See_Other = 303
        Not_Modified = 304
        Use_Proxy = 305
        Temporary_Redirect = 307
        Bad_Request = 400
        Unauthorized = 401
        Payment_Required = 402
        Forbidden = 403
        Not_Found = 404
        Method_Not_Allowed = 405
        Not_Acceptable = 406
        Proxy_Authentication_Required = 407
        Request_Time_out = 408
        Conflict = 409
        Gone = 410
        Length_Required = 411
        Precondition_Failed = 412
        Request_Entity_Too_Large = 413
        Request_URI_Too_Large = 414
        Unsupported_Media_Type = 415
        Requested_range_not_satisfiable = 416
        Expectation_Failed = 417
        Internal_Server_Error = 500
        Not_Implemented = 501
        Bad_Gateway = 502
        Service_Unavailable = 503
        Gateway_Time_out = 504
        HTTP_Version_not_supported = 505
        UNKOWN = 0
    End Enum

    Public Sub New()

    End Sub
    Public Property StatusCodeValue() As Integer
        Get
            Return _statusCode
        End Get
        Set(ByVal value As Integer)
            _statusCode = value
        End Set
    End Property
    Public Property StatusReason() As String
        Get
            Return _statusReason
        End Get
        Set(ByVal value As String)
            _statusReason = value
        End Set
    End Property
    Public Property HttpVersion() As String
        Get
            Return _httpVersion
        End Get
        Set(ByVal value As String)
            _httpVersion = value
        End Set
    End Property
    Public ReadOnly Property StatusCode() As enumStatusCode
        Get
            Try
                ' Converting an Integer to an enum does not check that a member exists, so a code
                ' such as 299 yields an unnamed value that compares unequal to OK and
                ' Partial_Content.
                Return CType(_statusCode, enumStatusCode)
            Catch ex As Exception
                Return enumStatusCode.UNKOWN
            End Try
        End Get
    End Property
End Class
