''' <summary>
''' A list view that draws its own items (when OwnerDraw is set) over its background: selected items
''' in HighlightColor, items whose ForeColor is ErrorTextColor as errors. RedrawInterval (ms) redraws it
''' on a timer, RedrawOnMouseMove as the mouse moves, so what lies under it shows through afresh.
''' </summary>
Public Class EVLEDEXTransparentListView
    Inherits ListView

    Private WithEvents RedrawTimer As New Timer

    Public Sub New()
        DoubleBuffered = True
    End Sub

    ''' <summary>The colour of an item's text that reports an error.</summary>
    Public Property ErrorTextColor As Color
    ''' <summary>The colour behind a selected item (the system highlight when empty).</summary>
    Public Property HighlightColor As Color
    Public Property RedrawOnMouseMove As Boolean

    Public Property RedrawInterval As Integer
        Get
            Return If(RedrawTimer.Enabled, RedrawTimer.Interval, 0)
        End Get
        Set(ByVal value As Integer)
            If value > 0 Then
                RedrawTimer.Interval = value
                RedrawTimer.Enabled = Not DesignMode
            Else
                RedrawTimer.Enabled = False
            End If
        End Set
    End Property

    Private Sub RedrawTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RedrawTimer.Tick
        If IsHandleCreated AndAlso Visible Then Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If RedrawOnMouseMove Then Invalidate()
    End Sub

    Protected Overrides Sub OnDrawColumnHeader(ByVal e As DrawListViewColumnHeaderEventArgs)
        e.DrawDefault = True
        MyBase.OnDrawColumnHeader(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawListViewItemEventArgs)
        If e.Item.Selected Then
            Using back As New SolidBrush(If(HighlightColor.IsEmpty, SystemColors.Highlight, HighlightColor))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
        End If
        Dim image As Image = Nothing
        Dim images As ImageList = If(View = View.LargeIcon OrElse View = View.Tile, LargeImageList, SmallImageList)
        If images IsNot Nothing AndAlso e.Item.ImageIndex >= 0 AndAlso e.Item.ImageIndex < images.Images.Count Then image = images.Images(e.Item.ImageIndex)
        Dim textBounds As Rectangle = e.Bounds
        If image IsNot Nothing Then
            e.Graphics.DrawImage(image, e.Bounds.X, e.Bounds.Y, image.Width, image.Height)
            textBounds = New Rectangle(e.Bounds.X + image.Width + 2, e.Bounds.Y, Math.Max(0, e.Bounds.Width - image.Width - 2), e.Bounds.Height)
        End If
        Dim fore As Color = If(e.Item.ForeColor.IsEmpty, ForeColor, e.Item.ForeColor)
        If Not ErrorTextColor.IsEmpty AndAlso fore.ToArgb = ErrorTextColor.ToArgb Then fore = ErrorTextColor
        TextRenderer.DrawText(e.Graphics, e.Item.Text, If(e.Item.Font, Font), textBounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        MyBase.OnDrawItem(e)
    End Sub

    Protected Overrides Sub OnDrawSubItem(ByVal e As DrawListViewSubItemEventArgs)
        e.DrawDefault = True
        MyBase.OnDrawSubItem(e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then RedrawTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
