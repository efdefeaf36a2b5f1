''' <summary>
''' Label that changes its text colour to HoverColor on mouse hover and to NormalForeColor on leave;
''' neither colour is applied before then.
''' </summary>
Public Class EVLEDEXHoverLabel
    Inherits Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property HoverColor As Color = System.Drawing.Color.LightBlue
    Public Property NormalForeColor As Color = System.Drawing.Color.Black

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EVLEDEXHoverLabel
        '
        Me.Name = "EVLEDEXHoverLabel"
        Me.ResumeLayout(False)

    End Sub

    Private Sub MeHover() Handles Me.MouseHover
        Me.ForeColor = HoverColor
    End Sub

    Private Sub MeLeave() Handles Me.MouseLeave
        Me.ForeColor = NormalForeColor
    End Sub

End Class
