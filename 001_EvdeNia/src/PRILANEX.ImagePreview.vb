''' <summary>
''' A form class whose Load handler does nothing when the form loads.
''' </summary>
Class PRILANEXImagePreview
    Private Sub PRILANEXImagePreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
