Partial Class Main

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents splLeftRight As System.Windows.Forms.Splitter
    Friend WithEvents PanCenter As System.Windows.Forms.Panel
    Friend WithEvents PanCenterBottom As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents panCenterCenter As System.Windows.Forms.Panel
    Friend WithEvents grdTags As System.Windows.Forms.DataGrid
    Friend WithEvents lvFiles As System.Windows.Forms.ListView
    Friend WithEvents ePB As eView.ePictureBox
    Friend WithEvents tbbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbZoomIn As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbZoomOut As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRealSize As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFit As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tbbColorAdjusting As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ttbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSlideShow As System.Windows.Forms.ToolBarButton
    Friend WithEvents pctEPromo As eView.WPictureBox
    Friend WithEvents panLeftTop As System.Windows.Forms.Panel
    Friend WithEvents panLeftBottom As System.Windows.Forms.Panel
    Friend WithEvents grdFiles As System.Windows.Forms.DataGrid
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miAdd As System.Windows.Forms.MenuItem
    Friend WithEvents miRemove As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents tbbRemove As System.Windows.Forms.ToolBarButton
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbbRemoveAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mMetaData As System.Windows.Forms.MenuItem
    Friend WithEvents tbbMetaData As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents miFitWindow As System.Windows.Forms.MenuItem
    Friend WithEvents miFullSize As System.Windows.Forms.MenuItem
    Friend WithEvents tmrPromo As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Main))
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.panLeft = New System.Windows.Forms.Panel
        Me.grdFiles = New System.Windows.Forms.DataGrid
        Me.panLeftBottom = New System.Windows.Forms.Panel
        Me.pctEPromo = New eView.WPictureBox
        Me.panLeftTop = New System.Windows.Forms.Panel
        Me.lvFiles = New System.Windows.Forms.ListView
        Me.splLeftRight = New System.Windows.Forms.Splitter
        Me.PanCenter = New System.Windows.Forms.Panel
        Me.panCenterCenter = New System.Windows.Forms.Panel
        Me.ePB = New eView.ePictureBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.PanCenterBottom = New System.Windows.Forms.Panel
        Me.grdTags = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.tbbOpen = New System.Windows.Forms.ToolBarButton
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbRemove = New System.Windows.Forms.ToolBarButton
        Me.tbbRemoveAll = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ttbPrint = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.tbbMetaData = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbbZoomOut = New System.Windows.Forms.ToolBarButton
        Me.tbbZoomIn = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.tbbFit = New System.Windows.Forms.ToolBarButton
        Me.tbbRealSize = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.tbbColorAdjusting = New System.Windows.Forms.ToolBarButton
        Me.tbbSlideShow = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miAdd = New System.Windows.Forms.MenuItem
        Me.miRemove = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.miFullSize = New System.Windows.Forms.MenuItem
        Me.miFitWindow = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mMetaData = New System.Windows.Forms.MenuItem
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.tmrPromo = New System.Windows.Forms.Timer(Me.components)
        Me.panLeft.SuspendLayout()
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLeftBottom.SuspendLayout()
        Me.PanCenter.SuspendLayout()
        Me.panCenterCenter.SuspendLayout()
        Me.PanCenterBottom.SuspendLayout()
        CType(Me.grdTags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 384)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(608, 22)
        Me.StatusBar1.TabIndex = 0
        '
        'panLeft
        '
        Me.panLeft.Controls.Add(Me.grdFiles)
        Me.panLeft.Controls.Add(Me.panLeftBottom)
        Me.panLeft.Controls.Add(Me.panLeftTop)
        Me.panLeft.Controls.Add(Me.lvFiles)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(0, 114)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(120, 270)
        Me.panLeft.TabIndex = 2
        '
        'grdFiles
        '
        Me.grdFiles.AlternatingBackColor = System.Drawing.Color.Gainsboro
        Me.grdFiles.BackColor = System.Drawing.Color.Silver
        Me.grdFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdFiles.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.grdFiles.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.grdFiles.CaptionForeColor = System.Drawing.Color.White
        Me.grdFiles.DataMember = ""
        Me.grdFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFiles.FlatMode = True
        Me.grdFiles.ForeColor = System.Drawing.Color.Black
        Me.grdFiles.GridLineColor = System.Drawing.Color.White
        Me.grdFiles.HeaderBackColor = System.Drawing.Color.DarkGray
        Me.grdFiles.HeaderForeColor = System.Drawing.Color.Black
        Me.grdFiles.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.grdFiles.Location = New System.Drawing.Point(0, 8)
        Me.grdFiles.Name = "grdFiles"
        Me.grdFiles.ParentRowsBackColor = System.Drawing.Color.Black
        Me.grdFiles.ParentRowsForeColor = System.Drawing.Color.White
        Me.grdFiles.PreferredColumnWidth = 120
        Me.grdFiles.ReadOnly = True
        Me.grdFiles.SelectionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.grdFiles.SelectionForeColor = System.Drawing.Color.White
        Me.grdFiles.Size = New System.Drawing.Size(120, 206)
        Me.grdFiles.TabIndex = 4
        '
        'panLeftBottom
        '
        Me.panLeftBottom.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.panLeftBottom.Controls.Add(Me.pctEPromo)
        Me.panLeftBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panLeftBottom.Location = New System.Drawing.Point(0, 214)
        Me.panLeftBottom.Name = "panLeftBottom"
        Me.panLeftBottom.Size = New System.Drawing.Size(120, 56)
        Me.panLeftBottom.TabIndex = 3
        '
        'pctEPromo
        '
        Me.pctEPromo.BackColor = System.Drawing.SystemColors.Control
        Me.pctEPromo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctEPromo.HostName = ""
        Me.pctEPromo.ImageURL = ""
        Me.pctEPromo.LinkURL = ""
        Me.pctEPromo.Location = New System.Drawing.Point(0, 8)
        Me.pctEPromo.Name = "pctEPromo"
        Me.pctEPromo.Port = 80
        Me.pctEPromo.Size = New System.Drawing.Size(120, 43)
        Me.pctEPromo.TabIndex = 0
        Me.pctEPromo.TabStop = False
        Me.pctEPromo.Visible = False
        '
        'panLeftTop
        '
        Me.panLeftTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panLeftTop.Location = New System.Drawing.Point(0, 0)
        Me.panLeftTop.Name = "panLeftTop"
        Me.panLeftTop.Size = New System.Drawing.Size(120, 8)
        Me.panLeftTop.TabIndex = 2
        Me.panLeftTop.Visible = False
        '
        'lvFiles
        '
        Me.lvFiles.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lvFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvFiles.Location = New System.Drawing.Point(0, 0)
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(120, 270)
        Me.lvFiles.TabIndex = 0
        '
        'splLeftRight
        '
        Me.splLeftRight.Location = New System.Drawing.Point(120, 114)
        Me.splLeftRight.MinSize = 120
        Me.splLeftRight.Name = "splLeftRight"
        Me.splLeftRight.Size = New System.Drawing.Size(3, 270)
        Me.splLeftRight.TabIndex = 3
        Me.splLeftRight.TabStop = False
        '
        'PanCenter
        '
        Me.PanCenter.Controls.Add(Me.panCenterCenter)
        Me.PanCenter.Controls.Add(Me.Splitter1)
        Me.PanCenter.Controls.Add(Me.PanCenterBottom)
        Me.PanCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanCenter.Location = New System.Drawing.Point(123, 114)
        Me.PanCenter.Name = "PanCenter"
        Me.PanCenter.Size = New System.Drawing.Size(485, 270)
        Me.PanCenter.TabIndex = 4
        '
        'panCenterCenter
        '
        Me.panCenterCenter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panCenterCenter.Controls.Add(Me.ePB)
        Me.panCenterCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panCenterCenter.Location = New System.Drawing.Point(0, 0)
        Me.panCenterCenter.Name = "panCenterCenter"
        Me.panCenterCenter.Size = New System.Drawing.Size(485, 187)
        Me.panCenterCenter.TabIndex = 2
        '
        'ePB
        '
        Me.ePB.AdvancedGDISettings = Nothing
        Me.ePB.AutoScroll = True
        Me.ePB.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ePB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ePB.Image = Nothing
        Me.ePB.Location = New System.Drawing.Point(0, 0)
        Me.ePB.Name = "ePB"
        Me.ePB.Size = New System.Drawing.Size(481, 183)
        Me.ePB.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 187)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(485, 3)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'PanCenterBottom
        '
        Me.PanCenterBottom.Controls.Add(Me.grdTags)
        Me.PanCenterBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanCenterBottom.Location = New System.Drawing.Point(0, 190)
        Me.PanCenterBottom.Name = "PanCenterBottom"
        Me.PanCenterBottom.Size = New System.Drawing.Size(485, 80)
        Me.PanCenterBottom.TabIndex = 0
        '
        'grdTags
        '
        Me.grdTags.AlternatingBackColor = System.Drawing.Color.Gainsboro
        Me.grdTags.BackColor = System.Drawing.Color.Silver
        Me.grdTags.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdTags.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.grdTags.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.grdTags.CaptionForeColor = System.Drawing.Color.White
        Me.grdTags.DataMember = ""
        Me.grdTags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTags.FlatMode = True
        Me.grdTags.ForeColor = System.Drawing.Color.Black
        Me.grdTags.GridLineColor = System.Drawing.Color.White
        Me.grdTags.HeaderBackColor = System.Drawing.Color.DarkGray
        Me.grdTags.HeaderForeColor = System.Drawing.Color.Black
        Me.grdTags.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.grdTags.Location = New System.Drawing.Point(0, 0)
        Me.grdTags.Name = "grdTags"
        Me.grdTags.ParentRowsBackColor = System.Drawing.Color.Black
        Me.grdTags.ParentRowsForeColor = System.Drawing.Color.White
        Me.grdTags.ReadOnly = True
        Me.grdTags.SelectionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.grdTags.SelectionForeColor = System.Drawing.Color.White
        Me.grdTags.Size = New System.Drawing.Size(485, 80)
        Me.grdTags.TabIndex = 6
        Me.grdTags.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.AlternatingBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DataGridTableStyle2.DataGrid = Me.grdTags
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8})
        Me.DataGridTableStyle2.HeaderBackColor = System.Drawing.SystemColors.InactiveCaption
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle2.MappingName = ""
        Me.DataGridTableStyle2.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Attribute"
        Me.DataGridTextBoxColumn6.MappingName = "Tag Name"
        Me.DataGridTextBoxColumn6.Width = 210
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = ""
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Value"
        Me.DataGridTextBoxColumn7.MappingName = "Tag Value"
        Me.DataGridTextBoxColumn7.Width = 165
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Id"
        Me.DataGridTextBoxColumn8.MappingName = "Tag Id"
        Me.DataGridTextBoxColumn8.Width = 75
        '
        'tbbOpen
        '
        Me.tbbOpen.ImageIndex = 0
        Me.tbbOpen.Tag = "OPEN"
        Me.tbbOpen.Text = "&Add"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbOpen, Me.tbbRemove, Me.tbbRemoveAll, Me.ToolBarButton4, Me.ttbPrint, Me.ToolBarButton5, Me.tbbMetaData, Me.ToolBarButton1, Me.tbbZoomOut, Me.tbbZoomIn, Me.ToolBarButton2, Me.tbbFit, Me.tbbRealSize, Me.ToolBarButton3, Me.tbbColorAdjusting, Me.tbbSlideShow})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(608, 114)
        Me.ToolBar1.TabIndex = 1
        '
        'tbbRemove
        '
        Me.tbbRemove.ImageIndex = 7
        Me.tbbRemove.Tag = "REMOVE"
        Me.tbbRemove.Text = "Remove"
        '
        'tbbRemoveAll
        '
        Me.tbbRemoveAll.ImageIndex = 8
        Me.tbbRemoveAll.Tag = "REMOVEALL"
        Me.tbbRemoveAll.Text = "Remove All"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ttbPrint
        '
        Me.ttbPrint.ImageIndex = 10
        Me.ttbPrint.Tag = "PRINT"
        Me.ttbPrint.Text = "Print"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbMetaData
        '
        Me.tbbMetaData.ImageIndex = 9
        Me.tbbMetaData.Pushed = True
        Me.tbbMetaData.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbMetaData.Tag = "METADATA"
        Me.tbbMetaData.Text = "Meta Data"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbZoomOut
        '
        Me.tbbZoomOut.ImageIndex = 2
        Me.tbbZoomOut.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbZoomOut.Tag = "ZOOMOUT"
        Me.tbbZoomOut.Text = "Zoom &Out"
        '
        'tbbZoomIn
        '
        Me.tbbZoomIn.ImageIndex = 1
        Me.tbbZoomIn.Pushed = True
        Me.tbbZoomIn.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbZoomIn.Tag = "ZOOMIN"
        Me.tbbZoomIn.Text = "Zoom &In"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbFit
        '
        Me.tbbFit.ImageIndex = 4
        Me.tbbFit.Tag = "FIT"
        Me.tbbFit.Text = "&Fit Window"
        '
        'tbbRealSize
        '
        Me.tbbRealSize.ImageIndex = 3
        Me.tbbRealSize.Tag = "REALSIZE"
        Me.tbbRealSize.Text = "&Full Size"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbColorAdjusting
        '
        Me.tbbColorAdjusting.ImageIndex = 5
        Me.tbbColorAdjusting.Tag = "COLORADJUST"
        Me.tbbColorAdjusting.Text = "Image correction"
        '
        'tbbSlideShow
        '
        Me.tbbSlideShow.ImageIndex = 6
        Me.tbbSlideShow.Tag = "SLIDESHOW"
        Me.tbbSlideShow.Text = "Slide Show"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.MenuItem3})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAdd, Me.miRemove, Me.MenuItem6, Me.MenuItem1, Me.MenuItem2, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miAdd
        '
        Me.miAdd.Index = 0
        Me.miAdd.Text = "&Add..."
        '
        'miRemove
        '
        Me.miRemove.Index = 1
        Me.miRemove.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5})
        Me.miRemove.Text = "&Remove"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuItem4.Text = "Selected Item"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "All"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "&Print..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'miExit
        '
        Me.miExit.Index = 5
        Me.miExit.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFullSize, Me.miFitWindow, Me.MenuItem7, Me.mMetaData})
        Me.MenuItem3.Text = "&View"
        '
        'miFullSize
        '
        Me.miFullSize.Index = 0
        Me.miFullSize.Text = "Full &Size"
        '
        'miFitWindow
        '
        Me.miFitWindow.Index = 1
        Me.miFitWindow.Text = "&Fit Window"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'mMetaData
        '
        Me.mMetaData.Checked = True
        Me.mMetaData.Index = 3
        Me.mMetaData.Text = "Show &Meta Data"
        '
        'tmrPromo
        '
        Me.tmrPromo.Enabled = True
        Me.tmrPromo.Interval = 10000
        '
        'Main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 406)
        Me.Controls.Add(Me.PanCenter)
        Me.Controls.Add(Me.splLeftRight)
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Main"
        Me.Text = "e-View"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panLeft.ResumeLayout(False)
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLeftBottom.ResumeLayout(False)
        Me.PanCenter.ResumeLayout(False)
        Me.panCenterCenter.ResumeLayout(False)
        Me.PanCenterBottom.ResumeLayout(False)
        CType(Me.grdTags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
