Partial Public Class SlideShowSettings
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbVerySlow As System.Windows.Forms.RadioButton
    Friend WithEvents rbFast As System.Windows.Forms.RadioButton
    Friend WithEvents rbMedium As System.Windows.Forms.RadioButton
    Friend WithEvents rbSlow As System.Windows.Forms.RadioButton
    Friend WithEvents cmbEffect As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAdvanceAuto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAdvanceAutoTime As System.Windows.Forms.TextBox
    Friend WithEvents chkLoop As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents pctBackground As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbInterpolatingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCompositingQuality As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCompositingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTextRenderingHint As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPixelOffsetMode As System.Windows.Forms.ComboBox
    Friend WithEvents gbIcon As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSmoothingMode As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SlideShowSettings))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbVerySlow = New System.Windows.Forms.RadioButton
        Me.rbFast = New System.Windows.Forms.RadioButton
        Me.rbMedium = New System.Windows.Forms.RadioButton
        Me.rbSlow = New System.Windows.Forms.RadioButton
        Me.cmbEffect = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkAdvanceAuto = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAdvanceAutoTime = New System.Windows.Forms.TextBox
        Me.chkLoop = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnBackColor = New System.Windows.Forms.Button
        Me.pctBackground = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cmbInterpolatingMode = New System.Windows.Forms.ComboBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmbCompositingQuality = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbCompositingMode = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmbTextRenderingHint = New System.Windows.Forms.ComboBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmbPixelOffsetMode = New System.Windows.Forms.ComboBox
        Me.gbIcon = New System.Windows.Forms.GroupBox
        Me.cmbSmoothingMode = New System.Windows.Forms.ComboBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.gbIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(360, 352)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 32)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(32, 352)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(448, 328)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(440, 302)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(432, 144)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Slide Transition"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbVerySlow)
        Me.GroupBox7.Controls.Add(Me.rbFast)
        Me.GroupBox7.Controls.Add(Me.rbMedium)
        Me.GroupBox7.Controls.Add(Me.rbSlow)
        Me.GroupBox7.Controls.Add(Me.cmbEffect)
        Me.GroupBox7.Location = New System.Drawing.Point(176, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(248, 112)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Effect"
        '
        'rbVerySlow
        '
        Me.rbVerySlow.Location = New System.Drawing.Point(16, 72)
        Me.rbVerySlow.Name = "rbVerySlow"
        Me.rbVerySlow.Size = New System.Drawing.Size(48, 24)
        Me.rbVerySlow.TabIndex = 4
        Me.rbVerySlow.Text = "Very Slow"
        '
        'rbFast
        '
        Me.rbFast.Location = New System.Drawing.Point(192, 72)
        Me.rbFast.Name = "rbFast"
        Me.rbFast.Size = New System.Drawing.Size(48, 24)
        Me.rbFast.TabIndex = 3
        Me.rbFast.Text = "Fast"
        '
        'rbMedium
        '
        Me.rbMedium.Checked = True
        Me.rbMedium.Location = New System.Drawing.Point(128, 72)
        Me.rbMedium.Name = "rbMedium"
        Me.rbMedium.Size = New System.Drawing.Size(64, 24)
        Me.rbMedium.TabIndex = 2
        Me.rbMedium.TabStop = True
        Me.rbMedium.Text = "Medium"
        '
        'rbSlow
        '
        Me.rbSlow.Location = New System.Drawing.Point(72, 72)
        Me.rbSlow.Name = "rbSlow"
        Me.rbSlow.Size = New System.Drawing.Size(48, 24)
        Me.rbSlow.TabIndex = 1
        Me.rbSlow.Text = "Slow"
        '
        'cmbEffect
        '
        Me.cmbEffect.Items.AddRange(New Object() {"No Transition", "Box In", "Box Out", "Box In & Out", "Cover Down", "Cover Left", "Cover Right", "Cover Up", "Dissolve With Next Slide", "Dissolve From Center", "Dissolve From Border", "Uncover Up", "Uncover Down", "Uncover Left", "Uncover Right"})
        Me.cmbEffect.Location = New System.Drawing.Point(16, 24)
        Me.cmbEffect.Name = "cmbEffect"
        Me.cmbEffect.Size = New System.Drawing.Size(224, 21)
        Me.cmbEffect.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkAdvanceAuto)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.chkLoop)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 112)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Advance"
        '
        'chkAdvanceAuto
        '
        Me.chkAdvanceAuto.Checked = True
        Me.chkAdvanceAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdvanceAuto.Location = New System.Drawing.Point(16, 44)
        Me.chkAdvanceAuto.Name = "chkAdvanceAuto"
        Me.chkAdvanceAuto.Size = New System.Drawing.Size(120, 24)
        Me.chkAdvanceAuto.TabIndex = 3
        Me.chkAdvanceAuto.Text = "Automatically after"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtAdvanceAutoTime)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(136, 56)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "(sec)"
        '
        'txtAdvanceAutoTime
        '
        Me.txtAdvanceAutoTime.Location = New System.Drawing.Point(32, 24)
        Me.txtAdvanceAutoTime.Name = "txtAdvanceAutoTime"
        Me.txtAdvanceAutoTime.Size = New System.Drawing.Size(56, 20)
        Me.txtAdvanceAutoTime.TabIndex = 0
        Me.txtAdvanceAutoTime.Text = "30"
        Me.txtAdvanceAutoTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkLoop
        '
        Me.chkLoop.Checked = True
        Me.chkLoop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLoop.Location = New System.Drawing.Point(16, 16)
        Me.chkLoop.Name = "chkLoop"
        Me.chkLoop.Size = New System.Drawing.Size(128, 24)
        Me.chkLoop.TabIndex = 0
        Me.chkLoop.Text = "Loop continuosly until 'Esc'"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 72)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Background"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnBackColor)
        Me.GroupBox2.Controls.Add(Me.pctBackground)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Color"
        '
        'btnBackColor
        '
        Me.btnBackColor.Location = New System.Drawing.Point(96, 16)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(48, 24)
        Me.btnBackColor.TabIndex = 1
        Me.btnBackColor.Text = "..."
        '
        'pctBackground
        '
        Me.pctBackground.BackColor = System.Drawing.Color.Black
        Me.pctBackground.Location = New System.Drawing.Point(8, 16)
        Me.pctBackground.Name = "pctBackground"
        Me.pctBackground.Size = New System.Drawing.Size(64, 24)
        Me.pctBackground.TabIndex = 0
        Me.pctBackground.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.gbIcon)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(440, 302)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Advanced GDI+ settings"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmbInterpolatingMode)
        Me.GroupBox10.Location = New System.Drawing.Point(36, 152)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox10.TabIndex = 18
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
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmbCompositingQuality)
        Me.GroupBox9.Location = New System.Drawing.Point(36, 248)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox9.TabIndex = 17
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbCompositingMode)
        Me.GroupBox3.Location = New System.Drawing.Point(36, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox3.TabIndex = 16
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
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmbTextRenderingHint)
        Me.GroupBox8.Location = New System.Drawing.Point(36, 104)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Text Rendering Hint"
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
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cmbPixelOffsetMode)
        Me.GroupBox11.Location = New System.Drawing.Point(36, 56)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox11.TabIndex = 14
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Pixel Offset Mode"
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
        Me.gbIcon.Location = New System.Drawing.Point(36, 8)
        Me.gbIcon.Name = "gbIcon"
        Me.gbIcon.Size = New System.Drawing.Size(368, 48)
        Me.gbIcon.TabIndex = 13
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
        'SlideShowSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 398)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SlideShowSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Slide Show Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.gbIcon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
