<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ePictureBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tmrTic As System.Windows.Forms.Timer

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrTic = New System.Windows.Forms.Timer(Me.components)
        '
        'tmrTic
        '
        Me.tmrTic.Interval = 20
        '
        'ePictureBox
        '
        Me.AutoScroll = True
        Me.Name = "ePictureBox"
        Me.Size = New System.Drawing.Size(304, 256)

    End Sub
End Class
