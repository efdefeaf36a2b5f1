Imports System.Drawing.Imaging

''' <summary>
''' The canvas's drawing: what each mode does under the mouse (DrawingRoutine, called from MouseMove
''' and MouseClick) and what finishes on release (MainImage_MouseUp). The left button draws in the
''' primary colour, the right in the secondary; every change goes through UndoAdd.
''' </summary>
Partial Public Class EVLEDEXDrawingControl

    ''' <summary>Set once a press has stored its undo step, so a stroke is one undo.</summary>
    Private strokeStored As Boolean

    Private Function StrokeColour(ByVal Button As MouseButtons) As Color
        If Button = MouseButtons.Right Then
            RaiseEvent UsingSecondaryColour()
            Return mSecondaryColor
        End If
        RaiseEvent UsingPrimaryColour()
        Return mPrimaryColor
    End Function

    ''' <summary>Stores the undo step for this press, once.</summary>
    Private Sub StoreStroke()
        If strokeStored Then Exit Sub
        UndoAdd(DrawBitmap)
        strokeStored = True
    End Sub

    ''' <summary>The dab of the brush-like modes: a circle of ElipsisWidth centred on the point.</summary>
    Private Function Dab(ByVal p As Point) As Rectangle
        Dim width As Integer = Math.Max(1, ElipsisWidth)
        Return New Rectangle(p.X - width \ 2, p.Y - width \ 2, width, width)
    End Function

    ''' <summary>isClick is True from MouseClick; a MouseMove draws only while a button is held.</summary>
    Private Sub DrawingRoutine(ByVal e As MouseEventArgs, Optional ByVal isClick As Boolean = False)
        If ReadOnlyImage OrElse AlwaysReadOnly Then Exit Sub
        If e.Button = MouseButtons.None OrElse e.Button = MouseButtons.Middle Then Exit Sub

        Select Case Mode
            Case ModeType.Pencil
                Dim p As New Point(e.X - 12, e.Y + 12)
                If PencilPoint.IsEmpty Then PencilPoint = New Point(lPoint.X - 12, lPoint.Y + 12)
                PencilAtPoints(New Pen(StrokeColour(e.Button)), {PencilPoint, p})
                PencilPoint = p
            Case ModeType.Brush
                BrushAtPoint(StrokeColour(e.Button), e.Location, ElipsisWidth)
            Case ModeType.AlphaBrush
                If isClick Then Exit Sub
                StoreStroke()
                Dim mode As Drawing2D.CompositingMode = DrawGraphics.CompositingMode
                DrawGraphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
                DrawGraphics.FillEllipse(New SolidBrush(Color.FromArgb(0, StrokeColour(e.Button))), Dab(e.Location))
                DrawGraphics.CompositingMode = mode
            Case ModeType.SprayCan
                If isClick Then Exit Sub
                StoreStroke()
                SprayCan(e.Location, 20, StrokeColour(e.Button))
            Case ModeType.Grayscale
                StoreStroke()
                GrayscaleAtPoint(e.Location, ElipsisWidth)
            Case ModeType.Embose
                StoreStroke()
                EmboseAtPoint(e.Location, ElipsisWidth)
            Case ModeType.Hatching
                StoreStroke()
                Dim fore As Color = StrokeColour(e.Button)
                DrawGraphics.FillEllipse(New Drawing2D.HatchBrush(Hatching, fore, If(fore = mPrimaryColor, mSecondaryColor, mPrimaryColor)), Dab(e.Location))
            Case ModeType.Gradient
                StoreStroke()
                DrawGraphics.FillEllipse(GradientBrush, Dab(e.Location))
            Case ModeType.Texture
                If TextureToUse Is Nothing Then Exit Sub
                StoreStroke()
                DrawGraphics.FillEllipse(New TextureBrush(TextureToUse), Dab(e.Location))
            Case ModeType.TextInput
                If Not isClick Then Exit Sub
                Dim text As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert the text to draw", Color.White, Color.FromArgb(255, 51, 51, 51), "Text")
                If text = Nothing Then Exit Sub
                UndoAdd(DrawBitmap)
                DrawText(text, e.Location, FontType, StrokeColour(e.Button))
            Case ModeType.PaintBucket
                If Not isClick Then Exit Sub
                UndoAdd(DrawBitmap)
                FloodFill(e.Location, StrokeColour(e.Button))
            Case ModeType.Lasso
                If isClick Then Exit Sub
                If GPath Is Nothing OrElse Not strokeStored Then
                    GPath = New Drawing2D.GraphicsPath
                    strokeStored = True
                    LastP = lPoint
                End If
                GPath.AddLine(LastP, e.Location)
                LastP = e.Location
                MainImage.Refresh()
                MainImage.CreateGraphics.DrawPath(New Pen(Color.FromArgb(255, 51, 153, 255)), GPath)
                Exit Sub
            Case ModeType.GraphicsPathMode
                If Not isClick Then Exit Sub
                ' Each segment is a curve through three clicked points; its end starts the next.
                LastGraphicsPath.Add(e.Location)
                If LastGraphicsPath.Count = pathPos * 3 + 3 Then
                    UndoAdd(DrawBitmap)
                    Dim curvePen As New Pen(PrimaryColor, Math.Max(1, ElipsisWidth)) With {.EndCap = LineEndCap, .StartCap = LineStartCap}
                    DrawGraphics.DrawCurve(curvePen, LastGraphicsPath.GetRange(pathPos * 3, 3).ToArray)
                    pathPos += 1
                    LastGraphicsPath.Add(e.Location)
                End If
            Case ModeType.ResizeDynamicallyMode
                If isClick Then Exit Sub
                ResizeImage(New Size(Math.Max(1, e.X), Math.Max(1, e.Y)), True)
                Exit Sub
            Case ModeType.ResizeMode
                If isClick Then Exit Sub
                MainImage.Refresh()
                MainImage.CreateGraphics.DrawRectangle(New Pen(Color.Silver) With {.DashStyle = Drawing2D.DashStyle.Dash}, 0, 0, Math.Max(1, e.X), Math.Max(1, e.Y))
                Exit Sub
            Case Else
                Exit Sub
        End Select
        MainImage.Image = DrawBitmap
        mModified = True
    End Sub

    ''' <summary>Finishes what the press started: shapes, selections, lasso and resizing.</summary>
    Private Sub MainImage_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        Select Case Mode
            Case ModeType.Shape
                If e.Button = MouseButtons.Left AndAlso Not (ReadOnlyImage OrElse AlwaysReadOnly) Then CommitShape(e.Location)
            Case ModeType.Selection
                If cropWidth > 0 AndAlso cropHeight > 0 Then
                    SetSelection(CropP, New Size(cropWidth, cropHeight))
                    SelectionOn = True
                    RaiseEvent UserHasFinishedSelection()
                End If
            Case ModeType.Lasso
                If GPath IsNot Nothing AndAlso GPath.PointCount > 2 Then
                    GPath.CloseAllFigures()
                    Dim bounds As Rectangle = Rectangle.Round(GPath.GetBounds)
                    CropP = bounds.Location
                    cropWidth = bounds.Width
                    cropHeight = bounds.Height
                    SetSelection(bounds.Location, bounds.Size)
                    SelectionOn = True
                    RaiseEvent UserHasFinishedSelection()
                End If
            Case ModeType.ResizeMode
                If e.Button = MouseButtons.Left Then ResizeImage(New Size(Math.Max(1, e.X), Math.Max(1, e.Y)), False)
        End Select
        If Mode <> ModeType.ColorThief AndAlso Mode <> ModeType.Paste Then lastMode = Mode
        mouseIsDown = False
        strokeStored = False
        PencilPoint = Point.Empty
        RaiseEvent DrawingMouseUp()
    End Sub

    ''' <summary>Draws the shape the MouseMove preview shows onto the image.</summary>
    Private Sub CommitShape(ByVal EndPoint As Point)
        Dim fill As New SolidBrush(mSecondaryColor), outline As New SolidBrush(PrimaryColor)
        Dim shapePen As New Pen(PrimaryColor, ElipsisWidth) With {.EndCap = LineEndCap, .StartCap = LineStartCap}
        Dim result As Image = Nothing
        Select Case ShapeStyle
            Case ShapeType.Star : result = EvdeNia.SYVERELDrawShapes.DrawStarShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.Arrow : result = EvdeNia.SYVERELDrawShapes.DrawArrowShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.Rectangle : result = EvdeNia.SYVERELDrawShapes.DrawRectangleShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.Triangle : result = EvdeNia.SYVERELDrawShapes.DrawTriangleShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.RoundRectangle : result = EvdeNia.SYVERELDrawShapes.DrawRoundedRectangleShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.Circle : result = EvdeNia.SYVERELDrawShapes.DrawCircleShape(DrawBitmap, ElipsisWidth, InitialPoint, EndPoint, outline, fill, DrawingControlSmoothing)
            Case ShapeType.Line : result = EvdeNia.SYVERELDrawShapes.DrawLineShape(DrawBitmap, shapePen, InitialPoint, EndPoint)
            Case ShapeType.Curve
                ' The first release fixes the line's end; the second bends the curve through it.
                If CurveLinePos = 1 Then
                    CurveLinePoints(1) = EndPoint
                    CurveLinePos = 2
                    Exit Sub
                End If
                result = EvdeNia.SYVERELDrawShapes.DrawCurveShape(DrawBitmap, shapePen, CurveLinePoints(0), EndPoint, CurveLinePoints(1))
                CurveLinePos = 0
        End Select
        If result Is Nothing Then Exit Sub
        UndoAdd(DrawBitmap)
        SetMainImage(result, True)
    End Sub

    ''' <summary>
    ''' Fills the area of like colour around the point (within Tolerance on each channel) with Colour.
    ''' </summary>
    Private Sub FloodFill(ByVal Start As Point, ByVal Colour As Color)
        If Start.X < 0 OrElse Start.Y < 0 OrElse Start.X >= DrawBitmap.Width OrElse Start.Y >= DrawBitmap.Height Then Exit Sub
        Dim area As New Rectangle(0, 0, DrawBitmap.Width, DrawBitmap.Height)
        Dim data As BitmapData = DrawBitmap.LockBits(area, ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        Dim pixels(area.Width * area.Height - 1) As Integer
        For y As Integer = 0 To area.Height - 1
            Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, pixels, y * area.Width, area.Width)
        Next
        Dim target As Color = Color.FromArgb(pixels(Start.Y * area.Width + Start.X))
        Dim fill As Integer = Colour.ToArgb
        Dim alike = Function(argb As Integer) As Boolean
                        Dim c As Color = Color.FromArgb(argb)
                        Return Math.Abs(CInt(c.A) - target.A) <= Tolerance AndAlso Math.Abs(CInt(c.R) - target.R) <= Tolerance AndAlso
                               Math.Abs(CInt(c.G) - target.G) <= Tolerance AndAlso Math.Abs(CInt(c.B) - target.B) <= Tolerance
                    End Function
        Dim seen(pixels.Length - 1) As Boolean
        Dim todo As New Stack(Of Integer)
        todo.Push(Start.Y * area.Width + Start.X)
        While todo.Count > 0
            Dim index As Integer = todo.Pop
            If seen(index) OrElse Not alike(pixels(index)) Then Continue While
            seen(index) = True
            pixels(index) = fill
            Dim x As Integer = index Mod area.Width, y As Integer = index \ area.Width
            If x > 0 Then todo.Push(index - 1)
            If x < area.Width - 1 Then todo.Push(index + 1)
            If y > 0 Then todo.Push(index - area.Width)
            If y < area.Height - 1 Then todo.Push(index + area.Width)
        End While
        For y As Integer = 0 To area.Height - 1
            Runtime.InteropServices.Marshal.Copy(pixels, y * area.Width, data.Scan0 + y * data.Stride, area.Width)
        Next
        DrawBitmap.UnlockBits(data)
    End Sub
End Class
