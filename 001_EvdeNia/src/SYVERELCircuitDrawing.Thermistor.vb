Partial Public Class SYVERELCircuitDrawing
    ''' <summary>
    ''' Draws a thermistor: the resistor's box crossed by a diagonal line with a flat foot, stamped
    ''' in its 150 x 100 box like the other symbols.
    ''' </summary>
    Function DrawThermistor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        DrawResistor(ImageIn, Point, ColourIn, BackColour)
        Using Pen As New Pen(ColourIn, 6), CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
            CurrentGraphic.DrawLines(Pen, {New Point(Point.X + 25, Point.Y + 90), New Point(Point.X + 45, Point.Y + 90), New Point(Point.X + 120, Point.Y + 10)})
        End Using
        Return ImageIn
    End Function
End Class
