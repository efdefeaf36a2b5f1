''' <summary>
''' Shows help (BBHelp): a web page or HTML file in the browser, any document the suite's editor
''' opens (wbx, wux, rtf, txt ...) in the document view.
''' </summary>
Friend Class PRILANEXHelp
    ''' <summary>The help page or file shown.</summary>
    Public Property HelpLocation As String

    Private Sub PRILANEXHelp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If HelpLocation = Nothing Then Exit Sub
        Dim extension As String = IO.Path.GetExtension(HelpLocation).ToLowerInvariant
        If HelpLocation.Contains("://") OrElse extension = ".html" OrElse extension = ".htm" Then
            WebBrowser1.Navigate(HelpLocation)
        Else
            WebBrowser1.Visible = False
            HelpDocument.Visible = True
            HelpDocument.OpenBBFile(HelpLocation)
        End If
    End Sub
End Class
