' Runs a modal slideshow over the rows of a DataGrid, taking each image path from column 4.
' ShowSlides stores the settings and loads the first image. After that, a timer tick or a click
' calls LoadNextImage, and a busy flag keeps loads from overlapping. epb's
' ImageTransactionCompleted handler clears that flag and restarts the timer. Escape closes the
' form, and the Closed handler stops the timer.
Option Strict Off
Option Explicit On

Imports eView.mColorAdjusting
Imports eView.ePictureBox

Partial Public Class SlideShow

    Dim pImageInfoGrid As DataGrid
    ''' <summary>
    ''' Stays -1 until ShowSlides reads the grid's current row.
    ''' </summary>
    Dim pCurrentImageIndex As Integer = -1
    Dim pIsRecursive As Boolean = False
    Dim pEffect As ePictureBoxEffects
    Dim pEffectSpeed As ePictureBoxEffectSpeed
    Dim pCurrentStep As Integer
    Dim pInterval As Integer ' > 0 if not progressive
    Dim pLoop As Boolean
    ''' <summary>
    ''' Busy flag, set True when LoadNextImage starts a load. It is typed Object, so under Option
    ''' Strict Off the = True test is late-bound.
    ''' </summary>
    Dim mbolTransazioneInCorso As Object = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub ShowSlides(ByVal ImageInfoGrid As DataGrid, ByVal bolLoop As Boolean, ByVal Interval As Integer, ByVal BackCol As System.Drawing.Color, ByVal effect As ePictureBoxEffects, ByVal effectSpeed As ePictureBoxEffectSpeed, ByVal advancedGDISettings As ePictureBox.eAdvancedGDISettings)
        Try
            pImageInfoGrid = ImageInfoGrid
            pCurrentImageIndex = pImageInfoGrid.CurrentCell.RowNumber
            pEffectSpeed = effectSpeed
            pEffect = effect
            If pCurrentImageIndex < 0 Then Exit Sub
            epb.BackColor = BackCol
            epb.AdvancedGDISettings = advancedGDISettings
            pLoop = bolLoop
            ' Interval arrives in seconds and the timer takes milliseconds, so 5 becomes 5000. A
            ' value of 0 or less leaves the timer off, and only clicks then advance.
            pInterval = Interval * 1000
            ' The first image loads with no effect and does not set the busy flag.
            epb.LoadImage(CType(pImageInfoGrid.Item(pCurrentImageIndex, 4), String))
            If pInterval > 0 Then
                tmrPictDuration.Interval = pInterval
                tmrPictDuration.Enabled = True
            Else
                tmrPictDuration.Enabled = False
            End If
            ' Blocks until the form closes; from here on, ticks and clicks drive the show.
            ShowDialog()
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub LoadNextImage()
        ' The wait cursor is set before the busy check, so a click during a load keeps it until
        ' ImageTransactionCompleted restores the default.
        Me.Cursor = Cursors.WaitCursor
        If mbolTransazioneInCorso = True Then
            Exit Sub
        Else
            mbolTransazioneInCorso = True
        End If
        pCurrentImageIndex += 1
        ' Reaching the row count means the last row was just shown. With 3 rows, index 2 becomes
        ' 3, which either wraps to 0 or closes the form.
        If pCurrentImageIndex = CType(pImageInfoGrid.DataSource, DataTable).Rows.Count Then
            If pLoop = True Then
                pCurrentImageIndex = 0
            Else
                Close()
                ' No load starts on this path, so no completion event will clear the flag; it is
                ' cleared here instead.
                mbolTransazioneInCorso = False
                Exit Sub
            End If
        End If
        epb.LoadImage(CType(pImageInfoGrid.Item(pCurrentImageIndex, 4), String), pEffect, pEffectSpeed)
    End Sub

    ''' <summary>
    ''' Fits img into a w by h area, keeping its aspect ratio and centring it. Example: for 800×600
    ''' and a 1000×500 image the ratios are 1.33 and 2, so the width fills at 800 and the height
    ''' becomes 600·1.33/2 = 400. That gives the rectangle (0, 100, 800, 400). h and the image
    ''' height must be non-zero.
    ''' </summary>
    Private Function GetPropRect(ByVal w As Integer, ByVal h As Integer, ByVal img As Image) As Rectangle
        Dim sourceRatio As Double = w / h
        Dim imgRatio As Double = img.Width / img.Height
        Dim newH As Double
        Dim newW As Double
        If imgRatio / sourceRatio > 1 Then
            newW = w
            newH = (h * sourceRatio) / imgRatio
        Else
            newH = h
            newW = (w * imgRatio) / sourceRatio
        End If
        Return New Rectangle(CInt((w - newW) / 2), CInt((h - newH) / 2), CInt(newW), CInt(newH))
    End Function

    Private Sub tmrPictDuration_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPictDuration.Tick
        ' Stopped so it cannot fire during the load. ImageTransactionCompleted restarts it, so
        ' each interval counts from when an image has finished loading.
        tmrPictDuration.Enabled = False
        LoadNextImage()
    End Sub

    Private Sub epb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles epb.Click
        ' A click stops the timer for the same reason and advances at once.
        tmrPictDuration.Enabled = False
        LoadNextImage()
    End Sub

    Private Sub epb_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles epb.Resize
        epb.ZoomToFitImage()

    End Sub

    Private Sub epb_ImageTransactionCompleted() Handles epb.ImageTransactionCompleted
        Me.Cursor = Cursors.Default
        If pInterval > 0 Then
            tmrPictDuration.Enabled = True
        End If
        mbolTransazioneInCorso = False
    End Sub

    Private Sub SlideShow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim keyCode As Char = e.KeyChar
        ' Keys.Escape converts to character 27, the value KeyChar carries for that key.
        If keyCode = Convert.ToChar(Keys.Escape) Then
            Close()
        End If
    End Sub

    Private Sub SlideShow_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Stopping the timer ends further advances once the form has closed.
        tmrPictDuration.Enabled = False
        epb.Image = Nothing
        pImageInfoGrid = Nothing
    End Sub


End Class
