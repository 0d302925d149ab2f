''' <summary>
''' Lets the user choose how one image is printed: its size in inches or centimeters, its position
''' on the page and six GDI+ quality settings, and hands those choices back to the caller.
''' ShowDialogPrinterSettings stores the image and PrintDocument in fields, fills the page and
''' image-size boxes through SetPageInfo, then blocks in ShowDialog. The form's Load event fills the
''' six quality combos during that call. Each image-size edit flows into CalcPages, which tiles the
''' image over the printable area to count pages. cmdApply converts the boxes to inches, looks up
''' each combo's enum through its Hashtable and writes everything into the shared mCV object, which
''' ShowDialogPrinterSettings returns once the form closes.
''' </summary>
Public Class frmPrinterSettings

    ''' <summary>
    ''' Multiplier from inches to centimeters. The constant below is only an approximate reverse, so
    ''' a round trip can drift slightly before rounding: 5 in becomes 12.7 cm, then 4.99999 in,
    ''' shown as 5.
    ''' </summary>
    Private Const DA_INCH_A_CM As Single = 2.54
    Private Const DA_CM_A_INCH As Single = 0.3937

    ''' <summary>
    ''' Each of these six tables maps a combo's display text to its enum value. The combos hold only
    ''' the keys, and cmdApply turns the selected key back into the value through this lookup.
    ''' </summary>
    Private SmoothingModeStyles As New System.Collections.Hashtable
    Private PixelOffsetStyles As New System.Collections.Hashtable
    Private TextRenderingHintStyles As New System.Collections.Hashtable
    Private InterpolatingModeStyles As New System.Collections.Hashtable
    Private CompositingModeStyles As New System.Collections.Hashtable
    Private CompositingQualityStyles As New System.Collections.Hashtable
   
    Private pGraphics As Drawing.Graphics
    ''' <summary>
    ''' Set by ShowDialogPrinterSettings. Page sizes, resolution and the aspect ratio are all read
    ''' from these two, so both must be set before SetPageInfo or any size handler runs.
    ''' </summary>
    Private mprDoc As Printing.PrintDocument
    Private mImg As Drawing.Image
    Private mDestRect As New RectangleF(0, 0, 0, 0)
    Private mAlign As ContentAlignment

    'Risultati della chiamata
    Public Class Callback_Values
        ''' <summary>
        ''' Size in inches with origin 0,0, as built by cmdApply. Until Apply succeeds every field
        ''' keeps its default, and that is what the caller receives after a cancel.
        ''' </summary>
        Public rect As RectangleF
        Public Alignment As ContentAlignment
        Public SmoothingMode As Drawing.Drawing2D.SmoothingMode
        Public PixelOffsetMode As Drawing.Drawing2D.PixelOffsetMode
        Public TextRenderingHint As Drawing.Text.TextRenderingHint
        Public CompositingMode As Drawing.Drawing2D.CompositingMode
        Public CompositingQuality As Drawing.Drawing2D.CompositingQuality
        Public InterpolatingMode As Drawing.Drawing2D.InterpolationMode
    End Class

    ''' <summary>
    ''' The one result instance returned by ShowDialogPrinterSettings. Only cmdApply writes to it,
    ''' so a later call on the same form returns the earlier choices unless Apply runs again.
    ''' </summary>
    Private mCV As New Callback_Values

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Hashtable enumeration order is not the order of Add, so index 1 selects whichever key the
    ''' table yields second, not necessarily the second one added. The tables are never cleared,
    ''' only the combo is, so a second call on the same instance throws on the duplicate key. The
    ''' same holds for the other five loaders.
    ''' </summary>
    Public Sub LoadSmoothingModeCombo()
        cmbSmoothingMode.Items.Clear()

        Me.SmoothingModeStyles.Add("AntiAlias", System.Drawing.Drawing2D.SmoothingMode.AntiAlias)
        Me.SmoothingModeStyles.Add("Default", System.Drawing.Drawing2D.SmoothingMode.Default)
        Me.SmoothingModeStyles.Add("High Quality", System.Drawing.Drawing2D.SmoothingMode.HighQuality)
        Me.SmoothingModeStyles.Add("High Speed", System.Drawing.Drawing2D.SmoothingMode.HighSpeed)
        Me.SmoothingModeStyles.Add("None", System.Drawing.Drawing2D.SmoothingMode.None)


        Dim entry As DictionaryEntry
        For Each entry In SmoothingModeStyles
            cmbSmoothingMode.Items.Add(entry.Key)
        Next

        cmbSmoothingMode.SelectedIndex = 1
    End Sub

    Public Sub LoadPixelOffsetModeCombo()
        cmbPixelOffsetMode.Items.Clear()

        Me.PixelOffsetStyles.Add("Default", System.Drawing.Drawing2D.PixelOffsetMode.Default)
        Me.PixelOffsetStyles.Add("Half", System.Drawing.Drawing2D.PixelOffsetMode.Half)
        Me.PixelOffsetStyles.Add("High Quality", System.Drawing.Drawing2D.PixelOffsetMode.HighQuality)
        Me.PixelOffsetStyles.Add("High Speed", System.Drawing.Drawing2D.PixelOffsetMode.HighSpeed)
        Me.PixelOffsetStyles.Add("None", System.Drawing.Drawing2D.PixelOffsetMode.None)

        Dim entry As DictionaryEntry
        For Each entry In PixelOffsetStyles
            cmbPixelOffsetMode.Items.Add(entry.Key)
        Next

        cmbPixelOffsetMode.SelectedIndex = 0
    End Sub

    Public Sub LoadInterpolatingModeCombo()
        cmbInterpolatingMode.Items.Clear()

        Me.InterpolatingModeStyles.Add("Bicubic", System.Drawing.Drawing2D.InterpolationMode.Bicubic)
        Me.InterpolatingModeStyles.Add("Bilinear", System.Drawing.Drawing2D.InterpolationMode.Bilinear)
        Me.InterpolatingModeStyles.Add("Default", System.Drawing.Drawing2D.InterpolationMode.Default)
        Me.InterpolatingModeStyles.Add("High", System.Drawing.Drawing2D.InterpolationMode.High)
        Me.InterpolatingModeStyles.Add("HighQualityBicubic", System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
        Me.InterpolatingModeStyles.Add("HighQualityBilinear", System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear)
        Me.InterpolatingModeStyles.Add("Low", System.Drawing.Drawing2D.InterpolationMode.Low)
        Me.InterpolatingModeStyles.Add("NearestNeighbor", System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor)

        Dim entry As DictionaryEntry
        For Each entry In InterpolatingModeStyles
            cmbInterpolatingMode.Items.Add(entry.Key)
        Next

        cmbInterpolatingMode.SelectedIndex = 2
    End Sub

    Public Sub LoadCompositingModeCombo()
        cmbCompositingMode.Items.Clear()

        Me.CompositingModeStyles.Add("SourceCopy", Drawing.Drawing2D.CompositingMode.SourceCopy)
        Me.CompositingModeStyles.Add("SourceOver", Drawing.Drawing2D.CompositingMode.SourceOver)

        Dim entry As DictionaryEntry
        For Each entry In CompositingModeStyles
            cmbCompositingMode.Items.Add(entry.Key)
        Next

        cmbCompositingMode.SelectedIndex = 1
    End Sub

    Public Sub LoadCompositingQualityCombo()
        cmbCompositingQuality.Items.Clear()
        Me.CompositingQualityStyles.Add("Assume Linear", Drawing.Drawing2D.CompositingQuality.AssumeLinear)
        Me.CompositingQualityStyles.Add("Default", Drawing.Drawing2D.CompositingQuality.Default)
        Me.CompositingQualityStyles.Add("GammaCorrected", Drawing.Drawing2D.CompositingQuality.GammaCorrected)
        Me.CompositingQualityStyles.Add("HighQuality", Drawing.Drawing2D.CompositingQuality.HighQuality)
        Me.CompositingQualityStyles.Add("HighSpeed", Drawing.Drawing2D.CompositingQuality.HighSpeed)

        Dim entry As DictionaryEntry
        For Each entry In CompositingQualityStyles
            cmbCompositingQuality.Items.Add(entry.Key)
        Next

        cmbCompositingQuality.SelectedIndex = 1
    End Sub

    Public Sub LoadTextRenderingHintCombo()
        cmbTextRenderingHint.Items.Clear()

        Me.TextRenderingHintStyles.Add("Anti Alias", System.Drawing.Text.TextRenderingHint.AntiAlias)
        Me.TextRenderingHintStyles.Add("Anti Alias Grid Fit", System.Drawing.Text.TextRenderingHint.AntiAliasGridFit)
        Me.TextRenderingHintStyles.Add("Clear Type Grid Fit", System.Drawing.Text.TextRenderingHint.ClearTypeGridFit)
        Me.TextRenderingHintStyles.Add("Single Bit Per Pixel", System.Drawing.Text.TextRenderingHint.SingleBitPerPixel)
        Me.TextRenderingHintStyles.Add("Single Bit Per Pixel Grid Fit", System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit)
        Me.TextRenderingHintStyles.Add("System Default", System.Drawing.Text.TextRenderingHint.SystemDefault)

        Dim entry As DictionaryEntry
        For Each entry In TextRenderingHintStyles
            cmbTextRenderingHint.Items.Add(entry.Key)
        Next

        ' Index 5 is the sixth enumerated key, which exists because six entries were added. As
        ' with the other combos, which name that is depends on the table's order.
        cmbTextRenderingHint.SelectedIndex = 5

    End Sub

    ''' <summary>
    ''' The ByRef parameters are only read here. The unit is forced to inches first because
    ''' setDefaultImageSize and CalcPages read the boxes by this index. If the index really changes,
    ''' the unit handler also fires and tries to convert whatever text the boxes hold, and any parse
    ''' error there is swallowed.
    ''' </summary>
    Public Function ShowDialogPrinterSettings(ByRef img As Image, ByRef ImageName As String, ByRef prDoc As Printing.PrintDocument) As Callback_Values
        Me.mprDoc = prDoc
        Me.mImg = img
        Me.Text = ImageName
        Me.lbPixelWidth.Text = img.Width
        Me.lbPixelHeigth.Text = img.Height

        Me.cmbUnit.SelectedIndex = 1

        SetPageInfo()

        ' Blocks until the form closes through Apply or Cancel. The Load event fills the combos
        ' during this call, after the size boxes above were already set.
        ShowDialog()
        Return Me.mCV
    End Function


#Region "settings"


    ''' <summary>
    ''' Runs from the Load event. It must not run twice on one instance, because the loaders throw
    ''' on duplicate keys.
    ''' </summary>
    Public Sub SetInitialSettings()
        LoadSmoothingModeCombo()
        LoadPixelOffsetModeCombo()
        LoadTextRenderingHintCombo()
        LoadCompositingQualityCombo()
        LoadCompositingModeCombo()
        LoadInterpolatingModeCombo()
    End Sub
#End Region

#Region "gdi settings"
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing ends ShowDialog without touching mCV.
        Me.Close()

    End Sub

#Region "gdi settings handler change"
    Private Sub cmbSmoothingMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSmoothingMode.SelectedIndexChanged

    End Sub
    Private Sub cmbPixelOffsetMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPixelOffsetMode.SelectedIndexChanged

    End Sub
    Private Sub cmbTextRenderingHint_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTextRenderingHint.SelectedIndexChanged

    End Sub

#End Region

#End Region

#Region "print settings"

    ''' <summary>
    ''' The dialog works on the document's own printer settings, and its result is ignored.
    ''' SetPageInfo runs either way, which also resets the size boxes to the pixel-derived default
    ''' and drops any size the user typed.
    ''' </summary>
    Private Sub btnPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrinter.Click
        Dim pDlg As New Windows.Forms.PrintDialog
        pDlg.Document = mprDoc
        pDlg.ShowDialog()
        Me.SetPageInfo()
    End Sub

