Partial Class frmColorAdjusting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents EPictureBox1 As ePictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtM00 As System.Windows.Forms.TextBox
    Friend WithEvents txtM01 As System.Windows.Forms.TextBox
    Friend WithEvents txtM02 As System.Windows.Forms.TextBox
    Friend WithEvents txtM03 As System.Windows.Forms.TextBox
    Friend WithEvents txtM04 As System.Windows.Forms.TextBox
    Friend WithEvents txtM24 As System.Windows.Forms.TextBox
    Friend WithEvents txtM23 As System.Windows.Forms.TextBox
    Friend WithEvents txtM22 As System.Windows.Forms.TextBox
    Friend WithEvents txtM21 As System.Windows.Forms.TextBox
    Friend WithEvents txtM20 As System.Windows.Forms.TextBox
    Friend WithEvents txtM34 As System.Windows.Forms.TextBox
    Friend WithEvents txtM33 As System.Windows.Forms.TextBox
    Friend WithEvents txtM32 As System.Windows.Forms.TextBox
    Friend WithEvents txtM31 As System.Windows.Forms.TextBox
    Friend WithEvents txtM30 As System.Windows.Forms.TextBox
    Friend WithEvents txtM44 As System.Windows.Forms.TextBox
    Friend WithEvents txtM43 As System.Windows.Forms.TextBox
    Friend WithEvents txtM42 As System.Windows.Forms.TextBox
    Friend WithEvents txtM41 As System.Windows.Forms.TextBox
    Friend WithEvents txtM40 As System.Windows.Forms.TextBox
    Friend WithEvents txtM14 As System.Windows.Forms.TextBox
    Friend WithEvents txtM13 As System.Windows.Forms.TextBox
    Friend WithEvents txtM12 As System.Windows.Forms.TextBox
    Friend WithEvents txtM11 As System.Windows.Forms.TextBox
    Friend WithEvents txtM10 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtTransRed As System.Windows.Forms.TextBox
    Friend WithEvents txtTransGreen As System.Windows.Forms.TextBox
    Friend WithEvents txtTransBlue As System.Windows.Forms.TextBox
    Friend WithEvents txtTransAll As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnApplyTrans As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnApplyScale As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtScaleAll As System.Windows.Forms.TextBox
    Friend WithEvents txtScaleBlue As System.Windows.Forms.TextBox
    Friend WithEvents txtScaleGreen As System.Windows.Forms.TextBox
    Friend WithEvents txtScaleRed As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabRedGreen As System.Windows.Forms.TabPage
    Friend WithEvents lbBlueRot As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tckRotBlue As System.Windows.Forms.TrackBar
    Friend WithEvents btnApplyRotBlue As System.Windows.Forms.Button
    Friend WithEvents TabGreenBlue As System.Windows.Forms.TabPage
    Friend WithEvents TabBlueRed As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tckRotRed As System.Windows.Forms.TrackBar
    Friend WithEvents btnApplyRotRed As System.Windows.Forms.Button
    Friend WithEvents lbRedRot As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnApplyRotGreen As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbGreenRot As System.Windows.Forms.Label
    Friend WithEvents tckRotGreen As System.Windows.Forms.TrackBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.EPictureBox1 = New eView.ePictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtM14 = New System.Windows.Forms.TextBox
        Me.txtM13 = New System.Windows.Forms.TextBox
        Me.txtM12 = New System.Windows.Forms.TextBox
        Me.txtM11 = New System.Windows.Forms.TextBox
        Me.txtM10 = New System.Windows.Forms.TextBox
        Me.txtM44 = New System.Windows.Forms.TextBox
        Me.txtM43 = New System.Windows.Forms.TextBox
        Me.txtM42 = New System.Windows.Forms.TextBox
        Me.txtM41 = New System.Windows.Forms.TextBox
        Me.txtM40 = New System.Windows.Forms.TextBox
        Me.txtM34 = New System.Windows.Forms.TextBox
        Me.txtM33 = New System.Windows.Forms.TextBox
        Me.txtM32 = New System.Windows.Forms.TextBox
        Me.txtM31 = New System.Windows.Forms.TextBox
        Me.txtM30 = New System.Windows.Forms.TextBox
        Me.txtM24 = New System.Windows.Forms.TextBox
        Me.txtM23 = New System.Windows.Forms.TextBox
        Me.txtM22 = New System.Windows.Forms.TextBox
        Me.txtM21 = New System.Windows.Forms.TextBox
        Me.txtM20 = New System.Windows.Forms.TextBox
        Me.txtM04 = New System.Windows.Forms.TextBox
        Me.txtM03 = New System.Windows.Forms.TextBox
        Me.txtM02 = New System.Windows.Forms.TextBox
        Me.txtM01 = New System.Windows.Forms.TextBox
        Me.txtM00 = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabRedGreen = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnApplyRotBlue = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbBlueRot = New System.Windows.Forms.Label
        Me.tckRotBlue = New System.Windows.Forms.TrackBar
        Me.TabGreenBlue = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnApplyRotRed = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbRedRot = New System.Windows.Forms.Label
        Me.tckRotRed = New System.Windows.Forms.TrackBar
        Me.TabBlueRed = New System.Windows.Forms.TabPage
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnApplyRotGreen = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbGreenRot = New System.Windows.Forms.Label
        Me.tckRotGreen = New System.Windows.Forms.TrackBar
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnApplyTrans = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTransAll = New System.Windows.Forms.TextBox
        Me.txtTransBlue = New System.Windows.Forms.TextBox
        Me.txtTransGreen = New System.Windows.Forms.TextBox
        Me.txtTransRed = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnApplyScale = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtScaleAll = New System.Windows.Forms.TextBox
        Me.txtScaleBlue = New System.Windows.Forms.TextBox
        Me.txtScaleGreen = New System.Windows.Forms.TextBox
        Me.txtScaleRed = New System.Windows.Forms.TextBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabRedGreen.SuspendLayout()
        CType(Me.tckRotBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGreenBlue.SuspendLayout()
        CType(Me.tckRotRed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBlueRed.SuspendLayout()
        CType(Me.tckRotGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EPictureBox1
        '
        Me.EPictureBox1.AutoScroll = True
        Me.EPictureBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.EPictureBox1.Image = Nothing
        Me.EPictureBox1.Location = New System.Drawing.Point(264, 16)
        Me.EPictureBox1.Name = "EPictureBox1"
        Me.EPictureBox1.Size = New System.Drawing.Size(296, 304)
        Me.EPictureBox1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtM14)
        Me.GroupBox1.Controls.Add(Me.txtM13)
        Me.GroupBox1.Controls.Add(Me.txtM12)
        Me.GroupBox1.Controls.Add(Me.txtM11)
        Me.GroupBox1.Controls.Add(Me.txtM10)
        Me.GroupBox1.Controls.Add(Me.txtM44)
        Me.GroupBox1.Controls.Add(Me.txtM43)
        Me.GroupBox1.Controls.Add(Me.txtM42)
        Me.GroupBox1.Controls.Add(Me.txtM41)
        Me.GroupBox1.Controls.Add(Me.txtM40)
        Me.GroupBox1.Controls.Add(Me.txtM34)
        Me.GroupBox1.Controls.Add(Me.txtM33)
        Me.GroupBox1.Controls.Add(Me.txtM32)
        Me.GroupBox1.Controls.Add(Me.txtM31)
        Me.GroupBox1.Controls.Add(Me.txtM30)
        Me.GroupBox1.Controls.Add(Me.txtM24)
        Me.GroupBox1.Controls.Add(Me.txtM23)
        Me.GroupBox1.Controls.Add(Me.txtM22)
        Me.GroupBox1.Controls.Add(Me.txtM21)
        Me.GroupBox1.Controls.Add(Me.txtM20)
        Me.GroupBox1.Controls.Add(Me.txtM04)
        Me.GroupBox1.Controls.Add(Me.txtM03)
        Me.GroupBox1.Controls.Add(Me.txtM02)
        Me.GroupBox1.Controls.Add(Me.txtM01)
        Me.GroupBox1.Controls.Add(Me.txtM00)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 184)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Color Matrix"
        '
        'txtM14
        '
        Me.txtM14.BackColor = System.Drawing.SystemColors.Control
        Me.txtM14.Location = New System.Drawing.Point(200, 56)
        Me.txtM14.Name = "txtM14"
        Me.txtM14.ReadOnly = True
        Me.txtM14.Size = New System.Drawing.Size(40, 20)
        Me.txtM14.TabIndex = 24
        Me.txtM14.Text = "0,0000"
        '
        'txtM13
        '
        Me.txtM13.BackColor = System.Drawing.SystemColors.Control
        Me.txtM13.Location = New System.Drawing.Point(152, 56)
        Me.txtM13.Name = "txtM13"
        Me.txtM13.ReadOnly = True
        Me.txtM13.Size = New System.Drawing.Size(40, 20)
        Me.txtM13.TabIndex = 23
        Me.txtM13.Text = "0,0000"
        '
        'txtM12
        '
        Me.txtM12.Location = New System.Drawing.Point(104, 56)
        Me.txtM12.Name = "txtM12"
        Me.txtM12.Size = New System.Drawing.Size(40, 20)
        Me.txtM12.TabIndex = 22
        Me.txtM12.Text = "0,0000"
        '
        'txtM11
        '
        Me.txtM11.Location = New System.Drawing.Point(56, 56)
        Me.txtM11.Name = "txtM11"
        Me.txtM11.Size = New System.Drawing.Size(40, 20)
        Me.txtM11.TabIndex = 21
        Me.txtM11.Text = "1,0000"
        '
        'txtM10
        '
        Me.txtM10.Location = New System.Drawing.Point(8, 56)
        Me.txtM10.Name = "txtM10"
        Me.txtM10.Size = New System.Drawing.Size(40, 20)
        Me.txtM10.TabIndex = 20
        Me.txtM10.Text = "0,0000"
        '
        'txtM44
        '
        Me.txtM44.BackColor = System.Drawing.SystemColors.Control
        Me.txtM44.Location = New System.Drawing.Point(200, 152)
        Me.txtM44.Name = "txtM44"
        Me.txtM44.ReadOnly = True
        Me.txtM44.Size = New System.Drawing.Size(40, 20)
        Me.txtM44.TabIndex = 19
        Me.txtM44.Text = "1,0000"
        '
        'txtM43
        '
        Me.txtM43.BackColor = System.Drawing.SystemColors.Control
        Me.txtM43.Location = New System.Drawing.Point(152, 152)
        Me.txtM43.Name = "txtM43"
        Me.txtM43.ReadOnly = True
        Me.txtM43.Size = New System.Drawing.Size(40, 20)
        Me.txtM43.TabIndex = 18
        Me.txtM43.Text = "0,0000"
        '
        'txtM42
        '
        Me.txtM42.BackColor = System.Drawing.SystemColors.Control
        Me.txtM42.Location = New System.Drawing.Point(104, 152)
        Me.txtM42.Name = "txtM42"
        Me.txtM42.ReadOnly = True
        Me.txtM42.Size = New System.Drawing.Size(40, 20)
        Me.txtM42.TabIndex = 17
        Me.txtM42.Text = "0,0000"
        '
        'txtM41
        '
        Me.txtM41.BackColor = System.Drawing.SystemColors.Control
        Me.txtM41.Location = New System.Drawing.Point(56, 152)
        Me.txtM41.Name = "txtM41"
        Me.txtM41.ReadOnly = True
        Me.txtM41.Size = New System.Drawing.Size(40, 20)
        Me.txtM41.TabIndex = 16
        Me.txtM41.Text = "0,0000"
        '
        'txtM40
        '
        Me.txtM40.BackColor = System.Drawing.SystemColors.Control
        Me.txtM40.Location = New System.Drawing.Point(8, 152)
        Me.txtM40.Name = "txtM40"
        Me.txtM40.ReadOnly = True
        Me.txtM40.Size = New System.Drawing.Size(40, 20)
        Me.txtM40.TabIndex = 15
        Me.txtM40.Text = "0,0000"
        '
        'txtM34
        '
        Me.txtM34.BackColor = System.Drawing.SystemColors.Control
        Me.txtM34.Location = New System.Drawing.Point(200, 120)
        Me.txtM34.Name = "txtM34"
        Me.txtM34.ReadOnly = True
        Me.txtM34.Size = New System.Drawing.Size(40, 20)
        Me.txtM34.TabIndex = 14
        Me.txtM34.Text = "0,0000"
        '
        'txtM33
        '
        Me.txtM33.BackColor = System.Drawing.SystemColors.Control
        Me.txtM33.Location = New System.Drawing.Point(152, 120)
        Me.txtM33.Name = "txtM33"
        Me.txtM33.ReadOnly = True
        Me.txtM33.Size = New System.Drawing.Size(40, 20)
        Me.txtM33.TabIndex = 13
        Me.txtM33.Text = "1,0000"
        '
        'txtM32
        '
        Me.txtM32.BackColor = System.Drawing.SystemColors.Control
        Me.txtM32.Location = New System.Drawing.Point(104, 120)
        Me.txtM32.Name = "txtM32"
        Me.txtM32.ReadOnly = True
        Me.txtM32.Size = New System.Drawing.Size(40, 20)
        Me.txtM32.TabIndex = 12
        Me.txtM32.Text = "0,0000"
        '
        'txtM31
        '
        Me.txtM31.BackColor = System.Drawing.SystemColors.Control
        Me.txtM31.Location = New System.Drawing.Point(56, 120)
        Me.txtM31.Name = "txtM31"
        Me.txtM31.ReadOnly = True
        Me.txtM31.Size = New System.Drawing.Size(40, 20)
        Me.txtM31.TabIndex = 11
        Me.txtM31.Text = "0,0000"
        '
        'txtM30
        '
        Me.txtM30.BackColor = System.Drawing.SystemColors.Control
        Me.txtM30.Location = New System.Drawing.Point(8, 120)
        Me.txtM30.Name = "txtM30"
        Me.txtM30.ReadOnly = True
        Me.txtM30.Size = New System.Drawing.Size(40, 20)
        Me.txtM30.TabIndex = 10
        Me.txtM30.Text = "0,0000"
        '
        'txtM24
        '
        Me.txtM24.BackColor = System.Drawing.SystemColors.Control
        Me.txtM24.Location = New System.Drawing.Point(200, 88)
        Me.txtM24.Name = "txtM24"
        Me.txtM24.ReadOnly = True
        Me.txtM24.Size = New System.Drawing.Size(40, 20)
        Me.txtM24.TabIndex = 9
        Me.txtM24.Text = "0,0000"
        '
        'txtM23
        '
        Me.txtM23.BackColor = System.Drawing.SystemColors.Control
        Me.txtM23.Location = New System.Drawing.Point(152, 88)
        Me.txtM23.Name = "txtM23"
        Me.txtM23.ReadOnly = True
        Me.txtM23.Size = New System.Drawing.Size(40, 20)
        Me.txtM23.TabIndex = 8
        Me.txtM23.Text = "0,0000"
        '
        'txtM22
        '
        Me.txtM22.Location = New System.Drawing.Point(104, 88)
        Me.txtM22.Name = "txtM22"
        Me.txtM22.Size = New System.Drawing.Size(40, 20)
        Me.txtM22.TabIndex = 7
        Me.txtM22.Text = "1,0000"
        '
        'txtM21
        '
        Me.txtM21.Location = New System.Drawing.Point(56, 88)
        Me.txtM21.Name = "txtM21"
        Me.txtM21.Size = New System.Drawing.Size(40, 20)
        Me.txtM21.TabIndex = 6
        Me.txtM21.Text = "0,0000"
        '
        'txtM20
        '
        Me.txtM20.Location = New System.Drawing.Point(8, 88)
        Me.txtM20.Name = "txtM20"
        Me.txtM20.Size = New System.Drawing.Size(40, 20)
        Me.txtM20.TabIndex = 5
        Me.txtM20.Text = "0,0000"
        '
        'txtM04
        '
        Me.txtM04.BackColor = System.Drawing.SystemColors.Control
        Me.txtM04.Location = New System.Drawing.Point(200, 24)
        Me.txtM04.Name = "txtM04"
        Me.txtM04.ReadOnly = True
        Me.txtM04.Size = New System.Drawing.Size(40, 20)
        Me.txtM04.TabIndex = 4
        Me.txtM04.Text = "0,0000"
        '
        'txtM03
        '
        Me.txtM03.BackColor = System.Drawing.SystemColors.Control
        Me.txtM03.Location = New System.Drawing.Point(152, 24)
        Me.txtM03.Name = "txtM03"
        Me.txtM03.ReadOnly = True
        Me.txtM03.Size = New System.Drawing.Size(40, 20)
        Me.txtM03.TabIndex = 3
        Me.txtM03.Text = "0,0000"
        '
        'txtM02
        '
        Me.txtM02.Location = New System.Drawing.Point(104, 24)
        Me.txtM02.Name = "txtM02"
        Me.txtM02.Size = New System.Drawing.Size(40, 20)
        Me.txtM02.TabIndex = 2
        Me.txtM02.Text = "0,0000"
        '
        'txtM01
        '
        Me.txtM01.Location = New System.Drawing.Point(56, 24)
        Me.txtM01.Name = "txtM01"
        Me.txtM01.Size = New System.Drawing.Size(40, 20)
        Me.txtM01.TabIndex = 1
        Me.txtM01.Text = "0,0000"
        '
        'txtM00
        '
        Me.txtM00.Location = New System.Drawing.Point(8, 24)
        Me.txtM00.Name = "txtM00"
        Me.txtM00.Size = New System.Drawing.Size(40, 20)
        Me.txtM00.TabIndex = 0
        Me.txtM00.Text = "1,0000"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(248, 120)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(240, 94)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Rotate"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabRedGreen)
        Me.TabControl2.Controls.Add(Me.TabGreenBlue)
        Me.TabControl2.Controls.Add(Me.TabBlueRed)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(240, 96)
        Me.TabControl2.TabIndex = 0
        '
        'tabRedGreen
        '
        Me.tabRedGreen.Controls.Add(Me.Label11)
        Me.tabRedGreen.Controls.Add(Me.btnApplyRotBlue)
        Me.tabRedGreen.Controls.Add(Me.Label10)
        Me.tabRedGreen.Controls.Add(Me.Label9)
        Me.tabRedGreen.Controls.Add(Me.lbBlueRot)
        Me.tabRedGreen.Controls.Add(Me.tckRotBlue)
        Me.tabRedGreen.Location = New System.Drawing.Point(4, 22)
        Me.tabRedGreen.Name = "tabRedGreen"
        Me.tabRedGreen.Size = New System.Drawing.Size(232, 70)
        Me.tabRedGreen.TabIndex = 0
        Me.tabRedGreen.Text = "Red To Green"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 23)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Deg.:"
        '
        'btnApplyRotBlue
        '
        Me.btnApplyRotBlue.Location = New System.Drawing.Point(160, 40)
        Me.btnApplyRotBlue.Name = "btnApplyRotBlue"
        Me.btnApplyRotBlue.Size = New System.Drawing.Size(64, 24)
        Me.btnApplyRotBlue.TabIndex = 38
        Me.btnApplyRotBlue.Text = "&Apply"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(160, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 24)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Green"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 24)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Red"
        '
        'lbBlueRot
        '
        Me.lbBlueRot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbBlueRot.Location = New System.Drawing.Point(40, 40)
        Me.lbBlueRot.Name = "lbBlueRot"
        Me.lbBlueRot.Size = New System.Drawing.Size(112, 16)
        Me.lbBlueRot.TabIndex = 1
        Me.lbBlueRot.Text = "0"
        Me.lbBlueRot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tckRotBlue
        '
        Me.tckRotBlue.Location = New System.Drawing.Point(32, 8)
        Me.tckRotBlue.Maximum = 90
        Me.tckRotBlue.Name = "tckRotBlue"
        Me.tckRotBlue.Size = New System.Drawing.Size(128, 45)
        Me.tckRotBlue.TabIndex = 0
        Me.tckRotBlue.TickFrequency = 10
        '
        'TabGreenBlue
        '
        Me.TabGreenBlue.Controls.Add(Me.Label12)
        Me.TabGreenBlue.Controls.Add(Me.btnApplyRotRed)
        Me.TabGreenBlue.Controls.Add(Me.Label13)
        Me.TabGreenBlue.Controls.Add(Me.Label14)
        Me.TabGreenBlue.Controls.Add(Me.lbRedRot)
        Me.TabGreenBlue.Controls.Add(Me.tckRotRed)
        Me.TabGreenBlue.Location = New System.Drawing.Point(4, 22)
        Me.TabGreenBlue.Name = "TabGreenBlue"
        Me.TabGreenBlue.Size = New System.Drawing.Size(232, 70)
        Me.TabGreenBlue.TabIndex = 1
        Me.TabGreenBlue.Text = "Green to Blue"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 23)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Deg.:"
        '
        'btnApplyRotRed
        '
        Me.btnApplyRotRed.Location = New System.Drawing.Point(160, 39)
        Me.btnApplyRotRed.Name = "btnApplyRotRed"
        Me.btnApplyRotRed.Size = New System.Drawing.Size(64, 24)
        Me.btnApplyRotRed.TabIndex = 44
        Me.btnApplyRotRed.Text = "&Apply"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(160, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 24)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "Blue"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 24)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Green"
        '
        'lbRedRot
        '
        Me.lbRedRot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbRedRot.Location = New System.Drawing.Point(40, 39)
        Me.lbRedRot.Name = "lbRedRot"
        Me.lbRedRot.Size = New System.Drawing.Size(112, 16)
        Me.lbRedRot.TabIndex = 41
        Me.lbRedRot.Text = "0"
        Me.lbRedRot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tckRotRed
        '
        Me.tckRotRed.Location = New System.Drawing.Point(32, 7)
        Me.tckRotRed.Maximum = 90
        Me.tckRotRed.Name = "tckRotRed"
        Me.tckRotRed.Size = New System.Drawing.Size(128, 45)
        Me.tckRotRed.TabIndex = 40
        Me.tckRotRed.TickFrequency = 10
        '
        'TabBlueRed
        '
        Me.TabBlueRed.Controls.Add(Me.Label15)
        Me.TabBlueRed.Controls.Add(Me.btnApplyRotGreen)
        Me.TabBlueRed.Controls.Add(Me.Label16)
        Me.TabBlueRed.Controls.Add(Me.Label17)
        Me.TabBlueRed.Controls.Add(Me.lbGreenRot)
        Me.TabBlueRed.Controls.Add(Me.tckRotGreen)
        Me.TabBlueRed.Location = New System.Drawing.Point(4, 22)
        Me.TabBlueRed.Name = "TabBlueRed"
        Me.TabBlueRed.Size = New System.Drawing.Size(232, 70)
        Me.TabBlueRed.TabIndex = 2
        Me.TabBlueRed.Text = "Blue To Red"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 23)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Deg.:"
        '
        'btnApplyRotGreen
        '
        Me.btnApplyRotGreen.Location = New System.Drawing.Point(164, 39)
        Me.btnApplyRotGreen.Name = "btnApplyRotGreen"
        Me.btnApplyRotGreen.Size = New System.Drawing.Size(64, 24)
        Me.btnApplyRotGreen.TabIndex = 50
        Me.btnApplyRotGreen.Text = "&Apply"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(164, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 24)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Red"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 24)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Blue"
        '
        'lbGreenRot
        '
        Me.lbGreenRot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbGreenRot.Location = New System.Drawing.Point(44, 39)
        Me.lbGreenRot.Name = "lbGreenRot"
        Me.lbGreenRot.Size = New System.Drawing.Size(112, 16)
        Me.lbGreenRot.TabIndex = 47
        Me.lbGreenRot.Text = "0"
        Me.lbGreenRot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tckRotGreen
        '
        Me.tckRotGreen.Location = New System.Drawing.Point(36, 7)
        Me.tckRotGreen.Maximum = 90
        Me.tckRotGreen.Name = "tckRotGreen"
        Me.tckRotGreen.Size = New System.Drawing.Size(128, 45)
        Me.tckRotGreen.TabIndex = 46
        Me.tckRotGreen.TickFrequency = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnApplyTrans)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtTransAll)
        Me.TabPage1.Controls.Add(Me.txtTransBlue)
        Me.TabPage1.Controls.Add(Me.txtTransGreen)
        Me.TabPage1.Controls.Add(Me.txtTransRed)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 94)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Translate"
        '
        'btnApplyTrans
        '
        Me.btnApplyTrans.Location = New System.Drawing.Point(88, 64)
        Me.btnApplyTrans.Name = "btnApplyTrans"
        Me.btnApplyTrans.Size = New System.Drawing.Size(72, 24)
        Me.btnApplyTrans.TabIndex = 27
        Me.btnApplyTrans.Text = "&Apply"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "All Channels"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(192, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Blue"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(144, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Green"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Red"
        '
        'txtTransAll
        '
        Me.txtTransAll.Location = New System.Drawing.Point(16, 24)
        Me.txtTransAll.Name = "txtTransAll"
        Me.txtTransAll.Size = New System.Drawing.Size(40, 20)
        Me.txtTransAll.TabIndex = 4
        Me.txtTransAll.Text = "0,0000"
        '
        'txtTransBlue
        '
        Me.txtTransBlue.Location = New System.Drawing.Point(192, 24)
        Me.txtTransBlue.Name = "txtTransBlue"
        Me.txtTransBlue.Size = New System.Drawing.Size(40, 20)
        Me.txtTransBlue.TabIndex = 3
        Me.txtTransBlue.Text = "0,0000"
        '
        'txtTransGreen
        '
        Me.txtTransGreen.Location = New System.Drawing.Point(144, 24)
        Me.txtTransGreen.Name = "txtTransGreen"
        Me.txtTransGreen.Size = New System.Drawing.Size(40, 20)
        Me.txtTransGreen.TabIndex = 2
        Me.txtTransGreen.Text = "0,0000"
        '
        'txtTransRed
        '
        Me.txtTransRed.Location = New System.Drawing.Point(96, 24)
        Me.txtTransRed.Name = "txtTransRed"
        Me.txtTransRed.Size = New System.Drawing.Size(40, 20)
        Me.txtTransRed.TabIndex = 1
        Me.txtTransRed.Text = "0,0000"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnApplyScale)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtScaleAll)
        Me.TabPage2.Controls.Add(Me.txtScaleBlue)
        Me.TabPage2.Controls.Add(Me.txtScaleGreen)
        Me.TabPage2.Controls.Add(Me.txtScaleRed)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(240, 94)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Scale"
        '
        'btnApplyScale
        '
        Me.btnApplyScale.Location = New System.Drawing.Point(88, 63)
        Me.btnApplyScale.Name = "btnApplyScale"
        Me.btnApplyScale.Size = New System.Drawing.Size(72, 24)
        Me.btnApplyScale.TabIndex = 36
        Me.btnApplyScale.Text = "&Apply"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "All Channels"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(192, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Blue"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(144, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Green"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(96, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Red"
        '
        'txtScaleAll
        '
        Me.txtScaleAll.Location = New System.Drawing.Point(16, 23)
        Me.txtScaleAll.Name = "txtScaleAll"
        Me.txtScaleAll.Size = New System.Drawing.Size(40, 20)
        Me.txtScaleAll.TabIndex = 31
        Me.txtScaleAll.Text = "0,0000"
        '
        'txtScaleBlue
        '
        Me.txtScaleBlue.Location = New System.Drawing.Point(192, 23)
        Me.txtScaleBlue.Name = "txtScaleBlue"
        Me.txtScaleBlue.Size = New System.Drawing.Size(40, 20)
        Me.txtScaleBlue.TabIndex = 30
        Me.txtScaleBlue.Text = "0,0000"
        '
        'txtScaleGreen
        '
        Me.txtScaleGreen.Location = New System.Drawing.Point(144, 23)
        Me.txtScaleGreen.Name = "txtScaleGreen"
        Me.txtScaleGreen.Size = New System.Drawing.Size(40, 20)
        Me.txtScaleGreen.TabIndex = 29
        Me.txtScaleGreen.Text = "0,0000"
        '
        'txtScaleRed
        '
        Me.txtScaleRed.Location = New System.Drawing.Point(96, 23)
        Me.txtScaleRed.Name = "txtScaleRed"
        Me.txtScaleRed.Size = New System.Drawing.Size(40, 20)
        Me.txtScaleRed.TabIndex = 28
        Me.txtScaleRed.Text = "0,0000"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(96, 336)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(72, 24)
        Me.btnReset.TabIndex = 26
        Me.btnReset.Text = "&Reset"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(480, 336)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 24)
        Me.btnOk.TabIndex = 27
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(264, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "&Cancel"
        '
        'frmColorAdjusting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(568, 374)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EPictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColorAdjusting"
        Me.ShowInTaskbar = False
        Me.Text = "Color Adjusting"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tabRedGreen.ResumeLayout(False)
        CType(Me.tckRotBlue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGreenBlue.ResumeLayout(False)
        CType(Me.tckRotRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBlueRed.ResumeLayout(False)
        CType(Me.tckRotGreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
