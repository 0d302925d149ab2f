' A scrollable, zoomable picture control that can also animate the switch from the shown image to
' a newly loaded one. LoadImage with an effect builds a table of per-tick values for the chosen
' effect and speed, loads the incoming image fitted to the control, and starts tmrTic. Each tick
' advances pCurrentStep and repaints, and the Paint handler draws both images using the current
' table value. The tick after the last entry makes the incoming image the current one and raises
' ImageTransactionCompleted, as a plain load also does. Zoom state lives in m_ScaledRectangle and
' in the control's AutoScroll size and position, which Paint reads to place the image.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Public Class ePictureBox
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Size of the current image as drawn at the current zoom; its origin stays at 0,0. It starts
    ''' as the image size minus one in each dimension, ZoomAt multiplies it, and Paint uses it as
    ''' the draw size and to decide centering.
    ''' </summary>
    Private m_ScaledRectangle As RectangleF
    ''' <summary>
    ''' Drawn size of the incoming image during a transition, fitted to the control when loaded; it
    ''' becomes m_ScaledRectangle when the transition ends.
    ''' </summary>
    Private m_transscaledrectangle As RectangleF

#Region " Declarations "

    ''' <summary>
    ''' Rendering modes that Paint copies onto its Graphics before it draws anything.
    ''' </summary>
    Public Class eAdvancedGDISettings
        Public SmoothingMode As System.Drawing.Drawing2D.SmoothingMode
        Public PixelOffsetMode As System.Drawing.Drawing2D.PixelOffsetMode
        Public TextRenderingHint As System.Drawing.Text.TextRenderingHint
        Public CompositingMode As System.Drawing.Drawing2D.CompositingMode
        Public CompositingQuality As System.Drawing.Drawing2D.CompositingQuality
        Public InterpolatingMode As System.Drawing.Drawing2D.InterpolationMode

        Public Sub New()
            SmoothingMode = Drawing.Drawing2D.SmoothingMode.Default
            PixelOffsetMode = Drawing.Drawing2D.PixelOffsetMode.Default
            TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
            CompositingMode = Drawing.Drawing2D.CompositingMode.SourceCopy
            CompositingQuality = Drawing.Drawing2D.CompositingQuality.Default
            InterpolatingMode = Drawing.Drawing2D.InterpolationMode.Default
        End Sub
    End Class

    ''' <summary>
    ''' Transition chosen for each LoadImage call; each effect group gets its own step table in
    ''' LoadImage and its own drawing branch in Paint.
    ''' </summary>
    Public Enum ePictureBoxEffects
        None = 0
        DissolveToNextSlide = 1
        DissolveFromCenter = 2
        DissolveFromBorder = 3
        BoxInAndOut = 4
        BoxIn = 14
        BoxOut = 15
        Holes = 5
        CoverUp = 6
        CoverDown = 7
        CoverLeft = 8
        CoverRight = 9
        UncoverUp = 10
        UncoverDown = 11
        UncoverLeft = 12
        UncoverRight = 13
    End Enum

    ''' <summary>
    ''' A higher value means fewer table entries and so fewer ticks; for DissolveToNextSlide, Fast
    ''' gives 1 entry and VerySlow gives 15.
    ''' </summary>
    Public Enum ePictureBoxEffectSpeed
        VerySlow = 1
        Slow = 2
        Medium = 3
        Fast = 4
    End Enum

    ''' <summary>
    ''' Raised after a plain load succeeds and after a transition finishes swapping images; not
    ''' raised when loading throws.
    ''' </summary>
    Public Event ImageTransactionCompleted()

    ''' <summary>
    ''' Image currently shown and zoomed; Paint draws nothing at all while it is Nothing.
    ''' </summary>
    Private m_OriginalImage As Image
    ''' <summary>
    ''' Attributes used to draw the current image; DissolveToNextSlide overwrites its color matrix
    ''' on each frame, and the end of a transition replaces it with a new instance.
    ''' </summary>
    Private m_OriginalImageAttribute As ImageAttributes = New ImageAttributes
    Private m_TransitionStep As Integer = 0
    ''' <summary>
    ''' Incoming image of a running transition, held until the final tick hands it over to
    ''' m_OriginalImage.
    ''' </summary>
    Private m_TransImage As Image
    ''' <summary>
    ''' Attributes for drawing the incoming image; only the dissolve branch sets its matrix, and the
    ''' same instance is reused by later transitions.
    ''' </summary>
    Private m_TransImageAttribute As ImageAttributes = New ImageAttributes

    Private m_TransAttributes As ImageAttributes = New ImageAttributes

    Private m_effect As ePictureBoxEffects
    Private m_effectSpeed As ePictureBoxEffectSpeed

    ''' <summary>
    ''' Per-tick values of the running transition: percentages from 0 to 100 for the dissolve and
    ''' box effects, fractions from 0 to 1 for the cover effects. Its length sets how many ticks
    ''' repaint before the swap.
    ''' </summary>
    Private pEffectSteps() As Single
    ''' <summary>
    ''' Index into pEffectSteps; -1 means no tick has run yet, and Paint then draws the current
    ''' image plainly.
    ''' </summary>
    Private pCurrentStep As Integer
    ''' <summary>
    ''' Stays Nothing until a caller assigns settings through AdvancedGDISettings.
    ''' </summary>
    Private mAdvancedGDISettings As eAdvancedGDISettings

#End Region


#Region " Properties "


    ''' <summary>
    ''' Paint reads these settings on each call, so a change shows at the next repaint.
    ''' </summary>
    Public Property AdvancedGDISettings() As eAdvancedGDISettings
        Get
            Return mAdvancedGDISettings
        End Get
        Set(ByVal Value As eAdvancedGDISettings)
            mAdvancedGDISettings = Value
        End Set
    End Property

    ''' <summary>
    ''' The same instance Paint passes when drawing the current image, so a color matrix set here
    ''' shows on the next repaint. It lasts until a dissolve overwrites it or a finished transition
    ''' replaces the instance.
    ''' </summary>
    Public Property ImageAttributes() As ImageAttributes
        Get
            Return m_OriginalImageAttribute
        End Get
        Set(ByVal Value As ImageAttributes)
            m_OriginalImageAttribute = Value
        End Set
    End Property

    <Category("Appearance"), Description("Image")> _
    Public Property Image() As Image
        Get
            Return m_OriginalImage
        End Get
        Set(ByVal Value As Image)
            ' Unlike LoadImage, this neither fits the image to the control nor repaints; the
            ' rectangle becomes the full image size minus one pixel at scale 1. Assigning Nothing
            ' keeps the old rectangle and scroll size.
            m_OriginalImage = Value
            If Value IsNot Nothing Then
                m_ScaledRectangle = New RectangleF(0, 0, Value.Size.Width - 1, Value.Size.Height - 1)
                Me.AutoScrollMinSize = Value.Size
            End If
        End Set
    End Property

#End Region


#Region " Public methods "
    ''' <summary>
    ''' Loads strPath as the next image and, unless effect is None, animates the change. It returns
    ''' at once and the transition runs on later tmrTic ticks. Any exception, such as from a missing
    ''' file, is swallowed.
    ''' </summary>
    Public Sub LoadImage(ByVal strPath As String, ByVal effect As ePictureBoxEffects, ByVal speed As ePictureBoxEffectSpeed)

        Try


            m_TransitionStep = 0

            m_effect = effect
            m_effectSpeed = speed


            ' Reset so that Paint keeps drawing the current image plainly until the first tick
            ' sets index 0.
            pCurrentStep = -1
            If m_effect = ePictureBoxEffects.None Then
                ' No timer starts for None, so this single entry is never stepped through; it only
                ' leaves a valid table.
                ReDim pEffectSteps(0)
                pEffectSteps(0) = 100
            Else

                ' Values are the incoming image's opacity in percent, and Paint gives the current
                ' image the rest. Medium runs 20, 50, 80, so the new image shows at 20%, then 50%,
                ' then 80% before the swap.
                If m_effect = ePictureBoxEffects.DissolveToNextSlide Then
                    Select Case m_effectSpeed
                        'Fast = 4
                        'Medium = 3
                        'Slow = 2
                        'VerySlow = 1
                        Case ePictureBoxEffectSpeed.Fast
                            ReDim pEffectSteps(0)
                            pEffectSteps(0) = 50
                        Case ePictureBoxEffectSpeed.Medium
                            ReDim pEffectSteps(2)
                            pEffectSteps(0) = 20
                            pEffectSteps(1) = 50
                            pEffectSteps(2) = 80
                        Case ePictureBoxEffectSpeed.Slow
                            ReDim pEffectSteps(8)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 20
                            pEffectSteps(2) = 30
                            pEffectSteps(3) = 45
                            pEffectSteps(4) = 50
                            pEffectSteps(5) = 65
                            pEffectSteps(6) = 70
                            pEffectSteps(7) = 80
                            pEffectSteps(8) = 90
                        Case ePictureBoxEffectSpeed.VerySlow
                            ReDim pEffectSteps(14)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 20
                            pEffectSteps(2) = 30
                            pEffectSteps(3) = 40
                            pEffectSteps(4) = 45
                            pEffectSteps(5) = 50
                            pEffectSteps(6) = 55
                            pEffectSteps(7) = 60
                            pEffectSteps(8) = 65
                            pEffectSteps(9) = 70
                            pEffectSteps(10) = 75
                            pEffectSteps(11) = 80
                            pEffectSteps(12) = 85
                            pEffectSteps(13) = 90
                            pEffectSteps(14) = 95
                    End Select
                End If


                ' Values rise to 100 and fall back. Paint shows the current image for the first
                ' half of the entries and the incoming one for the second half, and the value sets
                ' how strongly a background-colored gradient veils it. The veil is strongest at
                ' the peak, where the switch happens.
                If m_effect = ePictureBoxEffects.DissolveFromCenter Or _
                    m_effect = ePictureBoxEffects.DissolveFromBorder Then

                    Select Case m_effectSpeed
                        Case ePictureBoxEffectSpeed.Fast
                            ReDim pEffectSteps(1)
                            pEffectSteps(0) = 100
                            pEffectSteps(1) = 100
                        Case ePictureBoxEffectSpeed.Medium
                            ReDim pEffectSteps(5)
                            pEffectSteps(0) = 50
                            pEffectSteps(1) = 80
                            pEffectSteps(2) = 100
                            pEffectSteps(3) = 100
                            pEffectSteps(4) = 80
                            pEffectSteps(5) = 50
                        Case ePictureBoxEffectSpeed.Slow
                            ReDim pEffectSteps(9)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 40
                            pEffectSteps(2) = 70
                            pEffectSteps(3) = 90
                            pEffectSteps(4) = 100
                            pEffectSteps(5) = 100
                            pEffectSteps(6) = 90
                            pEffectSteps(7) = 70
                            pEffectSteps(8) = 40
                            pEffectSteps(9) = 10
                        Case ePictureBoxEffectSpeed.VerySlow
                            ReDim pEffectSteps(13)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 30
                            pEffectSteps(2) = 60
                            pEffectSteps(3) = 70
                            pEffectSteps(4) = 80
                            pEffectSteps(5) = 90
                            pEffectSteps(6) = 100
                            pEffectSteps(7) = 100
                            pEffectSteps(8) = 90
                            pEffectSteps(9) = 80
                            pEffectSteps(10) = 70
                            pEffectSteps(11) = 60
                            pEffectSteps(12) = 30
                            pEffectSteps(13) = 10
                    End Select
                End If


                ' Values are how far, in percent, the boxes have moved toward their end state.
                ' Paint shrinks the current image by the value and grows the incoming one by its
                ' complement. The last value stays below 100, and the swap on the following tick
                ' completes the move.
                If m_effect = ePictureBoxEffects.BoxInAndOut Or _
                    m_effect = ePictureBoxEffects.BoxOut Or _
                    m_effect = ePictureBoxEffects.BoxIn Then
                    Select Case m_effectSpeed
                        'Fast = 4
                        'Medium = 3
                        'Slow = 2
                        'VerySlow = 1
                        Case ePictureBoxEffectSpeed.Fast
                            ReDim pEffectSteps(0)
                            pEffectSteps(0) = 50
                        Case ePictureBoxEffectSpeed.Medium
                            ReDim pEffectSteps(2)
                            pEffectSteps(0) = 20
                            pEffectSteps(1) = 50
                            pEffectSteps(2) = 80
                        Case ePictureBoxEffectSpeed.Slow
                            ReDim pEffectSteps(8)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 20
                            pEffectSteps(2) = 30
                            pEffectSteps(3) = 45
                            pEffectSteps(4) = 50
                            pEffectSteps(5) = 65
                            pEffectSteps(6) = 70
                            pEffectSteps(7) = 80
                            pEffectSteps(8) = 90
                        Case ePictureBoxEffectSpeed.VerySlow
                            ReDim pEffectSteps(14)
                            pEffectSteps(0) = 10
                            pEffectSteps(1) = 20
                            pEffectSteps(2) = 30
                            pEffectSteps(3) = 40
                            pEffectSteps(4) = 45
                            pEffectSteps(5) = 50
                            pEffectSteps(6) = 55
                            pEffectSteps(7) = 60
                            pEffectSteps(8) = 65
                            pEffectSteps(9) = 70
                            pEffectSteps(10) = 75
                            pEffectSteps(11) = 80
                            pEffectSteps(12) = 85
                            pEffectSteps(13) = 90
                            pEffectSteps(14) = 95
                    End Select
                End If


                If m_effect = ePictureBoxEffects.Holes Then

                    Select Case m_effectSpeed
                        'Fast = 4
                        'Medium = 3
                        'Slow = 2
                        'VerySlow = 1
                        Case ePictureBoxEffectSpeed.Fast
                            ReDim pEffectSteps(20)
                        Case ePictureBoxEffectSpeed.Medium
                            ReDim pEffectSteps(50)
                        Case ePictureBoxEffectSpeed.Slow
                            ReDim pEffectSteps(100)
                        Case ePictureBoxEffectSpeed.VerySlow
                            ReDim pEffectSteps(200)
                    End Select
                End If


                ' Values are the fraction of the travel still left and fall toward zero, so the
                ' moving image nears its resting place with each tick. Fast, for example, runs 0.6
                ' and then 0.3.
                If m_effect = ePictureBoxEffects.CoverDown Or _
                                m_effect = ePictureBoxEffects.CoverUp Or _
                                m_effect = ePictureBoxEffects.CoverRight Or _
                                m_effect = ePictureBoxEffects.CoverLeft Or _
                                m_effect = ePictureBoxEffects.UncoverDown Or _
                                m_effect = ePictureBoxEffects.UncoverUp Or _
                                m_effect = ePictureBoxEffects.UncoverRight Or _
                                            m_effect = ePictureBoxEffects.UncoverLeft Then
                    Select Case m_effectSpeed
                        'Fast = 4
                        'Medium = 3
                        'Slow = 2
                        'VerySlow = 1
                        Case ePictureBoxEffectSpeed.Fast
                            ReDim pEffectSteps(1)
                            pEffectSteps(0) = 0.6
                            pEffectSteps(1) = 0.3
                        Case ePictureBoxEffectSpeed.Medium
                            ReDim pEffectSteps(5)
                            pEffectSteps(0) = 0.9
                            pEffectSteps(1) = 0.7
                            pEffectSteps(2) = 0.5
                            pEffectSteps(3) = 0.3
                            pEffectSteps(4) = 0.2
                            pEffectSteps(5) = 0.1
                        Case ePictureBoxEffectSpeed.Slow
                            ReDim pEffectSteps(9)
                            pEffectSteps(0) = 0.9
                            pEffectSteps(1) = 0.8
                            pEffectSteps(2) = 0.7
                            pEffectSteps(3) = 0.6
                            pEffectSteps(4) = 0.5
                            pEffectSteps(5) = 0.4
                            pEffectSteps(6) = 0.3
                            pEffectSteps(7) = 0.2
                            pEffectSteps(8) = 0.1
                            pEffectSteps(9) = 0.05
                        Case ePictureBoxEffectSpeed.VerySlow
                            ReDim pEffectSteps(18)
                            pEffectSteps(0) = 0.95
                            pEffectSteps(1) = 0.9
                            pEffectSteps(2) = 0.85
                            pEffectSteps(3) = 0.8
                            pEffectSteps(4) = 0.75
                            pEffectSteps(5) = 0.7
                            pEffectSteps(6) = 0.65
                            pEffectSteps(7) = 0.6
                            pEffectSteps(8) = 0.55
                            pEffectSteps(9) = 0.5
                            pEffectSteps(10) = 0.45
                            pEffectSteps(11) = 0.4
                            pEffectSteps(12) = 0.35
                            pEffectSteps(13) = 0.3
                            pEffectSteps(14) = 0.25
                            pEffectSteps(15) = 0.2
                            pEffectSteps(16) = 0.15
                            pEffectSteps(17) = 0.1
                            pEffectSteps(18) = 0.05
                    End Select
                End If
            End If


            ' With no effect the old image is disposed first, which releases its file. The
            ' single-argument overload then loads, fits and announces the new image; if that load
            ' fails, no image remains.
            If effect = ePictureBoxEffects.None Then
                If Not m_OriginalImage Is Nothing Then
                    m_OriginalImage.Dispose()
                    m_OriginalImage = Nothing
                End If
                LoadImage(strPath)
            Else
                ' Image.FromFile keeps the file open until the image is disposed, so the incoming
                ' image of a transition still running is disposed before it is replaced.
                If tmrTic.Enabled AndAlso m_TransImage IsNot Nothing Then m_TransImage.Dispose()
                m_TransImage = Image.FromFile(strPath)
                m_transscaledrectangle = New RectangleF(0, 0, m_TransImage.Size.Width - 1, m_TransImage.Size.Height - 1)
                Dim scale As Double
                ' The smaller of the two ratios keeps the whole image inside the control. A 400 by
                ' 300 control and an 800 by 400 image give min(0.5, 0.75) = 0.5, so the rectangle
                ' becomes 399.5 by 199.5.
                scale = Math.Min(Me.Width / m_TransImage.Size.Width, Me.Height / m_TransImage.Size.Height)
                m_transscaledrectangle = New RectangleF(0, 0, m_transscaledrectangle.Width * scale, m_transscaledrectangle.Height * scale)
                ' Starting the timer comes last, so the first tick finds the table, the image and
                ' its rectangle already in place.
                tmrTic.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads strPath as the current image at once, fits it to the control and raises
    ''' ImageTransactionCompleted. The previous image is not disposed here; the effect overload does
    ''' that before it calls this one.
    ''' </summary>
    Public Sub LoadImage(ByVal strPath As String)

        Try
            m_OriginalImage = Image.FromFile(strPath)
            m_ScaledRectangle = New RectangleF(0, 0, m_OriginalImage.Size.Width - 1, m_OriginalImage.Size.Height - 1)
            Me.AutoScrollMinSize = m_OriginalImage.Size
            ZoomToFitImage()
            RaiseEvent ImageTransactionCompleted()
        Catch ex As Exception

        End Try
    End Sub

    ' get the image point, on the image, corresponding to a point on the control
    Public Function GetImagePoint(ByVal ControlPoint As Point) As PointF
        ' AutoScrollPosition is zero or negative once scrolled, so negating it adds the scroll
        ' offset: scrolled 100 pixels right, control x 20 maps to 120. The result is in pixels of
        ' the drawing at its current zoom, not divided by the zoom scale, and the centering offset
        ' Paint uses for a small image is not taken off.
        Return New PointF(-AutoScrollPosition.X + ControlPoint.X, _
            -AutoScrollPosition.Y + ControlPoint.Y)
    End Function

    ' makes the entire image visible to user
    Public Sub ZoomToFitImage()
        If Not m_OriginalImage Is Nothing Then
            ' Reset to scale 1 first because ZoomAt multiplies the current rectangle; without the
            ' reset, each fit would build on the previous zoom.
            m_ScaledRectangle = New RectangleF(0, 0, m_OriginalImage.Size.Width - 1, m_OriginalImage.Size.Height - 1)
            ' A 400 by 300 control and an 800 by 400 image give 0.5, which fits the width and
            ' leaves vertical room that Paint centers.
            Dim scale As Single = Math.Min(Me.Width / m_OriginalImage.Size.Width, Me.Height / m_OriginalImage.Size.Height)
            ZoomAt(0, 0, scale)
        End If
    End Sub

    ' zooms the image to its original size
    Public Sub ZoomToRealsize()
        If Not m_OriginalImage Is Nothing Then
            ' Reset for the same reason as in ZoomToFitImage, so that scale 1 yields the image's
            ' own size minus one.
            m_ScaledRectangle = New RectangleF(0, 0, m_OriginalImage.Size.Width - 1, m_OriginalImage.Size.Height - 1)
            ZoomAt(0, 0, 1.0F)
        End If
    End Sub

    ' zoom to scale, keepin point srcX, srcY fixed
    Public Sub ZoomAt(ByVal srcX As Single, ByVal srcY As Single, ByVal scale As Single)
        If Not m_OriginalImage Is Nothing Then
            ' Scales relative to the current rectangle, so two calls with 2 give four times the
            ' size. Callers that want an absolute size reset the rectangle first, as the fit and
            ' real-size methods do.
            m_ScaledRectangle = New RectangleF(0, 0, m_ScaledRectangle.Width * scale, m_ScaledRectangle.Height * scale)
            ' The scroll range follows the drawn size.
            Me.AutoScrollMinSize = New Size(CInt(m_ScaledRectangle.Width), CInt(m_ScaledRectangle.Height))
            ' Aims to place the scaled source point at the middle of the view: the point lands at
            ' srcX times scale, and half of the control's width and height is taken off.
            Me.AutoScrollPosition = New Point(CInt(srcX * scale - Me.Width / 2), CInt(srcY * scale - Me.Height / 2))
            Me.Invalidate()
        End If
    End Sub

    ' actual painting.
    ' get graphics object from event arguments and paint on it.
    Private Sub ePictureBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Try
            ' If AdvancedGDISettings is still Nothing, this line throws and the empty Catch skips
            ' all six settings, so the Graphics keeps its defaults.
            g.CompositingMode = mAdvancedGDISettings.CompositingMode
            g.CompositingQuality = mAdvancedGDISettings.CompositingQuality
            g.InterpolationMode = mAdvancedGDISettings.InterpolatingMode
            g.PixelOffsetMode = mAdvancedGDISettings.PixelOffsetMode
            g.SmoothingMode = mAdvancedGDISettings.SmoothingMode
            g.TextRenderingHint = mAdvancedGDISettings.TextRenderingHint

        Catch ex As Exception

        End Try
        If Not m_OriginalImage Is Nothing Then
            Dim rectsrc As Rectangle
            ' AutoScrollPosition is zero or negative, so using it as the location shifts the
            ' drawing left and up by the scroll offset.
            rectsrc = New Rectangle(AutoScrollPosition.X, AutoScrollPosition.Y, _
                CInt(m_ScaledRectangle.Width), CInt(m_ScaledRectangle.Height))
            Dim drawRectOriginal As Rectangle = rectsrc
            ' Center the image on any axis where it fits: a 300-wide image in a 400-wide control
            ' gets X = 50, which replaces the scroll offset on that axis.
            If drawRectOriginal.Width <= Me.Width Then
                drawRectOriginal.X = CInt((Me.Width - drawRectOriginal.Width) / 2)
            End If
            If drawRectOriginal.Height <= Me.Height Then
                drawRectOriginal.Y = CInt((Me.Height - drawRectOriginal.Height) / 2)
            End If

            Dim drawRectTrans As Rectangle
            If m_effect <> ePictureBoxEffects.None Then
                ' The incoming image ignores scrolling and starts at 0,0; it is centered the same
                ' way on any axis where it fits.
                rectsrc = New Rectangle(0, 0, CInt(m_transscaledrectangle.Width), CInt(m_transscaledrectangle.Height))
                drawRectTrans = rectsrc
                If drawRectTrans.Width <= Me.Width Then
                    drawRectTrans.X = CInt((Me.Width - drawRectTrans.Width) / 2)
                End If
                If drawRectTrans.Height <= Me.Height Then
                    drawRectTrans.Y = CInt((Me.Height - drawRectTrans.Height) / 2)
                End If
            End If

            ' draw the image into the target area
            ' specifying whole source and target rectangle's automatically
            ' causes scaling of the image to fill the target area. Until the first tick of a
            ' transition has set step 0, the current image is drawn as it stands.
            If m_effect = ePictureBoxEffects.None OrElse pCurrentStep < 0 Then
                g.Clear(Me.BackColor)
                g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel, m_OriginalImageAttribute)
            Else
                If m_effect = ePictureBoxEffects.DissolveToNextSlide Then
                    g.Clear(Me.BackColor)
                    Dim cmOriginal As ColorMatrix = New ColorMatrix()
                    Dim cmTrans As ColorMatrix = New ColorMatrix()

                    ' Matrix33 scales alpha, so the two images split the opacity: a step value of
                    ' 20 draws the current image at 0.8 and the incoming one at 0.2 over the
                    ' cleared background.
                    cmOriginal.Matrix33 = 1.0F - pEffectSteps(pCurrentStep) / 100
                    cmTrans.Matrix33 = pEffectSteps(pCurrentStep) / 100
                    ' For the rest of the transition, this replaces any color matrix a caller set
                    ' through the ImageAttributes property.
                    m_OriginalImageAttribute.SetColorMatrix(cmOriginal)
                    m_TransImageAttribute.SetColorMatrix(cmTrans)
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel, m_OriginalImageAttribute)
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel, m_TransImageAttribute)
                End If


                If m_effect = ePictureBoxEffects.DissolveFromBorder Or _
                    m_effect = ePictureBoxEffects.DissolveFromCenter Then

                    g.Clear(Me.BackColor)
                    Dim gp As New GraphicsPath()
                    Dim GradTransColorIn, GradTransColorOut As Integer
                    If m_effect = ePictureBoxEffects.DissolveFromCenter Then
                        ' Both alphas come from the step value on the 0 to 255 scale, with the
                        ' other end at a quarter of it: at 100 the center gets 255 and the edge
                        ' gets CInt(63.75) = 64. DissolveFromBorder swaps the two, so the edges
                        ' are veiled most.
                        GradTransColorIn = CInt(pEffectSteps(pCurrentStep) / 100 * 255)
                        GradTransColorOut = CInt(GradTransColorIn / 4)
                    Else
                        GradTransColorOut = CInt(pEffectSteps(pCurrentStep) / 100 * 255)
                        GradTransColorIn = CInt(GradTransColorOut / 4)
                    End If

                    ' Entries up to the middle index show the current image and later ones show
                    ' the incoming image. With Medium's upper bound of 5 the cutoff is 2.5, so
                    ' indices 0 to 2 show the old image and 3 to 5 show the new one.
                    If pCurrentStep <= pEffectSteps.GetUpperBound(0) / 2 Then
                        gp.AddRectangle(drawRectOriginal)
                        ' The brush runs from CenterColor at the rectangle's center to the
                        ' surround color at its edges, both in the background color with the
                        ' computed alpha, and it is filled over the image to veil it.
                        Dim pthBrush As PathGradientBrush = New PathGradientBrush(gp)
                        pthBrush.CenterColor = Color.FromArgb(GradTransColorIn, Me.BackColor.R, Me.BackColor.G, Me.BackColor.B)
                        Dim colors() As Color = {Color.FromArgb(GradTransColorOut, Me.BackColor.R, Me.BackColor.G, Me.BackColor.B)}
                        pthBrush.SurroundColors = colors

                        g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel, m_OriginalImageAttribute)
                        g.FillRectangle(pthBrush, drawRectOriginal)
                        pthBrush.Dispose()
                    Else
                        gp.AddRectangle(drawRectTrans)
                        Dim pthBrush As PathGradientBrush = New PathGradientBrush(gp)
                        pthBrush.CenterColor = Color.FromArgb(GradTransColorIn, Me.BackColor.R, Me.BackColor.G, Me.BackColor.B)
                        Dim colors() As Color = {Color.FromArgb(GradTransColorOut, Me.BackColor.R, Me.BackColor.G, Me.BackColor.B)}
                        pthBrush.SurroundColors = colors

                        g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel, m_TransImageAttribute)
                        g.FillRectangle(pthBrush, drawRectTrans)
                        pthBrush.Dispose()
                    End If
                    gp.Dispose()

                End If

                If m_effect = ePictureBoxEffects.BoxInAndOut Then
                    g.Clear(Me.BackColor)
                    ' Inflate with negative amounts shrinks the rectangle from every side: a
                    ' 400-wide rectangle at value 20 moves in 40 per side and ends 320 wide.
                    drawRectOriginal.Inflate(CInt(-drawRectOriginal.Width / 2 * (pEffectSteps(pCurrentStep) / 100)), CInt(-drawRectOriginal.Height / 2 * (pEffectSteps(pCurrentStep) / 100)))
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel)

                    ' The incoming box uses the complement, so at value 20 the same width shrinks
                    ' by 160 per side and ends 80 wide; as values rise, the old box shrinks and
                    ' the new one grows. Neither draw passes attributes.
                    drawRectTrans.Inflate(CInt(-drawRectTrans.Width / 2 * (100 - pEffectSteps(pCurrentStep)) / 100), CInt(-drawRectTrans.Height / 2 * (100 - pEffectSteps(pCurrentStep)) / 100))
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel)
                End If

                If m_effect = ePictureBoxEffects.BoxIn Then
                    g.Clear(Me.BackColor)
                    ' The current image stays whole while the incoming box grows over it from the
                    ' center.
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel)

                    drawRectTrans.Inflate(CInt(-drawRectTrans.Width / 2 * (100 - pEffectSteps(pCurrentStep)) / 100), CInt(-drawRectTrans.Height / 2 * (100 - pEffectSteps(pCurrentStep)) / 100))
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel)
                End If

                If m_effect = ePictureBoxEffects.BoxOut Then
                    g.Clear(Me.BackColor)
                    ' Here the incoming image sits whole underneath and the current one shrinks
                    ' away on top, using the same inflate as BoxInAndOut.
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel)

                    drawRectOriginal.Inflate(CInt(-drawRectOriginal.Width / 2 * (pEffectSteps(pCurrentStep) / 100)), CInt(-drawRectOriginal.Height / 2 * (pEffectSteps(pCurrentStep) / 100)))
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel)
                End If


                If m_effect = ePictureBoxEffects.CoverDown Or _
                    m_effect = ePictureBoxEffects.CoverUp Or _
                    m_effect = ePictureBoxEffects.CoverRight Or _
                    m_effect = ePictureBoxEffects.CoverLeft Then
                    g.Clear(Me.BackColor)
                    ' The current image stays in place underneath; only the incoming image moves.
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel)

                    If m_effect = ePictureBoxEffects.CoverRight Then
                        ' The offset is the step fraction of the distance to the rectangle's far
                        ' edge: X = 50, width 300 and value 0.5 give 50 + 350 * 0.5 = 225. As
                        ' values fall, the image slides left toward its centered place, which it
                        ' reaches at the swap.
                        drawRectTrans.X = CInt(drawRectTrans.X + (drawRectTrans.X + drawRectTrans.Width) * pEffectSteps(pCurrentStep))
                    End If

                    ' Same offset on the vertical axis, using Y and height, so the image moves up
                    ' as values fall.
                    If m_effect = ePictureBoxEffects.CoverDown Then
                        drawRectTrans.Y = CInt(drawRectTrans.Y + (drawRectTrans.Y + drawRectTrans.Height) * pEffectSteps(pCurrentStep))
                    End If

                    If m_effect = ePictureBoxEffects.CoverLeft Then
                        ' Mirror of the right-hand branch: the image starts off to the left and
                        ' moves right as values fall.
                        drawRectTrans.X = CInt(drawRectTrans.X - (drawRectTrans.X + drawRectTrans.Width) * pEffectSteps(pCurrentStep))
                    End If

                    If m_effect = ePictureBoxEffects.CoverUp Then
                        drawRectTrans.Y = CInt(drawRectTrans.Y - (drawRectTrans.Y + drawRectTrans.Height) * pEffectSteps(pCurrentStep))
                    End If
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel)
                End If

                If m_effect = ePictureBoxEffects.UncoverDown Or _
                    m_effect = ePictureBoxEffects.UncoverUp Or _
                    m_effect = ePictureBoxEffects.UncoverRight Or _
                    m_effect = ePictureBoxEffects.UncoverLeft Then
                    ' Uncover runs the other way: the incoming image rests centered underneath,
                    ' and the current image is pushed off by the complement of the value, so it
                    ' moves farther as values fall.
                    g.Clear(Me.BackColor)

                    If m_effect = ePictureBoxEffects.UncoverRight Then
                        ' With X = 50, width 300 and value 0.9 the shift is 350 * 0.1 = 35, giving
                        ' 85; at the last value of 0.05 it is 332.5, giving CInt(382.5) = 382.
                        drawRectOriginal.X = CInt(drawRectOriginal.X + (drawRectOriginal.X + drawRectOriginal.Width) * (1 - pEffectSteps(pCurrentStep)))
                    End If

                    If m_effect = ePictureBoxEffects.UncoverDown Then
                        drawRectOriginal.Y = CInt(drawRectOriginal.Y + (drawRectOriginal.Y + drawRectOriginal.Height) * (1 - pEffectSteps(pCurrentStep)))
                    End If

                    If m_effect = ePictureBoxEffects.UncoverLeft Then
                        drawRectOriginal.X = CInt(drawRectOriginal.X - (drawRectOriginal.X + drawRectOriginal.Width) * (1 - pEffectSteps(pCurrentStep)))
                    End If

                    If m_effect = ePictureBoxEffects.UncoverUp Then
                        drawRectOriginal.Y = CInt(drawRectOriginal.Y - (drawRectOriginal.Y + drawRectOriginal.Height) * (1 - pEffectSteps(pCurrentStep)))
                    End If
                    ' The incoming image goes first so that the moving current image is drawn over
                    ' it.
                    g.DrawImage(m_TransImage, drawRectTrans, 0, 0, m_TransImage.Width, m_TransImage.Height, GraphicsUnit.Pixel)
                    g.DrawImage(m_OriginalImage, drawRectOriginal, 0, 0, m_OriginalImage.Width, m_OriginalImage.Height, GraphicsUnit.Pixel)
                End If


                If m_effect = ePictureBoxEffects.Holes Then

                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists each metadata item of the current image as its running index, tag name and value, one
    ''' per line, reading each item through ExifPropertyItem. There is no Try here, so with no image
    ''' loaded the call throws to the caller.
    ''' </summary>
    Public Function GetPropertyItems() As String
        Dim imagePropItems As PropertyItem() = m_OriginalImage.PropertyItems
        Dim cnt As Integer = 0
        Dim sbInfo As New System.Text.StringBuilder
        Dim oPropertyItem As ExifPropertyItem
        For Each prop As PropertyItem In imagePropItems
            sbInfo.Append(cnt.ToString + " ")
            oPropertyItem = New ExifPropertyItem(prop)
            sbInfo.Append(oPropertyItem.TagName & " " & oPropertyItem.FieldValue)
            sbInfo.Append(vbCrLf)
            cnt = cnt + 1
        Next
        Return sbInfo.ToString()
    End Function