#Region "get page info"
    ''' <summary>
    ''' PageSettings bounds and margins are in hundredths of an inch, hence the division by 100. The
    ''' inch labels show the whole sheet, while the cm labels show only the area inside the margins.
    ''' For bounds 850 wide with margins of 100 left and right, the width reads 8.5 in but
    ''' (850-200)/100*2.54 = 16.51 cm.
    ''' </summary>
    Public Sub SetPageInfo()
        With mprDoc.PrinterSettings

            gbPrint.Text = .PrinterName
            Me.lbPageWidthInch.Text = .DefaultPageSettings.Bounds.Width / 100.0F
            lbPageHeightInch.Text = .DefaultPageSettings.Bounds.Height / 100.0F

            lbPageWidthCM.Text = Math.Round(((.DefaultPageSettings.Bounds.Width - .DefaultPageSettings.Margins.Left - .DefaultPageSettings.Margins.Right) / 100.0F) * DA_INCH_A_CM, 2)
            lbPageHeightCm.Text = Math.Round(((.DefaultPageSettings.Bounds.Height - .DefaultPageSettings.Margins.Top - .DefaultPageSettings.Margins.Bottom) / 100.0F) * DA_INCH_A_CM, 2)

            ' Resolution in dots per inch. setDefaultImageSize divides pixel counts by the X value
            ' to get the native print size.
            lbDpiX.Text = .DefaultPageSettings.PrinterResolution.X
            lbDpiY.Text = .DefaultPageSettings.PrinterResolution.Y

        End With
        ' Order matters here: the size boxes must hold numbers before CalcPages parses them, and
        ' CalcPages has no error handling of its own.
        setDefaultImageSize()

        CalcPages()
    End Sub
