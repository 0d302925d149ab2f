''' <summary>
''' The viewer's own jobs, driven through the main window as the program joins them.
''' </summary>
Public Class MainTests

    <Fact> Public Sub StartsWithSplashThenMainWindowAndExits()
        Dim sawSplash, sawMain As Boolean
        Dim m As Main = Nothing
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim splashOpen As Boolean = False
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is frmSplash Then splashOpen = True
                                     If TypeOf f Is Main AndAlso f.Visible Then m = f
                                 Next
                                 sawSplash = sawSplash Or splashOpen
                                 If sawSplash AndAlso Not splashOpen AndAlso m IsNot Nothing AndAlso Not sawMain Then
                                     ' The splash has closed by itself: the main window is usable.
                                     sawMain = True
                                     Assert.Equal("e-View", m.Text)
                                     Assert.Equal("&File", m.Menu.MenuItems(0).Text)
                                     Assert.Equal("&View", m.Menu.MenuItems(1).Text)
                                     Assert.Equal(16, m.ToolBar1.Buttons.Count)
                                     Assert.Equal(11, m.ImageList1.Images.Count)
                                     tmr.Dispose()
                                     m.miExit.PerformClick()
                                 End If
                             End Sub
        tmr.Start()
        Main.Main()
        Assert.True(sawSplash)
        Assert.True(sawMain)
        Assert.True(m.IsDisposed)
    End Sub

    <Fact> Public Sub AddShowsFirstImageAndAppends()
        Dim m As Main = ShowMain()
        Dim a As String = MakeImage("a.jpg", 200, 100, Color.Red)
        Dim b As String = MakeImage("b.jpg", 100, 300, Color.Blue)
        AnswerOpen(a, b)
        ClickButton(m, "OPEN")
        Dim tb As DataTable = m.grdFiles.DataSource
        Assert.Equal(2, tb.Rows.Count)
        Assert.Equal("a.jpg", tb.Rows(0)("Name"))
        Assert.Equal(a, tb.Rows(0)("FullName"))
        Assert.Equal(200, m.ePB.Image.Width)
        m.Dispose()
    End Sub

End Class
