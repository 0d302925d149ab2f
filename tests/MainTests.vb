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
                                     Assert.True(m.Enabled)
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

    ''' <summary>The rows of the file list.</summary>
    Private Shared Function Files(ByVal m As Main) As DataTable
        Return m.grdFiles.DataSource
    End Function

    Private Shared Function TagValue(ByVal m As Main, ByVal name As String) As String
        For Each r As DataRow In CType(m.grdTags.DataSource, DataTable).Rows
            If r("Tag Name") = name Then Return r("Tag Value")
        Next
        Return Nothing
    End Function

    <Fact> Public Sub AddListsFilesShowsTheFirstWithItsTagsAndAppends()
        Dim m As Main = ShowMain()
        Dim a As String = New ExifFile().Ascii(ExifFile.Main, 271, "Canon").Save("a.jpg")
        Dim b As String = MakeImage("b.jpg", 100, 300, Color.Blue)
        AddFiles(m, a, b)
        Assert.Equal(2, Files(m).Rows.Count)
        Assert.Equal(New Object() {"a.jpg", New IO.FileInfo(a).Length.ToString(), a}, New Object() {Files(m).Rows(0)("Name"), Files(m).Rows(0)("Size"), Files(m).Rows(0)("FullName")})
        Assert.Equal(16, m.ePB.Image.Width)
        Assert.Equal("Canon", TagValue(m, "Manufacturer of image input equipment"))

        AddFiles(m, MakeImage("c.png", 40, 30, Color.Green))
        Assert.Equal(New Object() {"a.jpg", "b.jpg", "c.png"}, Files(m).Rows.Cast(Of DataRow).Select(Function(r) r("Name")).ToArray())
        m.Dispose()
    End Sub

    <Fact> Public Sub PickingARowShowsItsImageAndTags()
        Dim m As Main = ShowMain()
        Dim bad As String = TempFile("bad.jpg")
        IO.File.WriteAllText(bad, "no image")
        ' A file that can't be read is listed and shows no image, first or picked later.
        AddFiles(m, bad, New ExifFile().Ascii(ExifFile.Main, 271, "Canon").Save("a.jpg"), New ExifFile().Ascii(ExifFile.Main, 272, "EOS").Save("b.jpg"), MakeImage("c.png", 40, 30, Color.Green))
        Assert.Null(m.ePB.Image)
        m.grdFiles.CurrentCell = New DataGridCell(3, 0)
        Assert.Equal(40, m.ePB.Image.Width)
        m.grdFiles.CurrentCell = New DataGridCell(2, 0)
        Assert.Equal("EOS", TagValue(m, "Model of image input equipment"))
        Assert.Null(TagValue(m, "Manufacturer of image input equipment"))
        m.grdFiles.CurrentCell = New DataGridCell(0, 0)
        Assert.Null(m.ePB.Image)
        ClickButton(m, "FIT")
        Assert.True(m.Enabled)
        m.Dispose()
    End Sub

    <Fact> Public Sub MetaDataPanelMenuCheckAndButtonStayInStep()
        Dim m As Main = ShowMain()
        ClickButton(m, "METADATA")
        Assert.False(m.PanCenterBottom.Visible)
        Assert.False(m.mMetaData.Checked)
        Assert.False(m.tbbMetaData.Pushed)
        m.mMetaData.PerformClick()
        Assert.True(m.PanCenterBottom.Visible)
        Assert.True(m.mMetaData.Checked)
        Assert.True(m.tbbMetaData.Pushed)
        m.Dispose()
    End Sub

    ''' <summary>A left click on the image, released at this point of the view.</summary>
    Private Shared Sub ClickImage(ByVal m As Main, ByVal x As Integer, ByVal y As Integer)
        Raise(m.ePB, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    <Fact> Public Sub ZoomButtonsExcludeEachOtherAndClicksZoomAtThePoint()
        Dim m As Main = ShowMain()
        AddFiles(m, MakeImage("big.png", 801, 401, Color.Red))
        ClickButton(m, "REALSIZE")
        Assert.Equal(New Size(800, 400), m.ePB.AutoScrollMinSize)

        ' Zoom In is pushed from the start: a click zooms in by half.
        ClickImage(m, 10, 10)
        Assert.Equal(New Size(1200, 600), m.ePB.AutoScrollMinSize)
        ClickButton(m, "ZOOMOUT")
        Assert.True(m.tbbZoomOut.Pushed)
        Assert.False(m.tbbZoomIn.Pushed)
        ClickImage(m, 10, 10)
        Assert.Equal(New Size(800, 400), m.ePB.AutoScrollMinSize)
        ClickButton(m, "ZOOMIN")
        Assert.False(m.tbbZoomOut.Pushed)
        Assert.True(m.tbbZoomIn.Pushed)
        ' Releasing the pushed button leaves no zoom mode: a click changes nothing.
        ClickButton(m, "ZOOMIN")
        ClickImage(m, 10, 10)
        Assert.Equal(New Size(800, 400), m.ePB.AutoScrollMinSize)

        ClickButton(m, "FIT")
        Dim fit As Single = Math.Min(m.ePB.Width / 801, m.ePB.Height / 401)
        Assert.Equal(CInt(800 * fit), m.ePB.AutoScrollMinSize.Width)
        m.miFullSize.PerformClick()
        Assert.Equal(New Size(800, 400), m.ePB.AutoScrollMinSize)
        m.miFitWindow.PerformClick()
        Assert.Equal(CInt(800 * fit), m.ePB.AutoScrollMinSize.Width)
        m.Dispose()
    End Sub

    <Fact> Public Sub RemoveTakesTheSelectedRowAndRemoveAllEmptiesTheList()
        Dim m As Main = ShowMain()
        AddFiles(m, MakeImage("a.png", 10, 10, Color.Red), MakeImage("b.png", 20, 10, Color.Red), MakeImage("c.png", 30, 10, Color.Red))
        m.grdFiles.CurrentCell = New DataGridCell(1, 0)
        ClickButton(m, "REMOVE")
        Assert.Equal(New Object() {"a.png", "c.png"}, Files(m).Rows.Cast(Of DataRow).Select(Function(r) r("Name")).ToArray())
        Assert.Equal(Files(m).Rows(m.grdFiles.CurrentRowIndex)("Name"), IO.Path.GetFileName(m.grdFiles(m.grdFiles.CurrentRowIndex, 4)))
        Assert.Equal(m.grdFiles.CurrentRowIndex * 20 + 10, m.ePB.Image.Width)

        m.MenuItem4.PerformClick()
        m.MenuItem4.PerformClick()
        Assert.Equal(0, Files(m).Rows.Count)
        Assert.Null(m.ePB.Image)

        AddFiles(m, MakeImage("a.png", 10, 10, Color.Red), MakeImage("b.png", 20, 10, Color.Red))
        ClickButton(m, "REMOVEALL")
        Assert.Equal(0, Files(m).Rows.Count)
        Assert.Null(m.ePB.Image)
        AddFiles(m, MakeImage("a.png", 10, 10, Color.Red))
        m.MenuItem5.PerformClick()
        Assert.Equal(0, Files(m).Rows.Count)

        ' With the list emptied, Print and Slide Show open nothing.
        Dim opened As New List(Of String)
        Dim record As Action(Of Form) = Sub(f)
                                            opened.Add(f.Name)
                                            f.Close()
                                        End Sub
        Dim answers() As Timer = {Answer(Of frmPrinterSettings)(record), Answer(Of SlideShowSettings)(record)}
        ClickButton(m, "PRINT")
        ClickButton(m, "SLIDESHOW")
        Pump(300)
        Array.ForEach(answers, Sub(t) t.Dispose())
        Assert.Empty(opened)

        m.Dispose()

        ' Sorted by a click on the Name header, the row picked in the view is the one removed.
        m = ShowMain()
        AddFiles(m, MakeImage("c.png", 30, 10, Color.Red), MakeImage("a.png", 10, 10, Color.Red), MakeImage("b.png", 20, 10, Color.Red), MakeImage("d.png", 40, 10, Color.Red))
        Assert.Equal(DataGrid.HitTestType.ColumnHeader, m.grdFiles.HitTest(60, 25).Type)
        Raise(m.grdFiles, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 25, 0))
        Raise(m.grdFiles, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 25, 0))
        m.grdFiles.CurrentCell = New DataGridCell(1, 0)
        Assert.Equal("b.png", m.grdFiles(1, 0))
        ClickButton(m, "REMOVE")
        Assert.Equal(New Object() {"c.png", "a.png", "d.png"}, Files(m).Rows.Cast(Of DataRow).Select(Function(r) r("Name")).ToArray())
        ' With the last row gone, the row before it is shown, and rows can still be picked.
        m.grdFiles.CurrentCell = New DataGridCell(2, 0)
        ClickButton(m, "REMOVE")
        Assert.Equal(30, m.ePB.Image.Width)
        m.grdFiles.CurrentCell = New DataGridCell(0, 0)
        Assert.Equal(10, m.ePB.Image.Width)
        m.Dispose()
    End Sub

End Class
