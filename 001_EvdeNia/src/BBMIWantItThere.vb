' Replaces the pixels of a bitmap whose colour lies within a tolerance of one or more reference
' colours, filling them with a fade over a back image, a solid colour, transparency, the matching
' pixels of another bitmap or a gradient. Each mode tests a pixel channel by channel through
' CheckRange, using a window from the pixel's channel minus LowTolerance to plus HighTolerance.
' IWantItThereTransparentMode hands off to IWantItThereColourMode, and the basic and gradient
' modes call it first and then draw the result over their background on a new bitmap. The colour,
' advanced and special modes write into DrawBitmap itself and return that same object. Every
' method builds a progress object, shows it only when ShowProgress is set, and closes it before a
' normal return.
Imports EvdeNia.SYVERELImageFunctions

Public Class BBMIWantItThere

#Region "Transparent Image"

    ''' <summary>
    ''' Composites DrawBitmap onto the back image pixel by pixel and leaves DrawBitmap unchanged. A
    ''' pixel that passes the four-channel test keeps its RGB but takes an alpha equal to the gap
    ''' between its RGB average and that of ColourToCompare, so near matches become nearly
    ''' see-through. Any other pixel is drawn in its own colour. Without UseDynamicResize, GDI+
    ''' clips pixels that fall outside the back image.
    ''' </summary>
    Public Shared Function IWantItThereAlphaMode(ByVal DrawBitmap As Bitmap, ByVal ColourToCompare As Color, ByVal BackImage As Image, ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, ByVal UseDynamicResize As Boolean, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        ' G starts on a bitmap of BackImage's size with BackImage drawn on it; with UseDynamicResize
        ' both are replaced by a bitmap of DrawBitmap's size with BackImage stretched over it.
        Dim BackBitmap As New Bitmap(BackImage.Width, BackImage.Height)
        Dim G As Graphics = Graphics.FromImage(BackBitmap)
        If UseDynamicResize Then
            G.Dispose()
            BackBitmap.Dispose()
            BackBitmap = New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
            G = Graphics.FromImage(BackBitmap)
            G.DrawImage(BackImage, 0, 0, DrawBitmap.Width, DrawBitmap.Height)
        Else
            G.DrawImage(BackImage, 0, 0, BackImage.Width, BackImage.Height)
        End If
        G.CompositingMode = Drawing2D.CompositingMode.SourceOver
        Dim LowY As Integer = DrawBitmap.Height - 1
        Dim LowX As Integer = DrawBitmap.Width - 1
        Dim CompareTarget As Integer
        Dim HighTemp As Integer
        Dim LowTemp As Integer
        Dim CurrentPixel As Color
        ' Val returns Doubles, so the average is rounded when it is stored as an Integer. For
        ' example, (10, 20, 31) sums to 61, and 61 / 3 = 20.33 is stored as 20.
        CompareTarget = ((Val(ColourToCompare.R.ToString) + Val(ColourToCompare.G.ToString) + Val(ColourToCompare.B.ToString)) / 3)
        ' The progress object is built even when ShowProgress is False, so the per-row Value
        ' updates and the final Close work in both cases.
        Dim IWantItThereProgressBar As New PRILANEXProgressBar
        With IWantItThereProgressBar
            .Text = "Progress - Imaging"
            .MainProgressBar.Maximum = DrawBitmap.Height
            If ShowProgress Then
                .Show()
            End If
        End With
        For aPosY As Integer = 0 To LowY
            For aPosX As Integer = 0 To LowX
                CurrentPixel = DrawBitmap.GetPixel(aPosX, aPosY)
                HighTemp = ((Val(CurrentPixel.R.ToString) + Val(CurrentPixel.G.ToString) + Val(CurrentPixel.B.ToString)) / 3)
                ' LowTemp is the absolute difference of the two averages, so it stays between 0
                ' and 255 and is a legal alpha for Color.FromArgb. With a white ColourToCompare
                ' (average 255) and a pixel of (250, 250, 250), LowTemp is 5.
                If CompareTarget > HighTemp Then
                    LowTemp = CompareTarget - HighTemp
                Else
                    LowTemp = HighTemp - CompareTarget
                End If
                Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                ' The window is centred on the pixel, not on the reference colour. With a pixel R
                ' of 100, LowTolerance 10 and HighTolerance 5, the reference R is checked against
                ' 90 to 105.
                Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                          CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                          CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                          CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                If RGBAC(0) And RGBAC(1) And RGBAC(2) And RGBAC(3) Then
                    ' A 1 by 1 ellipse drawn with a one-pixel pen paints around this pixel, and
                    ' under SourceOver a low alpha lets the back image show through.
                    Using aPen As New Pen(Color.FromArgb(LowTemp, CurrentPixel))
                        G.DrawEllipse(aPen, New Rectangle(aPosX, aPosY, 1, 1))
                    End Using
                Else
                    Using aPen As New Pen(CurrentPixel)
                        G.DrawEllipse(aPen, New Rectangle(aPosX, aPosY, 1, 1))
                    End Using
                End If
            Next
            IWantItThereProgressBar.MainProgressBar.Value = aPosY
        Next
        IWantItThereProgressBar.Close()
        G.Dispose()
        Return BackBitmap
    End Function

    ''' <summary>
    ''' Sets each pixel of DrawBitmap that passes the four-channel test against any colour in
    ''' ColoursToCompare to BackColour, in place. An empty list leaves the bitmap unchanged. If an
    ''' exception occurs, the progress object is closed if it exists and the exception is rethrown.
    ''' </summary>
    Public Shared Function IWantItThereColourMode(ByVal DrawBitmap As Bitmap, ByVal BackColour As Color, ByVal ColoursToCompare As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim IWantItThereProgressBar As PRILANEXProgressBar = Nothing
        Try
            Dim LowY As Integer = DrawBitmap.Height - 1
            Dim LowX As Integer = DrawBitmap.Width - 1
            IWantItThereProgressBar = New PRILANEXProgressBar
            With IWantItThereProgressBar
                .Text = "Progress - Imaging"
                .MainProgressBar.Maximum = DrawBitmap.Height
                If ShowProgress Then
                    .Show()
                End If
            End With
            For aPosY As Integer = 0 To LowY
                For aPosX As Integer = 0 To LowX
                    For Each aCurrentColour As Color In ColoursToCompare
                        Dim RGBA() As Integer = {aCurrentColour.A, aCurrentColour.R, aCurrentColour.G, aCurrentColour.B}
                        ' The pixel is reread for each reference colour, so after an earlier
                        ' colour has replaced it with BackColour, later colours are tested against
                        ' BackColour.
                        Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aPosY)
                        Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                                  CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                                  CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                                  CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                        If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                            DrawBitmap.SetPixel(aPosX, aPosY, BackColour)
                        End If
                    Next
                Next
                IWantItThereProgressBar.MainProgressBar.Value = aPosY
            Next
            IWantItThereProgressBar.Close()
            Return DrawBitmap
        Catch ex As Exception
            If IWantItThereProgressBar IsNot Nothing Then IWantItThereProgressBar.Close()
            Throw
        End Try
    End Function

