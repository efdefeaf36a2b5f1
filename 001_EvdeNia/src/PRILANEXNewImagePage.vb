''' <summary>
''' Form with an empty load handler and no other logic.
''' </summary>
Friend Class PRILANEXNewImagePage

    Private Sub PRILANEXNewImagePage_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class
