' Applies pixel effects to System.Drawing bitmaps: edge glow, white shine overlays, a fading
' reflection, cartoon colour reduction, inversion, grayscale, sepia, wash-out, black/white
' thresholding and a box blur. Most effects rewrite the passed bitmap in place with
' GetPixel/SetPixel and return that same instance; ImageReflect, WashoutImage and BlurImage build
' and return a new bitmap. The OnColours and SkippingColours variants share one matching loop that
' tests each pixel's ARGB against a colour list through SYVERELImageFunctions.CheckRange, then
' change only matches or only non-matches. Cartooning goes through CartooniseOnePixel, BlurImage
' through the private Average helper, and long loops can report rows to a PRILANEXProgressBar.
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms

''' -----------------------------------------------------------------------------
''' Project	 : SYVERELImageEffects
''' Class	 : EvdeNia.SYVERELImageEffects
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' SYVERELImageEffects holds all imaging code which returns the variuos image effects.
''' </summary>
''' <remarks>
''' </remarks>
''' 
Public Class SYVERELImageEffects
    ''' <summary>
    ''' Draws the glow straight into the passed bitmap and returns that same object as an Image.
    ''' Each edge gets a band 26 pixels deep whose alpha rises from 0 at the outer edge to 250 at
    ''' the inner side, so the colour fades out toward the border. The mirrored index Bitmap.Width -
    ''' LoopCount - 1 goes negative when the bitmap is narrower than 26 pixels, and the same holds
    ''' for the height, so both must be at least 26 or SetPixel throws.
    ''' </summary>
    Public Shared Function AddGlow(ByVal Bitmap As Bitmap, ByVal Colour As Color) As Image
        Dim ImageGraphics As Graphics = Graphics.FromImage(Bitmap)
        ' Color.FromArgb(alpha, baseColour) keeps the RGB of Color.Transparent and replaces only
        ' its alpha, so this brush paints that RGB at alpha 200 instead of being invisible.
        Dim GapColour As Color = Drawing.Color.FromArgb(200, Drawing.Color.Transparent)
        Dim GapBrush As New SolidBrush(GapColour)
        ' SourceCopy makes each fill replace the destination pixels, alpha included, instead of
        ' blending the semi-transparent brush over the existing image.
        ImageGraphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
        ImageGraphics.FillRectangle(GapBrush, New Rectangle(0, 0, Bitmap.Width, 25))
        ImageGraphics.FillRectangle(GapBrush, New Rectangle(0, 0, 25, Bitmap.Height))
        ' This rectangle starts 25 pixels from the right edge but is Bitmap.Width wide, so most of
        ' it lies outside the image and GDI+ clips it to the top-right 25x25 area.
        ImageGraphics.FillRectangle(GapBrush, New Rectangle(Bitmap.Width - 25, 0, Bitmap.Width, 25))
        ImageGraphics.FillRectangle(GapBrush, New Rectangle(0, Bitmap.Height - 25, 25, Bitmap.Height))
        GapBrush.Dispose()
        ' SourceOver is restored for the Graphics object here, but the SetPixel calls that follow
        ' write raw ARGB values and do not go through the Graphics compositing at all.
        ImageGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
        Dim Alpha As Integer = 0
        Dim ColourBrush As Color = Color.White

        ' Left and right bands: column LoopCount on the left and its mirror on the right get the
        ' same alpha. With a 100-pixel-wide bitmap, LoopCount 0 paints columns 0 and 99 at alpha
        ' 0, and LoopCount 25 paints columns 25 and 74 at alpha 250.
        For LoopCount As Integer = 0 To 25
            ' Rows run from 25 to Height - 26 so the side bands stop where the top and bottom
            ' bands begin. The four corner squares are cleared at the end anyway.
            For Height As Integer = 25 To Bitmap.Height - 26
                ColourBrush = Color.FromArgb(Alpha, Colour)
                Bitmap.SetPixel(LoopCount, Height, ColourBrush)
                Bitmap.SetPixel(Bitmap.Width - LoopCount - 1, Height, ColourBrush)
            Next Height
            ' Alpha climbs by 10 for each of the 26 steps, ending at 250. One more step would pass
            ' 260 to Color.FromArgb, which throws ArgumentException for values above 255, so the
            ' step size and loop bound must change together.
            Alpha += 10
        Next LoopCount
        ' The alpha ramp restarts from zero so the top and bottom bands fade in the same way as
        ' the sides.
        Alpha = 0
        For LoopCount As Integer = 0 To 25
            ' Top and bottom bands: row LoopCount and its mirror Height - LoopCount - 1 are
            ' painted across the columns between the two side bands.
            For Width As Integer = 25 To Bitmap.Width - 26
                ColourBrush = Color.FromArgb(Alpha, Colour)
                Bitmap.SetPixel(Width, LoopCount, ColourBrush)
                Bitmap.SetPixel(Width, Bitmap.Height - LoopCount - 1, ColourBrush)
            Next Width
            Alpha += 10
        Next LoopCount

        ' SourceCopy is needed for the clear: under SourceOver a fully transparent brush would
        ' leave the corner pixels unchanged, whereas SourceCopy writes alpha 0 into them.
        ImageGraphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
        Using ClearBrush As New SolidBrush(Color.Transparent)
            ImageGraphics.FillRectangle(ClearBrush, New Rectangle(0, 0, 25, 25))
            ImageGraphics.FillRectangle(ClearBrush, New Rectangle(Bitmap.Width - 25, 0, 25, 25))
            ImageGraphics.FillRectangle(ClearBrush, New Rectangle(0, Bitmap.Height - 25, 25, 25))
            ImageGraphics.FillRectangle(ClearBrush, New Rectangle(Bitmap.Width - 25, Bitmap.Height - 25, 25, 25))
        End Using
        ' Only the Graphics object is disposed. The bitmap belongs to the caller and is returned
        ' modified.
        ImageGraphics.Dispose()
        Return Bitmap
    End Function

    ''' <summary>
    ''' This is the WHITE shine that appears over the top of an image
    ''' </summary>
    ''' <param name="Bitmap"></param>
    ''' <remarks></remarks>
    Public Shared Function AddAboveShine(ByVal Bitmap As Bitmap) As Image
        ' Builds a temporary overlay the full width of the image and three fifths of its height,
        ' paints a white-to-transparent elliptical gradient into it, then blends that shine onto
        ' the top of the passed bitmap in place.
        Dim ReflectionWidth As Integer = Bitmap.Width
        ' The Integer division result is rounded when stored, for example a height of 100 gives 60
        ' rows and a height of 101 gives 20.2 * 3 = 60.6, stored as 61.
        Dim ReflectionHeight As Integer = (Bitmap.Height / 5) * 3
        Dim ReflectBitmap As Bitmap = New Bitmap(ReflectionWidth, ReflectionHeight)
        Dim ImageGraphics As Graphics = Graphics.FromImage(ReflectBitmap)
        Dim GradientSize As Rectangle
        ' The ellipse is 1.5 times the image width and as tall as the image is wide, shifted left
        ' by a quarter width so it overhangs both sides equally. For a 100x100 image the rectangle
        ' is X -25, Y -60, width 150, height 100, so only its lower 40 rows fall inside the image.
        GradientSize.Width = Bitmap.Width + Bitmap.Width / 2
        GradientSize.Height = (Bitmap.Width)
        GradientSize.X = 0 - Bitmap.Width / 4
        GradientSize.Y = -Bitmap.Height / 5 * 3
        ' The vertical gradient runs across the same rectangle, from white at alpha 150 at its top
        ' to transparent at its bottom. In the 100x100 example, row 0 of the image lies 60% of the
        ' way down, giving roughly alpha 60 there and fading to nothing by row 40.
        Dim ReflectionGradientBrush As New LinearGradientBrush(GradientSize, _
               Color.FromArgb(150, Color.White), Color.Transparent, LinearGradientMode.Vertical)
        ' The ellipse is first drawn into the overlay bitmap only, so the small-image branch below
        ' can sample its colours pixel by pixel.
        ImageGraphics.FillEllipse(ReflectionGradientBrush, GradientSize)

        Dim ImageGraphicsFinal As Graphics = Graphics.FromImage(Bitmap)
        ' Images larger than 500 pixels in either dimension skip the per-pixel pass and get the
        ' gradient ellipse filled directly onto them. That single fill also covers transparent
        ' pixels, whereas the per-pixel branch does not.
        If Bitmap.Width > 500 Or Bitmap.Height > 500 Then
            ImageGraphicsFinal.CompositingMode = Drawing2D.CompositingMode.SourceOver
            ImageGraphicsFinal.FillEllipse(ReflectionGradientBrush, GradientSize)
        Else
            For ReflectX As Integer = 0 To ReflectBitmap.Width - 1
                For ReflectY As Integer = 0 To ReflectBitmap.Height - 1
                    ' Shine is only added where the source pixel has alpha 200 or more, so
                    ' transparent or faint areas of the image stay as they are. Coordinates stay
                    ' in range because the overlay is never taller or wider than the source.
                    If Bitmap.GetPixel(ReflectX, ReflectY).A >= 200 Then
                        ' Each qualifying pixel gets a tiny ellipse drawn with a pen in the
                        ' overlay's colour at that point, blended with the default SourceOver
                        ' mode. Points outside the gradient ellipse are fully transparent in the
                        ' overlay and leave the image unchanged.
                        Using ShinePen As New Pen(ReflectBitmap.GetPixel(ReflectX, ReflectY))
                            ImageGraphicsFinal.DrawEllipse(ShinePen, New Rectangle(ReflectX, ReflectY, 1, 1))
                        End Using
                    End If
                Next ReflectY
            Next ReflectX
        End If

        ' All four GDI+ objects created here are released before returning. The caller's bitmap is
        ' returned after modification, not a copy.
        ImageGraphicsFinal.Dispose()
        ReflectionGradientBrush.Dispose()
        ImageGraphics.Dispose()
        ReflectBitmap.Dispose()
        Return Bitmap
    End Function

    ''' <summary>
    ''' Paints a curved white-to-transparent sweep over the lower part of the passed bitmap and
    ''' returns that same bitmap. The shape is built on an overlay 30 pixels larger in each
    ''' direction and then drawn shifted 30 pixels left, so the left part of the curve and the extra
    ''' bottom rows fall outside the image.
    ''' </summary>
    Public Shared Function AddCurvedShine(ByVal Bitmap As Bitmap) As Image
        Dim ReflectionWidth As Integer = Bitmap.Width
        Dim ReflectionHeight As Integer = (Bitmap.Height / 5) * 3
        ' For a 100x100 image the overlay is 130x130. All curve points below are derived from
        ' these enlarged dimensions, not from the original size.
        Dim ReflectBitmap As New Bitmap((Bitmap.Width + 30), (Bitmap.Height + 30))
        Dim ImageGraphics As Graphics = Graphics.FromImage(ReflectBitmap)
        ' The gradient rectangle matches the original image size, so the fade runs from alpha 150
        ' white at row 0 to transparent at row Bitmap.Height. In the 100x100 example, the flat top
        ' of the shape at row 65 comes out at about alpha 52.
        Dim GradientSize As New Rectangle(0, 0, Bitmap.Width, Bitmap.Height)
        Dim ReflectionGradientBrush As New LinearGradientBrush(GradientSize, _
               Color.FromArgb(150, Color.White), Color.Transparent, LinearGradientMode.Vertical)
        Dim GradientPath As New GraphicsPath
        ' The four points define the curve's left-hand rise. With a 130x130 overlay they work out
        ' to (0,130), (14,87), (42,65) and (130,65); 130/9 = 14.4 rounds to 14 and 32.5 + 10 =
        ' 42.5 rounds to the even value 42.
        Dim BoundaryPaths(3) As Point
        BoundaryPaths(0).Y = ReflectBitmap.Height
        BoundaryPaths(0).X = 0
        BoundaryPaths(1).Y = (ReflectBitmap.Height / 12) * 8
        BoundaryPaths(1).X = (ReflectBitmap.Width / 9)
        BoundaryPaths(2).Y = (ReflectBitmap.Height / 6) * 3
        BoundaryPaths(2).X = ReflectBitmap.Width / 4 + 10
        BoundaryPaths(3).Y = BoundaryPaths(2).Y
        BoundaryPaths(3).X = ReflectBitmap.Width

        ' AddCurve passes a smooth cardinal spline through all four points, rising from the
        ' bottom-left corner and flattening out along row 65.
        GradientPath.AddCurve(BoundaryPaths)
        ' These two lines keep the figure running along the flat top and then down the right edge.
        ' When FillPath closes the figure back to the bottom-left start, the filled region is
        ' everything under the curve.
        GradientPath.AddLine(New Point(BoundaryPaths(2).X + 5, BoundaryPaths(2).Y), New Point(ReflectBitmap.Width, BoundaryPaths(2).Y))
        GradientPath.AddLine(New Point(ReflectBitmap.Width, BoundaryPaths(2).Y), New Point(ReflectBitmap.Width, ReflectBitmap.Height))
        ImageGraphics.FillPath(ReflectionGradientBrush, GradientPath)

        Dim ImageGraphicsFinal As Graphics = Graphics.FromImage(Bitmap)
        ' Drawing at x = -30 removes the 30-pixel margin on the left; in the example the curve's
        ' point at x 42 lands on image column 12. Overlay rows past the image height are clipped.
        ImageGraphicsFinal.DrawImage(ReflectBitmap, -30, 0)
        ImageGraphicsFinal.Dispose()
        GradientPath.Dispose()
        ReflectionGradientBrush.Dispose()
        ImageGraphics.Dispose()
        ReflectBitmap.Dispose()
        Return Bitmap
    End Function

    ''' <summary>
    ''' Returns a new bitmap holding the original image with a vertically flipped, fading copy of
    ''' its bottom rows placed beneath it. DrawBitmap itself is only read, never written.
    ''' ReflectPercentage sets how many source rows are mirrored.
    ''' </summary>
    Public Shared Function ImageReflect(ByVal DrawBitmap As Bitmap, ByVal ReflectPercentage As Integer, Optional ByVal ShowProgress As Boolean = False) As Image
        ' The height is computed in floating point and rounded when stored, for example a
        ' 250-pixel image at 40% gives 2.5 * 40 = 100 reflected rows. A result of 0 makes the
        ' BottomBitmap constructor below throw ArgumentException, and a value above the image
        ' height drives ImageY below 0 in the loop.
        Dim ReflectHeight As Integer = DrawBitmap.Height / 100 * ReflectPercentage
        ' The output canvas is sized from the source height plus the reflection height, minus one
        ' row.
        Dim ReflectBitmap As New Bitmap(DrawBitmap.Width, DrawBitmap.Height + ReflectHeight - 1)
        ' BottomBitmap holds only the reflected rows. It is filled pixel by pixel before being
        ' composited under the original.
        Dim BottomBitmap As New Bitmap(DrawBitmap.Width, ReflectHeight)

        Dim ReflectGraphics As Graphics = Graphics.FromImage(BottomBitmap)
        ReflectGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
        ' WidthToReflect is the number of rows between each one-step increase of the fade.
        ' ReflectHeight / 255 rounds to the nearest whole number, so up to 127 rows gives 0, 128
        ' to 382 rows gives 1, and 383 rows gives 2.
        Dim WidthToReflect As Integer = ReflectHeight / 255

        Dim ReflectAlpha As Integer = 0
        Dim LoopYFor As Integer = 0
        'Top'
        Dim ImageY As Integer = DrawBitmap.Height - 1
        ' ReflectY counts output rows in BottomBitmap from 0 downward, while ImageY walks the
        ' source upward from its last row. This is what mirrors the image: the source's bottom row
        ' becomes the reflection's top row.
        Dim ReflectY As Integer = 0
        ' The progress object is created, and later closed, whatever ShowProgress is; only the
        ' Show call depends on the flag.
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ' Maximum equals ReflectHeight because ReflectY is incremented once per reflected row and
        ' ends exactly at that value.
        ProgressBar.MainProgressBar.Maximum = ReflectHeight

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        ' The loop ends once ImageY reaches Height - ReflectHeight, so it runs exactly
        ' ReflectHeight times, covering source rows Height-1 down to Height-ReflectHeight.
        Do Until ImageY = DrawBitmap.Height - ReflectHeight
            'Bottom'
            For DrawX As Integer = 0 To DrawBitmap.Width - 1
                ' Each reflected pixel takes the source alpha minus the current fade and a fixed
                ' 30, clamped into 0..255. With ReflectHeight 100, WidthToReflect is 0 and row k
                ' gets alpha A - k - 30: an opaque image gives 225 on the first row and 126 on the
                ' last.
                Dim CalcAlpha As Integer = DrawBitmap.GetPixel(DrawX, ImageY).A - ReflectAlpha - 30
                If CalcAlpha > 255 Then
                    CalcAlpha = 255
                ElseIf CalcAlpha < 0 Then
                    CalcAlpha = 0
                End If
                ' Only the alpha changes; the RGB is copied from the source pixel.
                BottomBitmap.SetPixel(DrawX, ReflectY, Color.FromArgb(CalcAlpha, DrawBitmap.GetPixel(DrawX, ImageY)))
            Next DrawX

            ' Once LoopYFor reaches WidthToReflect, the fade grows by one and the counter resets.
            ' With WidthToReflect 0 or 1 this happens on nearly every row; with 2 it happens every
            ' second row, so longer reflections fade more gradually. The fade is capped at 255.
            If LoopYFor >= WidthToReflect Then
                ReflectAlpha += 1
                If ReflectAlpha > 255 Then
                    ReflectAlpha = 255
                ElseIf ReflectAlpha < 0 Then
                    ReflectAlpha = 0
                End If
                LoopYFor = 0
            End If
            LoopYFor += 1

            ReflectY += 1
            ImageY -= 1
            ' Progress follows reflected rows, reaching Maximum on the final iteration.
            ProgressBar.MainProgressBar.Value = ReflectY
        Loop

        ' Closed unconditionally, including when it was never shown.
        ProgressBar.Close()
        Dim BottomGraphics As Graphics = Graphics.FromImage(ReflectBitmap)
        ' The new canvas starts fully transparent. SourceCopy then places both images without
        ' blending, so the partial alpha computed for the reflection rows is stored exactly rather
        ' than mixed with the cleared background.
        BottomGraphics.Clear(Color.Transparent)
        BottomGraphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
        BottomGraphics.DrawImage(DrawBitmap, New Point(0, 0))
        ' The reflection is placed directly below the original, starting at row DrawBitmap.Height.
        BottomGraphics.DrawImage(BottomBitmap, New Point(0, DrawBitmap.Height))
        BottomGraphics.Dispose()
        ReflectGraphics.Dispose()
        BottomBitmap.Dispose()
        Return ReflectBitmap
    End Function

    ''' <summary>
    ''' Cartoons one pixel to a set number of colours
    ''' </summary>
    ''' <param name="PixelIn">A colour of a pixel</param>
    ''' <returns>Returns a colour cartooned</returns>
    ''' <remarks></remarks>
    Public Shared Function CartooniseOnePixel(ByVal PixelIn As System.Drawing.Color) As System.Drawing.Color
        ' Maps a colour to one of a fixed set of named colours by testing RGB against thresholds
        ' in a fixed order; the first matching branch wins. Each channel counts as low at 100 or
        ' below and high at 200 or above. The named colours are opaque, so the input alpha is not
        ' carried over. For example (220, 50, 60) is red, and (150, 80, 30) falls through to the
        ' brown test.
        Dim ColourDrawn As System.Drawing.Color = PixelIn
        ' Uses VB And, so every comparison in a condition is evaluated. Since the branches
        ' overlap, moving one changes which colour wins for values in the shared range.
        If ColourDrawn.R >= 200 And ColourDrawn.G <= 100 And ColourDrawn.B <= 100 Then
            ' RED '
            Return Color.Red
        ElseIf ColourDrawn.R <= 100 And ColourDrawn.G <= 100 And ColourDrawn.B >= 200 Then
            ' BLUE '
            Return Color.Blue
        ElseIf ColourDrawn.G >= 200 And ColourDrawn.B <= 100 And ColourDrawn.R <= 100 Then
            ' GREEN '
            Return Color.Green
        ElseIf ColourDrawn.R >= 200 And ColourDrawn.B >= 200 And ColourDrawn.G <= 100 Then
            ' FUSHIA '
            Return Color.Purple
        ElseIf ColourDrawn.R >= 200 And ColourDrawn.B <= 100 And ColourDrawn.G >= 200 Then
            ' YELLOW '
            Return Color.Yellow
        ElseIf ColourDrawn.R <= 100 And ColourDrawn.B >= 200 And ColourDrawn.G >= 200 Then
            ' Turquoise '
            Return Color.Cyan
        ElseIf ColourDrawn.R <= 100 And ColourDrawn.B <= 100 And ColourDrawn.G <= 100 Then
            'black'
            Return Color.Black
        ElseIf ColourDrawn.R >= 200 And ColourDrawn.B >= 200 And ColourDrawn.G >= 200 Then
            ' WHITE '
            Return Color.White
        ElseIf ColourDrawn.R <= 200 And ColourDrawn.R >= 100 And ColourDrawn.G <= 100 And ColourDrawn.G >= 50 Then
            ' BROWN '
            Return Color.Brown
        ElseIf ColourDrawn.R >= 100 And ColourDrawn.B >= 100 And ColourDrawn.G <= 100 Then
            ' PINK '
            Return Color.Pink
        ElseIf ColourDrawn.R <= 100 And ColourDrawn.B <= 100 And ColourDrawn.G >= 100 And ColourDrawn.G <= 200 Then
            ' LIGHT GREEN '
            Return Color.PaleGreen
        ElseIf ColourDrawn.R >= 100 And ColourDrawn.R <= 200 And ColourDrawn.B <= 100 And ColourDrawn.G <= 100 Then
            ' PURPLE '
            Return Color.PaleVioletRed
        ElseIf ColourDrawn.R <= 100 And ColourDrawn.B >= 100 And ColourDrawn.B <= 200 And ColourDrawn.G <= 100 Then
            ' LIGHT BLUE '
            Return Color.LightBlue
        ElseIf ColourDrawn.R >= 100 And ColourDrawn.R <= 200 And ColourDrawn.B <= 100 And ColourDrawn.G >= 100 And ColourDrawn.G <= 200 Then
            ' LIGHT ORANGE '
            Return Color.PaleGoldenrod
        ElseIf ColourDrawn.B >= 100 And ColourDrawn.B <= 200 And ColourDrawn.R <= 100 And ColourDrawn.G >= 100 And ColourDrawn.G <= 200 Then
            ' LIGHT CYAN '
            Return Color.LightCyan
        ElseIf ColourDrawn.R >= 100 And ColourDrawn.R <= 200 And ColourDrawn.G <= 100 And ColourDrawn.B >= 100 And ColourDrawn.B <= 200 Then
            ' LIGHT PINK '
            Return Color.LightPink
        End If
        ' Reached when no branch matches, for example a mid grey (150, 150, 150): it is neither
        ' dark nor bright, and every mid-tone test requires at least one channel at 100 or below.
        Return Color.White
    End Function

    ''' <summary>
    ''' Cartoons one pixel to a set number of colours
    ''' </summary>
    ''' <param name="r">A red byte of the ARGB ONLY</param>
    ''' <param name="g">A green byte of the ARGB ONLY</param>
    ''' <param name="b">A blue byte of the ARGB ONLY</param>
    ''' <returns>Returns a byte of a colour and also its ARGB to a simple colour structure</returns>
    ''' <remarks></remarks>
    Public Shared Function CartooniseOnePixel(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As SYVERELStylesAndTypes.ColourComponents
        Dim Cartooniser As Random = New Random
        ' Same threshold cascade and branch order as the Color overload, but it takes plain
        ' integers and returns the result as Red, Green and Blue fields of a ColourComponents
        ' value, with no alpha.
        Dim ColourDrawn As SYVERELStylesAndTypes.ColourComponents = New SYVERELStylesAndTypes.ColourComponents
        Dim Chance As Integer = Cartooniser.Next(1, 100)
        ' The full-intensity branches assign 0 or 255 per channel. The mid-tone branches use RGB
        ' triples equal to the System.Drawing named colours: Brown, Pink, PaleGreen,
        ' PaleVioletRed, LightBlue, PaleGoldenrod, LightCyan and LightPink.
        If r >= 200 And g <= 100 And b <= 100 Then
            ' RED '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 0
            ColourDrawn.Blue = 0
        ElseIf r <= 100 And g <= 100 And b >= 200 Then
            ' BLUE '
            ColourDrawn.Red = 0
            ColourDrawn.Green = 0
            ColourDrawn.Blue = 255
        ElseIf g >= 200 And b <= 100 And r <= 100 Then
            ' GREEN '
            ColourDrawn.Red = 0
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 0
        ElseIf r >= 200 And b >= 200 And g <= 100 Then
            ' FUSHIA '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 0
            ColourDrawn.Blue = 255
        ElseIf r >= 200 And b <= 100 And g >= 200 Then
            ' YELLOW '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 0
        ElseIf r <= 100 And b >= 200 And g >= 200 Then
            ' Turquoise '
            ColourDrawn.Red = 0
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 255
        ElseIf r <= 100 And b <= 100 And g <= 100 Then
            'black'
            ColourDrawn.Red = 0
            ColourDrawn.Green = 0
            ColourDrawn.Blue = 0
        ElseIf r >= 200 And b >= 200 And g >= 200 Then
            ' WHITE '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 255
        ElseIf r <= 200 And r >= 100 And g <= 100 And g >= 50 Then
            ' BROWN '
            ColourDrawn.Red = 165
            ColourDrawn.Green = 42
            ColourDrawn.Blue = 42
        ElseIf r >= 100 And b >= 100 And g <= 100 Then
            ' PINK '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 192
            ColourDrawn.Blue = 203
        ElseIf r <= 100 And b <= 100 And g >= 100 And g <= 200 Then
            ' LIGHT GREEN '
            ColourDrawn.Red = 152
            ColourDrawn.Green = 251
            ColourDrawn.Blue = 152
        ElseIf r >= 100 And r <= 200 And b <= 100 And g <= 100 Then
            ' PURPLE '
            ColourDrawn.Red = 219
            ColourDrawn.Green = 112
            ColourDrawn.Blue = 147
        ElseIf r <= 100 And b >= 100 And b <= 200 And g <= 100 Then
            ' LIGHT BLUE '
            ColourDrawn.Red = 173
            ColourDrawn.Green = 216
            ColourDrawn.Blue = 230
        ElseIf r >= 100 And r <= 200 And b <= 100 And g >= 100 And g <= 200 Then
            ' LIGHT ORANGE '
            ColourDrawn.Red = 238
            ColourDrawn.Green = 232
            ColourDrawn.Blue = 170
        ElseIf b >= 100 And b <= 200 And r <= 100 And g >= 100 And g <= 200 Then
            ' LIGHT CYAN '
            ColourDrawn.Red = 224
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 255
        ElseIf r >= 100 And r <= 200 And g <= 100 And b >= 100 And b <= 200 Then
            ' LIGHT PINK '
            ColourDrawn.Red = 255
            ColourDrawn.Green = 182
            ColourDrawn.Blue = 193
        Else
            ' Falls back to white when no range matches, as the Color overload does.
            ColourDrawn.Red = 255
            ColourDrawn.Green = 255
            ColourDrawn.Blue = 255
        End If
        Return ColourDrawn
    End Function

    ''' <summary>
    ''' Cartoons an image withing the set number of colours.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap file you wish to have cartooned</param>
    ''' <returns>Returns a bitmap file which is cartooned</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Returns an image in an cartoon style")> _
    Public Shared Function CartoonMode(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Runs CartooniseOnePixel over every pixel row by row, writing the result back into
        ' DrawBitmap, and returns the same bitmap. SetPixel throws for indexed pixel formats, so
        ' the caller must pass a bitmap that allows direct pixel writes.
        Dim ColourDrawn As Color
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ' Maximum is the row count. Value is set to the row index after each row, so it ends one
        ' below Maximum.
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'Set the colours for rgb to set colours in order to cartoon '
                DrawBitmap.SetPixel(Width, Height, CartooniseOnePixel(DrawBitmap.GetPixel(Width, Height)))
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Inverts the colouring levels of red green and blue.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap file that will be inverted.</param>
    ''' <returns>Returns a inverted bitmap file.</returns>
    ''' <remarks></remarks>
    Public Shared Function InvertColouring(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Inverts each pixel's RGB in place and returns the same bitmap.
        Dim Green As Integer
        Dim Blue As Integer
        Dim Red As Integer
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'Inverts the colours'
                'Variable for a colour then getpixel'
                'get each colour value, minus from 255 for pure black to pure white to invert'
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                ' Each channel is mirrored around 255, for example (10, 200, 255) becomes (245,
                ' 55, 0).
                Red = 255 - ThisColor.R
                Green = 255 - ThisColor.G
                Blue = 255 - ThisColor.B
                ' Alpha is written as 255, so transparent areas of the input become opaque in the
                ' result. The OnColours and SkippingColours variants keep the original alpha
                ' instead.
                DrawBitmap.SetPixel(Width, Height, Color.FromArgb(255, Red, Green, Blue))
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Grayscales an image, breaks imaging by breaking red green and blue into levels of gray.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap file that will be grayscaled.</param>
    ''' <returns>Returns a grayscaled bitmap file.</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Returns an image in grayscale format")> _
    Public Shared Function MakeGrayscale(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Replaces each pixel in place with a weighted grey and returns the same bitmap.
        Dim GrayScale As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'for each pixel weight the three colours r g and b and add them together,
                'the result is the gray level used for all three colours'
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                ' The weights add up to 1.0, so the grey can never exceed 255. The Double result
                ' is rounded when stored, for example (100, 200, 50) gives 30 + 100 + 10 = 140.
                GrayScale = (0.3 * ThisColor.R + 0.5 * ThisColor.G + 0.2 * ThisColor.B)
                ' Alpha is kept, so the transparency of the image survives.
                DrawBitmap.SetPixel(Width, Height, Color.FromArgb(CType(ThisColor.A, Integer), GrayScale, GrayScale, GrayScale))
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Sepias an image by adding red green and blue colours to make the image yellow.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap file that will be sepiad.</param>
    ''' <returns>Returns a sepiad bitmap file.</returns>
    ''' <remarks></remarks>
    Public Shared Function MakeSepia(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Steps through each pixel
        Dim BlueComponent As Integer
        ' Applies a fixed sepia colour matrix to every pixel in place and returns the same bitmap.
        Dim GreenComponent As Integer
        Dim RedComponent As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                'for each colour component, if high white then do not sepia as turns yellow'
                'for red green and blue the colour value is set before being calculated for the 
                'making the colour a shade of yellow. The value is times by a number known for 
                'red green and blue however that number may be above 255 so when 255 no more 
                'yellow is in the calculated figure'
                If ThisColor.R = 255 And ThisColor.G = 255 And ThisColor.B = 255 Then
                    ' Pure white is special-cased: running (255, 255, 255) through the matrix
                    ' would give 344, 307 and 239, clamped to (255, 255, 239), a yellowish tint.
                    RedComponent = 255
                    GreenComponent = 255
                    BlueComponent = 255
                Else
                    ' Each output channel is a weighted sum of all three inputs, rounded by CType.
                    ' A mid grey (100, 100, 100) gives 135, 120 and 94.
                    RedComponent = CType(ThisColor.R * 0.393 + ThisColor.G * 0.769 + ThisColor.B * 0.189, Integer)
                    ' The red and green sums can exceed 255 for bright inputs, and Color.FromArgb
                    ' throws above 255, so each channel is capped.
                    If RedComponent > 255 Then RedComponent = 255
                    GreenComponent = CType(ThisColor.R * 0.349 + ThisColor.G * 0.686 + ThisColor.B * 0.168, Integer)
                    If GreenComponent > 255 Then GreenComponent = 255
                    BlueComponent = CType(ThisColor.R * 0.272 + ThisColor.G * 0.534 + ThisColor.B * 0.131, Integer)
                    If BlueComponent > 255 Then BlueComponent = 255
                End If
                ' Original alpha is preserved.
                DrawBitmap.SetPixel(Width, Height, Color.FromArgb(CType(ThisColor.A, Integer), RedComponent, GreenComponent, BlueComponent))
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Washes out an image to give an old age photo look.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap that will be washed out.</param>
    ''' <returns>Returns a washed ou tbitmap file.</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Returns an image washed out")> _
    Public Shared Function WashoutImage(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Produces the washed-out result in a new bitmap and returns it. The caller's bitmap is
        ' only read, so both stay valid and the caller owns the returned one.
        Dim BitmapCopy As Bitmap
        Dim ImageGraphics As Graphics = Graphics.FromImage(DrawBitmap)
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim PixelColour As Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'
        BitmapCopy = New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        ' Progress counts rows of the source; Value ends at Height - 1.
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'If the drawing has a colour then it is kept by decreasing it by burshing
                'white over, this is done by having alpha low'

                PixelColour = DrawBitmap.GetPixel(Width, Height)
                ' Every pixel keeps its RGB with alpha fixed at 100 out of 255, about 39% opacity.
                ' Partly transparent inputs are raised or lowered to this same level.
                Dim TempPixelColour As Color = Color.FromArgb(100, CType(PixelColour.R, Integer), CType(PixelColour.G, Integer), CType(PixelColour.B, Integer))
                BitmapCopy.SetPixel(Width, Height, TempPixelColour)
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        ImageGraphics.Dispose()
        ' The assignment only changes the local parameter; the caller's variable still refers to
        ' the unmodified original.
        DrawBitmap = BitmapCopy
        ImageGraphics = Graphics.FromImage(DrawBitmap)
        ImageGraphics.Dispose()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' White Black Embosing gives the drawing outline of a constrasting white and black colour.
    ''' </summary>
    ''' <param name="DrawBitmap">A bitmap file that will be outlined.</param>
    ''' <returns>Returns a white black outlined image.</returns>
    ''' <remarks></remarks>
    Public Shared Function WhiteBlackEmbose(ByVal DrawBitmap As Bitmap, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Turns every pixel pure white or pure black in place, based on the sum of all four ARGB
        ' channels, and returns the same bitmap.
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim Hue As Integer
        Dim PixelColour As Color
        Dim Saturate As Integer
        Dim Solidfy As Integer

        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'Get the colour value'
                'Take the value A and value R and convert to double for calculation'
                'Take the value G and value B and convert to double for calculation '
                'Add the two converted double values together saving to Sat for Saturate'
                'Add the two converted double values tpgrther saving to Sol for Solidfy'
                'Add the two values together with and if sat is equal to or greater than 510
                'then make the pixel white in order to solidfy.
                'Otherwise if below 510 then make the pixel black, this is due to when 510
                'is reached then require full heat saturation.'
                PixelColour = DrawBitmap.GetPixel(Width, Height)
                ' Val parses each byte's text back into a number, so this is just A + R and G + B
                ' as integers, each from 0 to 510.
                Saturate = Val(PixelColour.A.ToString) + Val(PixelColour.R.ToString)
                Solidfy = Val(PixelColour.G.ToString) + Val(PixelColour.B.ToString)
                Hue = Saturate + Solidfy
                ' The 510 threshold means an opaque pixel turns white when R + G + B is at least
                ' 255. For example (255, 100, 100, 100) sums to 555 and turns white, while (255,
                ' 80, 80, 80) sums to 495 and turns black. A fully transparent pixel needs RGB
                ' totalling 510. Either result is written opaque.
                If Hue >= 510 Then
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(255, 255, 255, 255))
                Else
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(255, 0, 0, 0))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Cartoonises only the pixels whose ARGB falls inside the tolerance box around at least one
    ''' colour in Colours, leaving the rest untouched, and works in place on DrawBitmap.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in an cartoon style")> _
    Public Shared Function CartoonModeOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim r, g, b As Integer
        r = 0 : g = 0 : b = 0
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'            
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ' The pixel is read once, before the colour loop, so every list entry is compared
                ' against the same original value.
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                ' An empty Colours list leaves LoopComparable False for every pixel, so this
                ' variant then changes nothing.
                For Each BitmapColour In Colours
                    ' Once a colour has matched, the remaining entries are skipped. Without this
                    ' guard a later non-matching entry would set LoopComparable back to False, and
                    ' only the last colour in the list would count.
                    If LoopComparable = True Then Continue For
                    ' The four channels are copied into integers so the comparison is made on
                    ' Integer values.
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    ' Each channel's bounds are the list colour minus LowTolerance and plus
                    ' HighTolerance, passed to CheckRange. For a list colour with R 200 and
                    ' tolerances Low 10 and High 20, the red bounds are 190 and 220. Alpha is
                    ' tested too, so a list colour with alpha 255 and small tolerances only
                    ' selects near-opaque pixels.
                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    ' A pixel counts as matching this colour only when all four channel checks
                    ' pass.
                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next
                ' Matching pixels are replaced with the opaque cartoon colour, so their alpha
                ' becomes 255.
                If LoopComparable = True Then DrawBitmap.SetPixel(Width, Height, CartooniseOnePixel(ThisColor))
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Inverts the colouring for a list of colours
    ''' </summary>
    ''' <param name="DrawBitmap">A image to invert colours on</param>
    ''' <param name="Colours">A list of colours to comapre pixels to</param>
    ''' <param name="HighTolerance">A tolerance value for higher range</param>
    ''' <param name="LowTolerance">A tolerance value for lower range</param>
    ''' <param name="ShowProgress">A boolean if </param>
    ''' <returns>Returns the image with the colours inverted</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Returns an image in an inverted color format")> _
    Public Shared Function InvertColouringOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Inverts RGB only for pixels matching any listed colour within the tolerances, using the
        ' same any-match loop as CartoonModeOnColours, in place.
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim r, g, b As Integer
        r = 0 : g = 0 : b = 0
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = True Then
                    r = 255 - ThisColor.R
                    g = 255 - ThisColor.G
                    b = 255 - ThisColor.B
                    ' Unlike InvertColouring, the pixel's original alpha is kept.
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(CType(ThisColor.A, Integer), r, g, b))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Greys only pixels that match a listed colour within the tolerances, in place, with the same
    ''' weights as MakeGrayscale.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in grayscale format")> _
    Public Shared Function MakeImageGrayscaleOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim GrayScale As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = True Then
                    ' With weights summing to 1.0 the value stays within 0..255; for example (100,
                    ' 200, 50) becomes 140.
                    GrayScale = ((0.3 * ThisColor.R + 0.5 * ThisColor.G + 0.2 * ThisColor.B))
                    If GrayScale >= 255 Then GrayScale = 255
                    ' Alpha comes straight from the source pixel.
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(ThisColor.A, GrayScale, GrayScale, GrayScale))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Applies the sepia matrix only to pixels matching a listed colour within the tolerances, in
    ''' place. Non-matching pixels keep their colours.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in sepia format but only skips the colour chosen")> _
    Public Shared Function MakeImageSepiaOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Steps through each pixel
        Dim BlueComponent As Integer
        Dim GreenComponent As Integer
        Dim RedComponent As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim LoopComparable As Boolean
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'        
        For H As Integer = 0 To ImageHeight
            'Bottom'
            For W As Integer = 0 To ImageWidth
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(W, H)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = True Then
                    'Middleft Reach down'
                    'for each colour component, if high white then do not sepia as turns yellow'
                    'for red green and blue the colour value is set before being calculated for the 
                    'making the colour a shade of yellow. The value is times by a number known for 
                    'red green and blue however that number may be above 255 so when 255 no more 
                    'yellow is in the calculated figure'
                    If ThisColor.R = 255 And ThisColor.G = 255 And ThisColor.B = 255 Then
                        RedComponent = 255
                        GreenComponent = 255
                        BlueComponent = 255
                    Else
                        ' Same matrix as MakeSepia; for example (100, 100, 100) becomes (135, 120,
                        ' 94).
                        RedComponent = CType(ThisColor.R * 0.393 + ThisColor.G * 0.769 + ThisColor.B * 0.189, Integer)
                        If RedComponent > 255 Then RedComponent = 255
                        GreenComponent = CType(ThisColor.R * 0.349 + ThisColor.G * 0.686 + ThisColor.B * 0.168, Integer)
                        If GreenComponent > 255 Then GreenComponent = 255
                        BlueComponent = CType(ThisColor.R * 0.272 + ThisColor.G * 0.534 + ThisColor.B * 0.131, Integer)
                        If BlueComponent > 255 Then BlueComponent = 255
                    End If
                    ' The source alpha is kept.
                    DrawBitmap.SetPixel(W, H, Color.FromArgb(ThisColor.A, RedComponent, GreenComponent, BlueComponent))
                End If
            Next W
            ProgressBar.MainProgressBar.Value = H
        Next H
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Lowers alpha to 100 only on matching pixels. Unlike WashoutImage, this writes into
    ''' DrawBitmap itself and returns it rather than a new bitmap.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image washed out")> _
    Public Shared Function WashoutImageOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim LoopComparable As Boolean
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then ProgressBar.Show()

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = True Then
                    ' RGB stays the same and only the opacity drops, for example an opaque match
                    ' ends at alpha 100.
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(100, CType(ThisColor.R, Integer), CType(ThisColor.G, Integer), CType(ThisColor.B, Integer)))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Applies the ARGB-sum black/white threshold only to matching pixels, in place; other pixels
    ''' are untouched.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in white black")> _
    Public Shared Function WhiteBlackEmboseOnColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim LoopComparable As Boolean
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then ProgressBar.Show()

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = True Then
                    'Get the colour value'
                    'Take the value A and value R and convert to double for calculation'
                    'Take the value G and value B and convert to double for calculation '
                    'Add the two converted double values together saving to Sat for Saturate'
                    'Add the two converted double values tpgrther saving to Sol for Solidfy'
                    'Add the two values together with and if sat is equal to or greater than 510
                    'then make the pixel white in order to solidfy.
                    'Otherwise if below 510 then make the pixel black, this is due to when 510
                    'is reached then require full heat saturation.'
                    Dim Sat As Integer
                    Dim Sol As Integer
                    Dim Hue As Integer
                    ' Same 510 threshold as WhiteBlackEmbose, so an opaque match with (100, 100,
                    ' 100) sums to 555 and becomes white.
                    Sat = Val(ThisColor.A.ToString) + Val(ThisColor.R.ToString)
                    Sol = Val(ThisColor.G.ToString) + Val(ThisColor.B.ToString)
                    Hue = Sat + Sol
                    If Hue >= 510 Then
                        DrawBitmap.SetPixel(Width, Height, Color.FromArgb(255, 255, 255, 255))
                    Else
                        DrawBitmap.SetPixel(Width, Height, Color.FromArgb(255, 0, 0, 0))
                    End If
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Inverse of CartoonModeOnColours: pixels matching a listed colour are kept and every other
    ''' pixel is cartoonised. An empty list therefore cartoonises the whole image.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in an cartoon style")> _
    Public Shared Function CartoonModeSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then ProgressBar.Show()

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                ' Pixels that matched no colour are cartoonised; they become opaque because
                ' CartooniseOnePixel returns named colours.
                If LoopComparable = False Then
                    'Set the colours for rgb to set colours in order to cartoon '
                    DrawBitmap.SetPixel(Width, Height, CartooniseOnePixel(ThisColor))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Inverts every pixel that does not match a listed colour, in place, keeping alpha. With an
    ''' empty list the whole image is inverted.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in an inverted color format")> _
    Public Shared Function InvertColouringSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim r, g, b As Integer
        r = 0 : g = 0 : b = 0
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = False Then
                    r = 255 - ThisColor.R
                    g = 255 - ThisColor.G
                    b = 255 - ThisColor.B
                    ' The source alpha is kept.
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(CType(ThisColor.A, Integer), r, g, b))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Greys every pixel outside the listed colours, leaving matching pixels in colour, in place.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in grayscale format")> _
    Public Shared Function MakeImageGrayscaleSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim LoopComparable As Boolean
        Dim GrayScale As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then ProgressBar.Show()

        'Top'        
        For Height As Integer = 0 To ImageHeight
            'Bottom'
            For Width As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(Width, Height)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = False Then
                    GrayScale = ((0.3 * ThisColor.R + 0.5 * ThisColor.G + 0.2 * ThisColor.B))
                    If GrayScale >= 255 Then GrayScale = 255
                    ' Grey from the 0.3/0.5/0.2 weights with the original alpha.
                    DrawBitmap.SetPixel(Width, Height, Color.FromArgb(CType(ThisColor.A, Integer), GrayScale, GrayScale, GrayScale))
                End If
            Next Width
            ProgressBar.MainProgressBar.Value = Height
        Next Height
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Applies sepia to every pixel that does not match a listed colour, so the chosen colours
    ''' stand out in their original hue. It works in place.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in sepia format but only skips the colour chosen")> _
    Public Shared Function MakeImageSepiaSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' Steps through each pixel
        Dim BlueComponent As Integer
        Dim GreenComponent As Integer
        Dim RedComponent As Integer
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim LoopComparable As Boolean
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        'Top'        
        For H As Integer = 0 To ImageHeight
            'Bottom'
            For W As Integer = 0 To ImageWidth
                ' The pixel is read before the reset, unlike the sibling methods; the order has no
                ' effect because both happen before the colour loop.
                ThisColor = DrawBitmap.GetPixel(W, H)
                LoopComparable = False
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = False Then

                    'Middleft Reach down'
                    'for each colour component, if high white then do not sepia as turns yellow'
                    'for red green and blue the colour value is set before being calculated for the 
                    'making the colour a shade of yellow. The value is times by a number known for 
                    'red green and blue however that number may be above 255 so when 255 no more 
                    'yellow is in the calculated figure'
                    If ThisColor.R = 255 And ThisColor.G = 255 And ThisColor.B = 255 Then
                        RedComponent = 255
                        GreenComponent = 255
                        BlueComponent = 255
                    Else
                        ' Same rounding and clamping as MakeSepia, so pure white stays white and
                        ' other colours take the sepia tint.
                        RedComponent = CType(ThisColor.R * 0.393 + ThisColor.G * 0.769 + ThisColor.B * 0.189, Integer)
                        If RedComponent > 255 Then RedComponent = 255
                        GreenComponent = CType(ThisColor.R * 0.349 + ThisColor.G * 0.686 + ThisColor.B * 0.168, Integer)
                        If GreenComponent > 255 Then GreenComponent = 255
                        BlueComponent = CType(ThisColor.R * 0.272 + ThisColor.G * 0.534 + ThisColor.B * 0.131, Integer)
                        If BlueComponent > 255 Then BlueComponent = 255
                    End If
                    DrawBitmap.SetPixel(W, H, Color.FromArgb(CType(ThisColor.A, Integer), RedComponent, GreenComponent, BlueComponent))
                End If
            Next W
            ProgressBar.MainProgressBar.Value = H
        Next H
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Drops alpha to 100 on every pixel that does not match a listed colour, in place, leaving
    ''' matching colours fully visible.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image washed out")> _
    Public Shared Function WashoutImageSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim PixelColour As Color
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim LoopComparable As Boolean
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then ProgressBar.Show()
        For H As Integer = 0 To ImageHeight
            'Bottom'
            For W As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                'If the drawing has a colour then it is kept by decreasing it by burshing
                'white over, this is done by having alpha low'
                ThisColor = DrawBitmap.GetPixel(W, H)
                LoopComparable = False
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next
                ' Non-matching pixels keep their RGB at alpha 100; matching pixels are not
                ' written.
                If LoopComparable = False Then DrawBitmap.SetPixel(W, H, Color.FromArgb(100, CType(ThisColor.R, Integer), CType(ThisColor.G, Integer), CType(ThisColor.B, Integer)))
            Next W
            ProgressBar.MainProgressBar.Value = H
        Next H
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Applies the black/white threshold to every pixel outside the listed colours, in place;
    ''' matching pixels keep their colour.
    ''' </summary>
    <System.ComponentModel.Description("Returns an image in white black")> _
    Public Shared Function WhiteBlackEmboseSkippingColours(ByVal DrawBitmap As Bitmap, ByVal Colours As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim ImageWidth As Integer = DrawBitmap.Width - 1
        Dim ImageHeight As Integer = DrawBitmap.Height - 1
        Dim ThisColor As System.Drawing.Color
        Dim LoopComparable As Boolean
        Dim ProgressBar As New PRILANEXProgressBar
        ProgressBar.Text = "Progress - Imaging"
        ProgressBar.MainProgressBar.Maximum = DrawBitmap.Height

        If ShowProgress = True Then
            ProgressBar.Show()
        End If
        For H As Integer = 0 To ImageHeight
            'Bottom'
            For W As Integer = 0 To ImageWidth
                'MiddleLeft Reach across'
                'Middleft Reach down'
                LoopComparable = False
                ThisColor = DrawBitmap.GetPixel(W, H)
                For Each BitmapColour In Colours
                    If LoopComparable = True Then Continue For
                    Dim Compare(3) As Integer
                    Compare(0) = ThisColor.A
                    Compare(1) = ThisColor.R
                    Compare(2) = ThisColor.G
                    Compare(3) = ThisColor.B

                    Dim AConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(0), BitmapColour.A - LowTolerance, BitmapColour.A + HighTolerance)
                    Dim RConduranceLow As Boolean = SYVERELImageFunctions.CheckRange(Compare(1), BitmapColour.R - LowTolerance, BitmapColour.R + HighTolerance)
                    Dim GConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(2), BitmapColour.G - LowTolerance, BitmapColour.G + HighTolerance)
                    Dim BConduranceUp As Boolean = SYVERELImageFunctions.CheckRange(Compare(3), BitmapColour.B - LowTolerance, BitmapColour.B + HighTolerance)

                    If AConduranceLow = True And RConduranceLow = True And GConduranceUp = True And BConduranceUp = True Then
                        LoopComparable = True
                    Else
                        LoopComparable = False
                    End If
                Next

                If LoopComparable = False Then
                    'Get the colour value'
                    'Take the value A and value R and convert to double for calculation'
                    'Take the value G and value B and convert to double for calculation '
                    'Add the two converted double values together saving to Sat for Saturate'
                    'Add the two converted double values tpgrther saving to Sol for Solidfy'
                    'Add the two values together with and if sat is equal to or greater than 510
                    'then make the pixel white in order to solidfy.
                    'Otherwise if below 510 then make the pixel black, this is due to when 510
                    'is reached then require full heat saturation.'
                    Dim Sat As Integer
                    Dim Sol As Integer
                    Dim Hue As Integer
                    ' The sum of all four channels decides the result, so for an opaque pixel only
                    ' R + G + B of at least 255 gives white.
                    Sat = Val(ThisColor.A.ToString) + Val(ThisColor.R.ToString)
                    Sol = Val(ThisColor.G.ToString) + Val(ThisColor.B.ToString)
                    Hue = Sat + Sol
                    If Hue >= 510 Then
                        DrawBitmap.SetPixel(W, H, Color.FromArgb(255, 255, 255, 255))
                    Else
                        DrawBitmap.SetPixel(W, H, Color.FromArgb(255, 0, 0, 0))
                    End If
                End If
            Next W
            ProgressBar.MainProgressBar.Value = H
        Next H
        ProgressBar.Close()
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Returns the average colour of the pixels where the size is given
    ''' </summary>
    ''' <param name="Size">The size of the blur</param>
    ''' <param name="imageSize">The size of the image being blured</param>
    ''' <param name="PixelX">The X location to the blur</param>
    ''' <param name="PixelY">The Y location to the blur</param>
    ''' <param name="DrawBitmap">The image being blurred</param>
    ''' <returns>Returns an average color which is used to blur the image</returns>
    ''' <remarks></remarks>
    Private Shared Function Average(ByVal Size As Size, ByVal imageSize As SizeF, ByVal PixelX As Integer, ByVal PixelY As Integer, ByVal DrawBitmap As Bitmap) As Color
        'get all the pixels within the box formed by size  
        Dim pixelsToAverage As New ArrayList
        ' A fresh copy of the whole bitmap is made on every call and pixels are read from it, so
        ' the work per call grows with the image size as well as the window size.
        Dim Drawbitmaps As New Bitmap(DrawBitmap)
        ' The window reaches CInt(Size / 2) pixels each side of the centre. CInt rounds halves to
        ' even, so widths 3 and 5 both give a reach of 2 and a 5-pixel span, while width 7 rounds
        ' 3.5 up to 4 and gives 9.
        For X As Integer = PixelX - CInt(Size.Width / 2) To PixelX + CInt(Size.Width / 2)
            For Y As Integer = PixelY - CInt(Size.Height / 2) To PixelY + CInt(Size.Height / 2)
                ' Positions outside the image are skipped rather than clamped, so near an edge
                ' fewer pixels are averaged. At (0, 0) with a 5x5 window only the 3x3 block from 0
                ' to 2 is used.
                If X >= 0 And X < imageSize.Width And (Y >= 0 And Y < imageSize.Height) Then
                    pixelsToAverage.Add(Drawbitmaps.GetPixel(X, Y))
                End If
            Next
        Next
        'average them 
        Dim totalAlpha As Integer = 0
        Dim totalR As Integer = 0
        Dim totalG As Integer = 0
        Dim totalB As Integer = 0
        ' All four channels, alpha included, are averaged, so blurring softens transparency as
        ' well as colour.
        For Each col As Color In pixelsToAverage
            totalAlpha += col.A
            totalR += col.R
            totalG += col.G
            totalB += col.B
        Next
        ' Each channel's total is divided by the number of collected pixels and rounded with CInt,
        ' which keeps the results within 0..255 because they are averages of byte values.
        Return Color.FromArgb(CInt(totalAlpha / pixelsToAverage.Count), CInt(totalR / pixelsToAverage.Count), CInt(totalG / pixelsToAverage.Count), CInt(totalB / pixelsToAverage.Count))
    End Function

    ''' <summary>
    ''' Returns a new blurred bitmap and leaves DrawBitmap unchanged. With alphaEdgesOnly set, only
    ''' pixels that are not fully opaque are averaged, which softens anti-aliased or transparent
    ''' edges and leaves solid areas sharp.
    ''' </summary>
    Public Shared Function BlurImage(ByVal DrawBitmap As Bitmap, ByVal alphaEdgesOnly As Boolean, ByVal blurSize As Size, Optional ByVal ShowProgress As Boolean = False) As Image
        ' Results go into a copy while Average reads from the original, so an already blurred
        ' pixel never feeds into its neighbours' averages.
        Dim newImage As New Bitmap(DrawBitmap)
        Dim progressBar As New PRILANEXProgressBar
        progressBar.Text = "Progress - Imaging"
        progressBar.MainProgressBar.Maximum = DrawBitmap.Height
        If ShowProgress = True Then progressBar.Show()

        'Loop for height'
        For Y As Integer = 0 To newImage.Height - 1
            'Loop fox width and apply blur methods if chosen'
            For X As Integer = 0 To newImage.Width - 1
                ' Every pixel is blurred when the edges-only flag is off.
                If alphaEdgesOnly = False Then
                    newImage.SetPixel(X, Y, Average(blurSize, newImage.PhysicalDimension, X, Y, DrawBitmap))
                Else
                    ' The alpha test reads newImage at the current pixel, which has not been
                    ' written yet and still equals the source value.
                    If newImage.GetPixel(X, Y).A <> 255 Then
                        newImage.SetPixel(X, Y, Average(blurSize, newImage.PhysicalDimension, X, Y, DrawBitmap))
                    End If
                End If
                ' DoEvents runs once per pixel so pending window messages, including repaints of
                ' the progress display, are processed during the long loop.
                System.Windows.Forms.Application.DoEvents()
            Next
            ' Value is incremented once per row, so it reaches exactly Maximum, the image height,
            ' after the final row.
            progressBar.MainProgressBar.Value += 1
        Next
        progressBar.Close()
        ' The caller owns the returned bitmap; the temporary copies made inside Average are
        ' separate objects.
        Return newImage
    End Function
End Class