#End Region

    ''' <summary>
    ''' Native size means one image pixel per printer dot, using the horizontal resolution for both
    ''' axes. For 3000 by 2000 pixels at 600 dpi the boxes get 5 and 3.33 in inches, or 12.7 and
    ''' 8.47 in cm. The two unrounded assignments stand only when cmbUnit has no selection.
    ''' </summary>
    Public Sub setDefaultImageSize()
        With mprDoc.PrinterSettings


            txtImgHeight.Text = mImg.Height / .DefaultPageSettings.PrinterResolution.X
            txtImgWidth.Text = mImg.Width / .DefaultPageSettings.PrinterResolution.X

            Select Case cmbUnit.SelectedIndex
                Case 0
                    txtImgHeight.Text = Math.Round((mImg.Height / .DefaultPageSettings.PrinterResolution.X) * DA_INCH_A_CM, 2)
                    txtImgWidth.Text = Math.Round((mImg.Width / .DefaultPageSettings.PrinterResolution.X) * DA_INCH_A_CM, 2)
                Case 1
                    txtImgHeight.Text = Math.Round((mImg.Height / .DefaultPageSettings.PrinterResolution.X), 2)
                    txtImgWidth.Text = Math.Round((mImg.Width / .DefaultPageSettings.PrinterResolution.X), 2)
            End Select

        End With


    End Sub

#End Region

#Region "img size"
    Private Sub txtImgWidth_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImgWidth.LostFocus
        Try
            Dim aspect As Single
            ' Width-to-height ratio of the pixel image, which is unitless and so works in either
            ' unit. With scale ticked, typing 6 for a 3000 by 2000 image sets the height to 6 /
            ' 1.5 = 4. Text that does not parse skips both the height update and CalcPages, so the
            ' page count stays as it was.
            aspect = mImg.Width / mImg.Height
            Dim val As Single
            val = Single.Parse(txtImgWidth.Text)

            If chkScale.Checked Then

                txtImgHeight.Text = Math.Round(val / aspect, 2)
            End If
            CalcPages()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtImgHeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImgHeight.LostFocus
        Try
            Dim aspect As Single
            ' Mirror of the width handler: with scale ticked, a height of 4 on a 3000 by 2000
            ' image gives a width of 4 * 1.5 = 6.
            aspect = mImg.Width / mImg.Height
            Dim val As Single
            val = Single.Parse(txtImgHeight.Text)
            If chkScale.Checked Then

                txtImgWidth.Text = Math.Round(val * aspect, 2)
            End If
            CalcPages()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub cmbUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnit.Click

    End Sub

    ''' <summary>
    ''' Converts the numbers already in the boxes, assuming they were in the other unit. This holds
    ''' only while the combo has just these two entries. Each step rounds to two places, so repeated
    ''' switching can drift: 1.23 in becomes 3.12 cm, then 1.228, shown as 1.23 in. The page count
    ''' is not recomputed here.
    ''' </summary>
    Private Sub cmbUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnit.SelectedIndexChanged

        Try


            Select Case cmbUnit.SelectedIndex
                Case 0  'cm
                    Me.txtImgHeight.Text = Math.Round(Single.Parse(txtImgHeight.Text) * DA_INCH_A_CM, 2)
                    Me.txtImgWidth.Text = Math.Round(Single.Parse(txtImgWidth.Text) * DA_INCH_A_CM, 2)
                Case 1   'inches
                    Me.txtImgHeight.Text = Math.Round(Single.Parse(txtImgHeight.Text) * DA_CM_A_INCH, 2)
                    Me.txtImgWidth.Text = Math.Round(Single.Parse(txtImgWidth.Text) * DA_CM_A_INCH, 2)
            End Select


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Counts how many printable areas the image spans on each axis, rounding up. For a 12 by 4 in
    ''' image and a 6.5 by 9 in printable area, PerRow = ceil(1.85) = 2 and PerCol = ceil(0.44) = 1,
    ''' which gives 2 pages and turns the total yellow. If cmbUnit has no selection, h and w stay 0
    ''' and every count is 0.
    ''' </summary>
    Public Sub CalcPages()
        Dim h As Single
        Dim w As Single

        Dim PerCol As Integer
        Dim PerRow As Integer

        Select Case cmbUnit.SelectedIndex

            Case 0   'cm

                h = Single.Parse(txtImgHeight.Text) * DA_CM_A_INCH
                w = Single.Parse(txtImgWidth.Text) * DA_CM_A_INCH

            Case 1   'inches
                h = Single.Parse(txtImgHeight.Text)
                w = Single.Parse(txtImgWidth.Text)
        End Select

        ' inch
        Dim pw As Single = (mprDoc.PrinterSettings.DefaultPageSettings.Bounds.Width - mprDoc.PrinterSettings.DefaultPageSettings.Margins.Left - mprDoc.PrinterSettings.DefaultPageSettings.Margins.Right) / 100.0F
        Dim ph As Single = (mprDoc.PrinterSettings.DefaultPageSettings.Bounds.Height - mprDoc.PrinterSettings.DefaultPageSettings.Margins.Top - mprDoc.PrinterSettings.DefaultPageSettings.Margins.Bottom) / 100.0F


        PerRow = Math.Ceiling(w / pw)
        PerCol = Math.Ceiling(h / ph)

        txtPagePerRows.Text = PerRow
        txtPagePerCols.Text = PerCol
        txtPagesTot.Text = PerRow * PerCol
        If PerRow > 1 Or PerCol > 1 Then
            txtPagesTot.BackColor = System.Drawing.Color.Yellow

        Else
            ' Restores the normal look by copying the colour of a box that is never highlighted.
            txtPagesTot.BackColor = txtPagePerCols.BackColor

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Any parse or lookup failure lands in the empty Catch and leaves the form open. Fields of mCV
    ''' assigned before the failure keep their new values.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        Try
            Dim myHeight As Single
            Dim myWidth As Single
            Select Case cmbUnit.SelectedIndex
                Case 0  'cm
                    myHeight = Single.Parse(txtImgHeight.Text) * DA_CM_A_INCH
                    myWidth = Single.Parse(txtImgWidth.Text) * DA_CM_A_INCH

                Case 1   'inches
                    myHeight = Single.Parse(txtImgHeight.Text)
                    myWidth = Single.Parse(txtImgWidth.Text)

            End Select

            ' The first ticked box in this fixed order wins. If none is ticked, mAlign keeps the
            ' value from the previous Apply, or its initial default.
            If Me.chkCC.Checked Then
                mAlign = ContentAlignment.MiddleCenter
            ElseIf Me.chkCB.Checked Then
                mAlign = ContentAlignment.BottomCenter
            ElseIf Me.chkCT.Checked Then
                mAlign = ContentAlignment.TopCenter
            ElseIf Me.chkLC.Checked Then
                mAlign = ContentAlignment.MiddleLeft
            ElseIf Me.chkLT.Checked Then
                mAlign = ContentAlignment.TopLeft
            ElseIf Me.chkLB.Checked Then
                mAlign = ContentAlignment.BottomLeft
            ElseIf Me.chkRC.Checked Then
                mAlign = ContentAlignment.MiddleRight
            ElseIf Me.chkRB.Checked Then
                mAlign = ContentAlignment.BottomRight
            ElseIf Me.chkRT.Checked Then
                mAlign = ContentAlignment.TopRight
            End If

            Me.mCV.rect = New System.Drawing.RectangleF(0, 0, myWidth, myHeight)

            Me.mCV.Alignment = Me.mAlign

            ' SelectedItem is the display string, which is exactly the Hashtable key. With no
            ' selection, the lookup on Nothing throws and the Catch below swallows it.
            Me.mCV.SmoothingMode = CType(Me.SmoothingModeStyles.Item(Me.cmbSmoothingMode.SelectedItem), System.Drawing.Drawing2D.SmoothingMode)
            Me.mCV.PixelOffsetMode = CType(Me.PixelOffsetStyles.Item(Me.cmbPixelOffsetMode.SelectedItem), System.Drawing.Drawing2D.PixelOffsetMode)
            Me.mCV.TextRenderingHint = CType(Me.TextRenderingHintStyles.Item(Me.cmbTextRenderingHint.SelectedItem), System.Drawing.Text.TextRenderingHint)
            Me.mCV.CompositingMode = CType(Me.CompositingModeStyles.Item(Me.cmbCompositingMode.SelectedItem), System.Drawing.Drawing2D.CompositingMode)
            Me.mCV.CompositingQuality = CType(Me.CompositingQualityStyles.Item(Me.cmbCompositingQuality.SelectedItem), System.Drawing.Drawing2D.CompositingQuality)
            Me.mCV.InterpolatingMode = CType(Me.InterpolatingModeStyles.Item(Me.cmbInterpolatingMode.SelectedItem), System.Drawing.Drawing2D.InterpolationMode)


            ' Closing ends ShowDialog, which then returns mCV to the caller.
            Me.Close()

        Catch ex As Exception
        End Try


    End Sub

