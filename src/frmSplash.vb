''' <summary>
''' Start-up screen that Main_Load shows modally. It shows the program's name and closes itself
''' when tmrClose ticks, so that ShowDialog returns and the main window can be used.
''' </summary>
Public Class frmSplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        ' Closing ends the modal dialog and enables the main window again.
        tmrClose.Enabled = False
        Me.Close()
    End Sub

End Class
