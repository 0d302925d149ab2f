Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports System.Threading

''' <summary>
'''  Create the WPictureBox.
''' </summary>
Public Class WPictureBox
    Inherits System.Windows.Forms.PictureBox

#Region "Types"
    ''' <summary>
    ''' evtNone is the initial state and raises no event in EventRaiser.
    ''' </summary>
    Private Enum evtTypes
        evtNone
        evtErr
        evtDataDownloaded
    End Enum

    Private Class EventInfo
        Public evtType As evtTypes = evtTypes.evtNone
        Public ErrNumber As Integer
        Public ErrDescr As String
        Public NetException As Exception
    End Class

    Private Class HTTPResponse
        Public Header As Hashtable
        Public ContentData As Byte()
        Public ReturnCode As Integer
    End Class
#End Region

#Region "Events"
    Public Event DataDownloaded()
    ''' <summary>
    ''' ErrNumber is the HTTP status for a non-200 reply, -1 for socket, DNS or unparsable
    ''' responses, and 1 for any other exception in DownloadSync.
    ''' </summary>
    Public Event Err(ByVal ErrNumber As Integer, _
            ByVal ErrDescr As String, ByVal NetException As System.Exception)
#End Region

#Region "Private Members"
    Private pImageUrl As String = ""
    Private pHostName As String = ""
    Private pPort As Integer = 80
    Private pLinkUrl As String = ""
    Private pSocket As Socket
    Private pDownloadThread As Thread
    Private pEventInfo As New EventInfo
#End Region

