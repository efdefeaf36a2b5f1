''' <summary>
''' Draws electrical circuit symbols as small tiles and stamps each one onto a bitmap supplied by
''' the caller. Every function follows the same pattern. It builds a small off-screen Bitmap and
''' draws the symbol on it with an 8-pixel pen in ColourIn. It then opens a Graphics on ImageIn,
''' composites the tile at Point with SourceOver, and returns that same ImageIn object. Symbol tiles
''' are cleared to BackColour, so they cover whatever lies beneath them. The two connection strips
''' are not cleared, so only their line marks the target. Two-terminal symbols bring their leads to
''' the left and right tile edges at y = 50, where adjoining pieces join.
''' </summary>
Public Class SYVERELCircuitDrawing
    ''' <summary>
    ''' Draws a 100 by 8 wire segment. The 8-pixel pen is centred on y = 4, so the stroke fills the
    ''' strip's full height. Placing the strip at a symbol's Y + 46 therefore centres it on that
    ''' symbol's y = 50 lead.
    ''' </summary>
    Function DrawHorizontalConnection(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color) As Image
        Dim Image As New Bitmap(100, 8)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        ' There is no Clear call, so the new bitmap stays fully transparent apart from the stroke.
        NewGraphic.DrawLine(Pen, 0, 4, 100, 4)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        ' SourceOver blends by alpha, so the transparent parts of the strip leave ImageIn's pixels
        ' unchanged.
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        ' DrawImage with a Point puts the tile's top-left corner at Point and sizes it by the
        ' tile's resolution against the target's.
        CurrentGraphic.DrawImage(Image, Point)
        ' The target Graphics is released after the draw. The tile is disposed last, after the
        ' Graphics built on it, because DrawImage must read it first.
        CurrentGraphic.Dispose()
        Pen.Dispose()
        NewGraphic.Dispose()
        Image.Dispose()
        ' Returns the very object it drew on, typed as Image, so the caller's own Bitmap reference
        ' already shows the change.
        Return ImageIn
    End Function
    ''' <summary>
    ''' This is DrawHorizontalConnection turned a quarter turn: an 8 by 100 strip with the line on x
    ''' = 4. Placing it at a tile's X + 64 lines it up with the transistor tile's top and bottom
    ''' leads at x = 68.
    ''' </summary>
    Function DrawVerticalConnection(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color) As Image
        Dim Image As New Bitmap(8, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 4, 0, 4, 100)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a circle symbol with short leads and puts a sine wave inside it. The wave comes from
    ''' SYVERELImageFunctions.IdealSineWave, which is handed this same pen.
    ''' </summary>
    Function DrawACSupply(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        ' Clearing first fills the tile with BackColour. With an opaque BackColour the whole 100
        ' by 100 area then replaces that part of ImageIn.
        NewGraphic.Clear(BackColour)
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        ' The circle's bounds run from 10 to 90, and the 8-pixel stroke straddles its outline, so
        ' ink covers about 6 to 94. The leads from 0 to 10 and from 90 to 100 meet it at its left
        ' and right extremes on y = 50.
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 10, 50)
        NewGraphic.DrawLine(Pen, 90, 50, 100, 50)
        ' DrawImage with a Rectangle stretches whatever image is returned into a 60 by 60 box,
        ' spanning 15 to 75 across and 20 to 80 down.
        NewGraphic.DrawImage(SYVERELImageFunctions.IdealSineWave(Pen), New Rectangle(New Point(15, 20), New Size(60, 60)))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a circle with leads and a centred letter A. Unlike most methods here, it disposes its
    ''' font, brush, pen, both Graphics objects and the tile before returning.
    ''' </summary>
    Function DrawAmmeter(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        ' DrawImage(Image, Point) scales the tile by its resolution. Fixed at 96 DPI, the
        ' 100-pixel tile is drawn 100 pixels wide on a 96-DPI target.
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 10, 50)
        NewGraphic.DrawLine(Pen, 90, 50, 100, 50)
        Dim FontSize As Size
        Dim LetterFont As New Font("Arial", 40)
        Dim LetterBrush As New SolidBrush(ColourIn)
        ' MeasureString returns the text's layout box, which includes GDI+ padding around the
        ' glyph. ToSize truncates that box to whole pixels.
        FontSize = NewGraphic.MeasureString("A", LetterFont).ToSize
        ' Centres the measured box on (50, 50). For example, a box measuring 40 by 62 starts the
        ' text at (30, 19). Because the box includes padding, the visible letter can sit slightly
        ' off true centre.
        NewGraphic.DrawString("A", LetterFont, LetterBrush, 50 - (FontSize.Width / 2), 50 - (FontSize.Height / 2))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        CurrentGraphic.Dispose()
        LetterBrush.Dispose()
        LetterFont.Dispose()
        Pen.Dispose()
        NewGraphic.Dispose()
        Image.Dispose()
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a 150 by 100 tile. A lead runs to a long plate at x = 20 with a short plate at x = 40.
    ''' Three dashed ticks cross 45 to 95. A second long plate sits at x = 100 and a short one at x
    ''' = 120, followed by the right lead from 120 to 150. Long plates span 10 to 90 and short
    ''' plates 40 to 60.
    ''' </summary>
    Function DrawBattery(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(150, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        Dim DashedPen As New Pen(ColourIn)
        DashedPen.Width = 8
        ' Dash lengths scale with pen width, so at width 8 each 10-pixel tick is shorter than one
        ' dash. The gaps between the three separate ticks are what make the line look broken.
        DashedPen.DashStyle = Drawing2D.DashStyle.Dash
        NewGraphic.DrawLine(Pen, 0, 50, 20, 50)
        NewGraphic.DrawLine(Pen, 20, 10, 20, 90)
        NewGraphic.DrawLine(Pen, 40, 40, 40, 60)
        NewGraphic.DrawLine(DashedPen, 45, 50, 55, 50)
        NewGraphic.DrawLine(DashedPen, 65, 50, 75, 50)
        NewGraphic.DrawLine(DashedPen, 85, 50, 95, 50)
        NewGraphic.DrawLine(Pen, 100, 10, 100, 90)
        NewGraphic.DrawLine(Pen, 120, 40, 120, 60)
        NewGraphic.DrawLine(Pen, 120, 50, 150, 50)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws two equal plates at x = 40 and x = 60, each spanning 20 to 80, with leads running in
    ''' from both edges along y = 50.
    ''' </summary>
    Function DrawCapacitor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 40, 50)
        NewGraphic.DrawLine(Pen, 40, 20, 40, 80)
        NewGraphic.DrawLine(Pen, 60, 20, 60, 80)
        NewGraphic.DrawLine(Pen, 60, 50, 100, 50)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Matches DrawCapacitor except that the right plate spans only 40 to 60, which gives the
    ''' long-plate and short-plate pair.
    ''' </summary>
    Function DrawCell(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 40, 50)
        NewGraphic.DrawLine(Pen, 40, 20, 40, 80)
        NewGraphic.DrawLine(Pen, 60, 40, 60, 60)
        NewGraphic.DrawLine(Pen, 60, 50, 100, 50)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a lead into a triangle whose base stands at x = 50 and whose tip points right to (70,
    ''' 50). A bar follows at x = 75, then the right lead.
    ''' </summary>
    Function DrawDiode(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 50, 50)
        ' The three AddLine calls trace from the base to the tip and back to the base. CloseFigure
        ' then marks the figure as closed, so the last corner gets a proper line join instead of
        ' two open stroke ends.
        Dim Path As New Drawing2D.GraphicsPath
        Path.AddLine(50, 20, 70, 50)
        Path.AddLine(70, 50, 50, 80)
        Path.AddLine(50, 80, 50, 20)
        Path.CloseFigure()
        NewGraphic.DrawPath(Pen, Path)
        ' The bar at x = 75 sits 5 pixels past the tip. With 8-pixel strokes, the ink of the tip
        ' and the bar meet.
        NewGraphic.DrawLine(Pen, 75, 20, 75, 80)
        NewGraphic.DrawLine(Pen, 75, 50, 100, 50)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Unlike DrawResistor, the lead here is one unbroken line from 0 to 150, so it runs straight
    ''' through the 20 to 130 box.
    ''' </summary>
    Function DrawFuse(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(150, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 150, 50)
        NewGraphic.DrawRectangle(Pen, New Rectangle(20, 30, 110, 40))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a circle with leads and a cross whose arms run corner to corner of the 20 to 80 square
    ''' inside it.
    ''' </summary>
    Function DrawLamp(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 10, 50)
        NewGraphic.DrawLine(Pen, 90, 50, 100, 50)
        NewGraphic.DrawLine(Pen, 20, 20, 80, 80)
        NewGraphic.DrawLine(Pen, 20, 80, 80, 20)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Uses the same layout as DrawAmmeter with the letter M, centred by the same
    ''' measure-then-offset step.
    ''' </summary>
    Function DrawMotor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 10, 50)
        NewGraphic.DrawLine(Pen, 90, 50, 100, 50)
        Dim FontSize As Size
        FontSize = NewGraphic.MeasureString("M", New Font("Arial", 40)).ToSize
        NewGraphic.DrawString("M", New Font("Arial", 40), New SolidBrush(ColourIn), 50 - (FontSize.Width / 2), 50 - (FontSize.Height / 2))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a box spanning x = 20 to 130 and y = 30 to 70, with leads that stop at its left and
    ''' right sides. DrawFuse and DrawVariableResistor reuse these proportions.
    ''' </summary>
    Function DrawResistor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(150, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 20, 50)
        NewGraphic.DrawRectangle(Pen, New Rectangle(20, 30, 110, 40))
        NewGraphic.DrawLine(Pen, 130, 50, 150, 50)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws an open switch. Terminal rings are centred on (50, 50) and (100, 50), and leads run to
    ''' their outer edges at x = 40 and x = 110. A lever rises from the left ring to (90, 10), above
    ''' the right ring, so the contacts appear apart.
    ''' </summary>
    Function DrawSwitch(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(150, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 40, 50)
        NewGraphic.DrawEllipse(Pen, New Rectangle(40, 40, 20, 20))
        NewGraphic.DrawEllipse(Pen, New Rectangle(90, 40, 20, 20))
        NewGraphic.DrawLine(Pen, 110, 50, 150, 50)
        NewGraphic.DrawLine(Pen, 40, 45, 90, 10)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws a circle with a base lead from the left edge along y = 50 to a bar at x = 34. Two legs
    ''' run from (36, 50) to the upper and lower right. Leads leave the top and bottom edges at x =
    ''' 68, so this symbol joins vertically rather than at its right edge.
    ''' </summary>
    Function DrawTransistor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 36, 50)
        NewGraphic.DrawLine(Pen, 34, 20, 34, 80)
        NewGraphic.DrawLine(Pen, 36, 50, 70, 10)
        NewGraphic.DrawLine(Pen, 36, 50, 70, 90)
        ' An ArrowAnchor cap grows with pen width, so the 12-pixel pen (8 + 4) gives a larger
        ' head. The arrow runs from (50, 62) to (60, 76), along the lower leg and away from the
        ' base.
        Dim ThickerPen As New Pen(ColourIn, (Pen.Width + 4))
        ThickerPen.EndCap = Drawing2D.LineCap.ArrowAnchor
        NewGraphic.DrawLine(ThickerPen, 50, 62, 60, 76)
        ' The top and bottom leads start inside the circle, at y = 20 and y = 80, and run through
        ' its outline to the tile edges at 0 and 100.
        NewGraphic.DrawLine(Pen, 68, 20, 68, 0)
        NewGraphic.DrawLine(Pen, 68, 80, 68, 100)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Draws the DrawResistor symbol first and then lays a diagonal arrow across it.
    ''' </summary>
    Function DrawVariableResistor(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(150, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawLine(Pen, 0, 50, 20, 50)
        NewGraphic.DrawRectangle(Pen, New Rectangle(20, 30, 110, 40))
        NewGraphic.DrawLine(Pen, 130, 50, 150, 50)
        Dim ThickerPen As New Pen(Pen.Color, 8)
        ThickerPen.EndCap = Drawing2D.LineCap.ArrowAnchor
        ' EndCap applies to the line's last point, so the head sits at (110, 5) near the top
        ' right. The tail starts at (40, 90), below the box.
        NewGraphic.DrawLine(ThickerPen, 40, 90, 110, 5)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function
    ''' <summary>
    ''' Uses the same circle-and-letter layout as DrawAmmeter, with the letter V.
    ''' </summary>
    Function DrawVoltmeter(ByVal ImageIn As Bitmap, ByVal Point As Point, ByVal ColourIn As Color, ByVal BackColour As Color) As Image
        Dim Image As New Bitmap(100, 100)
        Dim NewGraphic As Graphics = Graphics.FromImage(Image)
        NewGraphic.Clear(BackColour)
        Image.SetResolution(96, 96)
        NewGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        NewGraphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        NewGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Dim Pen As New Pen(ColourIn)
        Pen.Width = 8
        NewGraphic.DrawEllipse(Pen, New Rectangle(New Point(10, 10), New Size(80, 80)))
        NewGraphic.DrawLine(Pen, 0, 50, 10, 50)
        NewGraphic.DrawLine(Pen, 90, 50, 100, 50)
        Dim FontSize As Size
        FontSize = NewGraphic.MeasureString("V", New Font("Arial", 40)).ToSize
        NewGraphic.DrawString("V", New Font("Arial", 40), New SolidBrush(ColourIn), 50 - (FontSize.Width / 2), 50 - (FontSize.Height / 2))
        Dim CurrentGraphic As Graphics = Graphics.FromImage(ImageIn)
        CurrentGraphic.CompositingMode = Drawing2D.CompositingMode.SourceOver
        CurrentGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        CurrentGraphic.DrawImage(Image, Point)
        Return ImageIn
    End Function

End Class
