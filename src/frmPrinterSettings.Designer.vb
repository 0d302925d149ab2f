Partial Class frmPrinterSettings
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDrawingInfo As System.Windows.Forms.TabPage
    Friend WithEvents gbIcon As System.Windows.Forms.GroupBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbSmoothingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPixelOffsetMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTextRenderingHint As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkLT As System.Windows.Forms.CheckBox
    Friend WithEvents chkCT As System.Windows.Forms.CheckBox
    Friend WithEvents chkRT As System.Windows.Forms.CheckBox
    Friend WithEvents chkRC As System.Windows.Forms.CheckBox
    Friend WithEvents chkCC As System.Windows.Forms.CheckBox
    Friend WithEvents chkLC As System.Windows.Forms.CheckBox
    Friend WithEvents chkRB As System.Windows.Forms.CheckBox
    Friend WithEvents chkCB As System.Windows.Forms.CheckBox
    Friend WithEvents chkLB As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkScale As System.Windows.Forms.CheckBox
    Friend WithEvents txtImgWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtImgHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbPixelHeigth As System.Windows.Forms.Label
    Friend WithEvents lbPixelWidth As System.Windows.Forms.Label
    Friend WithEvents gbPrint As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbPageHeightInch As System.Windows.Forms.Label
    Friend WithEvents lbPageWidthInch As System.Windows.Forms.Label
    Friend WithEvents lbPageHeightCm As System.Windows.Forms.Label
    Friend WithEvents lbPageWidthCM As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPrinter As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbDpiX As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbDpiY As System.Windows.Forms.Label
    Friend WithEvents lbdpiyCap As System.Windows.Forms.Label
    Friend WithEvents txtPagePerCols As System.Windows.Forms.TextBox
    Friend WithEvents txtPagePerRows As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPagesTot As System.Windows.Forms.TextBox
    Friend WithEvents gbPos As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCompositingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCompositingQuality As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbInterpolatingMode As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrinterSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtPagesTot = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPagePerCols = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPagePerRows = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbPrint = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbdpiyCap = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbDpiY = New System.Windows.Forms.Label()
        Me.lbDpiX = New System.Windows.Forms.Label()
        Me.btnPrinter = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbPageHeightInch = New System.Windows.Forms.Label()
        Me.lbPageWidthInch = New System.Windows.Forms.Label()
        Me.lbPageHeightCm = New System.Windows.Forms.Label()
        Me.lbPageWidthCM = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbPixelHeigth = New System.Windows.Forms.Label()
        Me.lbPixelWidth = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUnit = New System.Windows.Forms.ComboBox()
        Me.txtImgHeight = New System.Windows.Forms.TextBox()
        Me.txtImgWidth = New System.Windows.Forms.TextBox()
        Me.chkScale = New System.Windows.Forms.CheckBox()
        Me.gbPos = New System.Windows.Forms.GroupBox()
        Me.chkRB = New System.Windows.Forms.CheckBox()
        Me.chkCB = New System.Windows.Forms.CheckBox()
        Me.chkLB = New System.Windows.Forms.CheckBox()
        Me.chkRC = New System.Windows.Forms.CheckBox()
        Me.chkCC = New System.Windows.Forms.CheckBox()
        Me.chkLC = New System.Windows.Forms.CheckBox()
        Me.chkRT = New System.Windows.Forms.CheckBox()
        Me.chkCT = New System.Windows.Forms.CheckBox()
        Me.chkLT = New System.Windows.Forms.CheckBox()
        Me.tabDrawingInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmbTextRenderingHint = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbPixelOffsetMode = New System.Windows.Forms.ComboBox()
        Me.gbIcon = New System.Windows.Forms.GroupBox()
        Me.cmbSmoothingMode = New System.Windows.Forms.ComboBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbCompositingMode = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cmbCompositingQuality = New System.Windows.Forms.ComboBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.cmbInterpolatingMode = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbPrint.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbPos.SuspendLayout()
        Me.tabDrawingInfo.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbIcon.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabDrawingInfo)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(432, 344)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.gbPrint)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.gbPos)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(424, 318)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Layout"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtPagesTot)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.txtPagePerCols)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.txtPagePerRows)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(408, 48)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Virtual Page Info"
        '
        'txtPagesTot
        '
        Me.txtPagesTot.BackColor = System.Drawing.SystemColors.Control
        Me.txtPagesTot.Location = New System.Drawing.Point(296, 16)
        Me.txtPagesTot.Name = "txtPagesTot"
        Me.txtPagesTot.Size = New System.Drawing.Size(32, 20)
        Me.txtPagesTot.TabIndex = 6
        Me.txtPagesTot.Text = "1"
        Me.txtPagesTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(272, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "="
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(344, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "pages"
        '
        'txtPagePerCols
        '
        Me.txtPagePerCols.BackColor = System.Drawing.SystemColors.Control
        Me.txtPagePerCols.Location = New System.Drawing.Point(232, 16)
        Me.txtPagePerCols.Name = "txtPagePerCols"
        Me.txtPagePerCols.Size = New System.Drawing.Size(32, 20)
        Me.txtPagePerCols.TabIndex = 3
        Me.txtPagePerCols.Text = "1"
        Me.txtPagePerCols.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(216, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "X"
        '
        'txtPagePerRows
        '
        Me.txtPagePerRows.BackColor = System.Drawing.SystemColors.Control
        Me.txtPagePerRows.Location = New System.Drawing.Point(176, 16)
        Me.txtPagePerRows.Name = "txtPagePerRows"
        Me.txtPagePerRows.Size = New System.Drawing.Size(32, 20)
        Me.txtPagePerRows.TabIndex = 1
        Me.txtPagePerRows.Text = "1"
        Me.txtPagePerRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Your image will be splitted in:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbPrint
        '
        Me.gbPrint.Controls.Add(Me.GroupBox1)
        Me.gbPrint.Controls.Add(Me.btnPrinter)
        Me.gbPrint.Controls.Add(Me.GroupBox5)
        Me.gbPrint.Location = New System.Drawing.Point(8, 56)
        Me.gbPrint.Name = "gbPrint"
        Me.gbPrint.Size = New System.Drawing.Size(408, 104)
        Me.gbPrint.TabIndex = 5
        Me.gbPrint.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbdpiyCap)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.lbDpiY)
        Me.GroupBox1.Controls.Add(Me.lbDpiX)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 80)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Resolution"
        '
        'lbdpiyCap
        '
        Me.lbdpiyCap.Location = New System.Drawing.Point(72, 56)
        Me.lbdpiyCap.Name = "lbdpiyCap"
        Me.lbdpiyCap.Size = New System.Drawing.Size(40, 16)
        Me.lbdpiyCap.TabIndex = 16
        Me.lbdpiyCap.Text = "dpi Y"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(72, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 16)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "dpi X"
        '
        'lbDpiY
        '
        Me.lbDpiY.Location = New System.Drawing.Point(8, 56)
        Me.lbDpiY.Name = "lbDpiY"
        Me.lbDpiY.Size = New System.Drawing.Size(48, 16)
        Me.lbDpiY.TabIndex = 12
        Me.lbDpiY.Text = "125.45"
        Me.lbDpiY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDpiX
        '
        Me.lbDpiX.Location = New System.Drawing.Point(16, 32)
        Me.lbDpiX.Name = "lbDpiX"
        Me.lbDpiX.Size = New System.Drawing.Size(40, 16)
        Me.lbDpiX.TabIndex = 11
        Me.lbDpiX.Text = "125.45"
        Me.lbDpiX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrinter
        '
        Me.btnPrinter.Location = New System.Drawing.Point(328, 72)
        Me.btnPrinter.Name = "btnPrinter"
        Me.btnPrinter.Size = New System.Drawing.Size(64, 24)
        Me.btnPrinter.TabIndex = 6
        Me.btnPrinter.Text = "Change..."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.lbPageHeightInch)
        Me.GroupBox5.Controls.Add(Me.lbPageWidthInch)
        Me.GroupBox5.Controls.Add(Me.lbPageHeightCm)
        Me.GroupBox5.Controls.Add(Me.lbPageWidthCM)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 80)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Available Page Area"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(56, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 23)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "X"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(120, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 16)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "inch"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(120, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "cm"
        '
        'lbPageHeightInch
        '
        Me.lbPageHeightInch.Location = New System.Drawing.Point(72, 56)
        Me.lbPageHeightInch.Name = "lbPageHeightInch"
        Me.lbPageHeightInch.Size = New System.Drawing.Size(40, 16)
        Me.lbPageHeightInch.TabIndex = 13
        Me.lbPageHeightInch.Text = "125.45"
        Me.lbPageHeightInch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPageWidthInch
        '
        Me.lbPageWidthInch.Location = New System.Drawing.Point(8, 56)
        Me.lbPageWidthInch.Name = "lbPageWidthInch"
        Me.lbPageWidthInch.Size = New System.Drawing.Size(40, 16)
        Me.lbPageWidthInch.TabIndex = 12
        Me.lbPageWidthInch.Text = "125.45"
        Me.lbPageWidthInch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPageHeightCm
        '
        Me.lbPageHeightCm.Location = New System.Drawing.Point(72, 40)
        Me.lbPageHeightCm.Name = "lbPageHeightCm"
        Me.lbPageHeightCm.Size = New System.Drawing.Size(40, 16)
        Me.lbPageHeightCm.TabIndex = 11
        Me.lbPageHeightCm.Text = "125.45"
        Me.lbPageHeightCm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPageWidthCM
        '
        Me.lbPageWidthCM.Location = New System.Drawing.Point(8, 40)
        Me.lbPageWidthCM.Name = "lbPageWidthCM"
        Me.lbPageWidthCM.Size = New System.Drawing.Size(40, 16)
        Me.lbPageWidthCM.TabIndex = 10
        Me.lbPageWidthCM.Text = "125.45"
        Me.lbPageWidthCM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(120, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "unit"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(72, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "height"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "width"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.lbPixelHeigth)
        Me.GroupBox7.Controls.Add(Me.lbPixelWidth)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "c://erhereeghreheehehre.jpg"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(184, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 16)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "X"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(40, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Pixels:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPixelHeigth
        '
        Me.lbPixelHeigth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPixelHeigth.Location = New System.Drawing.Point(216, 24)
        Me.lbPixelHeigth.Name = "lbPixelHeigth"
        Me.lbPixelHeigth.Size = New System.Drawing.Size(48, 16)
        Me.lbPixelHeigth.TabIndex = 26
        Me.lbPixelHeigth.Text = "12345"
        Me.lbPixelHeigth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPixelWidth
        '
        Me.lbPixelWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPixelWidth.Location = New System.Drawing.Point(88, 24)
        Me.lbPixelWidth.Name = "lbPixelWidth"
        Me.lbPixelWidth.Size = New System.Drawing.Size(48, 16)
        Me.lbPixelWidth.TabIndex = 25
        Me.lbPixelWidth.Text = "12345"
        Me.lbPixelWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(264, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 16)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "height"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(136, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 16)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "width"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.cmbUnit)
        Me.GroupBox4.Controls.Add(Me.txtImgHeight)
        Me.GroupBox4.Controls.Add(Me.txtImgWidth)
        Me.GroupBox4.Controls.Add(Me.chkScale)
        Me.GroupBox4.Location = New System.Drawing.Point(184, 160)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(232, 104)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Image Size"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(72, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "X"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(152, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "unit"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(88, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "height"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "width"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbUnit
        '
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnit.Items.AddRange(New Object() {"cm", "inch"})
        Me.cmbUnit.Location = New System.Drawing.Point(152, 64)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(64, 21)
        Me.cmbUnit.TabIndex = 3
        '
        'txtImgHeight
        '
        Me.txtImgHeight.Location = New System.Drawing.Point(88, 64)
        Me.txtImgHeight.Name = "txtImgHeight"
        Me.txtImgHeight.Size = New System.Drawing.Size(48, 20)
        Me.txtImgHeight.TabIndex = 2
        Me.txtImgHeight.Text = ""
        '
        'txtImgWidth
        '
        Me.txtImgWidth.Location = New System.Drawing.Point(16, 64)
        Me.txtImgWidth.Name = "txtImgWidth"
        Me.txtImgWidth.Size = New System.Drawing.Size(48, 20)
        Me.txtImgWidth.TabIndex = 1
        Me.txtImgWidth.Text = ""
        '
        'chkScale
        '
        Me.chkScale.Checked = True
        Me.chkScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScale.Location = New System.Drawing.Point(16, 24)
        Me.chkScale.Name = "chkScale"
        Me.chkScale.Size = New System.Drawing.Size(160, 24)
        Me.chkScale.TabIndex = 0
        Me.chkScale.Text = "Mantain Aspect Ratio"
        '
        'gbPos
        '
        Me.gbPos.Controls.Add(Me.chkRB)
        Me.gbPos.Controls.Add(Me.chkCB)
        Me.gbPos.Controls.Add(Me.chkLB)
        Me.gbPos.Controls.Add(Me.chkRC)
        Me.gbPos.Controls.Add(Me.chkCC)
        Me.gbPos.Controls.Add(Me.chkLC)
        Me.gbPos.Controls.Add(Me.chkRT)
        Me.gbPos.Controls.Add(Me.chkCT)
        Me.gbPos.Controls.Add(Me.chkLT)
        Me.gbPos.Location = New System.Drawing.Point(8, 160)
        Me.gbPos.Name = "gbPos"
        Me.gbPos.Size = New System.Drawing.Size(168, 104)
        Me.gbPos.TabIndex = 1
        Me.gbPos.TabStop = False
        Me.gbPos.Text = "Image Position"
        '
        'chkRB
        '
        Me.chkRB.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRB.Location = New System.Drawing.Point(104, 72)
        Me.chkRB.Name = "chkRB"
        Me.chkRB.Size = New System.Drawing.Size(32, 16)
        Me.chkRB.TabIndex = 9
        Me.chkRB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkCB
        '
        Me.chkCB.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkCB.Location = New System.Drawing.Point(64, 72)
        Me.chkCB.Name = "chkCB"
        Me.chkCB.Size = New System.Drawing.Size(32, 16)
        Me.chkCB.TabIndex = 8
        Me.chkCB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLB
        '
        Me.chkLB.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLB.Location = New System.Drawing.Point(24, 72)
        Me.chkLB.Name = "chkLB"
        Me.chkLB.Size = New System.Drawing.Size(32, 16)
        Me.chkLB.TabIndex = 7
        Me.chkLB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkRC
        '
        Me.chkRC.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRC.Location = New System.Drawing.Point(104, 48)
        Me.chkRC.Name = "chkRC"
        Me.chkRC.Size = New System.Drawing.Size(32, 16)
        Me.chkRC.TabIndex = 6
        Me.chkRC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkCC
        '
        Me.chkCC.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkCC.Checked = True
        Me.chkCC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCC.Location = New System.Drawing.Point(64, 48)
        Me.chkCC.Name = "chkCC"
        Me.chkCC.Size = New System.Drawing.Size(32, 16)
        Me.chkCC.TabIndex = 5
        Me.chkCC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLC
        '
        Me.chkLC.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLC.Location = New System.Drawing.Point(24, 48)
        Me.chkLC.Name = "chkLC"
        Me.chkLC.Size = New System.Drawing.Size(32, 16)
        Me.chkLC.TabIndex = 4
        Me.chkLC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkRT
        '
        Me.chkRT.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRT.Location = New System.Drawing.Point(104, 24)
        Me.chkRT.Name = "chkRT"
        Me.chkRT.Size = New System.Drawing.Size(32, 16)
        Me.chkRT.TabIndex = 3
        Me.chkRT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkCT
        '
        Me.chkCT.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkCT.Location = New System.Drawing.Point(64, 24)
        Me.chkCT.Name = "chkCT"
        Me.chkCT.Size = New System.Drawing.Size(32, 16)
        Me.chkCT.TabIndex = 2
        Me.chkCT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLT
        '
        Me.chkLT.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLT.Location = New System.Drawing.Point(24, 24)
        Me.chkLT.Name = "chkLT"
        Me.chkLT.Size = New System.Drawing.Size(32, 16)
        Me.chkLT.TabIndex = 1
        Me.chkLT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabDrawingInfo
        '
        Me.tabDrawingInfo.Controls.Add(Me.GroupBox10)
        Me.tabDrawingInfo.Controls.Add(Me.GroupBox9)
        Me.tabDrawingInfo.Controls.Add(Me.GroupBox3)
        Me.tabDrawingInfo.Controls.Add(Me.GroupBox6)
        Me.tabDrawingInfo.Controls.Add(Me.GroupBox2)
        Me.tabDrawingInfo.Controls.Add(Me.gbIcon)
        Me.tabDrawingInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabDrawingInfo.Name = "tabDrawingInfo"
        Me.tabDrawingInfo.Size = New System.Drawing.Size(424, 318)
        Me.tabDrawingInfo.TabIndex = 1
        Me.tabDrawingInfo.Text = "Advanced GDI+ Settings"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmbTextRenderingHint)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Text Rendering Hint"
        '
        'cmbTextRenderingHint
        '
        Me.cmbTextRenderingHint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextRenderingHint.Location = New System.Drawing.Point(32, 16)
        Me.cmbTextRenderingHint.Name = "cmbTextRenderingHint"
        Me.cmbTextRenderingHint.Size = New System.Drawing.Size(328, 21)
        Me.cmbTextRenderingHint.Sorted = True
        Me.cmbTextRenderingHint.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbPixelOffsetMode)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pixel Offset Mode"
        '
        'cmbPixelOffsetMode
        '
        Me.cmbPixelOffsetMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPixelOffsetMode.Location = New System.Drawing.Point(32, 16)
        Me.cmbPixelOffsetMode.Name = "cmbPixelOffsetMode"
        Me.cmbPixelOffsetMode.Size = New System.Drawing.Size(328, 21)
        Me.cmbPixelOffsetMode.Sorted = True
        Me.cmbPixelOffsetMode.TabIndex = 1
        '
        'gbIcon
        '
        Me.gbIcon.Controls.Add(Me.cmbSmoothingMode)
        Me.gbIcon.Location = New System.Drawing.Point(16, 16)
        Me.gbIcon.Name = "gbIcon"
        Me.gbIcon.Size = New System.Drawing.Size(368, 48)
        Me.gbIcon.TabIndex = 7
        Me.gbIcon.TabStop = False
        Me.gbIcon.Text = "Smoothing Mode"
        '
        'cmbSmoothingMode
        '
        Me.cmbSmoothingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSmoothingMode.Location = New System.Drawing.Point(32, 16)
        Me.cmbSmoothingMode.Name = "cmbSmoothingMode"
        Me.cmbSmoothingMode.Size = New System.Drawing.Size(328, 21)
        Me.cmbSmoothingMode.Sorted = True
        Me.cmbSmoothingMode.TabIndex = 1
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(320, 368)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(86, 26)
        Me.cmdApply.TabIndex = 15
        Me.cmdApply.Text = "&Apply"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(40, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 26)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbCompositingMode)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 208)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Compositing Mode"
        '
        'cmbCompositingMode
        '
        Me.cmbCompositingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompositingMode.Location = New System.Drawing.Point(32, 16)
        Me.cmbCompositingMode.Name = "cmbCompositingMode"
        Me.cmbCompositingMode.Size = New System.Drawing.Size(328, 21)
        Me.cmbCompositingMode.Sorted = True
        Me.cmbCompositingMode.TabIndex = 1
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmbCompositingQuality)
        Me.GroupBox9.Location = New System.Drawing.Point(16, 256)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Compositing Quality"
        '
        'cmbCompositingQuality
        '
        Me.cmbCompositingQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompositingQuality.Location = New System.Drawing.Point(32, 16)
        Me.cmbCompositingQuality.Name = "cmbCompositingQuality"
        Me.cmbCompositingQuality.Size = New System.Drawing.Size(328, 21)
        Me.cmbCompositingQuality.Sorted = True
        Me.cmbCompositingQuality.TabIndex = 1
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmbInterpolatingMode)
        Me.GroupBox10.Location = New System.Drawing.Point(16, 160)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Interpolating Mode"
        '
        'cmbInterpolatingMode
        '
        Me.cmbInterpolatingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterpolatingMode.Location = New System.Drawing.Point(32, 16)
        Me.cmbInterpolatingMode.Name = "cmbInterpolatingMode"
        Me.cmbInterpolatingMode.Size = New System.Drawing.Size(328, 21)
        Me.cmbInterpolatingMode.Sorted = True
        Me.cmbInterpolatingMode.TabIndex = 1
        '
        'frmPrinterSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(450, 400)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrinterSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Printer Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.gbPrint.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.gbPos.ResumeLayout(False)
        Me.tabDrawingInfo.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbIcon.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
