''' <summary>
''' Shows Facebook's Like button for a page (BBFacebookLikeButton).
''' </summary>
Friend Class PRILANEXFacebookLike
    ''' <summary>The address of the page to like.</summary>
    Public Property LikePage As String

    Private Sub PRILANEXFacebookLike_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If LikePage = Nothing Then Exit Sub
        Text = "Like " & LikePage
        WebBrowser1.Navigate("https://www.facebook.com/plugins/like.php?href=" & Uri.EscapeDataString(LikePage))
    End Sub
End Class