#End Region

#Region "Basic Image"

    ''' <summary>
    ''' Makes matching pixels of DrawBitmap transparent, which alters the caller's bitmap. It then
    ''' draws BackBitmap and, on top of it, the changed DrawBitmap into a new bitmap of DrawBitmap's
    ''' size.
    ''' </summary>
    Public Shared Function IWantItThereBasicImageMode(ByVal DrawBitmap As Bitmap, ByVal BackBitmap As Bitmap, ByVal ColoursToCompare As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, ByVal UseDynamicResize As Boolean, ByVal ShowProgress As Boolean) As Bitmap
        DrawBitmap = IWantItThereTransparentMode(DrawBitmap, ColoursToCompare, HighTolerance, LowTolerance, ShowProgress)
        Dim ABitmap As New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        Dim G As Graphics = G.FromImage(ABitmap)
        G.CompositingMode = Drawing2D.CompositingMode.SourceOver
        ' Without UseDynamicResize, the back image is drawn at its own size from the top-left
        ' corner, so any part beyond the result is cut off and any uncovered area keeps the new
        ' bitmap's initial pixels.
        If UseDynamicResize Then
            G.DrawImage(BackBitmap, 0, 0, DrawBitmap.Width, DrawBitmap.Height)
        Else
            G.DrawImage(BackBitmap, 0, 0)
        End If
        ' The image is drawn after the background, so under SourceOver the background shows only
        ' through the image's transparent pixels.
        G.DrawImage(DrawBitmap, 0, 0, DrawBitmap.Width, DrawBitmap.Height)
        G.Dispose()
        Return ABitmap
    End Function

#End Region

#Region "Advanced Image"

    ''' <summary>
    ''' Replaces each pixel of DrawBitmap that passes the four-channel test against ColourToCompare
    ''' with the pixel at the same coordinates in the resized BackBitmap. It writes into DrawBitmap
    ''' and returns that same object.
    ''' </summary>
    Public Shared Function IWantItThereAdvancedImageMode(ByVal DrawBitmap As Bitmap, ByVal BackBitmap As Bitmap, ByVal ColourToCompare As Color, ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim IWantItThereProgressBar As PRILANEXProgressBar = Nothing
        Try
            ' Pixels are copied from BackBitmap at the same coordinates, so the resized BackBitmap
            ' must cover DrawBitmap's whole area; otherwise GetPixel throws and the Catch closes
            ' the progress form and passes the exception on.
            BackBitmap = ReturnThumbnail(BackBitmap, DrawBitmap.Width, DrawBitmap.Height)
            Dim LowY As Integer = DrawBitmap.Height - 1
            Dim LowX As Integer = DrawBitmap.Width - 1
            IWantItThereProgressBar = New PRILANEXProgressBar
            With IWantItThereProgressBar
                .Text = "Progress - Imaging"
                .MainProgressBar.Maximum = DrawBitmap.Height
                If ShowProgress Then
                    .Show()
                End If
            End With
            For aPosY As Integer = 0 To LowY
                For aPosX As Integer = 0 To LowX
                    Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                    Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aPosY)
                    Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                              CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                              CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                              CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                    If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                        ' A match takes the background pixel's whole colour, including its alpha,
                        ' with no blending, while unmatched pixels keep their values.
                        DrawBitmap.SetPixel(aPosX, aPosY, BackBitmap.GetPixel(aPosX, aPosY))
                    End If
                Next
                IWantItThereProgressBar.MainProgressBar.Value = aPosY
            Next
            IWantItThereProgressBar.Close()
            Return DrawBitmap
        Catch ex As Exception
            If IWantItThereProgressBar IsNot Nothing Then IWantItThereProgressBar.Close()
            Throw
        End Try
    End Function

