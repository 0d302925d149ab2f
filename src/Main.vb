' The form is an image viewer. A grid lists the opened image files with their size and dates, and
' the grid's current row decides which file is loaded into the picture view and whose metadata
' tags fill a second grid. Toolbar buttons and menu items lead into shared routines for opening,
' removing, zooming, printing, colour adjusting and slide shows. The grid's DataTable is the
' shared state: OpenFiles creates it once and later calls append to it, while the remove routines
' delete rows and release the displayed image. Zoom mode is held only in the pushed state of the
' two zoom buttons, which mouse clicks on the view read back.
Imports System
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.Data
Imports System.Drawing.Imaging
Imports System.Text
Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept across colour-adjust sessions, so each dialog starts from the last matrix chosen and
    ''' the view's attributes reuse it.
    ''' </summary>
    Private pColorMatrix As New ColorMatrix
    Private Const BASE_ADDRESS As String = "www.promo-banners.example"
    Private Const HOME_DIR As String = "/e-view/banners/"

    ''' <summary>
    ''' Windows Forms and its common dialogs, such as the open-file dialog used here, need a
    ''' single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Main())
    End Sub 'Main

    ''' <summary>
    ''' Buttons are told apart by their Tag string rather than by instance, and a tag not listed
    ''' here does nothing. For the metadata and zoom buttons, the button's Pushed state is handed on
    ''' as the new state.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button.Tag.Equals("OPEN") Then
            OpenFiles("C:/")
        ElseIf e.Button.Tag.Equals("REMOVE") Then
            RemoveImage()
        ElseIf e.Button.Tag.Equals("METADATA") Then
            HideShowEXIF(e.Button.Pushed)
        ElseIf e.Button.Tag.Equals("REMOVEALL") Then
            RemoveAllImages()
        ElseIf e.Button.Tag.Equals("FIT") Then
            ePB.ZoomToFitImage()
        ElseIf e.Button.Tag.Equals("REALSIZE") Then
            ePB.ZoomToRealsize()
        ElseIf e.Button.Tag.Equals("ZOOMIN") Then
            ToggleZoomButtons("ZOOMIN", e.Button.Pushed)
        ElseIf e.Button.Tag.Equals("ZOOMOUT") Then
            ToggleZoomButtons("ZOOMOUT", e.Button.Pushed)
        ElseIf e.Button.Tag.Equals("PRINT") Then
            PrintImage()
        ElseIf e.Button.Tag.Equals("COLORADJUST") Then

            Dim f As New frmColorAdjusting

            ' Mostra gets the owner, the current matrix and the displayed image, and its returned
            ' matrix replaces the stored one before being applied to the view.
            pColorMatrix = f.Mostra(Me, pColorMatrix, Me.ePB.Image)
            ePB.ImageAttributes.SetColorMatrix(pColorMatrix)
            ' New attributes alone don't repaint the view.
            ePB.Invalidate()
        ElseIf e.Button.Tag.Equals("SLIDESHOW") Then

            StartSlideShow()


        End If
    End Sub

    Public Sub StartSlideShow()

        Dim frm As New SlideShowSettings


        ' -1 means no current row, and an empty table (where Mono's grid keeps row 0) no rows,
        ' so there is nothing to show.
        If Me.grdFiles.CurrentRowIndex = -1 OrElse CType(Me.grdFiles.DataSource, DataTable).Rows.Count = 0 Then
            Exit Sub
        End If

        ' The grid itself is handed over, so the settings form reads the file list from it.
        frm.ShowSlideShowSettings(Me.grdFiles)


    End Sub
    ''' <summary>
    ''' Keeps three controls in step: the bottom panel, the menu check and the metadata toolbar
    ''' button. Whichever control started the change, the others end up showing the same state; the
    ''' menu handler passes the negation of its current check.
    ''' </summary>
    Public Sub HideShowEXIF(ByVal bolShow As Boolean)
        PanCenterBottom.Visible = bolShow
        mMetaData.Checked = bolShow

        For Each b As ToolBarButton In ToolBar1.Buttons
            If (b.Tag = "METADATA") Then
                b.Pushed = bolShow
                Exit For
            End If
        Next b
    End Sub

    ''' <summary>
    ''' Makes zoom in and zoom out exclusive by unpushing the opposite button. Buttons without a tag
    ''' are skipped.
    ''' </summary>
    Public Sub ToggleZoomButtons(ByVal sInOrOut As String, ByVal Pushed As Boolean)

        For Each b As ToolBarButton In ToolBar1.Buttons
            If Not b.Tag Is Nothing Then
                If (sInOrOut.Equals("ZOOMIN") And b.Tag.Equals("ZOOMOUT")) Or (sInOrOut.Equals("ZOOMOUT") And b.Tag.Equals("ZOOMIN")) Then
                    b.Pushed = False
                End If

                If (sInOrOut.Equals("ZOOMIN") And Pushed) Then
                    ePB.Cursor = Cursors.Default
                ElseIf (sInOrOut.Equals("ZOOMOUT") And Pushed) Then
                    ePB.Cursor = Cursors.Default
                Else
                    ePB.Cursor = Cursors.Default
                End If

            End If
        Next b


    End Sub
    ''' <summary>
    ''' Returns the tag of the first pushed zoom button in toolbar order, or an empty string when
    ''' neither is pushed. Mouse clicks on the view use this as the current zoom mode.
    ''' </summary>
    Public Function GetZoomButtonsStatus() As String

        For Each b As ToolBarButton In ToolBar1.Buttons
            If Not b.Tag Is Nothing Then
                If (b.Tag.Equals("ZOOMOUT")) And b.Pushed Then
                    Return "ZOOMOUT"
                ElseIf (b.Tag.Equals("ZOOMIN")) And b.Pushed Then
                    Return "ZOOMIN"
                End If

            End If
        Next b
        Return ""
    End Function
    Public Sub LoadImage(ByVal strPath As String)

        ' Dispose the previous image first. Image.FromFile keeps its source file locked until the
        ' image is disposed, so replacing it without this would leave files locked. The view lets
        ' go of it too, so a file that can't be read leaves no disposed image to paint.
        If ePB.Image IsNot Nothing Then
            ePB.Image.Dispose()
            ePB.Image = Nothing
            ePB.Invalidate()
        End If
        ' If the file can't be read, the view is already empty and the exception goes to the
        ' caller, which catches it.
        ePB.Image = Image.FromFile(strPath)

        ' Each newly loaded image starts fitted to the view.
        ePB.ZoomToFitImage()
    End Sub

    ''' <summary>
    ''' Builds a fresh name/value/id table from the image's property items through ExifPropertyItem,
    ''' then binds it to the tags grid.
    ''' </summary>
    Public Sub LoadTags()

        Dim dt As New DataTable()
        Dim r(2) As Object
        dt.Columns.Add("Tag Name")
        dt.Columns.Add("Tag Value")
        dt.Columns.Add("Tag Id")

        Dim t() As System.Drawing.Imaging.PropertyItem

        Try

            t = ePB.Image.PropertyItems
            Dim p As System.Drawing.Imaging.PropertyItem
            Dim pt As ExifPropertyItem

            For Each p In t

                pt = New ExifPropertyItem(p)

                r(0) = pt.TagName
                r(1) = pt.FieldValue
                r(2) = pt.TagId

                ' Rows.Add copies the values into a new row, so one array serves every property
                ' item.
                dt.Rows.Add(r)

            Next


            grdTags.SetDataBinding(dt, "")

        Catch ex As Exception
            ' On any failure, such as when no image is loaded, the binding is skipped and the tags
            ' grid keeps its previous table.
            Exit Sub
        End Try

    End Sub

    Public Sub OpenFiles(ByVal strDir As String)

        Dim fls() As String
        Dim fl As System.IO.FileInfo
        Dim i As Integer
        Dim tb As DataTable

        dlgOpenFile.Filter = "Bitmap (BMP)|*.bmp|Graphics Interchange Format (GIF)|" & _
                "*.gif|Joint Photographic Experts Group (JPG)|*.jpg|Portable Network " & _
               "Graphics (PNG)|*.png|Tag Image File Format (TIFF)|" & _
               "*.TIF|Windows Metafile (WMF)|*.wmf|Enhanced Metafile (EMF)|" & _
               "*.emf"
        ' FilterIndex counts from 1, so 3 preselects the JPG entry.
        dlgOpenFile.FilterIndex = 3

        dlgOpenFile.Multiselect = True
        dlgOpenFile.Title = "Open Images"
        dlgOpenFile.RestoreDirectory = True
        dlgOpenFile.InitialDirectory = strDir
        ' Any dialog result other than Cancel is taken as confirmation.
        If Not dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            fls = dlgOpenFile.FileNames()
        Else
            Exit Sub
        End If

        ' Reusing the bound table means new files are appended to the list, with no check for
        ' duplicates.
        If Not grdFiles.DataSource Is Nothing Then
            tb = grdFiles.DataSource
        Else
            tb = New DataTable()
            tb.Columns.Add("Name")
            tb.Columns.Add("Size")
            tb.Columns.Add("Created")
            tb.Columns.Add("Modified")
            tb.Columns.Add("FullName")
        End If

        ' The values go in the order of the five columns above. Other methods read the full path
        ' by index 4.
        Dim r(4) As Object
        For i = 0 To fls.GetUpperBound(0)

            fl = New System.IO.FileInfo(fls(i))
            r(0) = fl.Name
            r(1) = fl.Length
            r(2) = fl.CreationTime
            r(3) = fl.LastWriteTime
            r(4) = fl.FullName

            tb.Rows.Add(r)
        Next

        grdFiles.SetDataBinding(tb, "")

        ' After an append, row 0 is selected and loaded, not the first new file. For example, with
        ' two files listed and three more added, the view shows the first of the original two.
        If fls.GetUpperBound(0) >= 0 Then
            grdFiles.Select(0)
            Dim f As String = grdFiles(0, 4)
            'FILENAME = FULLNAME
            ' A file that can't be read stays in the list and shows no image.
            Try
                LoadImage(f)
                LoadTags()
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears the rows but leaves the table bound, so a later OpenFiles appends to it with the same
    ''' columns. When no table is bound, the resulting exception is swallowed.
    ''' </summary>
    Private Sub RemoveAllImages()
        Try
            Dim tb As DataTable
            tb = grdFiles.DataSource
            tb.Rows.Clear()
            ' Disposing releases the lock Image.FromFile keeps on the file.
            If ePB.Image IsNot Nothing Then ePB.Image.Dispose()
            ePB.Image = Nothing
            ePB.Invalidate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RemoveImage()

        Try

            ' A value of -1 means no current row, and then nothing is removed.
            If grdFiles.CurrentRowIndex >= 0 Then

                Dim tb As DataTable = grdFiles.DataSource
                ' The grid shows the table's default view, which a click on a column header sorts,
                ' so the current row is found through the view.
                Dim row As DataRow = tb.DefaultView(grdFiles.CurrentRowIndex).Row
                ' Mono's grid keeps a current row past the end when the last row goes, and stops
                ' taking a new one when moved back from there, so the row before becomes current
                ' first.
                If grdFiles.CurrentRowIndex = tb.Rows.Count - 1 AndAlso grdFiles.CurrentRowIndex > 0 Then grdFiles.CurrentRowIndex -= 1
                tb.Rows.Remove(row)

                ' After the removal the grid moves its current row. Once the table is empty it is -1,
                ' while Mono's grid keeps row 0, so the row count is what tells.
                If tb.Rows.Count > 0 Then
                    ' Whichever row is current after the removal is loaded from its full-path
                    ' column.
                    LoadImage(grdFiles.Item(grdFiles.CurrentCell.RowNumber, 4))
                Else
                    If ePB.Image IsNot Nothing Then ePB.Image.Dispose()
                    ePB.Image = Nothing
                    ePB.Invalidate()
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub



    Private Sub ePB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ePB.MouseUp

        Dim tPos As PointF

        ' The click is converted to image coordinates, so the zoom centres on the point of the
        ' image that was clicked.
        tPos = ePB.GetImagePoint(New Point(e.X, e.Y))

        If GetZoomButtonsStatus.Equals("ZOOMIN") Then
            ePB.ZoomAt(tPos.X, tPos.Y, 1.5)
        ElseIf GetZoomButtonsStatus.Equals("ZOOMOUT") Then
            ' 0.666666667 is about 1/1.5, so zooming in and then out at the same point gives 1.5 ×
            ' 0.666666667 ≈ 1.0000000005, close to the original scale.
            ePB.ZoomAt(tPos.X, tPos.Y, 0.666666667)
        End If

    End Sub

    Private Sub grdFiles_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)


    End Sub

    ''' <summary>
    ''' Shows a wait cursor while the current row's file and tags load. A failure is swallowed, and
    ''' the default cursor is restored after the Try block either way.
    ''' </summary>
    Private Sub grdFiles_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFiles.CurrentCellChanged

        Cursor = Cursors.WaitCursor
        Try

            Dim sFile As String = grdFiles.Item(grdFiles.CurrentCell.RowNumber, 4)
            LoadImage(sFile)
            LoadTags()

        Catch ex As Exception

        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Dispose()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        RemoveAllImages()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        'Rimovi l'immagine selezionata
        RemoveImage()

    End Sub

    Private Sub miAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAdd.Click

        OpenFiles("C:/")


    End Sub

    Private Sub grdFiles_Navigate_1(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles grdFiles.Navigate

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        PrintImage()
    End Sub
    Public Sub PrintImage()

        ' No current row, or an empty table (where Mono's grid keeps row 0), means nothing is
        ' printed.
        If Me.grdFiles.CurrentRowIndex < 0 OrElse CType(Me.grdFiles.DataSource, DataTable).Rows.Count = 0 Then
            Exit Sub
        End If

        ' Call a function that prints your image.
        AdvancedImagePrinting.Print(ePB.Image, Me.grdFiles.Item(Me.grdFiles.CurrentCell.RowNumber, 4))
    End Sub
    Private Sub mMetaData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mMetaData.Click
        HideShowEXIF(Not mMetaData.Checked)
    End Sub

    Private Sub miFullSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFullSize.Click
        ePB.ZoomToRealsize()
    End Sub

    Private Sub miFitWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFitWindow.Click
        ePB.ZoomToFitImage()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Splash As New frmSplash

        ' Shown modally during Load, so the main form appears only after the splash is closed.
        Splash.ShowDialog()

    End Sub

    Private Sub tmrPromo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPromo.Tick

        ' The first tick sets the interval to 30 × 60 × 1000 = 1,800,000 ms, so later requests
        ' come every 30 minutes.
        tmrPromo.Interval = 30 * 60 * 1000
        ' File names come from the current hour: at 14:05, HOME_DIR followed by 14.gif and 14.lnk
        ' is requested on port 80.
        pctEPromo.DownloadAsync(BASE_ADDRESS, 80, HOME_DIR & Now.Hour.ToString + ".gif", HOME_DIR & Now.Hour.ToString + ".lnk")

    End Sub

    Private Sub pctEPromo_DataDownloaded() Handles pctEPromo.DataDownloaded
        ' Raised on the download thread, so the banner is shown from the UI thread.
        pctEPromo.BeginInvoke(New MethodInvoker(AddressOf pctEPromo.Show))
    End Sub

    Private Sub pctEPromo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctEPromo.Click
        Try
            Dim target As Uri = Nothing
            ' Only absolute http or https links are opened with the shell. Anything else, or a
            ' failure to start the process, is ignored.
            If Uri.TryCreate(pctEPromo.LinkURL, UriKind.Absolute, target) AndAlso _
                (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(target.AbsoluteUri)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the default cursor whenever the view reports a finished image transaction.
    ''' </summary>
    Private Sub ePB_ImageTransactionCompleted() Handles ePB.ImageTransactionCompleted
        Me.Cursor = Cursors.Default
    End Sub
End Class
