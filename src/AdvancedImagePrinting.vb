Imports System.Drawing.Printing
Imports System.Windows.Forms
Friend Module AdvancedImagePrinting

    ' ***** Private
    Private mImage As Image
    Private mDestRect As New RectangleF(0, 0, 1, 1)

    Private mlngNrRighe As Long = 1
    Private mlngNrCol As Long = 1
    Private mlngRigaCorr As Long = 1
    Private mlngColCorr As Long = 1
    Private mdblXTot As Double = 0
    Private mdblYTot As Double = 0

    Private mPath As String
    Private mAlign As ContentAlignment = ContentAlignment.BottomRight
    Private cv As frmPrinterSettings.Callback_Values

    ' ***** Public

    Public Sub Print(ByVal img As Image, ByVal strPath As String)
        Try
            Dim oPD As New PrintDocument
            oPD.DocumentName = strPath
            mPath = strPath

            Dim frm As New frmPrinterSettings

            cv = frm.ShowDialogPrinterSettings(img, strPath, oPD)
            ' A zero width or height leaves nothing to tile, so no preview is shown.
            If cv.rect.Width = 0 Or cv.rect.Height = 0 Then oPD.Dispose() : Return
            mDestRect = cv.rect
            mAlign = cv.Alignment
            mImage = img
            mPath = strPath
            ' Module state outlives a single print, so tiling restarts from the first row and
            ' column.
            mlngColCorr = 1
            mlngRigaCorr = 1
            AddHandler oPD.PrintPage, AddressOf PagePrintFunction
            Dim oPreview As New PrintPreviewDialog
            oPreview.WindowState = FormWindowState.Maximized
            oPreview.Document = oPD

            oPreview.ShowDialog()
            oPD.Dispose()
            oPreview.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws one tile per call, row by row and left to right, and keeps its position in the module
    ''' fields between pages, back at the first tile once the last has been drawn.
    ''' </summary>
    Public Sub PagePrintFunction(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' Everything below is in device pixels. MarginBounds is in hundredths of an inch,
            ' hence the DPI / 100 scaling.
            e.Graphics.PageUnit = GraphicsUnit.Pixel

            ' Each setting is applied on its own, so a value the device rejects does not block the
            ' rest.
            Try
                e.Graphics.CompositingMode = cv.CompositingMode
            Catch ex As Exception

            End Try
            Try
                e.Graphics.CompositingQuality = cv.CompositingQuality
            Catch ex As Exception
            End Try
            Try
                e.Graphics.InterpolationMode = cv.InterpolatingMode
            Catch ex As Exception
            End Try
            Try
                e.Graphics.PixelOffsetMode = cv.PixelOffsetMode
            Catch ex As Exception
            End Try
            Try
                e.Graphics.SmoothingMode = cv.SmoothingMode
            Catch ex As Exception
            End Try
            Try
                e.Graphics.TextRenderingHint = cv.TextRenderingHint
            Catch ex As Exception
            End Try

            ' Example: 650 hundredths at 600 DPI gives 3900 pixels.
            Dim lngDPMWid As Integer = CInt(e.MarginBounds.Width * e.Graphics.DpiX / 100)
            Dim lngDPMHei As Integer = CInt(e.MarginBounds.Height * e.Graphics.DpiY / 100)

            Dim lngDPMOriX As Integer = CInt(e.MarginBounds.X * e.Graphics.DpiX / 100)
            Dim lngDPMOriY As Integer = CInt(e.MarginBounds.Y * e.Graphics.DpiY / 100)

            Dim rectPage As Rectangle = New Rectangle(lngDPMOriX, lngDPMOriY, _
                                    lngDPMWid, lngDPMHei)
            Dim rectCopy As Rectangle
            Dim lngMyDPMheight As Integer

            Dim lngMyDPMwidth As Integer

            ' Trovo il numero di righe
            mlngNrRighe = Math.Ceiling(mDestRect.Height * e.Graphics.DpiY / lngDPMHei)

            ' Trovo il numero di colonne
            mlngNrCol = Math.Ceiling(mDestRect.Width * e.Graphics.DpiX / lngDPMWid)

            ' Ricalcolo width e height per tenere conto del numero di colonne e righe
            lngMyDPMheight = mDestRect.Height / mlngNrRighe * e.Graphics.DpiY

            ' Tiles are evened out, so 20 in over 3 rows at 600 DPI gives 4000 px per tile.
            lngMyDPMwidth = mDestRect.Width / mlngNrCol * e.Graphics.DpiX

            Dim lngXOri, lngYOri As Single

            rectCopy = New Rectangle(rectPage.X, rectPage.Y, lngMyDPMwidth, lngMyDPMheight)

            ' Places the tile within the margin rectangle as set by the chosen alignment.
            If (mAlign = ContentAlignment.BottomCenter) Or (mAlign = ContentAlignment.MiddleCenter) _
                   Or (mAlign = ContentAlignment.TopCenter) Then lngXOri = (rectPage.Width - rectCopy.Width) / 2 + rectPage.X
            If (mAlign = ContentAlignment.BottomLeft) Or (mAlign = ContentAlignment.MiddleLeft) _
                   Or (mAlign = ContentAlignment.TopLeft) Then lngXOri = rectPage.X
            If (mAlign = ContentAlignment.BottomRight) Or (mAlign = ContentAlignment.MiddleRight) _
                   Or (mAlign = ContentAlignment.TopRight) Then lngXOri = rectPage.X + rectPage.Width - rectCopy.Width

            If (mAlign = ContentAlignment.MiddleCenter) Or (mAlign = ContentAlignment.MiddleLeft) Or _
                   (mAlign = ContentAlignment.MiddleRight) Then _
                   lngYOri = (rectPage.Height - rectCopy.Height) / 2 + rectPage.Y
            If (mAlign = ContentAlignment.TopCenter) Or (mAlign = ContentAlignment.TopLeft) Or _
                   (mAlign = ContentAlignment.TopRight) Then lngYOri = rectPage.Y
            If (mAlign = ContentAlignment.BottomRight) Or (mAlign = ContentAlignment.BottomLeft) Or _
                   (mAlign = ContentAlignment.BottomCenter) Then lngYOri = rectPage.Y + rectPage.Height - rectCopy.Height

            rectCopy.X = lngXOri : rectCopy.Y = lngYOri
            Dim lngOriX, lngOriY As Single

            ' Example: a 3000 px wide image in 3 columns puts column 2 at source x 1000.
            lngOriX = (mlngColCorr - 1) * mImage.Width / mlngNrCol
            lngOriY = (mlngRigaCorr - 1) * mImage.Height / mlngNrRighe

            Dim RectCropArea As New Rectangle(lngOriX, lngOriY, _
              mImage.Width / mlngNrCol, mImage.Height / mlngNrRighe)

            ' The crop is in source pixels and is scaled into rectCopy.
            e.Graphics.DrawImage(mImage, rectCopy, RectCropArea, GraphicsUnit.Pixel)

            ' Incremento la colonna corrente
            mlngColCorr += 1

            ' Dico alla procedura se ci sono ancora pagine da stampare
            e.HasMorePages = True

            ' verifico se dobbiamo andare alla riga successiva
            If mlngColCorr > mlngNrCol Then
                ' incremento la riga e riporto la colonna al valore minimo
                mlngRigaCorr += 1
                ' verifico se abbiamo ancora righe da stampare
                If mlngRigaCorr > mlngNrRighe Then
                    ' Abbiamo terminato la stampa; the next run of the document (the preview's
                    ' print) starts again from the first tile.
                    e.HasMorePages = False
                    mlngColCorr = 1
                    mlngRigaCorr = 1
                Else
                    ' Abbiamo ancora righe da stampare quindi ricomincio dalla prima colonna
                    mlngColCorr = 1
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Module
