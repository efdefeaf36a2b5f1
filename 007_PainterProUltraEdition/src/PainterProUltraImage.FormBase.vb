Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

End Class
