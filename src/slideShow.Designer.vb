Partial Public Class SlideShow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents epb As eView.ePictureBox
    Friend WithEvents tmrPictDuration As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrPictDuration = New System.Windows.Forms.Timer(Me.components)
        Me.epb = New eView.ePictureBox
        Me.SuspendLayout()
        '
        'epb
        '
        Me.epb.AdvancedGDISettings = Nothing
        Me.epb.AutoScroll = True
        Me.epb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.epb.Image = Nothing
        Me.epb.Location = New System.Drawing.Point(0, 0)
        Me.epb.Name = "epb"
        Me.epb.Size = New System.Drawing.Size(292, 266)
        Me.epb.TabIndex = 0
        '
        'SlideShow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.epb)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SlideShow"
        Me.Text = "Slide Show"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
