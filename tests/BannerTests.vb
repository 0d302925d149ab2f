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

    <Fact> Public Sub MissingPathsAndRefusedConnectionsRaiseErr()
        Assert.Equal(404, ErrOf(80, "/e-view/banners/24.gif", ""))
        Assert.Equal(404, ErrOf(80, "/e-view/banners/3.gif", "/e-view/banners/3.txt"))
        Assert.Equal(-1, ErrOf(1, "/e-view/banners/3.gif", ""))
    End Sub

End Class