#Region "PropertyBinding"
    ''' <summary>
    ''' Image Url
    ''' </summary>
    <System.ComponentModel.Category("Web"), _
     System.ComponentModel.Description("Image URL")> _
    Public Overloads Property ImageURL() As String
        Get
            SyncLock pImageUrl
                Return pImageUrl
            End SyncLock
        End Get
        Set(ByVal Value As String)
            SyncLock pImageUrl
                pImageUrl = Value
            End SyncLock
        End Set
    End Property

    <System.ComponentModel.Category("Web"), _
     System.ComponentModel.Description("Host Name from which download data")> _
     Public Overloads Property HostName() As String
        Get
            SyncLock pHostName
                Return pHostName
            End SyncLock
        End Get
        Set(ByVal Value As String)
            SyncLock pHostName
                pHostName = Value
            End SyncLock
        End Set
    End Property

    <System.ComponentModel.Category("Web"), _
     System.ComponentModel.Description("Port from which download data")> _
     Public Overloads Property Port() As Integer
        Get
            ' Port is a plain Integer without a lock; the string properties lock on their
            ' current value.
            Return pPort
        End Get
        Set(ByVal Value As Integer)
            pPort = Value
        End Set
    End Property

    ''' <summary>
    ''' True only while the worker thread is alive. An unstarted or finished thread reads as
    ''' False.
    ''' </summary>
    Public ReadOnly Property IsDownloading() As Boolean
        Get
            Try
                If Not pDownloadThread Is Nothing Then
                    If pDownloadThread.IsAlive Then
                        Return True
                    End If
                End If
            Catch ex As Exception
            End Try
            Return False
        End Get
    End Property

    <System.ComponentModel.Category("Web"), _
      System.ComponentModel.Description("URL to show when user click on the image")> _
    Public Overloads Property LinkURL() As String
        Get
            SyncLock pLinkUrl
                Return pLinkUrl
            End SyncLock
        End Get
        Set(ByVal Value As String)
            SyncLock pLinkUrl
                pLinkUrl = Value
            End SyncLock
        End Set
    End Property

#End Region

#Region "Sync Download"
    ''' <summary>
    ''' Start Download
    ''' </summary>
    Public Overloads Sub DownloadAsync()
        DownloadAsync(HostName, CStr(Port), ImageURL, LinkURL)
    End Sub

    ''' <summary>
    ''' Start Download
    ''' </summary>
    ''' <param name="HostName">Host Name</param>
    ''' <param name="Port">Port number</param>
    ''' <param name="ImageUrl">Image Url</param>
    Public Overloads Sub DownloadAsync(ByVal HostName As String, ByVal Port As String, _
        ByVal ImageUrl As String)
        DownloadAsync(HostName, Port, ImageUrl, "")
    End Sub

    ''' <summary>
    ''' Start Download
    ''' </summary>
    ''' <param name="HostName">Host Name</param>
    ''' <param name="Port">Port number</param>
    ''' <param name="ImageUrl">Image Url</param>
    ''' <param name="LinkUrl">Link Url</param>
    Public Overloads Sub DownloadAsync(ByVal HostName As String, ByVal Port As String, _
        ByVal ImageUrl As String, ByVal LinkUrl As String)
        Try
            Me.HostName = HostName
            ' A non-numeric Port throws here and is swallowed: no thread starts and no event
            ' is raised, but HostName has already been changed.
            Me.Port = CInt(Port)
            Me.ImageURL = ImageUrl
            Me.LinkURL = LinkUrl
            ' The previous thread reference is overwritten without a check. Each thread resets
            ' the shared pSocket, so start a new download only when IsDownloading is False.
            pDownloadThread = New Thread(AddressOf DownloadSync)
            ' A background thread does not keep the process alive once the forms close.
            pDownloadThread.IsBackground = True
            pDownloadThread.Name = "Async Download"
            pDownloadThread.Priority = ThreadPriority.BelowNormal
            pDownloadThread.Start()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Send Request
    ''' </summary>
    ''' <param name="sServer">Host name</param>
    ''' <param name="Port">Port required</param>
    ''' <param name="sLink">Url content</param>
    ''' <returns>true if success</returns>
    Private Function SendRequest(ByVal sServer As String, ByVal Port As Integer, ByVal sLink As String) As Boolean
        ' The trailing blank line ends the request header. ASCIIEncoding below turns any
        ' non-ASCII character in the path or host into "?".
        Dim sRequest As String = "GET " & sLink & " HTTP/1.1" & vbCrLf & _
                 "Host: " & sServer & vbCrLf & _
                  "Accept: image/gif" & "Connection: Close" & vbCrLf & _
                 "Accept-Charset: iso-8859-1,*,utf-8" & vbCrLf & _
                 vbCrLf
        Try
            Dim enc As New ASCIIEncoding
            Dim bData() As Byte = enc.GetBytes(sRequest)
            pSocket.Send(bData, bData.Length, SocketFlags.None)
            System.Threading.Thread.Sleep(10)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function ReceiveResponse() As HTTPResponse

        Dim enc As New ASCII8Encoding
        Dim buffer(1024) As Byte
        Dim avail As Integer = 0
        Dim headerstring As String = Nothing
        Dim mstream As New System.IO.MemoryStream

        Dim contentsize As Integer
        Dim headersize As Integer
        Dim headerend As Integer
        Dim headerprocessed = False
        Dim receivedall = False
        Dim response As New HTTPResponse

        Do
            Try
                ' Get the ammout of data recieved and then store it in a buffer
                avail = pSocket.Available
                ' buffer(1024) holds 1025 bytes, but each Receive takes at most 1024 of them.
                If avail > (buffer.GetUpperBound(0) - 1) Then avail = buffer.GetUpperBound(0)
                If avail > 0 Then
                    pSocket.Receive(buffer, avail, SocketFlags.None)
                    mstream.Write(buffer, 0, avail)
                Else ' No new data although, this doesnt mean no more data can come in.
                    ' The header is only parsed on a pass where no new bytes arrived, so a
                    ' fast steady stream delays parsing until it pauses.
                    If Not headerprocessed Then
                        headerend = FindHeaderEnd(mstream)
                        ' A return of 0 is treated the same as not found.
                        If headerend > 0 Then

                            ' Header can be encoded to get the header string, however
                            ' the data cannot, the data will have to be obtuained from the
                            ' memory stream by converting it to binary array using .ToArray
                            headerstring = enc.GetString(mstream.ToArray, 0L, headerend)
                            response.Header = ParseHeader(headerstring)
                            response.ReturnCode = ParseReturnCode(CStr(response.Header.Item("HTTP")))
                            Dim lengthValue As Object = response.Header.Item("Content-Length")
                            contentsize = 0
                            ' A Content-Length that is not a non-negative integer marks the
                            ' response -1 and stops reading.
                            If lengthValue IsNot Nothing AndAlso _
                                (Not Integer.TryParse(CStr(lengthValue).Trim(), contentsize) OrElse contentsize < 0) Then
                                response.ReturnCode = -1
                                Exit Do
                            End If
                            headersize = headerstring.Length
                            headerprocessed = True
                        End If
                    End If
                    ' Waits until the whole body is buffered: header string length plus
                    ' Content-Length plus the 4 bytes of CRLFCRLF. For example, a 200
                    ' character header with Content-Length 5000 needs at least 5204 bytes.
                    ' With no Content-Length, contentsize stays 0, so this passes as soon as
                    ' the header is in and ContentData stays Nothing.
                    If headerprocessed AndAlso mstream.Length >= CLng(headersize) + contentsize + ("" & vbCrLf & vbCrLf).Length Then
                        If contentsize > 0 Then
                            ' ContentData is sized to exactly Content-Length bytes, so any
                            ' extra bytes after the body are ignored.
                            ReDim response.ContentData(contentsize - 1)
                            ' The body starts 4 bytes after the header string, past the
                            ' CRLFCRLF.
                            mstream.Seek(headersize + ("" & vbCrLf & vbCrLf).Length, IO.SeekOrigin.Begin)
                            mstream.Read(response.ContentData, 0, contentsize)
                        End If

                        Exit Do
                    End If
                    ' A readable socket with nothing available means the peer closed. A
                    ' response whose header was already parsed keeps its return code, even if
                    ' the body is short.
                    If pSocket.Poll(0, SelectMode.SelectRead) AndAlso pSocket.Available = 0 Then
                        ' The connection was closed before the whole response arrived.
                        If Not headerprocessed Then response.ReturnCode = -1
                        Exit Do
                    End If
                End If
            Catch ex As Exception
            End Try
            System.Threading.Thread.Sleep(100)
        Loop Until headerprocessed And receivedall
        Return response
    End Function

    ''' <summary>
    ''' Split header in different variables
    ''' </summary>
    ''' <param name="strHeader">The received string header</param>
    ''' <returns>the Header String Collection</returns>
    Private Function ParseHeader(ByVal strHeader As String) As Hashtable

        ' Header names are case-insensitive in HTTP, so the keys are too.
        Dim HeaderStringCol As New Hashtable(StringComparer.OrdinalIgnoreCase)
        Dim sDivider() As String = Split(strHeader, vbCrLf)
        Dim j As Integer
        Dim sHeader() As String

        ' Note, if vbcrlf cannot be found in the sDivider string malke
        ' sure that count is not 0 or less.
        If sDivider.GetUpperBound(0) >= 0 Then
            HeaderStringCol.Add("HTTP", sDivider(0))
        End If

        ' Loop through the array and populate the collection as needed.
        For j = 1 To sDivider.GetUpperBound(0)
            ' Only the text between the first and second colon becomes the value, so a value
            ' that itself contains a colon is cut short.
            sHeader = Split(sDivider(j), ":")
            ' Lines without a colon give an upper bound of 0 and are skipped.
            If sHeader.GetUpperBound(0) Then
                ' A repeated header name, such as a second cookie, keeps the last value.
                HeaderStringCol(sHeader(0).Trim()) = sHeader(1).Trim()
            End If
        Next

        Return HeaderStringCol
    End Function

    ''' <summary>
    ''' Get the content synchronously and show it in the picture box
    ''' </summary>
    Public Overloads Sub DownloadSync()
        DownloadSync(HostName, Port, ImageURL, LinkURL)
    End Sub

    ''' <summary>
    ''' Get the content synchronously and show it in the picture box
    ''' </summary>
    ''' <param name="HostName">Host Name</param>
    ''' <param name="Port">Port number</param>
    ''' <param name="ImageUrl">Url image</param>
    ''' <param name="Link">Url link</param>
    ''' <remarks></remarks>
    Public Overloads Sub DownloadSync(ByVal HostName As String, ByVal Port As Integer, _
        ByVal ImageUrl As String, ByVal Link As String)

        Dim EventInfo As New EventInfo
        Try
            If Not ConnectSync(HostName, Port) Then
                Return
            End If

            If Not SendRequest(HostName, Port, ImageUrl) Then
                Return
            End If

            Dim response As HTTPResponse = ReceiveResponse()
            ' Any status other than 200, including -1 from a malformed or truncated reply, is
            ' reported through Err and stops before the link request.
            If response.ReturnCode = 200 Then
                Dim imgDownloaded As Image
                ' If ContentData is Nothing or not a valid image, this throws and the catch
                ' reports ErrNumber 1.
                imgDownloaded = Image.FromStream( _
                    New IO.MemoryStream(response.ContentData))
                ' A control with a window belongs to the UI thread, which then sets its image.
                If Me.InvokeRequired Then Me.Invoke(New MethodInvoker(Sub() Me.Image = imgDownloaded)) Else Me.Image = imgDownloaded
            Else
                EventInfo.evtType = evtTypes.evtErr
                EventInfo.ErrDescr = "Download image: Server Error " & response.ReturnCode
                EventInfo.ErrNumber = response.ReturnCode
                Me.InvokeEvent(EventInfo)
                Return
            End If

            ' The link request reuses the connection opened for the image. On 200 the body
            ' replaces LinkURL, so a later parameterless DownloadAsync sends that text as the
            ' link path.
            If Not Me.LinkURL.Trim.Equals("") Then
                SendRequest(HostName, Port, Me.LinkURL)
                response = ReceiveResponse()
                If response.ReturnCode = 200 Then
                    Dim ascii As New ASCIIEncoding
                    Me.LinkURL = ascii.GetString(response.ContentData)
                Else
                    EventInfo.evtType = evtTypes.evtErr
                    EventInfo.ErrDescr = "Download link: Server Error " & response.ReturnCode
                    EventInfo.ErrNumber = response.ReturnCode
                    Me.InvokeEvent(EventInfo)
                    Return
                End If
            End If

            EventInfo.evtType = evtTypes.evtDataDownloaded
            EventInfo.ErrDescr = ""
            EventInfo.ErrNumber = 0
            Me.InvokeEvent(EventInfo)
        Catch ex As Exception
            EventInfo.evtType = evtTypes.evtErr
            EventInfo.ErrDescr = ex.Message
            EventInfo.ErrNumber = 1
            Me.InvokeEvent(EventInfo)
        Finally
            ' Each download opens its own connection, so it is closed once the download ends.
            If pSocket IsNot Nothing Then pSocket.Close()
        End Try
    End Sub

    Private Sub InvokeEvent(ByVal evt As EventInfo)
        ' pEventInfo holds only the latest event, and EventRaiser reads it straight back.
        Interlocked.Exchange(pEventInfo, evt)
        ' EventRaiser is called directly, so DataDownloaded and Err run on the calling
        ' thread, which is the worker thread for downloads started by DownloadAsync. Handlers
        ' that touch the form must marshal to the UI thread themselves.
        EventRaiser()
    End Sub

    Private Sub EventRaiser()
        Dim EventInfoObj As EventInfo
        Interlocked.Exchange(EventInfoObj, pEventInfo)
        Select Case EventInfoObj.evtType
            Case evtTypes.evtDataDownloaded
                RaiseEvent DataDownloaded()
            Case evtTypes.evtErr
                RaiseEvent Err(EventInfoObj.ErrNumber, _
                        EventInfoObj.ErrDescr, EventInfoObj.NetException)
        End Select
    End Sub

    ''' <summary>
    ''' Reset the socket object
    ''' </summary>
    ''' <remarks></remarks>
    Private Function ResetSocket() As Boolean
        Try
            If Not pSocket Is Nothing AndAlso pSocket.Connected Then
                pSocket.Shutdown(SocketShutdown.Both)
                pSocket.Close()
            End If
            ' The old socket is dropped even when it was never connected, so every download
            ' starts on a fresh TCP socket.
            If Not pSocket Is Nothing Then pSocket = Nothing
            pSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, _
                            ProtocolType.Tcp)
            Return True
        Catch ex As Exception
            Dim EventInfo As New EventInfo
            EventInfo.evtType = evtTypes.evtErr
            EventInfo.ErrDescr = ex.Message
            EventInfo.ErrNumber = -1
            EventInfo.NetException = ex
            Me.InvokeEvent(EventInfo)
        End Try

    End Function

    ''' <summary>
    ''' Estabilish a connection with the remote host
    ''' </summary>
    ''' <param name="HostName">Host name to which connect</param>
    ''' <param name="Port">Port number to which connect</param>
    ''' <returns>true if success</returns>
    ''' <remarks></remarks>
    Public Function ConnectSync(ByVal HostName As String, ByVal Port As Integer) As Boolean
        Try
            If Not ResetSocket() Then
                Return False
            End If
            Dim RemoteEndPoint As IPEndPoint = SetEndPoint(HostName, Port)
            If RemoteEndPoint Is Nothing Then Return False
            pSocket.Connect(RemoteEndPoint)
            ' Non-blocking mode lets ReceiveResponse poll Available and sleep instead of
            ' blocking in Receive.
            pSocket.Blocking = False
            Return True
        Catch ex As Exception
            Dim EventInfo As New EventInfo
            EventInfo.evtType = evtTypes.evtErr
            EventInfo.ErrDescr = ex.Message
            EventInfo.ErrNumber = -1
            EventInfo.NetException = ex
            Me.InvokeEvent(EventInfo)
        End Try
    End Function

    ''' <summary>
    ''' Set the IpEndPoint to connect
    ''' </summary>
    ''' <param name="strHostName">HostName</param>
    ''' <param name="lngPort">Port number</param>
    ''' <returns>the IpEndPoint if success, null otherwise</returns>
    Private Function SetEndPoint(ByVal strHostName As String, ByVal lngPort As Integer) As IPEndPoint
        Try
            Dim objIPHostEntry As IPHostEntry = Dns.Resolve(strHostName)
            ' Only the first resolved address is tried.
            Dim objIPEndPoint As New IPEndPoint(objIPHostEntry.AddressList(0), lngPort)
            Return objIPEndPoint
        Catch ex As Exception
            Dim EventInfo As New EventInfo
            EventInfo.evtType = evtTypes.evtErr
            EventInfo.ErrDescr = ex.Message
            EventInfo.ErrNumber = -1
            EventInfo.NetException = ex
            Me.InvokeEvent(EventInfo)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Find the end of the HTTP header in the memory stream
    ''' by looking for a vbcrlfcrlf (Char(13)+Char(10)+Char(13)+Char(10))
    ''' </summary>
    ''' <param name="ms">The memory stream to search in</param>
    ''' <returns>Position the end of the header, -1 if not found.</returns>
    Private Function FindHeaderEnd(ByRef ms As System.IO.MemoryStream) As Integer
        Dim streamsize As Integer = CInt(ms.Length)
        Dim blnFound As Boolean
        Dim i As Integer

        ms.Seek(0, IO.SeekOrigin.Begin)
        Dim bytes() As Byte = ms.ToArray()

        ' With fewer than 4 bytes buffered the loop does not run and -1 is returned.
        For i = 0 To (streamsize - 4)
            If bytes(i) = 13 AndAlso bytes(i + 1) = 10 AndAlso bytes(i + 2) = 13 AndAlso bytes(i + 3) = 10 Then
                blnFound = True
                Exit For
            End If
        Next
        ' Seek back to the end so as not to interfere with other data.
        ms.Seek(0, IO.SeekOrigin.End)

        If blnFound Then

            ' We want the start of the above sequence of chars, rather
            ' than the end. As the end of the header may/does appear in the
            ' body.
            Return i
        Else
            Return -1
        End If
    End Function


    ''' <summary>
    ''' Get th HTTP return code from the Header 
    ''' </summary>
    ''' <param name="sHeader">Header String</param>
    ''' <returns>The ReturnCode, -1 if an error occurred</returns>
    Private Function ParseReturnCode(ByVal sHeader As String) As Integer

        ' Assuming here that an ill formed header is always bad.
        Dim sDivider() As String

        Try
            sDivider = Split(sHeader.Trim, " ")
            ' "HTTP/1.1 200 OK" splits on spaces into three parts, and part 1 gives 200. A
            ' missing or non-numeric second part returns -1.
            Return CInt(sDivider(1))
        Catch ex As Exception
            Return -1
        End Try
    End Function
#End Region

End Class
