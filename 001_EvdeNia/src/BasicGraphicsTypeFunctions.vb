' Bitmap effects built on GDI+ drawing and per-pixel GetPixel/SetPixel, plus a toolstrip renderer
' and a frame generator. The reflection routine draws an image above a vertically mirrored copy,
' fades the copy row by row, crops the working margin and blends the seam. The gradient routine
' paints a vertical two-colour gradient and copies it into the source wherever a source pixel
' matches a colour within a tolerance. The tracking routine returns one frame per step, each frame
' showing the background with the track image placed further along one axis. The renderer makes
' toolstrips borderless and, outside drop-downs, transparent with black path-drawn text.
Imports System.Drawing.Drawing2D
Imports System
Imports System.Drawing
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class SYVERELObseleteImageFunctions
    <System.ComponentModel.Description("The older code for image reflect is less than 10% efficient of the next programming model")> _
    Public Function ImageReflect(ByVal DrawBitmap As Image, ByVal SpacingBetweenImageAndReflection As Integer, ByVal ReflectPercentage As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        'PreCheck 
        Dim lstWhtCol As New Collections.Generic.List(Of Color)
        lstWhtCol.Add(Color.Transparent)
        ' The input is first run through IWantItThereColourMode with white and a list holding only
        ' Transparent, and every later step reads the image it returns rather than the caller's
        ' original.
        DrawBitmap = BBMIWantItThere.IWantItThereColourMode(DrawBitmap, Color.White, lstWhtCol, 1, 1, False)


        Dim strTrans As String = Color.Transparent.ToString
        Dim strWhite As String = Color.White.ToString

        'output the Reflection height
        If ReflectPercentage > 100 Then ReflectPercentage = 100
        ' Working on a copy lets the flip below leave DrawBitmap as it is, since its height still
        ' fixes the row where the reflection starts.
        Dim clonedBitmap As New Bitmap(DrawBitmap)
        Dim Thecount As Integer = 0
        Dim reflectionHeight As Integer = CInt(DrawBitmap.Height * ReflectPercentage / 100)
        Dim reflectionBitmap As New Bitmap(DrawBitmap.Width + 10, DrawBitmap.Height + reflectionHeight + SpacingBetweenImageAndReflection)
        Dim graphicCanvas As Graphics = Graphics.FromImage(reflectionBitmap)
        graphicCanvas.DrawImage(clonedBitmap, 0, 0, clonedBitmap.Width, clonedBitmap.Height)
        ' Rotate180FlipX is a vertical mirror. The mirrored copy is drawn at full height from the
        ' reflection row, and the canvas bottom clips it to reflectionHeight rows, so only the
        ' part nearest the original's bottom edge shows.
        clonedBitmap.RotateFlip(RotateFlipType.Rotate180FlipX)
        ' Starting at DrawBitmap.Height plus the spacing leaves that many untouched rows of the
        ' new bitmap's transparent background between image and reflection.
        graphicCanvas.DrawImage(clonedBitmap, 0, DrawBitmap.Height + SpacingBetweenImageAndReflection, clonedBitmap.Width, clonedBitmap.Height)
        graphicCanvas.Dispose()
        clonedBitmap.Dispose()

        'Optimize for subtle transparency
        Dim TransValue As Integer = 200
        ' Alpha starts at 200 and drops by 2 once every currentMath+1 rows. Example: height 400
        ' gives currentMath 2, so the counter cycles 0, 1, 2 and alpha falls every third row; up
        ' to 100 pixels high CInt gives 0, so alpha falls every row and reaches 0 after 100 rows.
        Dim currentMath As Integer = CInt(DrawBitmap.Height / 200)
        'prepare the progress bar
        Dim ProgForm As New PRILANEXProgressBar
        If ShowProgress Then
            ProgForm.Text = "Progress - Imaging"
            ProgForm.MainProgressBar.Maximum = reflectionBitmap.Height
            ProgForm.Show()
        End If
        'run the code for the reflection
        For i As Integer = DrawBitmap.Height + SpacingBetweenImageAndReflection To reflectionBitmap.Height - 1
            If Thecount = currentMath Then
                Thecount = 0
                TransValue = TransValue - 2
            Else
                Thecount += 1
            End If
            For x As Integer = 0 To reflectionBitmap.Width - 1
                Dim CurPixelCol As Color = reflectionBitmap.GetPixel(x, i)

                'For tp reflect the image must be smoothed after for avoid the Threshold of the transparency
                Dim CurPixelString As String = reflectionBitmap.GetPixel(x, i).ToString()
                ' Pixels whose string form equals that of Color.Transparent or Color.White are
                ' written back as those named colours instead of being faded.
                If CurPixelString = strTrans Then
                    reflectionBitmap.SetPixel(x, i, Color.Transparent)
                ElseIf CurPixelString = strWhite Then
                    reflectionBitmap.SetPixel(x, i, Color.White)
                Else
                    ' The decrement above has no lower bound, and Color.FromArgb rejects an alpha
                    ' below 0, so the value is clamped before use.
                    If TransValue < 0 Then TransValue = 0
                    Dim NewPixelColor1 As Color = Color.FromArgb(TransValue, CInt(CurPixelCol.R), CInt(CurPixelCol.G), CInt(CurPixelCol.B))
                    reflectionBitmap.SetPixel(x, i, NewPixelColor1)
                End If

            Next
            ProgForm.MainProgressBar.Value = i
        Next
        ProgForm.Close()

        ' Drawing at full size onto a narrower bitmap clips the extra 10 columns.
        Dim newbitmap2 As New Bitmap(reflectionBitmap.Width - 10, reflectionBitmap.Height)
        Dim graphicCanvas2 As Graphics = Graphics.FromImage(newbitmap2)
        graphicCanvas2.DrawImage(reflectionBitmap, 0, 0, reflectionBitmap.Width, reflectionBitmap.Height)
        graphicCanvas2.Dispose()
        reflectionBitmap.Dispose()

        'smoothing out the edge of the reflection
        If SpacingBetweenImageAndReflection > 0 Then

            ' Any out-of-range row, such as when the reflection is under 11 rows tall, silently
            ' ends the blend and keeps the rows already rewritten.
            Try
                ' The seam blend covers 21 rows, from 10 above the reflection start to 10 below
                ' it. Alpha starts from the reflection's first left pixel, falls by 15 for j 0 to
                ' 10 and rises by 15 for j 11 to 20, clamped to 0..255. Example: starting alpha
                ' 200 goes 185, 170 and on down to 35 at j=10, then 50 and on up to 185 at j=20.
                Dim ImagePos As Integer = newbitmap2.GetPixel(0, DrawBitmap.Height + SpacingBetweenImageAndReflection).A
                For j As Integer = 0 To 20

                    If j > (20 \ 2) Then
                        ImagePos = ImagePos + 15
                        If ImagePos > 255 Then ImagePos = 255
                    Else
                        ImagePos = ImagePos - 15
                        If ImagePos < 0 Then ImagePos = 0
                    End If
                    For X As Integer = 0 To newbitmap2.Width - 1
                        Dim ThisPixCol As Color = newbitmap2.GetPixel(X, j + (DrawBitmap.Height + SpacingBetweenImageAndReflection) - 10)
                        ' Every pixel in a seam row gets the same alpha, replacing the fade from
                        ' the earlier pass while keeping its RGB.
                        Dim NewPixelColor As Color = Color.FromArgb(ImagePos, CInt(ThisPixCol.R), CInt(ThisPixCol.G), CInt(ThisPixCol.B))
                        newbitmap2.SetPixel(X, j + (DrawBitmap.Height + SpacingBetweenImageAndReflection) - 10, NewPixelColor)
                    Next
                Next
            Catch ex As Exception

            End Try
        End If

        Return newbitmap2
    End Function


    ''' <summary>
    ''' Paints a top-to-bottom gradient from Color1 to Color2 on a canvas the size of DrawBitmap. It
    ''' then copies the gradient pixel into DrawBitmap at each position where all four channels of
    ''' ColourToCompare fall within Tolerance of the source pixel. DrawBitmap itself is modified and
    ''' returned, and on an outer failure the input comes back as it stands.
    ''' </summary>
    Public Shared Function IWantItThereBasicGradientMode(ByVal DrawBitmap As Bitmap, _
                                                ByVal ColourToCompare As Color, _
                                                ByVal Color1 As Color, _
                                                ByVal Color2 As Color, ByVal Tolerance As Integer) As Bitmap
        Try
            Dim AlphaPos As Boolean
            Dim RedPos As Boolean
            Dim GreenPos As Boolean
            Dim BluePos As Boolean
            Dim ColorArray As Integer()

            'Create a blank image
            Dim newbitmap As New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
            Dim graphicCanvas As Graphics = Graphics.FromImage(newbitmap)
            Dim area As Rectangle = New Rectangle(0, 0, DrawBitmap.Width, DrawBitmap.Height)
            Dim linearGradient As LinearGradientBrush = New LinearGradientBrush(area, Color1, Color2, LinearGradientMode.Vertical)
            graphicCanvas.FillRectangle(linearGradient, area)
            linearGradient.Dispose()
            graphicCanvas.Dispose()

            'correctly prepare the two image forms
            If newbitmap.Width > DrawBitmap.Width Then
                DrawBitmap = newbitmap.GetThumbnailImage(newbitmap.Width, DrawBitmap.Height, New Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), New System.IntPtr)
                If newbitmap.Height > DrawBitmap.Height Then
                    DrawBitmap = newbitmap.GetThumbnailImage(newbitmap.Width, newbitmap.Height, New Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), New System.IntPtr)
                End If
            ElseIf newbitmap.Height > DrawBitmap.Height Then
                DrawBitmap = newbitmap.GetThumbnailImage(DrawBitmap.Width, newbitmap.Height, New Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), New System.IntPtr)
            End If

            Dim MaxHeight As Integer = CInt(DrawBitmap.Height - 1)
            Dim MaxWidth As Integer = DrawBitmap.Width - 1

            For Heightval As Integer = 0 To MaxHeight
                For widthVal As Integer = 0 To MaxWidth
                    ' A failure on one pixel is swallowed so the scan carries on with the next.
                    Try
                        ColorArray = New Integer() {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}

                        Dim GradientCol As Color = newbitmap.GetPixel(widthVal, Heightval)
                        Dim OriginalPict As Color = DrawBitmap.GetPixel(widthVal, Heightval)


                        ' Each channel test pairs the compare colour's channel with a window
                        ' around the source pixel's channel; for example, source R 250 with
                        ' Tolerance 10 gives 240..260. The pixel is replaced only when all four
                        ' tests pass.
                        AlphaPos = SYVERELImageFunctions.CheckRange(ColorArray(0), OriginalPict.A - Tolerance, OriginalPict.A + Tolerance)
                        RedPos = SYVERELImageFunctions.CheckRange(ColorArray(1), OriginalPict.R - Tolerance, OriginalPict.R + Tolerance)
                        GreenPos = SYVERELImageFunctions.CheckRange(ColorArray(2), OriginalPict.G - Tolerance, OriginalPict.G + Tolerance)
                        BluePos = SYVERELImageFunctions.CheckRange(ColorArray(3), OriginalPict.B - Tolerance, OriginalPict.B + Tolerance)
                        If (AlphaPos And RedPos And GreenPos And BluePos) Then
                            DrawBitmap.SetPixel(widthVal, Heightval, GradientCol)
                        End If

                    Catch ex As Exception

                    End Try
                Next
            Next
            newbitmap.Dispose()
            Return DrawBitmap
        Catch ex As Exception
            Return DrawBitmap
        End Try

    End Function


