Imports System.Drawing.Imaging

''' <summary>
''' Image correction: the dialog reached from the toolbar, and the colour matrix rules it rests on.
''' </summary>
Public Class ColorAdjustingTests

    ''' <summary>The colour on screen at the middle of the view.</summary>
    Private Shared Function OnScreen(ByVal m As Main) As Color
        Pump(300)
        Using b As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(b)
                g.CopyFromScreen(m.ePB.PointToScreen(New Point(m.ePB.Width \ 2, m.ePB.Height \ 2)), Point.Empty, New Size(1, 1))
            End Using
            Return b.GetPixel(0, 0)
        End Using
    End Function

    Private Shared Sub Translate(ByVal f As frmColorAdjusting, ByVal r As String, ByVal g As String, ByVal b As String)
        f.TabControl1.SelectedTab = f.TabPage1
        f.txtTransRed.Text = r
        f.txtTransGreen.Text = g
        f.txtTransBlue.Text = b
        f.btnApplyTrans.PerformClick()
    End Sub

    <Fact> Public Sub OkShowsTheAdjustedColoursAndCancelKeepsThem()
        Dim m As Main = ShowMain()
        AddFiles(m, MakeImage("black.png", 300, 300, Color.Black))
        Assert.True(m.tbbColorAdjusting.Visible)

        Answer(Of frmColorAdjusting)(Sub(f)
                                         Translate(f, "0", "1", "0")
                                         ' Moved off the view, so that closing it repaints nothing there.
                                         f.Location = New Point(700, 600)
                                         Pump(300)
                                         f.btnOk.PerformClick()
                                     End Sub)
        ClickButton(m, "COLORADJUST")
        Assert.True(m.Enabled)
        Assert.Equal(Color.Lime.ToArgb(), OnScreen(m).ToArgb())

        Dim stayedOpen As Boolean
        Answer(Of frmColorAdjusting)(Sub(f)
                                         ' A box that holds no number applies nothing.
                                         Translate(f, "", "0", "1")
                                         f.txtScaleRed.Text = "x"
                                         f.btnApplyScale.PerformClick()
                                         Assert.Equal(New String() {"1.0000", "0.0000"}, New String() {f.txtM00.Text, f.txtM42.Text})
                                         Translate(f, "0", "0", "1")
                                         f.btnCancel.PerformClick()
                                         stayedOpen = f.Visible
                                         f.Close()
                                     End Sub)
        ClickButton(m, "COLORADJUST")
        Assert.True(m.Enabled)
        Assert.False(stayedOpen)
        Assert.Equal(Color.Lime.ToArgb(), OnScreen(m).ToArgb())

        ' The next dialog starts from the matrix kept: adding blue makes cyan.
        Answer(Of frmColorAdjusting)(Sub(f)
                                         Translate(f, "0", "0", "1")
                                         f.btnOk.PerformClick()
                                     End Sub)
        ClickButton(m, "COLORADJUST")
        Assert.Equal(Color.Cyan.ToArgb(), OnScreen(m).ToArgb())
        m.Dispose()
    End Sub

    Private Shared Sub Near(ByVal expected As Single, ByVal actual As Single)
        Assert.Equal(expected, actual, 4)
    End Sub

    <Fact> Public Sub TranslateFillsTheLastRowAndScaleTheDiagonal()
        Dim t As ColorMatrix = mColorAdjusting.Translate(New ColorMatrix, 0.1, 0.2, 0.3)
        Assert.Equal(New Single() {0.1, 0.2, 0.3, 0, 1}, New Single() {t.Matrix40, t.Matrix41, t.Matrix42, t.Matrix43, t.Matrix44})
        Dim s As ColorMatrix = mColorAdjusting.Scale(New ColorMatrix, 0.5, 0.25, 2)
        Assert.Equal(New Single() {0.5, 0.25, 2, 1, 1}, New Single() {s.Matrix00, s.Matrix11, s.Matrix22, s.Matrix33, s.Matrix44})
        Assert.Equal(0, s.Matrix01)
    End Sub

    <Fact> Public Sub RotationsTurnOnePlaneEach()
        Dim b As ColorMatrix = mColorAdjusting.RotateBlu(New ColorMatrix, 90)
        Near(0, b.Matrix00) : Near(1, b.Matrix01) : Near(-1, b.Matrix10) : Near(1, b.Matrix22)
        Dim r As ColorMatrix = mColorAdjusting.RotateRed(New ColorMatrix, 90)
        Near(1, r.Matrix00) : Near(0, r.Matrix11) : Near(1, r.Matrix12) : Near(-1, r.Matrix21)
        Dim g As ColorMatrix = mColorAdjusting.RotateGreen(New ColorMatrix, 90)
        Near(0, g.Matrix00) : Near(-1, g.Matrix02) : Near(1, g.Matrix11) : Near(1, g.Matrix20)
    End Sub

    <Fact> Public Sub TheEarlierMatrixActsFirst()
        ' Scaled, then shifted: the shift stays whole. Shifted, then scaled: the shift is halved.
        Near(0.1, mColorAdjusting.Translate(mColorAdjusting.Scale(New ColorMatrix, 0.5, 1, 1), 0.1, 0, 0).Matrix40)
        Near(0.05, mColorAdjusting.Scale(mColorAdjusting.Translate(New ColorMatrix, 0.1, 0, 0), 0.5, 1, 1).Matrix40)
    End Sub

    <Fact> Public Sub CloneCopiesEveryElementIntoANewMatrix()
        Dim src As ColorMatrix = mColorAdjusting.RotateRed(mColorAdjusting.Translate(New ColorMatrix, 0.1, 0.2, 0.3), 30)
        Dim c As ColorMatrix = mColorAdjusting.Clone(src)
        Assert.NotSame(src, c)
        For i As Integer = 0 To 4
            For j As Integer = 0 To 4
                Assert.Equal(src(i, j), c(i, j))
            Next
        Next
        c.Matrix40 = 9
        Near(0.1, src.Matrix40)
    End Sub

End Class