#End Region

#Region " Private methods "
    ' some performance improvements
    Private Sub ePictureBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Double buffering keeps the Clear-then-draw sequence in Paint from flickering, and
        ' ResizeRedraw repaints the whole control on resize so the centering stays right.
        ' AllPaintingInWmPaint and UserPaint let the Paint handler draw everything itself.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Sub tmrTic_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTic.Tick
        Try
            ' The first tick moves the index from -1 to 0. A table of n entries repaints on n
            ' ticks and swaps on tick n + 1; a Medium dissolve repaints three times and finishes
            ' on the fourth tick.
            pCurrentStep = pCurrentStep + 1
            If pCurrentStep <= pEffectSteps.GetUpperBound(0) Then
                Me.Invalidate()
            Else
                ' The tick after the last step ends the transition. The incoming image and its
                ' fitted rectangle replace the current ones, and the old image and attributes are
                ' disposed. The new image gets fresh attributes, free of the dissolve's partial
                ' alpha, and the transition's own attributes stay for the next one. Setting
                ' m_effect to None makes Paint draw the new image plainly from then on.
                tmrTic.Enabled = False
                If Not m_OriginalImage Is Nothing Then
                    m_OriginalImage.Dispose()
                End If
                m_OriginalImage = m_TransImage
                m_OriginalImageAttribute.Dispose()
                m_OriginalImageAttribute = New ImageAttributes
                m_ScaledRectangle = m_transscaledrectangle
                ' The scroll range now follows the incoming image's fitted size.
                Me.AutoScrollMinSize = New Size(CInt(m_ScaledRectangle.Width), CInt(m_ScaledRectangle.Height))
                m_effect = ePictureBoxEffects.None
                Me.Invalidate()
                RaiseEvent ImageTransactionCompleted()
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
