''' <summary>
''' A plain web browser window (BBBasicWebBrowserForm); its title follows the page's.
''' </summary>
Friend Class PRILANEXBasicWebBrowserForm
    Private Sub WebBrowser1_DocumentTitleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles WebBrowser1.DocumentTitleChanged
        If WebBrowser1.DocumentTitle <> "" Then Text = WebBrowser1.DocumentTitle
    End Sub
End Class
