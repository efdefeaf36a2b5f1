''' <summary>
''' Ties a tile to an EVLEDEX2012RSSViewer, so LinkedRSSPanel must be set before any event fires.
''' Clicking any part copies the title, description and MyURL into the viewer's LastClicked fields.
''' Hovering sets the viewer's mSelected to this tile and shows a cached gradient background that
''' runs between BackColor and AverageColour in the viewer's GradientMode. Entering also moves focus
''' to ContainerPanel unless the viewer's search box has it.
''' </summary>
Friend Class BBCRSS2012Tile
    Public Property LinkedRSSPanel As EVLEDEX2012RSSViewer
    Private bImage As Image
    Public Property bPos As Integer
    Public Property AverageColour As Color
    Public Property MyURL As String

    Private Sub EVLEDEXFavouriteTile_Click(sender As Object, e As EventArgs) Handles Me.Click, lblTitleName.Click, picFavicon.Click, DescriptionLbl.Click
        LinkedRSSPanel.LastClickedTitle = lblTitleName.Text
        LinkedRSSPanel.LastClickedDescription = DescriptionLbl.Text
        LinkedRSSPanel.LastClickedURL = MyURL


    End Sub
    Private Sub MeTile_MouseHover(sender As Object, e As EventArgs) Handles Me.MouseEnter, picFavicon.MouseEnter, lblTitleName.MouseEnter, DescriptionLbl.MouseEnter
        LinkedRSSPanel.mSelected = Me
        ' The bitmap is built once, at the tile's size on first hover; later resizes or colour
        ' changes keep the old cached image.
        If bImage Is Nothing Then
            bImage = New Bitmap(Me.Width, Me.Height)
            Using g = Graphics.FromImage(bImage)
            Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Dim c1, c2 As Color
            If LinkedRSSPanel.GradientMode = Drawing2D.LinearGradientMode.Horizontal Then
                c1 = Me.BackColor
                c2 = AverageColour
            Else
                c1 = AverageColour
                c2 = Me.BackColor
            End If
            Using br As New Drawing2D.LinearGradientBrush(rect, c1, c2, LinkedRSSPanel.GradientMode)
                g.FillRectangle(br, rect)
            End Using
            g.DrawRectangle(Pens.Silver, rect)
            End Using
        End If
        ' Clearing every sibling first leaves this tile as the only one with a highlight in
        ' ContainerPanel.
        For Each M As Control In LinkedRSSPanel.ContainerPanel.Controls
            M.BackgroundImage = Nothing
        Next
        Me.BackgroundImage = bImage

    End Sub

    Private Sub BBCRSS2012Tile_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, lblTitleName.MouseEnter, DescriptionLbl.MouseEnter, TableLayoutPanelMain.MouseEnter

        If LinkedRSSPanel.EvledexSearchBox1.Focused Or LinkedRSSPanel.EvledexSearchBox1.SearchBoxText.Focused() Then

            Exit Sub
        Else ' Caused EVLEDEX Search Box to lose focus when selected!
            LinkedRSSPanel.ContainerPanel.Focus()

        End If


    End Sub
End Class
