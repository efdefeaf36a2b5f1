''' <summary>
''' The credits of Painter Pro (Help > Credits).
''' </summary>
Public Class PainterProCredits
End Class
