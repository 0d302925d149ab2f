' Shows a modal dialog where a GDI+ color matrix is edited against a preview image. Mostra loads
' the image and the starting matrix, then ShowDialog raises Load, which fits the image and runs
' the first Preview. Each apply button replaces the working matrix pColorMatrix with the result of
' a helper in mColorAdjusting. Preview then writes the matrix's 25 entries into the text boxes and
' passes it to the picture box's ImageAttributes. OK copies the working matrix into
' pOriginalColorMatrix before closing, and Mostra returns a Clone of that field once ShowDialog
' ends.
Imports System.Drawing.Imaging

Public Class frmColorAdjusting
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Working matrix that each apply step replaces and that Preview displays.
    ''' </summary>
    Private pColorMatrix As New ColorMatrix
    ''' <summary>
    ''' Result kept for Mostra; it is only assigned when Mostra starts and when OK is pressed.
    ''' </summary>
    Private pOriginalColorMatrix As New ColorMatrix

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetMatrix()
    End Sub
    Public Sub ResetMatrix()
        ' A new ColorMatrix is the identity, so the preview shows the image unchanged.
        ' pOriginalColorMatrix is left alone, so Cancel after Reset still keeps the starting
        ' matrix.
        pColorMatrix = New ColorMatrix
        Preview()
    End Sub
    Public Sub ShowMatrix()
        ' Box txtMrc shows MatrixRC, row r and column c, with four decimals, so 1 shows as 1.0000
        ' and 0.5 as 0.5000. These boxes are written here and never read back.
        txtM00.Text = pColorMatrix.Matrix00.ToString("0.0000")
        txtM01.Text = pColorMatrix.Matrix01.ToString("0.0000")
        txtM02.Text = pColorMatrix.Matrix02.ToString("0.0000")
        txtM03.Text = pColorMatrix.Matrix03.ToString("0.0000")
        txtM04.Text = pColorMatrix.Matrix04.ToString("0.0000")

        txtM10.Text = pColorMatrix.Matrix10.ToString("0.0000")
        txtM11.Text = pColorMatrix.Matrix11.ToString("0.0000")
        txtM12.Text = pColorMatrix.Matrix12.ToString("0.0000")
        txtM13.Text = pColorMatrix.Matrix13.ToString("0.0000")
        txtM14.Text = pColorMatrix.Matrix14.ToString("0.0000")

        txtM20.Text = pColorMatrix.Matrix20.ToString("0.0000")
        txtM21.Text = pColorMatrix.Matrix21.ToString("0.0000")
        txtM22.Text = pColorMatrix.Matrix22.ToString("0.0000")
        txtM23.Text = pColorMatrix.Matrix23.ToString("0.0000")
        txtM24.Text = pColorMatrix.Matrix24.ToString("0.0000")

        txtM30.Text = pColorMatrix.Matrix30.ToString("0.0000")
        txtM31.Text = pColorMatrix.Matrix31.ToString("0.0000")
        txtM32.Text = pColorMatrix.Matrix32.ToString("0.0000")
        txtM33.Text = pColorMatrix.Matrix33.ToString("0.0000")
        txtM34.Text = pColorMatrix.Matrix34.ToString("0.0000")

        txtM40.Text = pColorMatrix.Matrix40.ToString("0.0000")
        txtM41.Text = pColorMatrix.Matrix41.ToString("0.0000")
        txtM42.Text = pColorMatrix.Matrix42.ToString("0.0000")
        txtM43.Text = pColorMatrix.Matrix43.ToString("0.0000")
        txtM44.Text = pColorMatrix.Matrix44.ToString("0.0000")
    End Sub
    Private Sub ColorAdjusting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs inside ShowDialog, after Mostra has already set the image and matrix, so the fit
        ' and first preview use them.
        EPictureBox1.ZoomToFitImage()
        Preview()
    End Sub
    Private Sub Preview()
        ShowMatrix()
        ' Setting the matrix on the picture box's ImageAttributes and then calling Invalidate
        ' requests a repaint, so the preview follows each change.
        EPictureBox1.ImageAttributes.SetColorMatrix(pColorMatrix)
        EPictureBox1.Invalidate()
    End Sub
    Public Function Mostra(ByVal owner As Form, ByVal cm As ColorMatrix, ByVal img As System.Drawing.Image) As ColorMatrix
        EPictureBox1.Image = img
        ' Both fields start as the same object the caller passed in.
        pColorMatrix = cm
        pOriginalColorMatrix = cm
        MyBase.ShowDialog(owner)
        ' Reached after the dialog closes by any route; only OK has replaced pOriginalColorMatrix.
        Return mColorAdjusting.Clone(pOriginalColorMatrix)
    End Function
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Closing the dialog lets ShowDialog in Mostra return.
        pOriginalColorMatrix = pColorMatrix
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without keeping the changes, so Mostra returns the caller's matrix.
        Me.Close()
    End Sub

    Private Sub txtTransAll_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransAll.TextChanged
        ' Typing in the all box overwrites the three per-channel boxes; editing one of those later
        ' leaves the all box unchanged.
        txtTransBlue.Text = txtTransAll.Text
        txtTransRed.Text = txtTransAll.Text
        txtTransGreen.Text = txtTransAll.Text
    End Sub

    Private Sub btnApplyTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyTrans.Click
        ' A box that holds no number applies nothing.
        Dim r, g, b As Double
        ' TryParse uses the current culture, so the decimal separator follows system settings;
        ' AndAlso stops at the first box that fails.
        If Not (Double.TryParse(txtTransRed.Text, r) AndAlso Double.TryParse(txtTransGreen.Text, g) AndAlso Double.TryParse(txtTransBlue.Text, b)) Then Exit Sub
        pColorMatrix = mColorAdjusting.Translate(pColorMatrix, r, g, b)
        Preview()
    End Sub

    Private Sub txtScaleAll_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScaleAll.TextChanged
        txtScaleBlue.Text = txtScaleAll.Text
        txtScaleRed.Text = txtScaleAll.Text
        txtScaleGreen.Text = txtScaleAll.Text
    End Sub

    Private Sub btnApplyScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyScale.Click
        Dim r, g, b As Double
        If Not (Double.TryParse(txtScaleRed.Text, r) AndAlso Double.TryParse(txtScaleGreen.Text, g) AndAlso Double.TryParse(txtScaleBlue.Text, b)) Then Exit Sub
        ' Each apply builds on the current working matrix, so pressing twice with 2, 2, 2 applies
        ' the scale twice.
        pColorMatrix = mColorAdjusting.Scale(pColorMatrix, r, g, b)
        Preview()
    End Sub

    Private Sub tckRotBlue_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tckRotBlue.Scroll
        ' The label holds the angle that the matching apply button reads.
        lbBlueRot.Text = tckRotBlue.Value.ToString()
    End Sub

    Private Sub btnApplyRotBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyRotBlue.Click
        ' The angle comes from the label text, which the track bar updates only when it scrolls.
        pColorMatrix = mColorAdjusting.RotateBlu(pColorMatrix, Double.Parse(lbBlueRot.Text))
        Preview()
    End Sub

    Private Sub btnApplyRotRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyRotRed.Click
        pColorMatrix = mColorAdjusting.RotateRed(pColorMatrix, Double.Parse(lbRedRot.Text))
        Preview()
    End Sub

    Private Sub tckRotRed_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tckRotRed.Scroll
        lbRedRot.Text = tckRotRed.Value.ToString()
    End Sub

    Private Sub tckRotGreen_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tckRotGreen.Scroll
        lbGreenRot.Text = tckRotGreen.Value.ToString()
    End Sub

    Private Sub btnApplyRotGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyRotGreen.Click
        ' Like the red and blue buttons, this rotation is layered on top of whatever the working
        ' matrix already holds.
        pColorMatrix = mColorAdjusting.RotateGreen(pColorMatrix, Double.Parse(lbGreenRot.Text))
        Preview()
    End Sub
End Class
