''' <summary>
''' The promo banner: Main's timer fetches it through WPictureBox from the banner server (the
''' stand-in on this machine, which .ci/setup starts), shows it, and keeps its link.
''' </summary>
Public Class BannerTests

    <Fact> Public Sub TimerFetchesTheHourlyBannerAndShowsIt()
        Dim m As Main = ShowMain()
        Assert.True(m.tmrPromo.Enabled)
        Assert.False(m.pctEPromo.Visible)
        Dim downloaded As Boolean
        AddHandler m.pctEPromo.DataDownloaded, Sub() downloaded = True
        Raise(m.tmrPromo, "OnTick", EventArgs.Empty)
        Assert.True(WaitFor(Function() m.pctEPromo.Visible))
        Assert.True(downloaded)
        Assert.Equal(New Size(120, 43), m.pctEPromo.Image.Size)
        Assert.Equal("http://www.promo-banners.example/e-view/", m.pctEPromo.LinkURL)
        Assert.Equal("/e-view/banners/" & Now.Hour & ".gif", m.pctEPromo.ImageURL)
        ' Later banners come every half hour.
        Assert.Equal(30 * 60 * 1000, m.tmrPromo.Interval)
        m.Dispose()
    End Sub

    ''' <summary>The Err raised by a download of this path from this port of the loopback.</summary>
    Private Shared Function ErrOf(ByVal port As Integer, ByVal image As String, ByVal link As String) As Integer
        Dim box As New WPictureBox
        Dim number As Integer = 0
        AddHandler box.Err, Sub(n, d, ex) number = n
        box.DownloadAsync("127.0.0.1", port.ToString(), image, link)
        WaitFor(Function() number <> 0)
        Return number
    End Function

    ''' <summary>
    ''' Answers the two requests of one connection with these bodies, each after a header that
    ''' repeats a name and writes its length in lower case, as HTTP allows.
    ''' </summary>
    Private Shared Function Serve(ByVal ParamArray bodies()() As Byte) As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim server As New Threading.Thread(Sub()
                                               Using c As Net.Sockets.TcpClient = listener.AcceptTcpClient(), s As IO.Stream = c.GetStream()
                                                   For Each body As Byte() In bodies
                                                       Dim request As String = ""
                                                       Do Until request.EndsWith(vbCrLf & vbCrLf)
                                                           request &= ChrW(s.ReadByte())
                                                       Loop
                                                       Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Set-Cookie: a=1" & vbCrLf & "Set-Cookie: b=2" & vbCrLf & "content-length: " & body.Length & vbCrLf & vbCrLf)
                                                       s.Write(head, 0, head.Length)
                                                       s.Write(body, 0, body.Length)
                                                   Next
                                                   Threading.Thread.Sleep(1000)
                                               End Using
                                               listener.Stop()
                                           End Sub)
        server.IsBackground = True
        server.Start()
        Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact> Public Sub RepeatedAndLowerCaseHeadersAreReadAndTheImageIsSetOnTheUiThread()
        Dim f As New Form
        Dim box As New WPictureBox
        f.Controls.Add(box)
        f.Show()
        Dim threads As New List(Of Integer)
        AddHandler box.Invalidated, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        Dim done As Boolean
        AddHandler box.DataDownloaded, Sub() done = True
        Dim port As Integer = Serve(IO.File.ReadAllBytes(MakeImage("banner.png", 3, 2, Color.Red)), Text.Encoding.ASCII.GetBytes("http://www.promo-banners.example/"))
        box.DownloadAsync("127.0.0.1", port.ToString(), "/banner.png", "/banner.lnk")
        Assert.True(WaitFor(Function() done))
        Assert.Equal(New Size(3, 2), box.Image.Size)
        Assert.Equal("http://www.promo-banners.example/", box.LinkURL)
        Assert.NotEmpty(threads)
        Assert.All(threads, Sub(id) Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, id))
        f.Dispose()
    End Sub

    <Fact> Public Sub MissingPathsAndRefusedConnectionsRaiseErr()
        Assert.Equal(404, ErrOf(80, "/e-view/banners/24.gif", ""))
        Assert.Equal(404, ErrOf(80, "/e-view/banners/3.gif", "/e-view/banners/3.txt"))
        Assert.Equal(-1, ErrOf(1, "/e-view/banners/3.gif", ""))
    End Sub

End Class
