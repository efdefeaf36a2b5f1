''' <summary>
''' Draws floor-plan pieces onto the caller's bitmap at a given point and returns that same bitmap.
''' Each wall method builds a 100 by 15 or 15 by 100 tile cleared to BackColour and outlines it with
''' a 1-pixel pen. It then composites the tile onto ImageIn, so a wall blanks the area it covers.
''' The staircase draws straight onto ImageIn, so only its lines change the target.
''' </summary>
Public Class SYVERELFloorPlan

    Function DrawHorizontalWall(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 15)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 1
        Using FillBrush As New SolidBrush(BackColour)
            NewGraphic.FillRectangle(FillBrush, New Rectangle(3, 3, 94, 4))
        End Using
        ' DrawRectangle covers width + 1 pixels, so this outline lands on x = 1 and 98 and on y =
        ' 1 and 13. The tile's outermost rows and columns stay BackColour.
        NewGraphic.DrawRectangle(Pen, New Rectangle(1, 1, 97, 12))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        CurrentGraphic.Dispose()
        Pen.Dispose()
        NewGraphic.Dispose()
        Image.Dispose()
        Return ImageIn
    End Function

    Function DrawVerticalWall(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(15, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 1
        Using FillBrush As New SolidBrush(BackColour)
            NewGraphic.FillRectangle(FillBrush, New Rectangle(3, 3, 4, 94))
        End Using
        ' This is the horizontal wall transposed: the outline lines fall on x = 1 and 13 and on y
        ' = 1 and 98.
        NewGraphic.DrawRectangle(Pen, New Rectangle(1, 1, 12, 97))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        CurrentGraphic.Dispose()
        Pen.Dispose()
        NewGraphic.Dispose()
        Image.Dispose()
        Return ImageIn
    End Function

    Function DrawStraightStairCase(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color) As Image
        ' A straight flight 40 wide and 100 long: its outline and a tread every 10 px, as the walls
        ' are drawn, so it lines up with a wall piece.
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        ' Nothing is cleared first, and the pen keeps its default 1-pixel width. The outline's
        ' right side lands at X + 38 and its bottom at Y + 98.
        CurrentGraphic.DrawRectangle(Pen, New Rectangle(Point.X + 1, Point.Y + 1, 37, 97))
        ' Tread takes the values 10, 20 and so on up to 90, giving nine lines that run from side
        ' to side of the outline.
        For Tread As Integer = 10 To 90 Step 10
            CurrentGraphic.DrawLine(Pen, Point.X + 1, Point.Y + Tread, Point.X + 38, Point.Y + Tread)
        Next
        Return ImageIn
    End Function

End Class
