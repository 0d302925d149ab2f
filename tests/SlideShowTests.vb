Imports eView.ePictureBox

''' <summary>
''' The slide show, from the toolbar through its settings dialog, and the transitions of
''' ePictureBox that it rests on.
''' </summary>
Public Class SlideShowTests

    Private Shared Function MainWithImages() As Main
        Dim m As Main = ShowMain()
        AddFiles(m, MakeImage("s1.png", 10, 10, Color.Red), MakeImage("s2.png", 20, 10, Color.Green), MakeImage("s3.png", 30, 10, Color.Blue))
        Return m
    End Function

    ''' <summary>
    ''' Both answers are queued before the toolbar click because the settings dialog and the slide
    ''' show block the test's code once opened. Each Answer timer disposes itself when it finds its
    ''' form, so each action runs once. The assertions after the click depend on those actions
    ''' having already run.
    ''' </summary>
    <Fact> Public Sub ClicksAdvanceWithTheChosenTransitionAndTheLastClickCloses()
        Dim m As Main = MainWithImages()
        Dim shown As New List(Of Integer)
        Dim show As SlideShow = Nothing
        ' With auto advance and loop both off, only clicks move the show. The navy colour picked
        ' here is checked on the show's picture box.
        Answer(Of SlideShowSettings)(Sub(f)
                                         f.cmbEffect.SelectedItem = "Dissolve With Next Slide"
                                         f.rbFast.Checked = True
                                         f.chkAdvanceAuto.Checked = False
                                         f.chkLoop.Checked = False
                                         f.pctBackground.BackColor = Color.Navy
                                         f.btnOK.PerformClick()
                                     End Sub)
        Answer(Of SlideShow)(Sub(s)
                                 show = s
                                 Assert.Equal(Color.Navy, s.epb.BackColor)
                                 shown.Add(s.epb.Image.Width)
                                 ' Two clicks go from the 10-pixel slide to the 30-pixel one. The
                                 ' old image is captured before each wait because a transition
                                 ' swaps in the new image only after its last step.
                                 For i As Integer = 1 To 2
                                     Raise(s.epb, "OnClick", EventArgs.Empty)
                                     Dim before As Image = s.epb.Image
                                     Assert.True(WaitFor(Function() s.epb.Image IsNot before))
                                     shown.Add(s.epb.Image.Width)
                                 Next
                                 Raise(s.epb, "OnClick", EventArgs.Empty)
                             End Sub)
        ClickButton(m, "SLIDESHOW")
        Assert.Equal(New Integer() {10, 20, 30}, shown.ToArray())
        Assert.False(show.Visible)
        Assert.True(m.Enabled)

        ' A delay that is no number is refused: the dialog stays open.
        Dim stayedOpen As Boolean
        ' The empty delay is refused when OK is pressed, so Visible is read just after OK. Cancel
        ' then closes the dialog so that ClickButton can return.
        Answer(Of SlideShowSettings)(Sub(f)
                                         f.chkAdvanceAuto.Checked = True
                                         f.txtAdvanceAutoTime.Text = ""
                                         f.btnOK.PerformClick()
                                         stayedOpen = f.Visible
                                         f.btnCancel.PerformClick()
                                     End Sub)
        ClickButton(m, "SLIDESHOW")
        Assert.True(stayedOpen)
        Assert.True(m.Enabled)
        m.Dispose()
    End Sub

    <Fact> Public Sub LoopAdvancesByItselfAndEscCloses()
        Dim m As Main = MainWithImages()
        ' Row 1 holds the second file, 20 pixels wide, so the show should start there and not at
        ' the first file.
        m.grdFiles.CurrentCell = New DataGridCell(1, 0)
        Dim shown As New List(Of Integer)
        Dim show As SlideShow = Nothing
        ' Only the delay is changed, to "1", so automatic advances come quickly enough for
        ' WaitFor's ten-second limit.
        Answer(Of SlideShowSettings)(Sub(f)
                                         f.txtAdvanceAutoTime.Text = "1"
                                         f.btnOK.PerformClick()
                                     End Sub)
        Answer(Of SlideShow)(Sub(s)
                                 show = s
                                 shown.Add(s.epb.Image.Width)
                                 ' Every completed transition appends the width now shown. With
                                 ' the starting entry, three entries mean two automatic advances,
                                 ' 20 to 30 and then a wrap to 10.
                                 AddHandler s.epb.ImageTransactionCompleted, Sub() shown.Add(s.epb.Image.Width)
                                 Assert.True(WaitFor(Function() shown.Count >= 3))
                                 ' Keys.Escape converted to a Char gives the Escape key character,
                                 ' passed as a key press to the form itself.
                                 Raise(s, "OnKeyPress", New KeyPressEventArgs(Convert.ToChar(Keys.Escape)))
                             End Sub)
        ClickButton(m, "SLIDESHOW")
        ' It starts from the current row and wraps to the first after the last.
        Assert.Equal(New Integer() {20, 30, 10}, shown.Take(3).ToArray())
        Assert.False(show.Visible)
        Assert.True(m.Enabled)
        m.Dispose()
    End Sub

    ''' <summary>
    ''' This reads the box's private step array by reflection. Its length is the number of frames a
    ''' transition takes.
    ''' </summary>
    Private Shared Function Steps(ByVal box As ePictureBox) As Single()
        Return GetType(ePictureBox).GetField("pEffectSteps", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>
    ''' The form is shown so that the box has a size when each transition is set up.
    ''' </summary>
    <Fact> Public Sub EachEffectAndSpeedHasItsStepTable()
        Dim f As New Form
        Dim box As New ePictureBox With {.Dock = DockStyle.Fill}
        f.Controls.Add(box)
        f.Show()
        Dim file As String = MakeImage("t.png", 10, 10, Color.Red)
        ' Step counts for the speeds Fast, Medium, Slow and VerySlow.
        Dim counts As New Dictionary(Of ePictureBoxEffects, Integer()) From {
            {ePictureBoxEffects.DissolveToNextSlide, {1, 3, 9, 15}},
            {ePictureBoxEffects.DissolveFromCenter, {2, 6, 10, 14}},
            {ePictureBoxEffects.DissolveFromBorder, {2, 6, 10, 14}},
            {ePictureBoxEffects.BoxInAndOut, {1, 3, 9, 15}},
            {ePictureBoxEffects.BoxIn, {1, 3, 9, 15}},
            {ePictureBoxEffects.BoxOut, {1, 3, 9, 15}},
            {ePictureBoxEffects.Holes, {21, 51, 101, 201}},
            {ePictureBoxEffects.CoverUp, {2, 6, 10, 19}},
            {ePictureBoxEffects.UncoverRight, {2, 6, 10, 19}},
            {ePictureBoxEffects.None, {1, 1, 1, 1}}}
        Dim speeds() As ePictureBoxEffectSpeed = {ePictureBoxEffectSpeed.Fast, ePictureBoxEffectSpeed.Medium, ePictureBoxEffectSpeed.Slow, ePictureBoxEffectSpeed.VerySlow}
        ' Ten effects at four speeds gives forty loads of the same file. Each load rebuilds the
        ' step array for that effect and speed.
        For Each kv In counts
            For i As Integer = 0 To 3
                box.LoadImage(file, kv.Key, speeds(i))
                Assert.Equal(kv.Value(i), Steps(box).Length)
            Next
        Next
        ' Dissolve values are rising percentages; cover values are falling fractions.
        box.LoadImage(file, ePictureBoxEffects.DissolveToNextSlide, ePictureBoxEffectSpeed.Medium)
        Assert.Equal(New Single() {20, 50, 80}, Steps(box))
        box.LoadImage(file, ePictureBoxEffects.DissolveFromCenter, ePictureBoxEffectSpeed.Medium)
        ' Medium dissolve from centre rises 50, 80, 100 and then mirrors back, which gives the six
        ' steps counted in the table.
        Assert.Equal(New Single() {50, 80, 100, 100, 80, 50}, Steps(box))
        box.LoadImage(file, ePictureBoxEffects.CoverLeft, ePictureBoxEffectSpeed.Fast)
        ' CoverLeft is not in the table above. At Fast it has two falling fractions.
        Assert.Equal(New Single() {0.6, 0.3}, Steps(box))
        f.Dispose()
    End Sub

    ''' <summary>
    ''' A 200 x 100 client area gives the box a known size for the fit and pixel checks.
    ''' </summary>
    <Fact> Public Sub TransitionsSwapInTheNewImageAndRaiseCompletion()
        Dim f As New Form With {.ClientSize = New Size(200, 100)}
        Dim box As New ePictureBox With {.Dock = DockStyle.Fill}
        f.Controls.Add(box)
        f.Show()
        Dim done As Integer = 0
        AddHandler box.ImageTransactionCompleted, Sub() done += 1
        box.LoadImage(MakeImage("r.png", 50, 50, Color.Red))
        ' A load with no effect raises completion at once, before any pumping.
        Assert.Equal(1, done)
        Dim colours() As Color = {Color.Lime, Color.Blue, Color.Yellow}
        For i As Integer = 0 To 2
            box.LoadImage(MakeImage("t" & i & ".png", 100, 50, colours(i)), ePictureBoxEffects.DissolveToNextSlide, ePictureBoxEffectSpeed.Medium)
            ' The old image stays until the last step has been painted.
            Assert.Equal(If(i = 0, 50, 100), box.Image.Width)
            ' done counts one for the plain load plus one per finished transition, hence i + 2.
            Assert.True(WaitFor(Function() done = i + 2))
            Assert.Equal(100, box.Image.Width)
            ' Fitted to the 200 x 100 view: twice the pixel size less one.
            Assert.Equal(New Size(198, 98), box.AutoScrollMinSize)
            ' The centre pixel of a fresh paint must be the new colour, so the box paints the
            ' swapped-in image.
            Using b As New Bitmap(box.Width, box.Height)
                box.DrawToBitmap(b, New Rectangle(0, 0, box.Width, box.Height))
                Assert.Equal(colours(i).ToArgb(), b.GetPixel(box.Width \ 2, box.Height \ 2).ToArgb())
            End Using
        Next
        ' A file that can't be read leaves no image, and no disposed one to paint.
        box.LoadImage(TempFile("missing.png"), ePictureBoxEffects.None, ePictureBoxEffectSpeed.Fast)
        Assert.Null(box.Image)
        f.Dispose()
    End Sub

End Class