#End Region

#Region "Gradient Image"

    ''' <summary>
    ''' Fills a bitmap of DrawBitmap's size with a linear gradient from Color1 to Color2, makes
    ''' matching pixels of DrawBitmap transparent, and draws the changed image over the gradient
    ''' into a new bitmap. The caller's DrawBitmap is altered by the transparency step, and the
    ''' intermediate graphics, brush and gradient bitmap are disposed.
    ''' </summary>
    Public Shared Function IWantItThereGradientMode(ByVal DrawBitmap As Bitmap, ByVal ColoursToCompare As List(Of Color), ByVal Color1 As Color, ByVal Color2 As Color, ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, ByVal GradientMode As Drawing2D.LinearGradientMode, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim FinalBitmap As New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        Dim G As Graphics = Graphics.FromImage(FinalBitmap)
        '=========Create Gradient==========================================
        Dim aRectangle As New Rectangle(0, 0, DrawBitmap.Width, DrawBitmap.Height)
        Dim LGB As New Drawing2D.LinearGradientBrush(aRectangle, Color1, Color2, GradientMode)
        G.FillRectangle(LGB, aRectangle)
        '=========Remove Background From Image=============================
        DrawBitmap = IWantItThereTransparentMode(DrawBitmap, ColoursToCompare, HighTolerance, LowTolerance, ShowProgress)
        Dim TempBitmap As New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        Dim G1 As Graphics = Graphics.FromImage(TempBitmap)
        G1.CompositingMode = Drawing2D.CompositingMode.SourceOver
        ' The gradient is drawn first and the image second, so the gradient shows only where the
        ' image's pixels are transparent.
        G1.DrawImage(FinalBitmap, 0, 0, DrawBitmap.Width, DrawBitmap.Height)
        G1.DrawImage(DrawBitmap, 0, 0, DrawBitmap.Width, DrawBitmap.Height)
        G1.Dispose()
        G.Dispose()
        LGB.Dispose()
        FinalBitmap.Dispose()
        Return TempBitmap
    End Function

#End Region

#Region "Special Functions"

    ''' <summary>
    ''' Calls the colour mode with Color.Transparent as the replacement, so matching pixels are
    ''' overwritten in DrawBitmap itself.
    ''' </summary>
    Public Shared Function IWantItThereTransparentMode(ByVal DrawBitmap As Bitmap, ByVal ColoursToCompare As List(Of Color), ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Return IWantItThereColourMode(DrawBitmap, Color.Transparent, ColoursToCompare, HighTolerance, LowTolerance, ShowProgress)
    End Function

    ''' <summary>
    ''' Clears matching runs that touch the edges rather than every match. Each scan starts at an
    ''' edge, replaces consecutive matching pixels with BackColour, and stops at the first pixel
    ''' that fails the test. The passes run left to right per row, bottom up per column, right to
    ''' left per row, then bottom up per column again. Later passes retest pixels already set to
    ''' BackColour, so a run continues through them only if BackColour itself passes the test
    ''' against ColourToCompare.
    ''' </summary>
    Public Shared Function IWantItThereSpecialMode(ByVal DrawBitmap As Bitmap, ByVal BackColour As Color, ByVal ColourToCompare As Color, ByVal HighTolerance As Integer, ByVal LowTolerance As Integer, Optional ByVal ShowProgress As Boolean = False) As Bitmap
        Dim LowY As Integer = DrawBitmap.Height - 1
        Dim LowX As Integer = DrawBitmap.Width - 1
        Dim IWantItThereProgressBar As New PRILANEXProgressBar
        With IWantItThereProgressBar
            .Text = "Progress - Imaging"
            .MainProgressBar.Maximum = 4
            If ShowProgress Then
                .Show()
            End If
        End With
        Dim aPosY As Integer
        Dim aPosX As Integer
        ' Exit For leaves only the inner column loop, so each row is scanned from column 0 until
        ' its first non-matching pixel.
        For aPosY = 0 To LowY
            For aPosX = 0 To LowX
                Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aPosY)
                Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                          CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                          CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                          CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                    DrawBitmap.SetPixel(aPosX, aPosY, BackColour)
                Else
                    Exit For
                End If
            Next
        Next
        aPosY -= 1
        aPosX = 0
        ' The loop stops when aPosX reaches LowX, so this pass skips the last column, and the
        ' inner loop stops before row 0, so that row is never tested here.
        Do While aPosX <> LowX
            aPosY = LowY
            Do While aPosY <> 0
                Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aPosY)
                Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                          CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                          CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                          CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                    DrawBitmap.SetPixel(aPosX, aPosY, BackColour)
                    aPosY = aPosY - 1
                Else
                    Exit Do
                End If
            Loop
            aPosX = aPosX + 1
        Loop
        For aLineY As Integer = 0 To LowY
            aPosX = LowX
            ' The scan stops before column 0, so that column is never tested in this right-to-left
            ' pass.
            Do While aPosX <> 0
                Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aLineY)
                Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                          CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                          CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                          CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                    DrawBitmap.SetPixel(aPosX, aLineY, BackColour)
                Else
                    Exit Do
                End If
                aPosX = aPosX - 1
            Loop
        Next
        aPosY = LowY
        ' aPosY is reset to the bottom row for each column, so every column is scanned from the
        ' bottom edge.
        For aPosX = 0 To LowX
            aPosY = LowY
            ' Unlike the first bottom-up pass, this one also covers the last column, and it
            ' likewise never tests row 0.
            Do While aPosY <> 0
                Dim RGBA() As Integer = {ColourToCompare.A, ColourToCompare.R, ColourToCompare.G, ColourToCompare.B}
                Dim CurrentPixel As Color = DrawBitmap.GetPixel(aPosX, aPosY)
                Dim RGBAC() As Boolean = {CheckRange(RGBA(0), CurrentPixel.A - LowTolerance, CurrentPixel.A + HighTolerance), _
                                          CheckRange(RGBA(1), CurrentPixel.R - LowTolerance, CurrentPixel.R + HighTolerance), _
                                          CheckRange(RGBA(2), CurrentPixel.G - LowTolerance, CurrentPixel.G + HighTolerance), _
                                          CheckRange(RGBA(3), CurrentPixel.B - LowTolerance, CurrentPixel.B + HighTolerance)}
                If RGBAC(0) = True And RGBAC(1) = True And RGBAC(2) = True And RGBAC(3) = True Then
                    DrawBitmap.SetPixel(aPosX, aPosY, BackColour)
                    aPosY = aPosY - 1
                Else
                    Exit Do
                End If
            Loop
        Next
        IWantItThereProgressBar.Close()
        Return DrawBitmap
    End Function

#End Region

End Class
