' Builds GDI+ colour transforms as 5×5 ColorMatrix values and chains them onto an existing matrix.
' Translate, Scale and the three rotations each fill a fresh matrix for one operation. Each passes
' that matrix, with the caller's matrix, to ColorMatrixMultiply, which returns the product as a
' new matrix and only reads its inputs. ColorMatrix treats a colour as a row vector multiplied on
' the left, so the caller's matrix acts first and the new operation second. The order of calls
' therefore decides the result. Clone gives an independent copy, so a caller can branch from one
' matrix before chaining further changes.
Option Strict On
Option Explicit On
Imports System.Drawing.Imaging

Friend Module mColorAdjusting

    ''' <summary>
    ''' Offsets sit in the last row, which adds them to the channels after the other rows have
    ''' been applied. The parameters come in red, green, blue order, as the row stores them.
    ''' Example: Translate(m, 0.1, 0, 0) adds 0.1 to red.
    ''' </summary>
    Public Function Translate(ByVal colorMatrixOrig As ColorMatrix, ByVal RedComponent As Double, ByVal GreenComponent As Double, ByVal BlueComponent As Double) As ColorMatrix
        ' Identity rows for red, green, blue and alpha keep those channels as they are; only the
        ' fifth row carries the offsets. ColorMatrix works on components scaled to 0..1, so an
        ' offset of 0.1 is about 25 of 255 levels. The Double arguments are narrowed to Single by
        ' CSng.
        Dim arrColorMatrixData As Single()() = {New Single() {1, 0, 0, 0, 0}, _
                                                New Single() {0, 1, 0, 0, 0}, _
                                                New Single() {0, 0, 1, 0, 0}, _
                                                New Single() {0, 0, 0, 1, 0}, _
                                                New Single() {CSng(RedComponent), CSng(GreenComponent), CSng(BlueComponent), 0, 1}}
        Dim cmPar As New ColorMatrix(arrColorMatrixData)
        ' The caller's matrix comes first in the product, so the offset is added after everything
        ' it already does. Translating red by 0.1 and then scaling red by 0.5 leaves an offset of
        ' 0.05. Scaling first and then translating keeps the offset at 0.1.
        Return ColorMatrixMultiply(colorMatrixOrig, cmPar)
    End Function

    ''' <summary>
    ''' Multiplies each colour channel by its factor through the diagonal, leaving alpha and the
    ''' offset row at identity. Example: Scale(m, 0.5, 1, 1) halves red, and a factor of 0 removes
    ''' that channel entirely.
    ''' </summary>
    Public Function Scale(ByVal colorMatrixOrig As ColorMatrix, ByVal RedComponent As Double, ByVal GreenComponent As Double, ByVal BlueComponent As Double) As ColorMatrix
        Dim arrColorMatrixData As Single()() = {New Single() {CSng(RedComponent), 0, 0, 0, 0}, _
                                                New Single() {0, CSng(GreenComponent), 0, 0, 0}, _
                                                New Single() {0, 0, CSng(BlueComponent), 0, 0}, _
                                                New Single() {0, 0, 0, 1, 0}, _
                                                New Single() {0, 0, 0, 0, 1}}
        Dim cmPar As New ColorMatrix(arrColorMatrixData)
        Return ColorMatrixMultiply(colorMatrixOrig, cmPar)
    End Function

    ''' <summary>
    ''' Rotates the colour in the red-green plane, keeping blue, alpha and offsets. With the colour
    ''' as a row vector, new red = R·cos − G·sin and new green = R·sin + G·cos. At 90 degrees red
    ''' moves into green, and green becomes negative red.
    ''' </summary>
    Public Function RotateBlu(ByVal colorMatrixOrig As ColorMatrix, ByVal degrees As Double) As ColorMatrix
        ' Example: 180 degrees gives π radians. Sine and cosine are computed in Double and then
        ' rounded to Single, so cos 90° stays a tiny non-zero value rather than exactly 0.
        Dim radians As Double = degrees * Math.PI / 180
        Dim arrColorMatrixData As Single()() = {New Single() {CSng(Math.Cos(radians)), CSng(Math.Sin(radians)), 0, 0, 0}, _
                                                New Single() {CSng(-Math.Sin(radians)), CSng(Math.Cos(radians)), 0, 0, 0}, _
                                                New Single() {0, 0, 1, 0, 0}, _
                                                New Single() {0, 0, 0, 1, 0}, _
                                                New Single() {0, 0, 0, 0, 1}}
        Dim cmPar As New ColorMatrix(arrColorMatrixData)
        Return ColorMatrixMultiply(colorMatrixOrig, cmPar)
    End Function

    ''' <summary>
    ''' Built like RotateBlu but in the green-blue plane, so red is kept. New green = G·cos − B·sin
    ''' and new blue = G·sin + B·cos.
    ''' </summary>
    Public Function RotateRed(ByVal colorMatrixOrig As ColorMatrix, ByVal degrees As Double) As ColorMatrix
        Dim radians As Double = degrees * Math.PI / 180
        Dim arrColorMatrixData As Single()() = {New Single() {1, 0, 0, 0, 0}, _
                                                New Single() {0, CSng(Math.Cos(radians)), CSng(Math.Sin(radians)), 0, 0, 0}, _
                                                New Single() {0, CSng(-Math.Sin(radians)), CSng(Math.Cos(radians)), 0, 0}, _
                                                New Single() {0, 0, 0, 1, 0}, _
                                                New Single() {0, 0, 0, 0, 1}}
        Dim cmPar As New ColorMatrix(arrColorMatrixData)
        Return ColorMatrixMultiply(colorMatrixOrig, cmPar)
    End Function

    ''' <summary>
    ''' Rotates in the red-blue plane with the sine signs placed the other way round from the other
    ''' two rotations. New red = R·cos + B·sin and new blue = B·cos − R·sin, so at 90 degrees blue
    ''' moves into red.
    ''' </summary>
    Public Function RotateGreen(ByVal colorMatrixOrig As ColorMatrix, ByVal degrees As Double) As ColorMatrix
        Dim radians As Double = degrees * Math.PI / 180
        Dim arrColorMatrixData As Single()() = {New Single() {CSng(Math.Cos(radians)), 0, CSng(-Math.Sin(radians)), 0, 0}, _
                                                New Single() {0, 1, 0, 0, 0, 0}, _
                                                New Single() {CSng(Math.Sin(radians)), 0, CSng(Math.Cos(radians)), 0, 0}, _
                                                New Single() {0, 0, 0, 1, 0}, _
                                                New Single() {0, 0, 0, 0, 1}}
        Dim cmPar As New ColorMatrix(arrColorMatrixData)
        Return ColorMatrixMultiply(colorMatrixOrig, cmPar)
    End Function

    ''' <summary>
    ''' Plain 5×5 matrix product, where entry (i, j) is row i of cm1 times column j of cm2, computed
    ''' in Single. Applied to a colour row vector c, the result equals (c·cm1)·cm2, so cm1 acts
    ''' first. The product is not commutative, which is why each public method passes the caller's
    ''' matrix as cm1. All 25 entries are written, so the identity a new ColorMatrix starts with has
    ''' no effect on the result.
    ''' </summary>
    Private Function ColorMatrixMultiply(ByVal cm1 As ColorMatrix, ByVal cm2 As ColorMatrix) As ColorMatrix
        Dim cmR As New ColorMatrix
        cmR.Matrix00 = cm1.Matrix00 * cm2.Matrix00 + cm1.Matrix01 * cm2.Matrix10 + cm1.Matrix02 * cm2.Matrix20 + cm1.Matrix03 * cm2.Matrix30 + cm1.Matrix04 * cm2.Matrix40
        cmR.Matrix01 = cm1.Matrix00 * cm2.Matrix01 + cm1.Matrix01 * cm2.Matrix11 + cm1.Matrix02 * cm2.Matrix21 + cm1.Matrix03 * cm2.Matrix31 + cm1.Matrix04 * cm2.Matrix41
        cmR.Matrix02 = cm1.Matrix00 * cm2.Matrix02 + cm1.Matrix01 * cm2.Matrix12 + cm1.Matrix02 * cm2.Matrix22 + cm1.Matrix03 * cm2.Matrix32 + cm1.Matrix04 * cm2.Matrix42
        cmR.Matrix03 = cm1.Matrix00 * cm2.Matrix03 + cm1.Matrix01 * cm2.Matrix13 + cm1.Matrix02 * cm2.Matrix23 + cm1.Matrix03 * cm2.Matrix33 + cm1.Matrix04 * cm2.Matrix43
        cmR.Matrix04 = cm1.Matrix00 * cm2.Matrix04 + cm1.Matrix01 * cm2.Matrix14 + cm1.Matrix02 * cm2.Matrix24 + cm1.Matrix03 * cm2.Matrix34 + cm1.Matrix04 * cm2.Matrix44
        cmR.Matrix10 = cm1.Matrix10 * cm2.Matrix00 + cm1.Matrix11 * cm2.Matrix10 + cm1.Matrix12 * cm2.Matrix20 + cm1.Matrix13 * cm2.Matrix30 + cm1.Matrix14 * cm2.Matrix40
        cmR.Matrix11 = cm1.Matrix10 * cm2.Matrix01 + cm1.Matrix11 * cm2.Matrix11 + cm1.Matrix12 * cm2.Matrix21 + cm1.Matrix13 * cm2.Matrix31 + cm1.Matrix14 * cm2.Matrix41
        cmR.Matrix12 = cm1.Matrix10 * cm2.Matrix02 + cm1.Matrix11 * cm2.Matrix12 + cm1.Matrix12 * cm2.Matrix22 + cm1.Matrix13 * cm2.Matrix32 + cm1.Matrix14 * cm2.Matrix42
        cmR.Matrix13 = cm1.Matrix10 * cm2.Matrix03 + cm1.Matrix11 * cm2.Matrix13 + cm1.Matrix12 * cm2.Matrix23 + cm1.Matrix13 * cm2.Matrix33 + cm1.Matrix14 * cm2.Matrix43
        cmR.Matrix14 = cm1.Matrix10 * cm2.Matrix04 + cm1.Matrix11 * cm2.Matrix14 + cm1.Matrix12 * cm2.Matrix24 + cm1.Matrix13 * cm2.Matrix34 + cm1.Matrix14 * cm2.Matrix44
        cmR.Matrix20 = cm1.Matrix20 * cm2.Matrix00 + cm1.Matrix21 * cm2.Matrix10 + cm1.Matrix22 * cm2.Matrix20 + cm1.Matrix23 * cm2.Matrix30 + cm1.Matrix24 * cm2.Matrix40
        cmR.Matrix21 = cm1.Matrix20 * cm2.Matrix01 + cm1.Matrix21 * cm2.Matrix11 + cm1.Matrix22 * cm2.Matrix21 + cm1.Matrix23 * cm2.Matrix31 + cm1.Matrix24 * cm2.Matrix41
        cmR.Matrix22 = cm1.Matrix20 * cm2.Matrix02 + cm1.Matrix21 * cm2.Matrix12 + cm1.Matrix22 * cm2.Matrix22 + cm1.Matrix23 * cm2.Matrix32 + cm1.Matrix24 * cm2.Matrix42
        cmR.Matrix23 = cm1.Matrix20 * cm2.Matrix03 + cm1.Matrix21 * cm2.Matrix13 + cm1.Matrix22 * cm2.Matrix23 + cm1.Matrix23 * cm2.Matrix33 + cm1.Matrix24 * cm2.Matrix43
        cmR.Matrix24 = cm1.Matrix20 * cm2.Matrix04 + cm1.Matrix21 * cm2.Matrix14 + cm1.Matrix22 * cm2.Matrix24 + cm1.Matrix23 * cm2.Matrix34 + cm1.Matrix24 * cm2.Matrix44
        cmR.Matrix30 = cm1.Matrix30 * cm2.Matrix00 + cm1.Matrix31 * cm2.Matrix10 + cm1.Matrix32 * cm2.Matrix20 + cm1.Matrix33 * cm2.Matrix30 + cm1.Matrix34 * cm2.Matrix40
        cmR.Matrix31 = cm1.Matrix30 * cm2.Matrix01 + cm1.Matrix31 * cm2.Matrix11 + cm1.Matrix32 * cm2.Matrix21 + cm1.Matrix33 * cm2.Matrix31 + cm1.Matrix34 * cm2.Matrix41
        cmR.Matrix32 = cm1.Matrix30 * cm2.Matrix02 + cm1.Matrix31 * cm2.Matrix12 + cm1.Matrix32 * cm2.Matrix22 + cm1.Matrix33 * cm2.Matrix32 + cm1.Matrix34 * cm2.Matrix42
        cmR.Matrix33 = cm1.Matrix30 * cm2.Matrix03 + cm1.Matrix31 * cm2.Matrix13 + cm1.Matrix32 * cm2.Matrix23 + cm1.Matrix33 * cm2.Matrix33 + cm1.Matrix34 * cm2.Matrix43
        cmR.Matrix34 = cm1.Matrix30 * cm2.Matrix04 + cm1.Matrix31 * cm2.Matrix14 + cm1.Matrix32 * cm2.Matrix24 + cm1.Matrix33 * cm2.Matrix34 + cm1.Matrix34 * cm2.Matrix44
        cmR.Matrix40 = cm1.Matrix40 * cm2.Matrix00 + cm1.Matrix41 * cm2.Matrix10 + cm1.Matrix42 * cm2.Matrix20 + cm1.Matrix43 * cm2.Matrix30 + cm1.Matrix44 * cm2.Matrix40
        cmR.Matrix41 = cm1.Matrix40 * cm2.Matrix01 + cm1.Matrix41 * cm2.Matrix11 + cm1.Matrix42 * cm2.Matrix21 + cm1.Matrix43 * cm2.Matrix31 + cm1.Matrix44 * cm2.Matrix41
        cmR.Matrix42 = cm1.Matrix40 * cm2.Matrix02 + cm1.Matrix41 * cm2.Matrix12 + cm1.Matrix42 * cm2.Matrix22 + cm1.Matrix43 * cm2.Matrix32 + cm1.Matrix44 * cm2.Matrix42
        cmR.Matrix43 = cm1.Matrix40 * cm2.Matrix03 + cm1.Matrix41 * cm2.Matrix13 + cm1.Matrix42 * cm2.Matrix23 + cm1.Matrix43 * cm2.Matrix33 + cm1.Matrix44 * cm2.Matrix43
        cmR.Matrix44 = cm1.Matrix40 * cm2.Matrix04 + cm1.Matrix41 * cm2.Matrix14 + cm1.Matrix42 * cm2.Matrix24 + cm1.Matrix43 * cm2.Matrix34 + cm1.Matrix44 * cm2.Matrix44
        Return cmR
    End Function

    ''' <summary>
    ''' ColorMatrix is a class, so assigning it would share one object. Copying all 25 entries into
    ''' a new instance lets the caller change the copy without altering the source.
    ''' </summary>
    Public Function Clone(ByVal cm1 As ColorMatrix) As ColorMatrix
        Dim cmR As New ColorMatrix
        cmR.Matrix00 = cm1.Matrix00
        cmR.Matrix01 = cm1.Matrix01
        cmR.Matrix02 = cm1.Matrix02
        cmR.Matrix03 = cm1.Matrix03
        cmR.Matrix04 = cm1.Matrix04
        cmR.Matrix10 = cm1.Matrix10
        cmR.Matrix11 = cm1.Matrix11
        cmR.Matrix12 = cm1.Matrix12
        cmR.Matrix13 = cm1.Matrix13
        cmR.Matrix14 = cm1.Matrix14
        cmR.Matrix20 = cm1.Matrix20
        cmR.Matrix21 = cm1.Matrix21
        cmR.Matrix22 = cm1.Matrix22
        cmR.Matrix23 = cm1.Matrix23
        cmR.Matrix24 = cm1.Matrix24
        cmR.Matrix30 = cm1.Matrix30
        cmR.Matrix31 = cm1.Matrix31
        cmR.Matrix32 = cm1.Matrix32
        cmR.Matrix33 = cm1.Matrix33
        cmR.Matrix34 = cm1.Matrix34
        cmR.Matrix40 = cm1.Matrix40
        cmR.Matrix41 = cm1.Matrix41
        cmR.Matrix42 = cm1.Matrix42
        cmR.Matrix43 = cm1.Matrix43
        cmR.Matrix44 = cm1.Matrix44
        Return cmR
    End Function

End Module
