' A tile for one saved favourite file that reports user actions to its linked panel, which must be
' set before any event fires. Hovering paints a cached gradient from the tile's back colour to its
' average colour, after clearing the background on all controls in the panel's container so only
' one tile is highlighted. The context menu deletes the file or moves it to the panel's target
' folder under the first free numbered name, then removes the tile from the panel.
Imports System.IO
Imports System.ComponentModel

Friend Class EVLEDEXFavouriteTile
    Public Property LinkedFavouritePanel As EVLEDEXFavouritesPanel
    Public Property bPos As Integer
    Public Property AverageColour As Color
    Public Property FavLocation As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The icon and both labels route here too, so a click anywhere on the tile stores its path,
    ''' icon, title and URL as the panel's last-clicked values.
    ''' </summary>
    Private Sub EVLEDEXFavouriteTile_Click(sender As Object, e As System.EventArgs) Handles Me.Click, picFavicon.Click, lblFavName.Click, URLLbl.Click
        LinkedFavouritePanel.LastClickedFavouriteLocation = FavLocation
        LinkedFavouritePanel.LastClickedIcon = SYVERELConversion.BBImageToIcon(picFavicon.Image)
        LinkedFavouritePanel.LastClickedTitle = lblFavName.Text
        LinkedFavouritePanel.LastClickedURL = URLLbl.Text
    End Sub
    Private bImage As Image
    Private Sub EVLEDEXFavouriteTile_MouseHover(sender As Object, e As System.EventArgs) Handles Me.MouseEnter, picFavicon.MouseEnter, lblFavName.MouseEnter, URLLbl.MouseEnter
        LinkedFavouritePanel.mSelected = Me
        ' The bitmap is built once, at the tile's size on first hover, and reused on later hovers.
        If bImage Is Nothing Then
            bImage = New Bitmap(Me.Width, Me.Height)
            Using g As Graphics = Graphics.FromImage(bImage)
            Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Dim stColor, ndColor As Color
            ' Horizontal mode runs from the back colour to the average colour; every other mode
            ' reverses the order.
            If LinkedFavouritePanel.GradientMode = Drawing2D.LinearGradientMode.Horizontal Then
                stColor = Me.BackColor
                ndColor = AverageColour
            Else

                stColor = AverageColour
                ndColor = Me.BackColor
            End If
            Using gradBrush As New Drawing2D.LinearGradientBrush(r, stColor, ndColor, LinkedFavouritePanel.GradientMode)
                g.FillRectangle(gradBrush, r)
            End Using
            g.DrawRectangle(Pens.Silver, r)
            End Using
        End If
        ' Clears this tile too, before its own image is assigned below.
        For Each lb As Control In LinkedFavouritePanel.ContainerPanel.Controls
            lb.BackgroundImage = Nothing
        Next
        Me.BackgroundImage = bImage
        ' Keeps focus in the search box while the user is typing there; otherwise the container
        ' panel takes focus.
        If LinkedFavouritePanel.EvledexSearchBox1.SearchBoxText.Focused OrElse LinkedFavouritePanel.EvledexSearchBox1.Focused Then
            Exit Sub
        Else
            LinkedFavouritePanel.ContainerPanel.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' The file is deleted first, so if that throws, the tile stays in the panel.
        My.Computer.FileSystem.DeleteFile(Me.FavLocation)
        LinkedFavouritePanel.ContainerPanel.Controls.Remove(Me)
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' The menu text shows only the folder's own name, while the tooltip holds the full path.
        Dim d As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(LinkedFavouritePanel.MoveToFolder)
        MoveToToolStripMenuItem.Text = "Move to " & d.Name
        MoveToToolStripMenuItem.ToolTipText = LinkedFavouritePanel.MoveToFolder
    End Sub

    Private Sub MoveToToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MoveToToolStripMenuItem.Click
        Dim f As FileInfo = My.Computer.FileSystem.GetFileInfo(Me.FavLocation)

        ' Probes Favourite0, Favourite1 and so on, and takes the first unused name; if 0 and 1
        ' exist, the file becomes Favourite2.bbfavourite.
        Dim i As Integer = 0
        Dim FN As String = LinkedFavouritePanel.MoveToFolder & "\Favourite" & i & ".bbfavourite"
        While My.Computer.FileSystem.FileExists(FN)
            i = i + 1
            FN = LinkedFavouritePanel.MoveToFolder & "\Favourite" & i & ".bbfavourite"
        End While
        My.Computer.FileSystem.MoveFile(Me.FavLocation, FN)
        ' Gives the panel the new path before the tile is removed.
        LinkedFavouritePanel.ItemIsMoved = FN
        LinkedFavouritePanel.ContainerPanel.Controls.Remove(Me)
    End Sub

End Class
