Partial Public Class EVLEDEXCobraBackgroundRTB

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.DetectUrls = False
        Me.ResumeLayout(False)

    End Sub

End Class