#Region "check box selections"
    Private Sub chkCC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCC.CheckedChanged
        UncheckOthers(chkCC)

    End Sub
    ''' <summary>
    ''' Makes the position boxes behave like radio buttons. Unchecking another box raises its own
    ''' CheckedChanged, which calls back here and stops at the first test, so the cascade goes only
    ''' one level deep. The loop casts every control in gbPos to CheckBox, so that group must hold
    ''' only check boxes.
    ''' </summary>
    Public Sub UncheckOthers(ByVal chk As CheckBox)
        If chk.Checked = False Then Exit Sub
        For Each c As CheckBox In gbPos.Controls
            If Not c.Name = chk.Name Then c.Checked = False
        Next
    End Sub
    Private Sub chkLT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLT.CheckedChanged
        UncheckOthers(chkLT)
    End Sub

    Private Sub chkCT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCT.CheckedChanged
        UncheckOthers(chkCT)
    End Sub

    Private Sub chkRT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRT.CheckedChanged
        UncheckOthers(chkRT)
    End Sub


    Private Sub chkLC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLC.CheckedChanged
        UncheckOthers(chkLC)
    End Sub
    Private Sub chkRC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRC.CheckedChanged
        UncheckOthers(chkRC)
    End Sub


    Private Sub chkLB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLB.CheckedChanged
        UncheckOthers(chkLB)
    End Sub
    Private Sub chkCB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCB.CheckedChanged
        UncheckOthers(chkCB)
    End Sub
    Private Sub chkRB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRB.CheckedChanged
        UncheckOthers(chkRB)
    End Sub
#End Region

    ''' <summary>
    ''' Runs inside the ShowDialog call, so the combos are filled before any Apply click can read
    ''' them.
    ''' </summary>
    Private Sub frmPrinterSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetInitialSettings()

    End Sub
End Class
