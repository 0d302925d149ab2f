Imports System.Drawing.Printing

''' <summary>
''' Printing through the CUPS-PDF printer that .ci/setup makes the default: the settings dialog,
''' the preview of the tiled pages, and the rules they rest on.
''' </summary>
Public Class PrintTests

    ''' <summary>A 400 x 400 image in four quadrants: red, lime / blue, yellow.</summary>
    Private Shared Function Quadrants() As String
        Dim file As String = TempFile("quadrants.png")
        Using b As New Bitmap(400, 400)
            Using g As Graphics = Graphics.FromImage(b)
                g.FillRectangle(Brushes.Red, 0, 0, 200, 200)
                g.FillRectangle(Brushes.Lime, 200, 0, 200, 200)
                g.FillRectangle(Brushes.Blue, 0, 200, 200, 200)
                g.FillRectangle(Brushes.Yellow, 200, 200, 200, 200)
            End Using
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    Private Shared Sub LoseFocus(ByVal c As Control)
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>The colour at the middle of each page, where its tile is centred.</summary>
    Private Shared Function Centres(ByVal pages() As PreviewPageInfo) As Integer()
        Return pages.Select(Function(p)
                                Using b As New Bitmap(p.Image)
                                    Return b.GetPixel(b.Width \ 2, b.Height \ 2).ToArgb()
                                End Using
                            End Function).ToArray()
    End Function

    <Fact> Public Sub ApplyPreviewsTheImageTiledRowByRowPrintsItAgainAndCancelPrintsNothing()
        Dim m As Main = ShowMain()
        AddFiles(m, Quadrants())
        Dim totals As String = Nothing
        Dim printer As String = Nothing
        Answer(Of frmPrinterSettings)(Sub(f)
                                          printer = f.gbPrint.Text
                                          ' Two pages across and two down, by the dialog's count and the print's.
                                          f.chkScale.Checked = False
                                          f.txtImgWidth.Text = "8.5"
                                          LoseFocus(f.txtImgWidth)
                                          f.txtImgHeight.Text = "15"
                                          LoseFocus(f.txtImgHeight)
                                          totals = f.txtPagePerRows.Text & "x" & f.txtPagePerCols.Text & "=" & f.txtPagesTot.Text
                                          f.cmdApply.PerformClick()
                                      End Sub)
        Dim pages, printed As Integer()
        Answer(Of PrintPreviewDialog)(Sub(d)
                                          Dim field = GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                          WaitFor(Function() field.GetValue(d.PrintPreviewControl) IsNot Nothing)
                                          pages = Centres(field.GetValue(d.PrintPreviewControl))
                                          ' The preview's print button prints the same document again.
                                          Dim again As New PreviewPrintController
                                          d.Document.PrintController = again
                                          d.Document.Print()
                                          printed = Centres(again.GetPreviewPageInfo())
                                          d.Close()
                                      End Sub)
        ClickButton(m, "PRINT")
        Assert.True(m.Enabled)
        Assert.Equal("PDF", printer)
        Assert.Equal("2x2=4", totals)
        Assert.Equal(New Integer() {Color.Red.ToArgb(), Color.Lime.ToArgb(), Color.Blue.ToArgb(), Color.Yellow.ToArgb()}, pages)
        Assert.Equal(pages, printed)

        Dim previewed As Boolean = False
        Answer(Of frmPrinterSettings)(Sub(f) f.btnCancel.PerformClick())
        Dim preview As Timer = Answer(Of PrintPreviewDialog)(Sub(d)
                                                                 previewed = True
                                                                 d.Close()
                                                             End Sub)
        m.MenuItem1.PerformClick()
        Pump(500)
        preview.Dispose()
        Assert.False(previewed)
        Assert.True(m.Enabled)
        m.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the settings for a 600 x 300 image on the default printer, runs the answer in the
    ''' dialog and returns what the dialog returns.
    ''' </summary>
    Private Shared Function Settings(ByVal act As Action(Of frmPrinterSettings)) As frmPrinterSettings.Callback_Values
        Answer(Of frmPrinterSettings)(act)
        Using img As New Bitmap(600, 300)
            Return New frmPrinterSettings().ShowDialogPrinterSettings(img, "wide.png", New PrintDocument)
        End Using
    End Function

    <Fact> Public Sub SizesConvertBetweenUnitsAndKeepTheAspect()
        Dim seen As New List(Of String)
        Dim dpi As Integer = New PrintDocument().PrinterSettings.DefaultPageSettings.PrinterResolution.X
        Settings(Sub(f)
                     Dim size = Function() f.txtImgWidth.Text & " x " & f.txtImgHeight.Text
                     seen.Add(size())
                     f.txtImgWidth.Text = "3"
                     LoseFocus(f.txtImgWidth)
                     seen.Add(size())
                     f.cmbUnit.SelectedIndex = 0
                     seen.Add(size())
                     f.txtImgHeight.Text = "5"
                     LoseFocus(f.txtImgHeight)
                     seen.Add(size())
                     f.cmbUnit.SelectedIndex = 1
                     seen.Add(size())
                     f.chkScale.Checked = False
                     f.txtImgWidth.Text = "1"
                     LoseFocus(f.txtImgWidth)
                     seen.Add(size())
                     f.btnCancel.PerformClick()
                 End Sub)
        Assert.Equal(New String() {Math.Round(600 / dpi, 2) & " x " & Math.Round(300 / dpi, 2), "3 x 1.5", "7.62 x 3.81", "10 x 5", "3.94 x 1.97", "1 x 1.97"}, seen.ToArray())
    End Sub

    <Fact> Public Sub PageCountsFollowThePrintableArea()
        Dim seen As New List(Of String)
        Dim page As Printing.PageSettings = New PrintDocument().PrinterSettings.DefaultPageSettings
        Dim across As Single = (page.Bounds.Width - page.Margins.Left - page.Margins.Right) / 100.0F
        Settings(Sub(f)
                     Dim pages = Function() f.txtPagePerRows.Text & " x " & f.txtPagePerCols.Text & " = " & f.txtPagesTot.Text & If(f.txtPagesTot.BackColor = Color.Yellow, " yellow", "")
                     f.txtImgWidth.Text = across.ToString()
                     LoseFocus(f.txtImgWidth)
                     seen.Add(pages())
                     f.txtImgWidth.Text = (across + 0.1).ToString()
                     LoseFocus(f.txtImgWidth)
                     seen.Add(pages())
                     f.cmbUnit.SelectedIndex = 0
                     f.txtImgWidth.Text = (across * 3 * 2.54).ToString()
                     LoseFocus(f.txtImgWidth)
                     seen.Add(pages())
                     f.btnCancel.PerformClick()
                 End Sub)
        Assert.Equal(New String() {"1 x 1 = 1", "2 x 1 = 2 yellow", "3 x 1 = 3 yellow"}, seen.ToArray())
    End Sub

    <Fact> Public Sub ApplyGivesTheSizeInInchesAndTheOnePositionChecked()
        Dim checkedBoxes As Integer
        Dim cv = Settings(Sub(f)
                              f.chkRB.Checked = True
                              f.chkLT.Checked = True
                              checkedBoxes = f.gbPos.Controls.Cast(Of CheckBox).Count(Function(c) c.Checked)
                              f.cmbUnit.SelectedIndex = 0
                              f.txtImgWidth.Text = "25.4"
                              f.txtImgHeight.Text = "12.7"
                              f.cmbTextRenderingHint.SelectedItem = "Anti Alias"
                              f.cmdApply.PerformClick()
                          End Sub)
        Assert.Equal(1, checkedBoxes)
        Assert.Equal(ContentAlignment.TopLeft, cv.Alignment)
        Assert.Equal(10.0, cv.rect.Width, 2)
        Assert.Equal(5.0, cv.rect.Height, 2)
        Assert.Equal(Drawing.Text.TextRenderingHint.AntiAlias, cv.TextRenderingHint)
        Assert.Equal(Drawing.Drawing2D.CompositingMode.SourceOver, cv.CompositingMode)
        ' Cancel returns an empty size, which prints nothing.
        Assert.Equal(0, Settings(Sub(f) f.btnCancel.PerformClick()).rect.Width)
    End Sub

End Class
