' Draws filled and outlined shapes, arcs, curves and lines onto GDI+ bitmaps from two corner
' points, or from a caller's pen and points. Each box-based method turns its two points into a
' bounding box by taking the smaller and larger X and Y. It then builds a GraphicsPath or calls a
' Graphics primitive, fills with the inner brush, and strokes with a pen made from the outer brush
' and width. Every method except DrawArcShape draws on a new Bitmap copied from the input and
' returns it, leaving the input's pixels as they were. The methods share no state; only the array
' overload of DrawCurveShape calls another method here.
Imports System.Drawing
Imports System.Drawing.Drawing2D
''' <summary>
''' All members are Shared and keep no fields, so they can be called in any order. After a
''' filled-shape call the caller owns a new bitmap on success but gets back its own input on
''' failure. A reference comparison tells the two apart before either is disposed.
''' </summary>
Public Class SYVERELDrawShapes
    ''' <summary>
    ''' Unlike the other methods, draws straight into DrawBitmap and returns that same object, so
    ''' the caller's bitmap is changed and no copy is made. There is no Try, so a failing draw call
    ''' raises to the caller.
    ''' </summary>
    Public Shared Function DrawArcShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point1 As Point, ByVal Point2 As Point, ByVal Colour As Brush, ByVal Quality As SmoothingMode) As Image
        Dim g As Graphics = Graphics.FromImage(DrawBitmap)
        g.SmoothingMode = Quality
        ' The arc is the upper half of the ellipse in the box between the two points.
        g.DrawArc(New Pen(Colour, Width), Math.Min(Point1.X, Point2.X), Math.Min(Point1.Y, Point2.Y), Math.Max(Math.Abs(Point2.X - Point1.X), 1), Math.Max(Math.Abs(Point2.Y - Point1.Y), 1), 180, 180)
        ' The caller receives its own bitmap back, already drawn on.
        Return DrawBitmap
    End Function
    ''' <summary>
    ''' Builds a seven-point arrow pointing right, whatever order the two points come in. The shaft
    ''' covers the middle third of the box's height, from the left edge to three quarters of the
    ''' width. The head runs from there to a tip at the centre of the right edge.
    ''' </summary>
    Public Shared Function DrawArrowShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        Try
            Dim XDist, YDist As Single
            ' XDist and YDist are the absolute width and height of the box, so which argument is
            ' which corner does not matter.
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
            Else
                XDist = Point2.X - Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
            Else
                YDist = Point2.Y - Point.Y
            End If
            Dim XPoint, XHalfPoint, XFullPoint As Single
            Dim YPoint, YHalfPoint, YHalfThreePoint, YFullPoint, YArrowPoint As Single
            ' XPoint is the left edge, XHalfPoint is where the head starts and XFullPoint is the
            ' right edge. For points at X 100 and 20 these are 20, 80 and 100.
            If Point2.X > Point.X Then
                XPoint = Point.X
                XHalfPoint = XPoint + XDist / 4 * 3
                XFullPoint = XPoint + XDist
            Else
                XPoint = Point2.X
                XHalfPoint = XPoint + XDist / 4 * 3
                XFullPoint = XPoint + XDist
            End If
            If Point2.Y > Point.Y Then
                YPoint = Point.Y
                ' For a top of 0 and a height of 90, these give 30, 45 and 60.
                YHalfPoint = YPoint + YDist / 3 * 1
                YHalfThreePoint = YPoint + YDist / 2
                YFullPoint = YPoint + YDist / 3 * 2
                ' YArrowPoint adds another third to YFullPoint, so it lands on the bottom edge (90
                ' in the example above) and the head spans the full height.
                YArrowPoint = YFullPoint + (YHalfPoint - YPoint)
            Else
                YPoint = Point2.Y
                YHalfPoint = YPoint + YDist / 3 * 1
                YHalfThreePoint = YPoint + YDist / 2
                YFullPoint = YPoint + YDist / 3 * 2
                YArrowPoint = YFullPoint + (YHalfPoint - YPoint)
            End If
            Dim XPoints() As Integer = {CInt(XPoint), CInt(XHalfPoint), CInt(XFullPoint)}
            Dim YPoints() As Integer = {CInt(YPoint), CInt(YHalfPoint), CInt(YHalfThreePoint), CInt(YFullPoint), CInt(YArrowPoint)}
            Dim GP As New GraphicsPath()
            Dim Triangle(6) As Point
            ' Points run clockwise: shaft top-left, head base top, top barb, tip at point 3,
            ' bottom barb, head base bottom, shaft bottom-left. CInt rounds to the nearest
            ' integer, with halves going to the even one.
            Triangle(0).X = CInt(XPoint) : Triangle(0).Y = CInt(YHalfPoint)
            Triangle(1).X = CInt(XHalfPoint) : Triangle(1).Y = CInt(YHalfPoint)
            Triangle(2).X = CInt(XHalfPoint) : Triangle(2).Y = CInt(YPoint)
            Triangle(3).X = CInt(XFullPoint) : Triangle(3).Y = CInt(YHalfThreePoint)
            Triangle(4).X = CInt(XHalfPoint) : Triangle(4).Y = CInt(YArrowPoint)
            Triangle(5).X = CInt(XHalfPoint) : Triangle(5).Y = CInt(YFullPoint)
            Triangle(6).X = CInt(XPoint) : Triangle(6).Y = CInt(YFullPoint)
            GP.AddLine(Triangle(0).X, Triangle(0).Y, Triangle(1).X, Triangle(1).Y)
            GP.AddLine(Triangle(1).X, Triangle(1).Y, Triangle(2).X, Triangle(2).Y)
            ' No segment is added from point 2 to point 3. The path joins the end of one line to
            ' the start of the next within a figure, so that upper edge of the head is still part
            ' of the outline.
            GP.AddLine(Triangle(3).X, Triangle(3).Y, Triangle(4).X, Triangle(4).Y)
            GP.AddLine(Triangle(4).X, Triangle(4).Y, Triangle(5).X, Triangle(5).Y)
            GP.AddLine(Triangle(5).X, Triangle(5).Y, Triangle(6).X, Triangle(6).Y)
            GP.AddLine(Triangle(6).X, Triangle(6).Y, Triangle(0).X, Triangle(0).Y)
            GP.CloseFigure()
            ' If InnerColour is not a SolidBrush this cast throws InvalidCastException. The Catch
            ' then runs and the caller gets its input back with no arrow drawn.
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            ' Drawing happens on a copy, so DrawBitmap keeps its pixels and the caller holds two
            ' bitmaps after success.
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            ' Fill comes before the outline so the pen stroke, centred on the path, lies on top of
            ' the fill rather than being half covered by it.
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            DrawGraphics.Dispose()
            PenwithBrush.Dispose()
            GP.Dispose()
            Return ReturnBitmap
        Catch ex As Exception
            Dim ErrorBitmap As New Bitmap(1, 1)
            ' On failure the input object itself is returned, not a copy.
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Draws a box whose four corners are cut off by diagonal segments 10 pixels along each edge,
    ''' filled with a SolidBrush and outlined. It follows the same copy-on-success, input-on-failure
    ''' contract as the other filled shapes.
    ''' </summary>
    Public Shared Function DrawChippedRectangleShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        Try
            Dim XDist, YDist As Single
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
            Else
                XDist = Point2.X - Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
            Else
                YDist = Point2.Y - Point.Y
            End If
            Dim XPoint, XOverPoint, XUnderPoint, XUnderOverPoint As Single
            If Point2.X > Point.X Then
                XPoint = Point.X
                ' The 10-pixel inset is fixed and does not scale with the box. If the box is
                ' narrower or shorter than 20 pixels the insets cross. For X from 0 to 15,
                ' XOverPoint is 10 and XUnderPoint is 5, so the top and bottom edges run backwards
                ' and the outline folds over itself.
                XOverPoint = Point.X + 10
                XUnderPoint = Point2.X - 10
                XUnderOverPoint = Point2.X
            Else
                XPoint = Point2.X
                XOverPoint = Point2.X + 10
                XUnderPoint = Point.X - 10
                XUnderOverPoint = Point.X
            End If
            Dim YPoint, YOverPoint, YUnderPoint, YUnderOverPoint As Single
            If Point2.Y > Point.Y Then
                YPoint = Point.Y
                YOverPoint = Point.Y + 10
                YUnderPoint = Point2.Y - 10
                YUnderOverPoint = Point2.Y
            Else
                YPoint = Point2.Y
                YOverPoint = Point2.Y + 10
                YUnderPoint = Point.Y - 10
                YUnderOverPoint = Point.Y
            End If
            Dim GP As New GraphicsPath()
            Dim Triangle(1) As Point
            Triangle(0).X = CInt(XPoint) : Triangle(0).Y = CInt(YOverPoint)
            Triangle(1).X = CInt(XOverPoint) : Triangle(1).Y = CInt(YPoint)
            ' A curve through only two points has no neighbours to bend toward, so each corner
            ' comes out as a straight 45-degree cut, here from (left, top+10) to (left+10, top).
            GP.AddCurve(Triangle)
            GP.AddLine(XOverPoint, YPoint, XUnderPoint, YPoint)
            ' The same two-element array is refilled for each corner; AddCurve has already put the
            ' previous corner's points into the path.
            Triangle(0).X = CInt(XUnderPoint) : Triangle(0).Y = CInt(YPoint)
            Triangle(1).X = CInt(XUnderOverPoint) : Triangle(1).Y = CInt(YOverPoint)
            GP.AddCurve(Triangle)
            GP.AddLine(XUnderOverPoint, YOverPoint, XUnderOverPoint, YUnderPoint)
            Triangle(0).X = CInt(XUnderOverPoint) : Triangle(0).Y = CInt(YUnderPoint)
            Triangle(1).X = CInt(XUnderPoint) : Triangle(1).Y = CInt(YUnderOverPoint)
            GP.AddCurve(Triangle)
            GP.AddLine(XUnderPoint, YUnderOverPoint, XOverPoint, YUnderOverPoint)
            Triangle(0).X = CInt(XOverPoint) : Triangle(0).Y = CInt(YUnderOverPoint)
            Triangle(1).X = CInt(XPoint) : Triangle(1).Y = CInt(YUnderPoint)
            GP.AddCurve(Triangle)
            ' Closing draws the left edge from the last corner's end at (left, bottom-10) back up
            ' to the first point at (left, top+10), which no AddLine call covers.
            GP.CloseFigure()
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            Return ReturnBitmap
        Catch ex As Exception
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Fills and outlines the ellipse inscribed in the box between the two points; equal width and
    ''' height give a circle. Any Brush type is accepted for the fill, unlike the path-based shapes,
    ''' which cast to SolidBrush.
    ''' </summary>
    Public Shared Function DrawCircleShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        Try
            Dim XDist, YDist As Single
            ' NewPoint collects the smaller X and smaller Y, the top-left corner the Rectangle
            ' needs. For (50,10) and (20,40) it is (20,10), with a 30 by 30 box.
            Dim NewPoint As New Point
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
                NewPoint.X = Point2.X
            Else
                XDist = Point2.X - Point.X
                NewPoint.X = Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
                NewPoint.Y = Point2.Y
            Else
                YDist = Point2.Y - Point.Y
                NewPoint.Y = Point.Y
            End If
            Dim InnerBrush As Brush = InnerColour
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            Dim ellipseRect As New Rectangle(NewPoint.X, NewPoint.Y, CInt(XDist), CInt(YDist))
            Dim ellipseRect2 As New Rectangle(NewPoint.X, NewPoint.Y, CInt(XDist), CInt(YDist))
            ' Fill first, then outline, so the whole pen stroke shows over the fill's edge.
            DrawGraphics.FillEllipse(InnerBrush, ellipseRect2)
            DrawGraphics.DrawEllipse(PenwithBrush, ellipseRect)
            Return ReturnBitmap
        Catch ex As Exception
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Returns Object rather than Image, so callers must cast the result to Bitmap or Image.
    ''' </summary>
    Public Shared Function DrawCurveShape(ByVal DrawBitmap As Bitmap, ByVal p As System.Drawing.Pen, ByVal points As Point()) As Object
        Dim tmp As Bitmap = New Bitmap(DrawBitmap)
        ' Only the first three points are used. An array with fewer than three throws
        ' IndexOutOfRangeException, which reaches the caller because there is no Try here. The
        ' called overload makes its own copy, so the first copy is disposed and replaced.
        Dim curve As Bitmap = CType(DrawCurveShape(tmp, p, points(0), points(1), points(2)), Bitmap)
        tmp.Dispose()
        tmp = curve
        Return tmp
    End Function
    ''' <summary>
    ''' Draws a smooth curve through three points with the caller's pen on a copy of the bitmap and
    ''' returns the copy. No SmoothingMode is set, so the Graphics default applies, and the pen
    ''' stays with the caller.
    ''' </summary>
    Public Shared Function DrawCurveShape(ByVal DrawBitmap As Bitmap, ByVal p As System.Drawing.Pen, ByVal point1 As Point, ByVal point2 As Point, ByVal point3 As Point) As Image
        Dim ReturnBitmap As Bitmap = New Bitmap(DrawBitmap)
        Dim g As Graphics = Graphics.FromImage(ReturnBitmap)
        Dim spline(2) As Point
        spline(0) = point1
        spline(1) = point2
        spline(2) = point3
        ' DrawCurve fits a cardinal spline that passes through every point in order, so the middle
        ' point lies on the curve rather than only pulling it.
        g.DrawCurve(p, spline)
        g.Dispose()
        Return ReturnBitmap
    End Function
    ''' <summary>
    ''' Draws a straight line between the two points with the caller's pen on a copy of the bitmap.
    ''' The pen is not disposed here and no SmoothingMode is set.
    ''' </summary>
    Public Shared Function DrawLineShape(ByVal DrawBitmap As Bitmap, ByVal p As System.Drawing.Pen, ByVal point1 As Point, ByVal point2 As Point) As Image
        Dim ReturnBitmap As Bitmap = New Bitmap(DrawBitmap)
        Dim g As Graphics = Graphics.FromImage(ReturnBitmap)
        g.DrawLine(p, point1, point2)
        g.Dispose()
        Return ReturnBitmap
    End Function
    ''' <summary>
    ''' Fills and outlines the axis-aligned rectangle spanned by the two points, on a copy of the
    ''' bitmap. InnerColour must be a SolidBrush; otherwise the cast throws and the input is
    ''' returned unchanged.
    ''' </summary>
    Public Shared Function DrawRectangleShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        'Make sure you dispose DrawBitmap!
        Try
            Dim XDist, YDist As Single
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
            Else
                XDist = Point2.X - Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
            Else
                YDist = Point2.Y - Point.Y
            End If
            Dim XPoint1, XPoint2 As Single
            Dim YPoint1, YPoint2 As Single
            ' Each axis is sorted into low and high so the path always starts at the top-left
            ' corner. Points (80,10) and (20,60) give X 20 to 80 and Y 10 to 60.
            If Point2.X > Point.X Then
                XPoint1 = Point.X
                XPoint2 = Point2.X
            Else
                XPoint1 = Point2.X
                XPoint2 = Point.X
            End If
            If Point2.Y > Point.Y Then
                YPoint1 = Point.Y
                YPoint2 = Point2.Y
            Else
                YPoint1 = Point2.Y
                YPoint2 = Point.Y
            End If
            Dim XPoints() As Integer = {CInt(XPoint1), CInt(XPoint2)}
            Dim YPoints() As Integer = {CInt(YPoint1), CInt(YPoint2)}
            Dim GP As New GraphicsPath()
            ' Four edges run clockwise from the top-left: top, right, bottom, left.
            GP.AddLine(XPoints(0), YPoints(0), XPoints(1), YPoints(0))
            GP.AddLine(CInt(XPoints(1)), CInt(YPoints(0)), CInt(XPoints(1)), CInt(YPoints(1)))
            GP.AddLine(XPoints(1), YPoints(1), CInt(XPoints(0)), CInt(YPoints(1)))
            GP.AddLine(CInt(XPoints(0)), CInt(YPoints(1)), CInt(XPoints(0)), CInt(YPoints(0)))
            GP.CloseFigure()
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            ' The pen is centred on the path, so half of Width falls outside the box; a width of 6
            ' reaches 3 pixels past each edge.
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            Return ReturnBitmap
        Catch ex As Exception
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Like DrawChippedRectangleShape, but each corner is a three-point curve, giving softened
    ''' corners that still pass through the box's real corner points. The same fixed 10-pixel inset
    ''' applies, so boxes under 20 pixels in either direction give a self-crossing outline.
    ''' </summary>
    Public Shared Function DrawRoundedRectangleShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        'Make sure you dispose DrawBitmap!
        Try
            Dim XDist, YDist As Single
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
            Else
                XDist = Point2.X - Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
            Else
                YDist = Point2.Y - Point.Y
            End If
            Dim XPoint1, XOverPoint1, XUnderPoint, XUnderOverPoint2 As Single
            If Point2.X > Point.X Then
                XPoint1 = Point.X
                XOverPoint1 = Point.X + 10
                XUnderPoint = Point2.X - 10
                XUnderOverPoint2 = Point2.X
            Else
                XPoint1 = Point2.X
                XOverPoint1 = Point2.X + 10
                XUnderPoint = Point.X - 10
                XUnderOverPoint2 = Point.X
            End If
            Dim YPoint1, YOverPoint1, YUnderPoint, YUnderOverPoint2 As Single
            If Point2.Y > Point.Y Then
                YPoint1 = Point.Y
                YOverPoint1 = Point.Y + 10
                YUnderPoint = Point2.Y - 10
                YUnderOverPoint2 = Point2.Y
            Else
                YPoint1 = Point2.Y
                YOverPoint1 = Point2.Y + 10
                YUnderPoint = Point.Y - 10
                YUnderOverPoint2 = Point.Y
            End If
            Dim GP As New GraphicsPath()
            Dim Triangle(2) As Point
            ' Each corner curve runs from 10 pixels along one edge, through the box corner itself,
            ' to 10 pixels along the next edge.
            Triangle(0).X = CInt(XPoint1) : Triangle(0).Y = CInt(YOverPoint1)
            Triangle(1).X = CInt(XPoint1) : Triangle(1).Y = CInt(YPoint1)
            Triangle(2).X = CInt(XOverPoint1) : Triangle(2).Y = CInt(YPoint1)
            GP.AddCurve(Triangle)
            GP.AddLine(XOverPoint1, YPoint1, XUnderPoint, YPoint1)
            Triangle(0).X = CInt(XUnderPoint) : Triangle(0).Y = CInt(YPoint1)
            Triangle(1).X = CInt(XUnderOverPoint2) : Triangle(1).Y = CInt(YPoint1)
            Triangle(2).X = CInt(XUnderOverPoint2) : Triangle(2).Y = CInt(YOverPoint1)
            GP.AddCurve(Triangle)
            GP.AddLine(XUnderOverPoint2, YOverPoint1, XUnderOverPoint2, YUnderPoint)
            Triangle(0).X = CInt(XUnderOverPoint2) : Triangle(0).Y = CInt(YUnderPoint)
            Triangle(1).X = CInt(XUnderOverPoint2) : Triangle(1).Y = CInt(YUnderOverPoint2)
            Triangle(2).X = CInt(XUnderPoint) : Triangle(2).Y = CInt(YUnderOverPoint2)
            GP.AddCurve(Triangle)
            GP.AddLine(XUnderPoint, YUnderOverPoint2, XOverPoint1, YUnderOverPoint2)
            Triangle(0).X = CInt(XOverPoint1) : Triangle(0).Y = CInt(YUnderOverPoint2)
            Triangle(1).X = CInt(XPoint1) : Triangle(1).Y = CInt(YUnderOverPoint2)
            Triangle(2).X = CInt(XPoint1) : Triangle(2).Y = CInt(YUnderPoint)
            GP.AddCurve(Triangle)
            ' Closing draws the left edge from (left, bottom-10) back up to the first point at
            ' (left, top+10).
            GP.CloseFigure()
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            Return ReturnBitmap
        Catch ex As Exception
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Draws a five-pointed star fitted to the box between the two points, on a copy of the bitmap.
    ''' Its tips sit at the middle of the top edge, at the left and right edges a third of the way
    ''' down, and on the bottom edge at one sixth and five sixths of the width.
    ''' </summary>
    Public Shared Function DrawStarShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        'Make sure you dispose DrawBitmap!
        Try
            Dim Star(10) As Point
            Dim XDist As Single
            Dim YDist As Single
            ' X positions of points 0 to 10, as fractions of the width from the left edge, are 0,
            ' 1/3, 1/2, 2/3, 1, 7/10, 5/6, 1/2, 1/6, 3/10, 0. The two branches differ only in
            ' which argument holds the left edge.
            If Point2.X > Point.X Then
                XDist = Point2.X - Point.X
                Star(0).X = Point.X          ' Left
                Star(1).X = CInt(Point.X + (((XDist / 2) - (XDist / 6))))    ' Middle-Left
                Star(2).X = CInt(Point.X + (XDist / 2))  ' Middle
                Star(3).X = CInt(Point.X + (((XDist / 2) + (XDist / 6))))    ' Middle-Right
                Star(4).X = Point2.X          ' Right
                Star(5).X = CInt(Point.X + (((XDist / 2) + (XDist / 5))))    ' Right-lower
                Star(6).X = CInt(Point.X + (((XDist / 2) + (XDist / 3))))    ' Right-lower

                Star(7).X = CInt(Point.X + (XDist / 2))

                Star(8).X = CInt(Point.X + (((XDist / 2) - (XDist / 3))))
                Star(9).X = CInt(Point.X + (((XDist / 2) - (XDist / 5))))    ' Left-lower
                Star(10).X = Point.X          ' Left
            Else
                XDist = Point.X - Point2.X
                Star(0).X = Point2.X          ' Left
                Star(1).X = CInt(Point2.X + (((XDist / 2) - (XDist / 6))))   ' Middle-Left
                Star(2).X = CInt(Point2.X + (XDist / 2)) ' Middle
                Star(3).X = CInt(Point2.X + (((XDist / 2) + (XDist / 6))))   ' Middle-Right
                Star(4).X = Point.X          ' Right
                Star(5).X = CInt(Point2.X + (((XDist / 2) + (XDist / 5))))  ' Right-lower
                Star(6).X = CInt(Point2.X + (((XDist / 2) + (XDist / 3))))    ' Right-lower
                Star(7).X = CInt(Point2.X + (XDist / 2))
                Star(8).X = CInt(Point2.X + (((XDist / 2) - (XDist / 3))))
                Star(9).X = CInt(Point2.X + (((XDist / 2) - (XDist / 5))))   ' Left-lower
                Star(10).X = Point2.X         ' Left
            End If
            ' Y positions from the top: the side tips and the shoulders next to the top tip sit at
            ' 1/3 of the height and the top tip at 0. The inner lower points sit at 5/8, the lower
            ' tips on the bottom edge, and the inner bottom point a quarter of the height above
            ' the bottom.
            If Point2.Y > Point.Y Then
                YDist = Point2.Y - Point.Y

                Star(0).Y = CInt(Point.Y + YDist / 3)

                Star(1).Y = CInt(Point.Y + YDist / 3)
                Star(2).Y = Point.Y
                Star(3).Y = CInt(Point.Y + YDist / 3)

                Star(4).Y = CInt(Point.Y + YDist / 3)


                Star(5).Y = CInt(Point.Y + ((YDist / 8) * 5))
                Star(6).Y = Point2.Y


                Star(7).Y = CInt(Point2.Y - ((YDist / 8) * 2))
                Star(8).Y = Point2.Y

                Star(9).Y = CInt(Point.Y + ((YDist / 8) * 5))
                Star(10).Y = CInt(Point.Y + YDist / 3)


            Else

                YDist = Point.Y - Point2.Y

                Star(0).Y = CInt(Point2.Y + YDist / 3)
                Star(1).Y = CInt(Point2.Y + YDist / 3)
                Star(2).Y = Point2.Y
                Star(3).Y = CInt(Point2.Y + YDist / 3)
                Star(4).Y = CInt(Point2.Y + YDist / 3)
                Star(5).Y = CInt(Point2.Y + ((YDist / 8) * 5))
                Star(6).Y = Point.Y
                Star(7).Y = CInt(Point.Y - ((YDist / 8) * 2))
                Star(8).Y = Point.Y
                Star(9).Y = CInt(Point2.Y + ((YDist / 8) * 5))
                Star(10).Y = CInt(Point2.Y + YDist / 3)

            End If
            ' StarPoint holds the X and StarPoint2 the Y of each vertex, which the loop below
            ' passes to the integer AddLine overload.
            Dim StarPoint(10), StarPoint2(10) As Integer
            StarPoint(0) = Star(0).X
            StarPoint(1) = Star(1).X
            StarPoint(2) = Star(2).X
            StarPoint(3) = Star(3).X
            StarPoint(4) = Star(4).X
            StarPoint(5) = Star(5).X
            StarPoint(6) = Star(6).X
            StarPoint(7) = Star(7).X
            StarPoint(8) = Star(8).X
            StarPoint(9) = Star(9).X
            StarPoint(10) = Star(10).X
            StarPoint2(0) = Star(0).Y
            StarPoint2(1) = Star(1).Y
            StarPoint2(2) = Star(2).Y
            StarPoint2(3) = Star(3).Y
            StarPoint2(4) = Star(4).Y
            StarPoint2(5) = Star(5).Y
            StarPoint2(6) = Star(6).Y
            StarPoint2(7) = Star(7).Y
            StarPoint2(8) = Star(8).Y
            StarPoint2(9) = Star(9).Y
            StarPoint2(10) = Star(10).Y
            ' For a box from (0,0) to (60,80) the first ten points are (0,27), (20,27), (30,0),
            ' (40,27), (60,27), (42,50), (50,80), (30,60), (10,80), (18,50), with 80/3 rounded to
            ' 27.
            Dim GP As New GraphicsPath()
            ' Each pass adds the edge from an even point to the next odd one (0-1, 2-3, 4-5, 6-7,
            ' 8-9). The path joins each odd point to the following even one, so all ten vertices
            ' form one outline.
            For StarPointNo As Integer = 0 To 8 Step 2
                GP.AddLine(StarPoint(StarPointNo), StarPoint2(StarPointNo), StarPoint(StarPointNo + 1), StarPoint2(StarPointNo + 1))
            Next
            ' Closing joins point 9 back to point 0, the left tip, completing the last edge.
            GP.CloseFigure()
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            Return ReturnBitmap
        Catch
            ' This Catch takes every exception, including a failed SolidBrush cast, and returns
            ' the input bitmap itself.
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
    ''' <summary>
    ''' Draws an upward-pointing triangle with its apex at the top centre of the box and its base
    ''' along the bottom edge. It is filled with a SolidBrush and outlined on a copy of the bitmap.
    ''' </summary>
    Public Shared Function DrawTriangleShape(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Point As Point, ByVal Point2 As Point, ByVal OuterColour As Brush, ByVal InnerColour As Brush, ByVal Quality As SmoothingMode) As Image
        Try
            Dim XDist, YDist As Single
            If Point.X > Point2.X Then
                XDist = Point.X - Point2.X
            Else
                XDist = Point2.X - Point.X
            End If
            If Point.Y > Point2.Y Then
                YDist = Point.Y - Point2.Y
            Else
                YDist = Point2.Y - Point.Y
            End If
            Dim XPoint1, XPoint2, XMiddlePoint As Single
            Dim YPoint1, YPoint2 As Single
            If Point2.X > Point.X Then
                XPoint1 = Point.X
                XPoint2 = Point2.X
            Else
                XPoint1 = Point2.X
                XPoint2 = Point.X
            End If
            ' The midpoint stays a Single and is only rounded by CInt below, where halves go to
            ' the even integer. X from 0 to 5 gives 2.5, drawn at 2; 0 to 7 gives 3.5, drawn at 4.
            XMiddlePoint = (XPoint1 + XPoint2) / 2
            If Point2.Y > Point.Y Then
                YPoint1 = Point.Y
                YPoint2 = Point2.Y
            Else
                YPoint1 = Point2.Y
                YPoint2 = Point.Y
            End If
            Dim XPoints() As Integer = {CInt(XMiddlePoint), CInt(XPoint2), CInt(XPoint1)}
            Dim YPoints() As Integer = {CInt(YPoint1), CInt(YPoint2)}
            Dim GP As New GraphicsPath()
            ' Edges go from the apex to the bottom-right, along the base to the bottom-left, then
            ' back to the apex.
            GP.AddLine(XPoints(0), YPoints(0), XPoints(1), YPoints(1))
            GP.AddLine(XPoints(1), YPoints(1), XPoints(2), YPoints(1))
            GP.AddLine(XPoints(2), YPoints(1), XPoints(0), YPoints(0))
            GP.CloseFigure()
            Dim InnerBrush As SolidBrush = CType(InnerColour, SolidBrush)
            Dim PenwithBrush As New System.Drawing.Pen(OuterColour, CInt(Width))
            Dim ReturnBitmap As New Bitmap(DrawBitmap)
            Dim DrawGraphics As Graphics = Graphics.FromImage(ReturnBitmap)
            DrawGraphics.SmoothingMode = Quality
            DrawGraphics.FillPath(InnerBrush, GP)
            DrawGraphics.DrawPath(PenwithBrush, GP)
            Return ReturnBitmap
        Catch ex As Exception
            ' Any failure, including a non-SolidBrush InnerColour, returns the caller's own bitmap
            ' with nothing drawn.
            Dim ErrorBitmap As New Bitmap(1, 1)
            Return DrawBitmap
        End Try
    End Function
End Class