End Class
Public Class SYVERELObseleteToolBarFunctions
    
    ''' <summary>
    ''' System-style renderer that draws no border and, outside drop-downs, clears the background to
    ''' transparent and fills text as black outlines. The two properties switch base rendering back
    ''' on for the background and the text separately.
    ''' </summary>
    Public Class ToolbarRendererCustomised
        Inherits ToolStripSystemRenderer
        Public Property GiveBackground As Boolean
        Public Property GiveForeColor As Boolean
        Protected Overloads Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            '// Do nothing here for a totally borderless toolstrip
        End Sub

        Protected Overloads Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            If e.ToolStrip.IsDropDown Or GiveBackground Then
                MyBase.OnRenderToolStripBackground(e)
            Else                                   '// outside of the DropDown we make everything Transparent
                e.Graphics.Clear(Color.Transparent)
            End If
        End Sub
        Protected Overrides Sub OnRenderItemText(ByVal e As ToolStripItemTextRenderEventArgs)
            If e.ToolStrip.IsDropDown Or GiveForeColor Then
                MyBase.OnRenderItemText(e)
            Else                                   '// outside of the DropDown the Text is filled in black
                Dim gp As New GraphicsPath()

                ' The text becomes a path at the item font size plus 2, anchored at the text
                ' rectangle's top-left, so it can be filled with high-quality smoothing. The path
                ' is disposed once filled.
                gp.AddString(e.Text, e.TextFont.FontFamily, e.TextFont.Style, e.TextFont.Size + 2, _
                   e.TextRectangle.Location, New StringFormat())
                e.Graphics.SmoothingMode = SmoothingMode.HighQuality
                e.Graphics.FillPath(Brushes.Black, gp)
                gp.Dispose()
            End If
        End Sub
        Protected Overrides Sub OnRenderOverflowButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            ' A selected button gets a faint navy wash, alpha 20 of 255, under the arrow.
            If e.Item.Selected Then
                e.Graphics.Clear(Color.FromArgb(20, Color.Navy))
            End If

            Dim arrowBounds As Rectangle = Rectangle.Empty

            ' The 9 by 5 arrow sits at the left in right-to-left layouts and near the right
            ' otherwise. Example: a 16 by 25 left-to-right item gets bounds (4, 9, 9, 5), and the
            ' bar drawn above it runs from x 6 to 10 at y 7.
            If e.Item.RightToLeft = RightToLeft.Yes Then
                arrowBounds = New Rectangle(0, e.Item.Height - 8, 9, 5)
            Else
                arrowBounds = New Rectangle(e.Item.Width - 12, e.Item.Height - 16, 9, 5)
            End If

            DrawArrow(New ToolStripArrowRenderEventArgs(e.Graphics, e.Item, arrowBounds, SystemColors.ControlText, _
               ArrowDirection.Down))
            e.Graphics.DrawLine(System.Drawing.SystemPens.ControlText, arrowBounds.Right - 7, arrowBounds.Y - 2, arrowBounds.Right - 3, arrowBounds.Y - 2)
        End Sub

    End Class

End Class

Public Class SYVERELPaintrack
    ''' <summary>
    ''' Shared by every call. Each TrackSystem call resets it to the track image's size, then
    ''' replaces it on every step and disposes the previous one.
    ''' </summary>
    Private Shared rBitmap As Bitmap
    ''' <summary>
    ''' Returns one full-background frame per step, with TrackImage drawn at that step's position.
    ''' XAxis picks which coordinate moves; the other stays fixed at Point1's value. Each frame is a
    ''' new bitmap that the caller owns.
    ''' </summary>
    Public Shared Function TrackSystem(ByVal Background As Image, ByVal TrackImage As Image, _
                                       ByVal Point1 As Point, ByVal Point2 As Point, _
                                       ByVal XAxis As Boolean, Optional ByVal JumpSize As Integer = 0, _
                                       Optional ByVal ImageResize As Integer = 0) As Collections.Generic.List(Of Image)
        Dim JumpSizeCounter As Integer = 0
        Dim Images As New Collections.Generic.List(Of Image)
        If XAxis = True Then
            '//Point1.X variable as the first point and the new image point
            '//Point2.X variable as the second point and the end of the tracking
            rBitmap = New Bitmap(CInt(TrackImage.Width), CInt(TrackImage.Height))
            ' A JumpSize of 0 steps by the track image's width, so placements touch without
            ' overlapping. Example: Point1.X 0, Point2.X 100 and width 30 give frames at 0, 30, 60
            ' and 90.
            If JumpSize = 0 Then
                JumpSizeCounter = TrackImage.Width
            Else
                JumpSizeCounter = JumpSize
            End If
            ' With a positive step and Point2.X below Point1.X, the body never runs and an empty
            ' list is returned.
            For New0Point As Integer = Point1.X To Point2.X Step JumpSizeCounter

                'load the background image as a bitmap
                Dim newbitmap As New Bitmap(Background.Width, Background.Height)
                Dim graphicCanvas As Graphics = Graphics.FromImage(newbitmap)
                graphicCanvas.DrawImage(Background, 0, 0, newbitmap.Size.Width, newbitmap.Size.Height)
                '//place the picture
                graphicCanvas.DrawImage(TrackImage, New0Point, Point1.Y)
                graphicCanvas.Dispose()

                ' Each step grows the shared bitmap by ImageResize in both dimensions and redraws
                ' TrackImage scaled into it. The frames added to Images are drawn from TrackImage
                ' itself, not from this bitmap.
                Dim nextBitmap As New Bitmap(rBitmap.Width + ImageResize, rBitmap.Height + ImageResize)
                rBitmap.Dispose()
                rBitmap = nextBitmap
                Dim rGraphics As Graphics = Graphics.FromImage(rBitmap)
                rGraphics.DrawImage(TrackImage, 0, 0, rBitmap.Width, rBitmap.Height)
                rGraphics.Dispose()
                'Return the result
                Images.Add(newbitmap)
            Next
            Return Images
        Else
            'track by Y axis
            '//Point1.Y variable as the first point and the new image point
            '//Point2.Y variable as the second point and the end of the tracking
            rBitmap = New Bitmap(CInt(TrackImage.Width), CInt(TrackImage.Height))
            ' Same stepping as the X branch, except that the image height is the default step and
            ' Point1.X stays fixed.
            If JumpSize = 0 Then
                JumpSizeCounter = TrackImage.Height
            Else
                JumpSizeCounter = JumpSize
            End If
            For New0Point As Integer = Point1.Y To Point2.Y Step JumpSizeCounter

                'load the background image as a bitmap
                Dim newbitmap As New Bitmap(Background.Width, Background.Height)
                Dim graphicCanvas As Graphics = Graphics.FromImage(newbitmap)
                graphicCanvas.DrawImage(Background, 0, 0, newbitmap.Size.Width, newbitmap.Size.Height)
                graphicCanvas.DrawImage(TrackImage, Point1.X, New0Point)
                graphicCanvas.Dispose()

                Dim nextBitmap As New Bitmap(rBitmap.Width + ImageResize, rBitmap.Height + ImageResize)
                rBitmap.Dispose()
                rBitmap = nextBitmap
                Dim rGraphics As Graphics = Graphics.FromImage(rBitmap)
                rGraphics.DrawImage(TrackImage, 0, 0, rBitmap.Width, rBitmap.Height)
                rGraphics.Dispose()

                'Return the result
                Images.Add(newbitmap)
            Next
            Return Images
        End If
    End Function
End Class
