''' <summary>
''' Modal dialog that gathers slide-show options and passes them, along with a DataGrid supplied by
''' the caller, to SlideShow.ShowSlides. A caller opens it through ShowSlideShowSettings, which
''' stores the grid, blocks in ShowDialog and disposes the form afterwards. On Load, each rendering
''' combo is filled from a Hashtable that maps display text to a System.Drawing enum value. The OK
''' handler looks each selected text up in the same table, so a combo's items and its table always
''' share the same keys. The OK handler also turns the checkboxes, text box, radio buttons and
''' effect combo into a delay, an effect and a speed before starting the show.
''' </summary>
Public Class SlideShowSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Builds every argument for ShowSlides from the current state of the controls, then starts the
    ''' show and closes the dialog. The early Exit Sub on bad delay text returns before any of this,
    ''' so nothing is started.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim SlideShow As New SlideShow
        Dim effect As ePictureBox.ePictureBoxEffects
        Dim GDI As ePictureBox.eAdvancedGDISettings
        Dim SlideDelay As Integer
        ' When auto-advance is off, the text box is ignored and a delay of 0 is passed.
        ' Integer.TryParse accepts surrounding spaces, so " 5 " gives 5, but "2.5" is refused
        ' because it is not a whole number.
        If chkAdvanceAuto.Checked = False Then
            SlideDelay = 0
        Else
            ' The value is in seconds, as the "(sec)" label says. Empty, non-numeric or
            ' out-of-range text is refused, and the dialog stays open.
            If Not Integer.TryParse(txtAdvanceAutoTime.Text, SlideDelay) Then Exit Sub
        End If
        ' speed starts at the enum's zero value, and each checked radio button overwrites it. If
        ' several were checked, the last test wins; if none is checked, the zero value is passed
        ' on.
        Dim speed As ePictureBox.ePictureBoxEffectSpeed
        If rbFast.Checked = True Then
            speed = ePictureBox.ePictureBoxEffectSpeed.Fast
        End If

        If rbMedium.Checked = True Then
            speed = ePictureBox.ePictureBoxEffectSpeed.Medium
        End If

        If rbSlow.Checked = True Then
            speed = ePictureBox.ePictureBoxEffectSpeed.Slow
        End If

        If rbVerySlow.Checked = True Then
            speed = ePictureBox.ePictureBoxEffectSpeed.VerySlow
        End If

        ' String.Equals is an exact, case-sensitive comparison, so each caption below must match
        ' the combo item character for character. Text that matches no caption leaves effect at
        ' the enum's zero value.
        If cmbEffect.Text.Equals("No Transition") Then
            effect = ePictureBox.ePictureBoxEffects.None
        End If

        If cmbEffect.Text.Equals("Dissolve With Next Slide") Then
            effect = ePictureBox.ePictureBoxEffects.DissolveToNextSlide
        End If

        If cmbEffect.Text.Equals("Dissolve From Center") Then
            effect = ePictureBox.ePictureBoxEffects.DissolveFromCenter
        End If

        If cmbEffect.Text.Equals("Dissolve From Border") Then
            effect = ePictureBox.ePictureBoxEffects.DissolveFromBorder
        End If

        If cmbEffect.Text.Equals("Box In & Out") Then
            effect = ePictureBox.ePictureBoxEffects.BoxInAndOut
        End If

        If cmbEffect.Text.Equals("Box Out") Then
            effect = ePictureBox.ePictureBoxEffects.BoxOut
        End If

        If cmbEffect.Text.Equals("Box In") Then
            effect = ePictureBox.ePictureBoxEffects.BoxIn
        End If

        If cmbEffect.Text.Equals("Cover Up") Then
            effect = ePictureBox.ePictureBoxEffects.CoverUp
        End If

        If cmbEffect.Text.Equals("Cover Down") Then
            effect = ePictureBox.ePictureBoxEffects.CoverDown
        End If

        If cmbEffect.Text.Equals("Cover Left") Then
            effect = ePictureBox.ePictureBoxEffects.CoverLeft
        End If

        If cmbEffect.Text.Equals("Cover Right") Then
            effect = ePictureBox.ePictureBoxEffects.CoverRight
        End If

        If cmbEffect.Text.Equals("Uncover Up") Then
            effect = ePictureBox.ePictureBoxEffects.UncoverUp
        End If

        If cmbEffect.Text.Equals("Uncover Down") Then
            effect = ePictureBox.ePictureBoxEffects.UncoverDown
        End If

        If cmbEffect.Text.Equals("Uncover Left") Then
            effect = ePictureBox.ePictureBoxEffects.UncoverLeft
        End If

        If cmbEffect.Text.Equals("Uncover Right") Then
            effect = ePictureBox.ePictureBoxEffects.UncoverRight
        End If

        If cmbEffect.Text.Equals("Holes") Then
            effect = ePictureBox.ePictureBoxEffects.Holes
        End If

        ' Each lookup uses the combo's selected item as the Hashtable key and converts the boxed
        ' enum value to Integer. For example, choosing "High Quality" in cmbSmoothingMode yields
        ' the integer value of SmoothingMode.HighQuality. A key that is not in the table returns
        ' Nothing, which CInt turns into 0.
        GDI = New ePictureBox.eAdvancedGDISettings
        GDI.SmoothingMode = CInt(SmoothingModeStyles(cmbSmoothingMode.SelectedItem))
        GDI.PixelOffsetMode = CInt(PixelOffsetStyles(cmbPixelOffsetMode.SelectedItem))
        GDI.TextRenderingHint = CInt(TextRenderingHintStyles(cmbTextRenderingHint.SelectedItem))
        GDI.CompositingMode = CInt(CompositingModeStyles(cmbCompositingMode.SelectedItem))
        GDI.CompositingQuality = CInt(CompositingQualityStyles(cmbCompositingQuality.SelectedItem))
        GDI.InterpolatingMode = CInt(InterpolatingModeStyles(cmbInterpolatingMode.SelectedItem))

        ' pgrdFiles is only set by ShowSlideShowSettings. The grid, the loop flag, the delay,
        ' the colour and the rendering choices are all read from the form here, before it is
        ' closed.
        SlideShow.ShowSlides(pgrdFiles, chkLoop.Checked, SlideDelay, pctBackground.BackColor, effect, speed, GDI)

        ' Closing the modal dialog lets ShowDialog in ShowSlideShowSettings return, which then
        ' disposes the form.
        Me.Close()
    End Sub
    Dim pgrdFiles As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Callers use this instead of Show because it sets the grid before the form runs. ShowDialog
    ''' blocks until OK or Cancel closes the form, so Dispose runs only after the user has finished.
    ''' A disposed form cannot be shown again, so each call needs a new instance.
    ''' </summary>
    Public Sub ShowSlideShowSettings(ByVal dtg As System.Windows.Forms.DataGrid)
        Me.pgrdFiles = dtg
        Me.ShowDialog()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes without calling ShowSlides, so no slide show starts and the caller's ShowDialog
    ''' simply returns.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The dialog's result is not checked. Seeding Color with the current background means the
    ''' assignment below writes back the same colour unless a new one was picked.
    ''' </summary>
    Private Sub btnBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackColor.Click
        Dim Coldlg As New ColorDialog
        Coldlg.AllowFullOpen = True
        Coldlg.ShowHelp = True
        Coldlg.Color = Me.pctBackground.BackColor
        Coldlg.ShowDialog()
        Me.pctBackground.BackColor = Coldlg.Color
    End Sub

    ''' <summary>
    ''' Runs when the dialog is first shown. Each Load...Combo call adds fixed keys to a field-level
    ''' Hashtable that is never cleared. Hashtable.Add throws on a duplicate key, so calling any of
    ''' them a second time on the same instance would raise an exception.
    ''' </summary>
    Private Sub SlideShowSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbEffect.SelectedIndex = 0
        LoadTextRenderingHintCombo()
        LoadPixelOffsetModeCombo()
        LoadSmoothingModeCombo()
        LoadCompositingQualityCombo()
        LoadCompositingModeCombo()
        LoadInterpolatingModeCombo()
    End Sub
    ''' <summary>
    ''' Maps display text to a SmoothingMode value; btnOK_Click reads the value back through the
    ''' combo's selected item.
    ''' </summary>
    Private SmoothingModeStyles As New Hashtable
    Public Sub LoadSmoothingModeCombo()
        Me.cmbSmoothingMode.Items.Clear()

        Me.SmoothingModeStyles.Add("AntiAlias", System.Drawing.Drawing2D.SmoothingMode.AntiAlias)
        Me.SmoothingModeStyles.Add("Default", System.Drawing.Drawing2D.SmoothingMode.Default)
        Me.SmoothingModeStyles.Add("High Quality", System.Drawing.Drawing2D.SmoothingMode.HighQuality)
        Me.SmoothingModeStyles.Add("High Speed", System.Drawing.Drawing2D.SmoothingMode.HighSpeed)
        Me.SmoothingModeStyles.Add("None", System.Drawing.Drawing2D.SmoothingMode.None)

        Dim PenTypeStyle As DictionaryEntry
        ' Hashtable enumeration order depends on the key hashes, not on the order of the Add
        ' calls. The combo's item order therefore follows the table, and this pattern repeats in
        ' every loader below.
        For Each PenTypeStyle In SmoothingModeStyles
            Me.cmbSmoothingMode.Items.Add(PenTypeStyle.Key)
        Next

        ' Index 1 selects whichever key the enumeration produced second, which is not necessarily
        ' the second key added.
        cmbSmoothingMode.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Maps display text to a PixelOffsetMode value for cmbPixelOffsetMode.
    ''' </summary>
    Private PixelOffsetStyles As New Hashtable
    Public Sub LoadPixelOffsetModeCombo()
        Me.cmbPixelOffsetMode.Items.Clear()

        Me.PixelOffsetStyles.Add("Default", System.Drawing.Drawing2D.PixelOffsetMode.Default)
        Me.PixelOffsetStyles.Add("Half", System.Drawing.Drawing2D.PixelOffsetMode.Half)
        Me.PixelOffsetStyles.Add("High Quality", System.Drawing.Drawing2D.PixelOffsetMode.HighQuality)
        Me.PixelOffsetStyles.Add("High Speed", System.Drawing.Drawing2D.PixelOffsetMode.HighSpeed)
        Me.PixelOffsetStyles.Add("None", System.Drawing.Drawing2D.PixelOffsetMode.None)

        Dim PenTypeStyle As DictionaryEntry
        For Each PenTypeStyle In PixelOffsetStyles
            Me.cmbPixelOffsetMode.Items.Add(PenTypeStyle.Key)
        Next

        ' Selects the first key in enumeration order.
        Me.cmbPixelOffsetMode.SelectedIndex = 0
    End Sub
    Private TextRenderingHintStyles As New Hashtable
    Private SmoothingMode As System.Drawing.Drawing2D.SmoothingMode
    Private PixelOffsetMode As System.Drawing.Drawing2D.PixelOffsetMode
    Private TextRenderingHint As System.Drawing.Text.TextRenderingHint
    Private CompositingMode As System.Drawing.Drawing2D.CompositingMode
    Private CompositingQuality As System.Drawing.Drawing2D.CompositingQuality
    Private InterpolatingMode As System.Drawing.Drawing2D.InterpolationMode

    ''' <summary>
    ''' Each of these tables maps display text to an enum value for its matching combo, in the same
    ''' way as TextRenderingHintStyles.
    ''' </summary>
    Private InterpolatingModeStyles As New Hashtable
    Private CompositingModeStyles As New Hashtable
    Private CompositingQualityStyles As New Hashtable

    ''' <summary>
    ''' Fills eight interpolation choices. The keys here use the enum member names without spaces,
    ''' unlike some other tables.
    ''' </summary>
    Public Sub LoadInterpolatingModeCombo()
        Me.cmbInterpolatingMode.Items.Clear()

        Me.InterpolatingModeStyles.Add("Bicubic", System.Drawing.Drawing2D.InterpolationMode.Bicubic)

        Me.InterpolatingModeStyles.Add("Bilinear", System.Drawing.Drawing2D.InterpolationMode.Bilinear)

        Me.InterpolatingModeStyles.Add("Default", System.Drawing.Drawing2D.InterpolationMode.Default)

        Me.InterpolatingModeStyles.Add("High", System.Drawing.Drawing2D.InterpolationMode.High)

        Me.InterpolatingModeStyles.Add("HighQualityBicubic", System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

        Me.InterpolatingModeStyles.Add("HighQualityBilinear", System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear)

        Me.InterpolatingModeStyles.Add("Low", System.Drawing.Drawing2D.InterpolationMode.Low)

        Me.InterpolatingModeStyles.Add("NearestNeighbor", System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor)

        Dim PenTypeStyle As DictionaryEntry
        For Each PenTypeStyle In InterpolatingModeStyles
            Me.cmbInterpolatingMode.Items.Add(PenTypeStyle.Key)
        Next

        ' Index 2 is the third of the eight keys in enumeration order.
        Me.cmbInterpolatingMode.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' Only two compositing modes exist, so index 1 selects the second of the two keys as the table
    ''' enumerates them.
    ''' </summary>
    Public Sub LoadCompositingModeCombo()
        Me.cmbCompositingMode.Items.Clear()

        Me.CompositingModeStyles.Add("SourceCopy", System.Drawing.Drawing2D.CompositingMode.SourceCopy)
        Me.CompositingModeStyles.Add("SourceOver", System.Drawing.Drawing2D.CompositingMode.SourceOver)

        Dim PenTypeStyle As DictionaryEntry
        For Each PenTypeStyle In CompositingModeStyles
            Me.cmbCompositingMode.Items.Add(PenTypeStyle.Key)
        Next

        Me.cmbCompositingMode.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Fills five compositing-quality choices and selects the second one in enumeration order.
    ''' </summary>
    Public Sub LoadCompositingQualityCombo()
        Me.cmbCompositingQuality.Items.Clear()

        Me.CompositingQualityStyles.Add("Assume Linear", _
                System.Drawing.Drawing2D.CompositingQuality.AssumeLinear)

        Me.CompositingQualityStyles.Add("Default", _
                System.Drawing.Drawing2D.CompositingQuality.Default)
        Me.CompositingQualityStyles.Add("GammaCorrected", _
                System.Drawing.Drawing2D.CompositingQuality.GammaCorrected)

        Me.CompositingQualityStyles.Add("HighQuality", _
                System.Drawing.Drawing2D.CompositingQuality.HighQuality)

        Me.CompositingQualityStyles.Add("HighSpeed", _
                System.Drawing.Drawing2D.CompositingQuality.HighSpeed)


        Dim PenTypeStyle As DictionaryEntry
        For Each PenTypeStyle In CompositingQualityStyles
            Me.cmbCompositingQuality.Items.Add(PenTypeStyle.Key)
        Next

        Me.cmbCompositingQuality.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Fills six text-rendering hints. The display text contains spaces, so only these strings
    ''' match as keys in btnOK_Click, not the enum member names.
    ''' </summary>
    Public Sub LoadTextRenderingHintCombo()
        Me.cmbTextRenderingHint.Items.Clear()

        Me.TextRenderingHintStyles.Add("Anti Alias", System.Drawing.Text.TextRenderingHint.AntiAlias)
        Me.TextRenderingHintStyles.Add("Anti Alias Grid Fit", System.Drawing.Text.TextRenderingHint.AntiAliasGridFit)
        Me.TextRenderingHintStyles.Add("Clear Type Grid Fit", System.Drawing.Text.TextRenderingHint.ClearTypeGridFit)
        Me.TextRenderingHintStyles.Add("Single Bit Per Pixel", System.Drawing.Text.TextRenderingHint.SingleBitPerPixel)
        Me.TextRenderingHintStyles.Add("Single Bit Per Pixel Grid Fit", System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit)
        Me.TextRenderingHintStyles.Add("System Default", System.Drawing.Text.TextRenderingHint.SystemDefault)

        Dim PenTypeStyle As DictionaryEntry
        For Each PenTypeStyle In Me.TextRenderingHintStyles
            Me.cmbTextRenderingHint.Items.Add(PenTypeStyle.Key)
        Next

        ' Index 5 is the last of the six keys in enumeration order.
        cmbTextRenderingHint.SelectedIndex = 5
    End Sub


End Class
