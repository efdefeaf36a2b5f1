''' <summary>
''' A LinkLabel that recolours its text and link to HoverColor once the pointer rests on it, and
''' restores them when the pointer leaves. It keeps the pre-hover link colour in _savedLinkColor,
''' using Empty to mean nothing is saved.
''' </summary>
Public Class EVLEDEXHoverLinkLabel
    Inherits LinkLabel

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property HoverColor As Color = System.Drawing.Color.LightBlue
    Public Property NormalForeColor As Color = System.Drawing.Color.Black
    Private _savedLinkColor As Color = System.Drawing.Color.Empty

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EVLEDEXHoverLinkLabel
        '
        Me.Name = "EVLEDEXHoverLinkLabel"
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' MouseHover waits for the pointer to rest, so the colour changes after a short delay.
    ''' </summary>
    Private Sub MeHover() Handles Me.MouseHover
        Me.ForeColor = HoverColor
        ' Saving only when empty keeps a repeated hover from overwriting the original colour with
        ' HoverColor.
        If _savedLinkColor.IsEmpty Then _savedLinkColor = Me.LinkColor
        Me.LinkColor = HoverColor

    End Sub

    Private Sub MeLeave() Handles Me.MouseLeave
        ' Text returns to NormalForeColor rather than to its colour before hovering.
        Me.ForeColor = NormalForeColor
        If Not _savedLinkColor.IsEmpty Then
            Me.LinkColor = _savedLinkColor
            _savedLinkColor = System.Drawing.Color.Empty
        End If
    End Sub

End Class
