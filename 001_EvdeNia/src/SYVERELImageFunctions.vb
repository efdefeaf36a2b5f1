Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Media
Imports System.Drawing.Imaging
Imports System.IO
Imports System.ComponentModel
Imports ObneTor


Public Class SYVERELImageFunctions

    ''' <summary>
    ''' Selects which drawing routine ShapeIt calls: the first six values go to drawers that take an
    ''' extra integer of 8 and two brushes, while Line and Curve go to drawers that take a pen of
    ''' width 8.
    ''' </summary>
    Public Enum ShapeType
        Rectangle = 0
        Triangle = 1
        Circle = 2
        Arrow = 3
        Star = 4
        RoundRectangle = 5
        Line = 6
        Curve = 7
    End Enum


    ''' <summary>
    ''' Paints a diagonal white sheen onto the bitmap passed in and returns that same bitmap. The
    ''' gradient runs from opaque white at the starting corner to fully transparent white at the
    ''' opposite one, and is first rendered into the scratch bitmap bm, which serves as a colour
    ''' lookup for the per-pixel path below. Forwards picks the top-left to bottom-right direction;
    ''' any other DiagonalGradientType value picks the top-right to bottom-left one.
    ''' </summary>
    Public Shared Function AddDiagonalShine(ByVal Bitmap As Bitmap, ByVal Type As SYVERELStylesAndTypes.DiagonalGradientType) As Image
        Dim TheGraphics As Graphics = Graphics.FromImage(Bitmap)
        Dim bm As Bitmap = New Bitmap(Bitmap.Width, Bitmap.Height)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim Frect As Rectangle = New Rectangle(0, 0, Bitmap.Width, Bitmap.Height)
        Dim col1 As Color = Color.FromArgb(255, Color.White)
        Dim col2 As Color = Color.FromArgb(0, Color.White)
        ' This brush is replaced in both branches below; only the one chosen by Type is used for
        ' drawing.
        Dim br As LinearGradientBrush = New LinearGradientBrush(Frect, col1, col2, LinearGradientMode.ForwardDiagonal)
        If Type = SYVERELStylesAndTypes.DiagonalGradientType.Forwards Then
            br = New LinearGradientBrush(Frect, col1, col2, LinearGradientMode.ForwardDiagonal)
        Else
            br = New LinearGradientBrush(Frect, col1, col2, LinearGradientMode.BackwardDiagonal)
        End If
        g.FillRectangle(br, Frect)
        ' Images wider or taller than 500 pixels skip the per-pixel loop and get the gradient in a
        ' single fill blended over the whole image, transparent pixels included; a 600 x 400 image
        ' takes this branch, a 500 x 500 one does not.
        If Bitmap.Width > 500 Or Bitmap.Height > 500 Then
            TheGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
            TheGraphics.FillRectangle(br, Frect)
        Else
            Dim Xpos As Integer
            Dim Ypos As Integer
            For Xpos = 0 To bm.Width - 1
                For Ypos = 0 To bm.Height - 1


                    ' Only pixels with alpha of at least 200 receive the sheen, so transparent or
                    ' mostly transparent areas keep their look; a pixel with alpha 199 is left
                    ' untouched.
                    If Bitmap.GetPixel(Xpos, Ypos).A >= 200 Then

                        ' The pen takes the gradient colour sampled from bm at the same position,
                        ' and that colour's alpha blends the mark over the original, strongest
                        ' near the opaque corner.
                        TheGraphics.DrawEllipse(New Pen(bm.GetPixel(Xpos, Ypos)), New Rectangle(Xpos, Ypos, 1, 1))
                    End If

                Next
            Next
        End If
        Return Bitmap
    End Function

    ''' <summary>
    ''' Adds a fixed offset to each colour channel of every pixel, in place on DrawBitmap, keeping
    ''' alpha. Offsets above 255 are capped first and each resulting channel is capped at 255, so a
    ''' pixel with R = 200 and Red = 80 ends with R = 255. Offsets are not bounded from below: a
    ''' negative offset that takes a channel under 0 makes Color.FromArgb throw an
    ''' ArgumentException.
    ''' </summary>
    Public Shared Function AddValuesToIndividualColors(ByVal DrawBitmap As Bitmap, ByVal Red As Integer, ByVal Green As Integer, ByVal Blue As Integer) As Image
        If Red > 255 Then Red = 255
        If Green > 255 Then Green = 255
        If Blue > 255 Then Blue = 255

        Dim G As Graphics = Graphics.FromImage(DrawBitmap)

        For Ypos As Integer = 0 To DrawBitmap.Height - 1
            For Xpos As Integer = 0 To DrawBitmap.Width - 1

                Dim OldColour As Color = DrawBitmap.GetPixel(Xpos, Ypos)

                Dim aR3 As Integer = OldColour.R + Red
                If aR3 > 255 Then aR3 = 255
                Dim aG3 As Integer = OldColour.G + Green
                If aG3 > 255 Then aG3 = 255
                Dim aB3 As Integer = OldColour.B + Blue
                If aB3 > 255 Then aB3 = 255

                Dim NewColour2 As New Color
                NewColour2 = Color.FromArgb(OldColour.A, aR3, aG3, aB3)
                DrawBitmap.SetPixel(Xpos, Ypos, NewColour2)

            Next
        Next

        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Divides by the factors that SetIntensity multiplies by, over a rectangle of the bitmap, in
    ''' place: the channel or channels named by c are divided by 0.9 and the others by 0.3, each
    ''' capped at 255, and alpha is kept. Pixels whose named channel or channels are already 250 or
    ''' more are set to black instead. The rectangle runs from startPos to endPos inclusive, and an
    ''' endPos of zero means the last column or row. With no declared return type the result is an
    ''' Object holding the changed bitmap.
    ''' </summary>
    Public Shared Function AntiIntensity(ByVal DrawBitmap As Bitmap, ByVal c As SYVERELStylesAndTypes.ColourType, Optional ByVal startPosX As Integer = 0, Optional ByVal startPosY As Integer = 0, Optional ByVal endPosX As Integer = 0, Optional ByVal endPosY As Integer = 0)
        ' r, g and b live outside the loops, so a ColourType other than the six handled below
        ' leaves them at the previous pixel's values, or 0 for the first pixel.
        Dim b, g, r, startPosXX As Integer
        If endPosX = 0 Then
            startPosXX = DrawBitmap.Width - 1
        Else
            startPosXX = endPosX
        End If
        Dim startPosYY As Integer
        If endPosY = 0 Then
            startPosYY = DrawBitmap.Height - 1
        Else
            startPosYY = endPosY
        End If

        ' With start and end both at zero every row and column is visited; a start beyond the end
        ' visits nothing.
        For Ypos = startPosY To startPosYY
            For Xpos = startPosX To startPosXX
                Dim ColourIn As Color = DrawBitmap.GetPixel(Xpos, Ypos)

                ' For Red, a pixel (90, 60, 30) becomes (100, 200, 100), since 90 / 0.9 = 100, 60
                ' / 0.3 = 200 and 30 / 0.3 = 100; a G of 90 would give 300 and be capped at 255.
                If c = SYVERELStylesAndTypes.ColourType.Red Then
                    If ColourIn.R >= 250 And ColourIn.R <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.9
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.3
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.3
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Green Then
                    If ColourIn.G >= 250 And ColourIn.G <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.3
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.9
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.3
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Blue Then
                    If ColourIn.B >= 250 And ColourIn.B <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.3
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.3
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.9
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Yellow Then
                    ' Yellow, Magenta and Cyan test two channels, and a pixel turns black only
                    ' when both named channels are 250 or more, e.g. (255, 252, 0) for Yellow.
                    If ColourIn.R >= 250 And ColourIn.R <= 255 And ColourIn.G >= 250 And ColourIn.G <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.9
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.9
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.3
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Magenta Then
                    If ColourIn.R >= 250 And ColourIn.R <= 255 And ColourIn.B >= 250 And ColourIn.B <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.9
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.3
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.9
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Cyan Then
                    If ColourIn.B >= 250 And ColourIn.B <= 255 And ColourIn.G >= 250 And ColourIn.G <= 255 Then
                        r = 0
                        g = 0
                        b = 0
                    Else
                        r = ColourIn.R / 0.3
                        If r > 255 Then r = 255
                        g = ColourIn.G / 0.9
                        If g > 255 Then g = 255
                        b = ColourIn.B / 0.9
                        If b > 255 Then b = 255
                    End If
                End If

                ' Alpha is carried over from the source pixel, whereas SetIntensity writes each
                ' processed pixel fully opaque.
                DrawBitmap.SetPixel(Xpos, Ypos, Color.FromArgb(ColourIn.A, r, g, b))
            Next
        Next

        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Returns the mean red, green and blue over every pixel as an opaque colour; alpha plays no
    ''' part, so a fully transparent pixel still pulls the mean towards its stored RGB. For two
    ''' pixels (10, 20, 30) and (20, 40, 60) the sums 30, 60 and 90 divided by 2 give (15, 30, 45).
    ''' </summary>
    Public Shared Function AverageColours(ByVal DrawBitmap As Bitmap) As Color
        Dim bValT As Integer
        Dim gValT As Integer
        Dim AverageColour As Color
        Dim PixelCount As Integer
        Dim rValT As Integer
        For Xpos As Integer = 0 To DrawBitmap.Width - 1
            For Ypos As Integer = 0 To DrawBitmap.Height - 1
                Dim PixelColour As Color = DrawBitmap.GetPixel(Xpos, Ypos)
                rValT += PixelColour.R
                gValT += PixelColour.G
                bValT += PixelColour.B
            Next
        Next
        PixelCount = DrawBitmap.Width * DrawBitmap.Height
        ' The / operator divides in Double and the value is rounded to the nearest Integer on
        ' assignment, halves going to the even neighbour, so a mean of 12.5 is stored as 12.
        rValT = rValT / PixelCount
        gValT = gValT / PixelCount
        bValT = bValT / PixelCount
        AverageColour = Color.FromArgb(255, rValT, gValT, bValT)
        Return AverageColour
    End Function

    ''' <summary>
    ''' Returns the opaque average of the up to eight pixels around PointIn; the pixel at PointIn
    ''' itself is not counted. Each neighbour is read in its own Try block, so one outside the
    ''' bitmap makes GetPixel throw, is skipped and does not raise px6, which counts the neighbours
    ''' actually read. At the corner (0, 0) only (1, 0), (0, 1) and (1, 1) exist, so px6 ends at 3.
    ''' </summary>
    Public Shared Function AveragePixels(ByVal DrawBitmap As Bitmap, ByVal PointIn As Point) As Color
        Dim bValB As Integer = 0
        Dim gValB As Integer = 0
        Dim rValB As Integer = 0
        Dim px6 As Integer
        ' The three reads in a block use the same coordinates, so either the first read throws and
        ' no sum changes, or all three succeed along with the count.
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y - 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y - 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y - 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y - 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y - 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y - 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y - 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y - 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y - 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y).R
            gValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y).G
            bValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y).R
            gValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y).G
            bValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y + 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y + 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X - 1, PointIn.Y + 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y + 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y + 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X, PointIn.Y + 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        Try
            rValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y + 1).R
            gValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y + 1).G
            bValB += DrawBitmap.GetPixel(PointIn.X + 1, PointIn.Y + 1).B
            px6 += 1
        Catch ex As Exception

        End Try
        ' px6 is zero when no neighbour exists, as on a 1 x 1 bitmap; 0 / 0 then gives NaN, and
        ' converting NaN to Integer throws an OverflowException.
        rValB = rValB / px6
        gValB = gValB / px6
        bValB = bValB / px6
        Dim NewColour2 As Color = Color.FromArgb(255, rValB, gValB, bValB)
        Return NewColour2
    End Function


    ''' <summary>
    ''' Applies one set of edits to every top-level file of one type in Directory and saves each
    ''' result in a Batch Edited subfolder, returning False only when Directory does not exist and
    ''' True otherwise, even when no file matched. Each file goes through load, optional resizing to
    ''' Width x Height, the selected effects in a fixed order, rotation, corner rounding and a save
    ''' in OutputType. The optional date range filters files by the date from GetImageTakenDate or,
    ''' failing that, the file's creation time.
    ''' </summary>
    Public Shared Function BatchEditImage(ByVal Directory As String, ByVal Filetype As SYVERELStylesAndTypes.FileTypeExtension, ByVal Grayscale As Boolean, ByVal Sepia As Boolean, ByVal Cartoon As Boolean, ByVal InvertColour As Boolean, ByVal RoundedCorners As Boolean, ByVal Washout As Boolean, ByVal WhiteBlackEmbosed As Boolean, ByVal Rotation As RotateFlipType, ByVal ReflectImage As Boolean, ByVal ShowMessage As Boolean, ByVal OutputType As SYVERELStylesAndTypes.FileTypeExtension, Optional ByVal IntensityType As SYVERELStylesAndTypes.ColourType = SYVERELStylesAndTypes.ColourType.None, Optional ByVal Width As Integer = 0, Optional ByVal Height As Integer = 0, Optional ByVal DateRangeStart As DateTime = #1/1/1000#, Optional ByVal DateRangeEnd As DateTime = #1/1/1000#, Optional ByVal ShowProgress As Boolean = False) As Boolean
        If My.Computer.FileSystem.DirectoryExists(Directory) = True Then
            ' Anything other than JPG, BMP or PNG is searched as .bif, so the input type chooses
            ' both the search pattern and whether the BIF loader is used below.
            Dim Extension As String = ".jpg"
            If Filetype = SYVERELStylesAndTypes.FileTypeExtension.JPG Then
                Extension = ".jpg"
            ElseIf Filetype = SYVERELStylesAndTypes.FileTypeExtension.BMP Then
                Extension = ".bmp"
            ElseIf Filetype = SYVERELStylesAndTypes.FileTypeExtension.PNG Then
                Extension = ".png"
            Else
                Extension = ".bif"
            End If
            ' Created before the listing; CreateDirectory does nothing when the folder exists, and
            ' since the search is top-level only, files saved there by an earlier run are not read
            ' again.
            My.Computer.FileSystem.CreateDirectory(Directory & "\Batch Edited")
            Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchTopLevelOnly, "*" & Extension)
            Dim x As String
            Dim f As FileInfo
            Dim ReturnBitmap As Image
            Dim BIFobj As ObneTor.BBEBIFSerials
            Dim NewBIFtagVal As Boolean
            Dim Graphic As Graphics
            Dim Bitmapp As Bitmap
            Dim Graphic2 As Graphics
            Dim Bitmapp2 As Bitmap
            Dim BIFobj2 As ObneTor.BBEBIFSerials
            Dim NewBIFtagVal2 As Boolean
            For Each x In files
                f = My.Computer.FileSystem.GetFileInfo(x)
                Dim ImgTakenTimeDateString As String
                Dim ImgTakenTimeDate As DateTime = DateRangeEnd
                Try
                    ' The tag text has its colons and space turned into slashes before parsing;
                    ' any failure, such as a missing tag or an unparsable string, falls back to
                    ' the file's creation time.
                    ImgTakenTimeDateString = GetImageTakenDate(x)
                    ImgTakenTimeDateString = ImgTakenTimeDateString.Replace(":", "/").Replace(" ", "/")
                    ImgTakenTimeDate = SYVERELConversion.ReturnDateFromString(ImgTakenTimeDateString, True)
                Catch ex As Exception
                    ImgTakenTimeDate = f.CreationTime
                End Try
                Dim Proceed As Boolean
                ' Filtering applies only when start and end differ; with the default arguments
                ' both hold the same value and every file proceeds. The start bound is exclusive,
                ' while a date exactly equal to DateRangeEnd goes through the Else branch and
                ' proceeds: with a range from day 1 to day 31 of a month, photos from day 15 or
                ' exactly at the end value are edited, while ones exactly at the start value or
                ' after the end are skipped.
                If DateRangeStart <> DateRangeEnd And ImgTakenTimeDate <> DateRangeEnd Then
                    If ImgTakenTimeDate <= DateRangeStart Or ImgTakenTimeDate >= DateRangeEnd Then
                        Proceed = False
                    Else
                        Proceed = True
                    End If
                Else
                    Proceed = True
                End If
                If Proceed = True Then
                    ' EndsWith is case-sensitive, so a file found by the search with an upper-case
                    ' .BIF goes through Image.FromFile rather than the BIF loader.
                    If x.EndsWith(".bif") = True Then
                        BIFobj = New ObneTor.BBEBIFSerials
                        ' Resizing happens only when both Width and Height are non-zero; the
                        ' loaded image is stretched into a new bitmap of that size and then
                        ' disposed, so its aspect ratio is not kept.
                        If Height = 0 Or Width = 0 Then
                            ReturnBitmap = BIFobj.LoadBIF(x, "", "", "", NewBIFtagVal, Nothing, Nothing)
                        Else
                            ReturnBitmap = BIFobj.LoadBIF(x, "", "", "", NewBIFtagVal, Nothing, Nothing)
                            Bitmapp = New Bitmap(Width, Height)
                            Graphic = Graphics.FromImage(Bitmapp)
                            Graphic.DrawImage(ReturnBitmap, 0, 0, Width, Height)
                            ReturnBitmap.Dispose()
                            ReturnBitmap = Bitmapp
                        End If
                    Else
                        If Height = 0 Or Width = 0 Then
                            ' Image.FromFile keeps the source file open for as long as the loaded
                            ' image is alive.
                            ReturnBitmap = Image.FromFile(x)
                        Else
                            ReturnBitmap = Image.FromFile(x)
                            Bitmapp2 = New Bitmap(Width, Height)
                            Graphic2 = Graphics.FromImage(Bitmapp2)
                            Graphic2.DrawImage(ReturnBitmap, 0, 0, Width, Height)
                            ReturnBitmap.Dispose()
                            ReturnBitmap = Bitmapp2
                        End If
                    End If
                    ' The order is fixed: grayscale, sepia, cartoon, invert, washout, emboss,
                    ' reflection, colour intensity, rotation, then rounded corners, and each pass
                    ' receives the previous pass's output.
                    If Grayscale = True Then ReturnBitmap = SYVERELImageEffects.MakeGrayscale(ReturnBitmap, ShowProgress)
                    If Sepia = True Then ReturnBitmap = SYVERELImageEffects.MakeSepia(ReturnBitmap, ShowProgress)
                    If Cartoon = True Then ReturnBitmap = SYVERELImageEffects.CartoonMode(ReturnBitmap, ShowProgress)
                    If InvertColour = True Then ReturnBitmap = SYVERELImageEffects.InvertColouring(ReturnBitmap, ShowProgress)
                    If Washout = True Then ReturnBitmap = SYVERELImageEffects.WashoutImage(ReturnBitmap, ShowProgress)
                    If WhiteBlackEmbosed = True Then ReturnBitmap = SYVERELImageEffects.WhiteBlackEmbose(ReturnBitmap, ShowProgress)
                    If ReflectImage = True Then ReturnBitmap = SYVERELImageEffects.ImageReflect(ReturnBitmap, 100, ShowProgress)
                    ' UseHighPoints is True here, so near-black pixels are replaced by the pure
                    ' tint colour instead of being scaled.
                    If Not IntensityType = SYVERELStylesAndTypes.ColourType.None Then ReturnBitmap = SetIntensity(ReturnBitmap, IntensityType, True)
                    ' RotateFlip changes ReturnBitmap in place; RotateNoneFlipNone leaves it as it
                    ' is.
                    ReturnBitmap.RotateFlip(Rotation)
                    If RoundedCorners = True Then ReturnBitmap = RoundCorners(ReturnBitmap)
                    Dim FiletoSave As String = x
                    'Saving now.
                    FiletoSave = IO.Path.Combine(f.Directory.FullName, "Batch Edited", f.Name.Replace(f.Extension, Nothing))
                    ' The output type does not depend on the input type; any value other than BIF,
                    ' JPG or PNG is saved as BMP, and Image.Save replaces a file of the same name
                    ' already there.
                    If OutputType = SYVERELStylesAndTypes.FileTypeExtension.BIF Then
                        BIFobj2 = New ObneTor.BBEBIFSerials
                        BIFobj2.SaveBIF(ReturnBitmap, FiletoSave & ".bif", "", "", "", NewBIFtagVal2, Nothing, Nothing)
                    ElseIf OutputType = SYVERELStylesAndTypes.FileTypeExtension.JPG Then
                        ReturnBitmap.Save(FiletoSave & ".jpg", ImageFormat.Jpeg)
                    ElseIf OutputType = SYVERELStylesAndTypes.FileTypeExtension.PNG Then
                        ReturnBitmap.Save(FiletoSave & ".png", ImageFormat.Png)
                    Else
                        ReturnBitmap.Save(FiletoSave & ".bmp", ImageFormat.Bmp)
                    End If
                    ReturnBitmap.Dispose()
                End If
            Next
            If ShowMessage = True Then
                ' Answering Yes passes the folder path to Process.Start, which opens it in the
                ' Windows shell.
                Dim MsgBoxResult = MsgBox("Batch editor is finished working on the images. These images can be found here: " & vbCrLf & vbCrLf & Directory & "\Batch Edited" & vbCrLf & vbCrLf & "Would you like to go to this folder now?", MsgBoxStyle.YesNo)
                If MsgBoxResult = MsgBoxResult.Yes Then
                    Process.Start(Directory & "\Batch Edited")
                End If
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds a new, larger canvas with the image centred near the top on a thin frame and Caption
    ''' centred in white below it; the result is an Object and DrawBitmap is not changed. The canvas
    ''' adds 20% of the image width (10% each side) unless the caption is wider, and adds the
    ''' caption height plus 20% of the image height. For a 200 x 100 image and a caption measuring
    ''' 150 x 20 the canvas is 240 x 140, the image sits at (20, 10) and the caption at (45, 115).
    ''' </summary>
    Public Shared Function CreateImageWithCaption(ByVal DrawBitmap As Bitmap, ByVal Caption As String, ByVal FontToUse As Font, ByVal BackgroundColour As Color)
        Dim g As Graphics = Graphics.FromImage(DrawBitmap)
        ' A Graphics on the source is used only to measure the caption in FontToUse; ToSize
        ' truncates the measured size to whole pixels.
        Dim sizeOfString As Size = g.MeasureString(Caption, FontToUse).ToSize
        Dim ImageWidth As Integer = DrawBitmap.Width + (DrawBitmap.Width / 10 * 2)
        ' When the caption is wider, the canvas takes the caption width and the image stays
        ' centred, so the side margins grow beyond 10%.
        If ImageWidth < sizeOfString.Width Then ImageWidth = sizeOfString.Width
        Dim ImageHeight As Integer = DrawBitmap.Height + sizeOfString.Height + (DrawBitmap.Height / 10 * 2)
        Dim NewBitmap As Bitmap = New Bitmap(ImageWidth, ImageHeight)
        g = Graphics.FromImage(NewBitmap)
        g.Clear(BackgroundColour)
        ' The rectangle is 2 pixels larger than the image on every side and filled with the
        ' inverse of the background colour, which leaves a 2-pixel contrasting border once the
        ' image is drawn over it.
        g.FillRectangle(New SolidBrush(InvertColour(BackgroundColour)), New Rectangle(NewBitmap.Width / 2 - DrawBitmap.Width / 2 - 2, DrawBitmap.Height / 10 - 2, DrawBitmap.Width + 4, DrawBitmap.Height + 4))
        g.DrawImage(DrawBitmap, New Point(NewBitmap.Width / 2 - DrawBitmap.Width / 2, DrawBitmap.Height / 10))
        Dim EndOfImagePos As Integer = DrawBitmap.Height + (DrawBitmap.Height / 10)
        Dim Pointt As Point
        ' The caption is centred vertically in the strip between the image bottom, at 110% of the
        ' image height, and the canvas bottom.
        Pointt.Y = EndOfImagePos + ((NewBitmap.Height - EndOfImagePos) / 2 - sizeOfString.Height / 2)
        Pointt.X = NewBitmap.Width / 2 - sizeOfString.Width / 2
        g.DrawString(Caption, FontToUse, Brushes.White, Pointt)
        Return NewBitmap
    End Function
    ''' <summary>
    ''' Returns the circular crop from CirculateWithoutFrame with a ring in FrameColour over its
    ''' edge, so the output is square with side equal to the input's shorter side. The 5-pixel pen
    ''' is centred on an ellipse inset 5 pixels, so the ring covers about 2.5 to 7.5 pixels in from
    ''' the square's edge, over the boundary of the crop.
    ''' </summary>
    Public Shared Function CirculateWithFrame(ByVal DrawBitmap As Bitmap, ByVal FillColour As Brush, ByVal FrameColour As Color) As Image
        Dim BMP As Bitmap = New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        BMP = CirculateWithoutFrame(DrawBitmap, FillColour)
        Dim G As Graphics = Graphics.FromImage(BMP)
        G.SmoothingMode = SmoothingMode.AntiAlias
        G.CompositingQuality = Drawing2D.CompositingQuality.AssumeLinear
        G.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        G.DrawEllipse(New Pen(FrameColour, 5), New Rectangle(5, 5, BMP.Width - 10, BMP.Height - 10))
        Return BMP
    End Function
    ''' <summary>
    ''' Squashes the image into a square whose side is the shorter of width and height, stretching
    ''' rather than cropping, then paints an ellipse inset 5 pixels from each edge, first with
    ''' FillColour and then with the image as a texture. The corners stay transparent, and
    ''' FillColour shows only where the image itself is transparent. A 300 x 200 input gives a 200 x
    ''' 200 result holding a 190 x 190 circle at (5, 5).
    ''' </summary>
    Public Shared Function CirculateWithoutFrame(ByVal DrawBitmap As Bitmap, ByVal FillColour As Brush) As Image
        If DrawBitmap.Height > DrawBitmap.Width Then
            DrawBitmap = DynamicallyExpandImage(DrawBitmap, DrawBitmap.Width, DrawBitmap.Width)
        Else
            DrawBitmap = DynamicallyExpandImage(DrawBitmap, DrawBitmap.Height, DrawBitmap.Height)
        End If
        Dim ImageBrush As TextureBrush = New TextureBrush(DrawBitmap, Drawing2D.WrapMode.Clamp)
        Dim NewBMP As Bitmap = New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        Dim G As Graphics = Graphics.FromImage(NewBMP)
        G.SmoothingMode = SmoothingMode.AntiAlias
        G.CompositingQuality = Drawing2D.CompositingQuality.AssumeLinear
        G.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        G.FillEllipse(FillColour, New Rectangle(5, 5, DrawBitmap.Width - 10, DrawBitmap.Height - 10))
        G.FillEllipse(ImageBrush, New Rectangle(5, 5, DrawBitmap.Width - 10, DrawBitmap.Height - 10))
        Return NewBMP
    End Function

    ''' <summary>
    ''' Tests that num lies strictly between min and max; either bound itself fails, so
    ''' CheckRange(5, 5, 10) is False and CheckRange(6, 5, 10) is True.
    ''' </summary>
    Public Shared Function CheckRange(ByVal num As Single, ByVal min As Single, ByVal max As Single) As Boolean
        If num > min = True AndAlso num < max = True Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Fills a zigzag path in white over the bottom of ImageIn and returns ImageIn itself, changed
    ''' in place. The path steps WidthOfPeak pixels right at each point while y alternates between 5
    ''' and HeightOfPeak, and it is filled into a strip HeightOfPeak tall that is flipped left to
    ''' right before drawing. WidthOfPeak must be positive, since Counter only grows by it and the
    ''' loop would otherwise not end.
    ''' </summary>
    Public Shared Function ClipAtBottom(ByVal ImageIn As Image, Optional ByVal HeightOfPeak As Integer = 40, Optional ByVal WidthOfPeak As Integer = 20) As Bitmap
        Dim NewBitmap As New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim NewDrawPoint As Graphics = Graphics.FromImage(NewBitmap)
        Dim WorkBMP As Bitmap
        Dim WorkDP As Graphics
        NewDrawPoint.CompositingMode = CompositingMode.SourceCopy
        Dim CurvyFourPointsInTriangle As Drawing2D.GraphicsPath
        Dim CurvePoints As Point()()
        Dim ArrayPointOne As New Point(0, NewBitmap.Height - HeightOfPeak)
        CurvyFourPointsInTriangle = New Drawing2D.GraphicsPath
        Dim Counter As Integer = 0
        Dim PointTwo As Integer = HeightOfPeak
        Dim PointTwoArray As Point = New Point(Counter, PointTwo)
        CurvyFourPointsInTriangle.AddLine(ArrayPointOne, PointTwoArray)
        ' With the defaults, points come at x = 0, 20, 40 and so on with y = 5, 40, 5 and so on
        ' until x reaches the image width; a last line then runs to the right edge at the next
        ' alternate height.
        While Counter < NewBitmap.Width
            If PointTwo = 5 Then
                PointTwo = HeightOfPeak
            Else
                PointTwo = 5
            End If
            Dim NextArrayPoint As Point = New Point(Counter, PointTwo)
            CurvyFourPointsInTriangle.AddLine(ArrayPointOne, NextArrayPoint)
            ArrayPointOne = NextArrayPoint
            Counter += WidthOfPeak
        End While
        If PointTwo = 5 Then
            PointTwo = HeightOfPeak
        Else
            PointTwo = 5
        End If
        CurvyFourPointsInTriangle.AddLine(ArrayPointOne, New Point(ImageIn.Width, PointTwo))
        WorkBMP = New Bitmap(ImageIn.Width, HeightOfPeak)
        WorkDP = Graphics.FromImage(WorkBMP)
        WorkDP.FillPath(Brushes.White, CurvyFourPointsInTriangle)
        WorkBMP.RotateFlip(RotateFlipType.RotateNoneFlipX)
        Dim s As Graphics = Graphics.FromImage(ImageIn)
        ' The strip is drawn 10 pixels left of the image and 10 pixels wider, starting
        ' HeightOfPeak - 10 rows above the bottom, so its last 10 rows fall below the image; with
        ' the defaults only the bottom 30 rows of ImageIn are covered.
        s.DrawImage(WorkBMP, (-10), ImageIn.Height - (HeightOfPeak - 10), ImageIn.Width + 10, HeightOfPeak)

        Return ImageIn
    End Function

    ''' <summary>
    ''' Returns a copy of DrawBitmap with dashed grey lines every RulerPosPlus pixels in both
    ''' directions plus a border, leaving the input unchanged. The first line is at RulerPosPlus,
    ''' not 0, and the last may lie past the edge: a height of 100 with a step of 30 draws rows 30,
    ''' 60, 90 and 120. RulerPosPlus must be positive, or the While loops never pass the image size.
    ''' </summary>
    Public Shared Function CreateGrid(ByVal DrawBitmap As Bitmap, ByVal RulerPosPlus As Integer) As Bitmap
        'Adds a darker grey grid over an image with chosen intervals.
        Dim TopPoint As New Point(0, 0)
        Dim MyPen As Pen
        MyPen = New Pen(Color.Gray)
        MyPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Dim bit2 As Bitmap
        bit2 = New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        bit2 = New Bitmap(DrawBitmap)
        Dim graphics As Graphics = Graphics.FromImage(bit2)
        Dim RulerPos As Integer = 0
        While RulerPos < DrawBitmap.Height
            RulerPos = RulerPos + RulerPosPlus
            graphics.DrawLine(MyPen, 0, RulerPos, DrawBitmap.Width, RulerPos)
        End While
        Dim RulerPos2 As Integer = 0
        While RulerPos2 < DrawBitmap.Width
            RulerPos2 = RulerPos2 + RulerPosPlus
            graphics.DrawLine(MyPen, RulerPos2, 0, RulerPos2, DrawBitmap.Height)
        End While
        graphics.DrawRectangle(MyPen, New Rectangle(0, 0, DrawBitmap.Width - 1, DrawBitmap.Height - 1))
        Return bit2
    End Function

    ''' <summary>
    ''' Lays square thumbnails, each IndividualWidth square and stretched by GetThumbnailImage, in
    ''' rows of NumberGoingHorizontally with Spacing between them, centres a short last row, and can
    ''' place a stamp in the middle. The canvas is (IndividualWidth + Spacing) x
    ''' NumberGoingHorizontally + Spacing wide and the row count times IndividualWidth + 2 x Spacing
    ''' tall. The Images list passed in is shortened: items that do not fill a whole row are removed
    ''' from it.
    ''' </summary>
    Public Shared Function CreateLayerCake(ByVal Images As List(Of Image), ByVal NumberGoingHorizontally As Integer, ByVal IndividualWidth As Integer, ByVal Spacing As Integer, Optional ByVal StampImage As Image = Nothing) As Bitmap
        'NumberGoingHorizontally is used to set the number of images that go horizontally in a row.
        Dim IndividualWidthPlusSpacing As Integer = IndividualWidth + Spacing
        Dim NotEnoughForRow As New List(Of Image)
        Dim NumberOfRows As Single = Images.Count / NumberGoingHorizontally
        Dim NumberOfRows2 As Double = Images.Count / NumberGoingHorizontally
        Dim NumberOfRowsAsInteger As Integer = Fix(NumberOfRows2)
        ' Rounds the row count up: 7 images in rows of 3 give 2.33, Fix gives 2, and because 3
        ' differs from 3.33 the count becomes 3.
        If NumberOfRowsAsInteger + 1 <> NumberOfRows2 + 1 Then NumberOfRowsAsInteger = NumberOfRowsAsInteger + 1
        Dim HeightOfBitmap As Integer = NumberOfRowsAsInteger * (IndividualWidthPlusSpacing + Spacing)
        Dim NewBitmap As Bitmap = New Bitmap(IndividualWidthPlusSpacing * NumberGoingHorizontally + Spacing, HeightOfBitmap)
        Dim NewGraphics As Graphics = Graphics.FromImage(NewBitmap)
        NewGraphics.FillRectangle(Brushes.Transparent, New Rectangle(0, 0, NewBitmap.Width, NewBitmap.Height))
        ' Moves trailing images into NotEnoughForRow until the list divides evenly, taking them
        ' from the end, so with 8 images in rows of 3 the leftovers are image 8 and then image 7.
        While Images.Count Mod NumberGoingHorizontally <> 0
            NotEnoughForRow.Add(Images(Images.Count - 1))
            Images.RemoveAt(Images.Count - 1)
        End While
        Dim Current As Integer = 0
        Dim CurrentIndividual As Point
        Dim ProgressXAdd As Integer = 0
        Dim ProgressYAdd As Integer = 0
        ' Full rows fill left to right, top to bottom: thumbnail k goes to column k Mod
        ' NumberGoingHorizontally and row k \ NumberGoingHorizontally, each offset by Spacing.
        For ProgressThing = 0 To Images.Count - 1
            CurrentIndividual.X = Spacing + (ProgressXAdd * IndividualWidthPlusSpacing)
            CurrentIndividual.Y = Spacing + (ProgressYAdd * IndividualWidthPlusSpacing)
            Dim myCallback As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
            Dim myBitmap As Bitmap
            myBitmap = Images(ProgressThing).GetThumbnailImage(IndividualWidth, IndividualWidth, myCallback, Nothing)
            NewGraphics.DrawImage(myBitmap, CurrentIndividual)
            If ProgressXAdd = NumberGoingHorizontally - 1 Then
                ProgressXAdd = 0
                ProgressYAdd = ProgressYAdd + 1
            Else
                ProgressXAdd = ProgressXAdd + 1
            End If
        Next
        ' After the full rows ProgressXAdd is back at 0, so the leftovers are drawn from the left
        ' of a full-width strip. That strip is then placed as if a strip only as wide as the
        ' leftovers were being centred: with rows of 3, IndividualWidth 100 and Spacing 10, one
        ' leftover gives a canvas 340 wide, a WorkBitmap 110 wide and an offset of 115, so the
        ' thumbnail lands at x = 125.
        If Not NotEnoughForRow.Count = 0 Then
            Dim WorkBitmap As Bitmap
            Dim WorkBitmapGraphics As Graphics
            Dim WorkBitmap2 As Bitmap
            Dim WorkBitmapGraphics2 As Graphics
            WorkBitmap = New Bitmap(NotEnoughForRow.Count * IndividualWidthPlusSpacing, IndividualWidthPlusSpacing)
            WorkBitmapGraphics = Graphics.FromImage(WorkBitmap)
            WorkBitmap2 = New Bitmap(NewBitmap.Width, IndividualWidthPlusSpacing)
            WorkBitmapGraphics2 = Graphics.FromImage(WorkBitmap2)
            For Iterator = 0 To NotEnoughForRow.Count - 1
                CurrentIndividual.X = Spacing + (ProgressXAdd * IndividualWidthPlusSpacing)
                CurrentIndividual.Y = Spacing
                Dim myCallback As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                Dim myBitmap As Bitmap
                myBitmap = NotEnoughForRow.Item(Iterator).GetThumbnailImage(IndividualWidth, IndividualWidth, myCallback, Nothing)
                WorkBitmapGraphics2.DrawImage(myBitmap, CurrentIndividual)
                If ProgressXAdd = NumberGoingHorizontally - 1 Then
                    ProgressXAdd = 0
                Else
                    ProgressXAdd = ProgressXAdd + 1
                End If
            Next
            NewGraphics.DrawImage(WorkBitmap2, New Point(NewBitmap.Width / 2 - WorkBitmap.Width / 2, Spacing + (ProgressYAdd * IndividualWidthPlusSpacing)))
        End If
        ' The stamp sits on a white square of IndividualWidth centred on the canvas, inset 10
        ' pixels on each side, over whatever thumbnails are there.
        If Not StampImage Is Nothing Then
            Dim CoordinatesPlace As New Point
            CoordinatesPlace.X = (NewBitmap.Width / 2 - IndividualWidth / 2)
            CoordinatesPlace.Y = (NewBitmap.Height / 2 - IndividualWidth / 2)
            Dim TextBitmap As New Bitmap(IndividualWidth, IndividualWidth)
            Dim TextGraphics As Graphics = Graphics.FromImage(TextBitmap)
            TextGraphics.FillRectangle(Brushes.White, New Rectangle(0, 0, IndividualWidth, IndividualWidth))
            TextGraphics.DrawImage(StampImage, 10, 10, IndividualWidth - 20, IndividualWidth - 20)
            NewGraphics.DrawImage(TextBitmap, CoordinatesPlace.X, CoordinatesPlace.Y, IndividualWidth, IndividualWidth)
        End If
        Return NewBitmap
    End Function

    ''' <summary>
    ''' Draws each image at a random size and moves the cursor down and right by that size, so the
    ''' images run diagonally from the top-left corner of a canvas eight times MaxSize, and later
    ''' ones can fall partly or wholly outside it. Random.Next excludes its upper bound, so widths
    ''' range from MinSize.Width to MaxSize.Width - 1, and a MinSize larger than MaxSize makes Next
    ''' throw. The result is an Object.
    ''' </summary>
    Public Shared Function CreateLayerCollage(ByVal Images As List(Of Image), ByVal MaxSize As Size, ByVal MinSize As Size)
        Dim Bitmapp As Bitmap
        Bitmapp = New Bitmap(MaxSize.Width * 8, MaxSize.Height * 8)
        Dim TheGraphics As Graphics = Graphics.FromImage(Bitmapp)
        Dim CurrentLocation As New Point(0, 0)
        For Each image In Images
            Dim rx As New Random
            Dim randomHorizontal As Integer = rx.Next(MinSize.Width, MaxSize.Width)
            Dim randomVertical As Integer = rx.Next(MinSize.Height, MaxSize.Height)
            TheGraphics.DrawImage(image, CurrentLocation.X, CurrentLocation.Y, randomHorizontal, randomVertical)
            CurrentLocation.X = CurrentLocation.X + randomHorizontal
            CurrentLocation.Y = CurrentLocation.Y + randomVertical
        Next
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Places the first eight images, each stretched to Size, around a MainSize canvas: index 0 at
    ''' top centre, 1 upper left, 2 right middle, 3 lower right, 4 bottom centre, 5 lower left, 6
    ''' left middle and 7 upper right. The diagonal places are centred on the quarter points, so on
    ''' a 400 x 400 canvas with 100 x 100 tiles image 1 is at (50, 50) and image 3 at (250, 250). A
    ''' list with fewer than eight items throws when the missing index is read, and the result is an
    ''' Object.
    ''' </summary>
    Public Shared Function CreateLayerOctagon(ByVal Images As List(Of Image), ByVal MainSize As Size, ByVal Size As Size)
        Dim Bitmapp As New Bitmap(MainSize.Width, MainSize.Height)
        Dim TheGraphics As Graphics = Graphics.FromImage(Bitmapp)
        '8 IMAGES MUST BE IN THE LIST, FOR THE OCTAGON GRID VIEW.
        Dim LocationX As Integer = (Bitmapp.Width / 2 - Size.Width / 2)
        Dim LocationY As Integer = 0
        TheGraphics.DrawImage(Images(0), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = (Bitmapp.Width / 4 - Size.Width / 2)
        LocationY = (Bitmapp.Height / 4 - Size.Height / 2)
        TheGraphics.DrawImage(Images(1), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = Bitmapp.Width - Size.Width
        LocationY = (Bitmapp.Height / 2 - Size.Height / 2)
        TheGraphics.DrawImage(Images(2), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = (Bitmapp.Width / 4 * 3 - Size.Width / 2)
        LocationY = (Bitmapp.Height / 4 * 3 - Size.Height / 2)
        TheGraphics.DrawImage(Images(3), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = (Bitmapp.Width / 2 - Size.Width / 2)
        LocationY = (Bitmapp.Height - Size.Height)
        TheGraphics.DrawImage(Images(4), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = (Bitmapp.Width / 4 - Size.Width / 2)
        LocationY = (Bitmapp.Height / 4 * 3 - Size.Height / 2)
        TheGraphics.DrawImage(Images(5), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = 0
        LocationY = (Bitmapp.Height / 2 - Size.Height / 2)
        TheGraphics.DrawImage(Images(6), LocationX, LocationY, Size.Width, Size.Height)
        SYVERELZenlatorBusiness.Delay(10)
        LocationX = (Bitmapp.Width / 4 * 3 - Size.Width / 2)
        LocationY = (Bitmapp.Height / 4 - Size.Height / 2)
        TheGraphics.DrawImage(Images(7), LocationX, LocationY, Size.Width, Size.Height)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Returns a new bitmap of rect's size showing the part of ImageIn inside rect at one-to-one
    ''' scale, placed at the origin; ImageIn is first copied into a Bitmap of its own size and is
    ''' not changed.
    ''' </summary>
    Public Shared Function CropImage(ByVal ImageIn As Image, ByVal rect As Rectangle) As Image
        Dim bmpImage As New Bitmap(ImageIn, ImageIn.Width, ImageIn.Height)
        Dim bmpCrop As Bitmap = New Bitmap(rect.Width, rect.Height)

        Dim g As Graphics = Graphics.FromImage(bmpCrop)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        g.DrawImage(bmpImage, 0, 0, rect, GraphicsUnit.Pixel)

        Return bmpCrop
    End Function

    ''' <summary>
    ''' Darkens the bitmap in place by taking 255 - CapValue off each colour channel, flooring at 0
    ''' and keeping alpha: with CapValue 200, 55 is subtracted, so 100 becomes 45 and 30 becomes 0.
    ''' CapValue 255 changes nothing; a CapValue above 255 adds instead, and once a channel passes
    ''' 255 Color.FromArgb throws.
    ''' </summary>
    Public Shared Function DimImage(ByVal BitmapIn As Bitmap, ByVal CapValue As Integer) As Bitmap
        Dim aValM, rValM, gValM, bValM As Integer

        ' Ypos walks the columns and Xpos the rows, and both reach GetPixel and SetPixel in (Ypos,
        ' Xpos) order, that is as (x, y).
        For Ypos As Integer = 0 To BitmapIn.Width - 1
            For Xpos As Integer = 0 To BitmapIn.Height - 1

                aValM = BitmapIn.GetPixel(Ypos, Xpos).A
                rValM = BitmapIn.GetPixel(Ypos, Xpos).R - (255 - CapValue)
                gValM = BitmapIn.GetPixel(Ypos, Xpos).G - (255 - CapValue)
                bValM = BitmapIn.GetPixel(Ypos, Xpos).B - (255 - CapValue)
                If rValM < 0 Then rValM = 0
                If gValM < 0 Then gValM = 0
                If bValM < 0 Then bValM = 0
                Dim NewColour As Color
                NewColour = Color.FromArgb(aValM, rValM, gValM, bValM)
                BitmapIn.SetPixel(Ypos, Xpos, NewColour)

            Next
        Next

        Return BitmapIn

    End Function

    ''' <summary>
    ''' Enlarges to exactly twice the width and height by copying pixels with no blending between
    ''' them; the input is left as it was and a new bitmap is returned.
    ''' </summary>
    Public Shared Function DoublePixelsInImage(ByVal DrawBitmap As Bitmap) As Bitmap
        Dim Bitmapp As New Bitmap(DrawBitmap.Width * 2, DrawBitmap.Height * 2)
        ' Each pixel becomes a 2 x 2 block at twice its position.
        For Ypos As Integer = 0 To DrawBitmap.Height - 1
            For Xpos As Integer = 0 To DrawBitmap.Width - 1
                Dim PixelCol As Color = DrawBitmap.GetPixel(Xpos, Ypos)
                Bitmapp.SetPixel(Xpos * 2, Ypos * 2, PixelCol)
                Bitmapp.SetPixel(Xpos * 2 + 1, Ypos * 2, PixelCol)
                Bitmapp.SetPixel(Xpos * 2, Ypos * 2 + 1, PixelCol)
                Bitmapp.SetPixel(Xpos * 2 + 1, Ypos * 2 + 1, PixelCol)
            Next
        Next
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Returns a new bitmap of exactly Width x Height with the whole input stretched into it, so
    ''' the proportions change when they differ from the target's; the input bitmap is not altered.
    ''' SmoothingMode governs lines and shapes, so the scaling uses the Graphics object's default
    ''' interpolation.
    ''' </summary>
    Public Shared Function DynamicallyExpandImage(ByVal DrawBitmap As Bitmap, ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        Dim OldBitmap As Image = DrawBitmap
        DrawBitmap = New Bitmap(Width, Height)
        Dim G As Graphics = Graphics.FromImage(DrawBitmap)
        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        G.DrawImage(OldBitmap, 0, 0, Width, Height)
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Multiplies both sides by scale and stretches the image into a new bitmap of that size, as
    ''' DynamicallyExpandImage does. The Single products round to the nearest Integer with halves to
    ''' even, so scale 1.5 on a 101-pixel width gives 151.5, stored as 152; a scale below 1 shrinks
    ''' the image.
    ''' </summary>
    <DescriptionAttribute("Expands an image using the new methods of upscaling")>
    Public Shared Function ExpandImage(ByVal DrawBitmap As Bitmap, ByVal scale As Single) As Bitmap
        'Scale is the scale of the images new size versus the old size e.g. 2 = 1024*1024 -> 2048*2048
        Dim cb As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
        Dim currentWidth As Integer = scale * DrawBitmap.Width
        Dim currentHeight As Integer = scale * DrawBitmap.Height
        Dim myThumbnail As Image = DrawBitmap
        DrawBitmap = New Bitmap(currentWidth, currentHeight)
        Dim TheGraphics As Graphics = Graphics.FromImage(DrawBitmap)
        TheGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        TheGraphics.DrawImage(myThumbnail, 0, 0, currentWidth, currentHeight)
        Return DrawBitmap
    End Function
    ''' <summary>
    ''' Lowers the opacity of every pixel in place by subtracting 255 - AlphaAmount from its alpha
    ''' and flooring at 0, after clamping AlphaAmount to 0 to 255; colour channels are kept. A pixel
    ''' with alpha 200 and AlphaAmount 100 ends at 45, AlphaAmount 255 changes nothing, and 0 makes
    ''' every pixel fully transparent. Alpha can only go down, never up.
    ''' </summary>
    Public Shared Function ForceAlpha(ByVal DrawBitmap As Bitmap, ByVal AlphaAmount As Integer) As Bitmap

        Dim aVal, rVal, gVal, bVal As Integer

        For Xpos As Integer = 0 To DrawBitmap.Width - 1
            For Ypos As Integer = 0 To DrawBitmap.Height - 1

                If AlphaAmount > 255 Then AlphaAmount = 255
                If AlphaAmount < 0 Then AlphaAmount = 0

                aVal = DrawBitmap.GetPixel(Xpos, Ypos).A - (255 - AlphaAmount)
                If aVal > 255 Then aVal = 255
                If aVal < 0 Then aVal = 0
                Dim NewColour As Color = Color.FromArgb(aVal, DrawBitmap.GetPixel(Xpos, Ypos).R, DrawBitmap.GetPixel(Xpos, Ypos).G, DrawBitmap.GetPixel(Xpos, Ypos).B)
                DrawBitmap.SetPixel(Xpos, Ypos, NewColour)

            Next
        Next

        Return DrawBitmap

    End Function

    ''' <summary>
    ''' Loads the file and returns the EquipModel property as formatted by PropertyTag.getValue;
    ''' GetPropertyItem throws an ArgumentException when the image lacks that property.
    ''' </summary>
    Public Shared Function GetCameraModel(ByVal ImageIn As String) As String
        Dim TheImage As Image = System.Drawing.Image.FromFile(ImageIn)
        Return PropertyTag.getValue(TheImage.GetPropertyItem(PropertyTag.EquipModel))
    End Function

    ''' <summary>
    ''' The Using block disposes the image, releasing the file, even though the Return leaves from
    ''' inside it. BatchEditImage relies on the exception thrown for a missing property to fall back
    ''' to the creation time.
    ''' </summary>
    Public Shared Function GetImageTakenDate(ByVal ImageIn As String) As String
        Using TheImage As Image = System.Drawing.Image.FromFile(ImageIn)
            Return PropertyTag.getValue(TheImage.GetPropertyItem(PropertyTag.DateTime))
        End Using
    End Function

    ''' <summary>
    ''' Both tags must exist or GetPropertyItem throws. Each is degrees, minutes and seconds,
    ''' joined with commas, and the two values are joined with one space.
    ''' </summary>
    Public Shared Function GetImageTakenLocation(ByVal ImageIn As String) As String
        Dim TheImage As Image = System.Drawing.Image.FromFile(ImageIn)
        ' CType to Object() needs getValue to return an array for this tag; String.Join then turns
        ' each element into text.
        Dim Lat As String = String.Join(",", CType(PropertyTag.getValue(TheImage.GetPropertyItem(PropertyTagId.GpsLatitude)), Object()))
        Dim [Long] As String = String.Join(",", CType(PropertyTag.getValue(TheImage.GetPropertyItem(PropertyTagId.GpsLongitude)), Object()))
        Return Lat & " " & [Long]
    End Function

    ''' <summary>
    ''' Surrounds the image with a frame WidthOfFrame wide on a canvas 2 x WidthOfFrame larger in
    ''' each direction, with the image drawn unscaled at (WidthOfFrame, WidthOfFrame). The left and
    ''' right bands carry a vertical gradient from Colour1 at the top to Colour2 at the bottom, and
    ''' the top and bottom bands are solid colours sampled from that gradient where they meet the
    ''' sides. A 100 x 100 image with a 10-pixel frame gives 120 x 120.
    ''' </summary>
    Public Shared Function GradientFrameImage(ByVal Bmp As Bitmap, ByVal Colour1 As Color, ByVal Colour2 As Color, ByVal WidthOfFrame As Integer) As Bitmap
        Dim Bitmapp As New Bitmap(Bmp.Width + (WidthOfFrame * 2), Bmp.Height + (WidthOfFrame * 2))
        Dim g As Graphics = Graphics.FromImage(Bitmapp)
        Dim r As Rectangle
        ' The strip receives the same gradient as the left band so the top and bottom colours can
        ' be read back from it with GetPixel.
        Dim sidebarstripBitmap As New Bitmap(WidthOfFrame, Bitmapp.Height)
        Dim sidebarstripGraphics As Graphics = Graphics.FromImage(sidebarstripBitmap)
        r = New Rectangle(0, 0, WidthOfFrame, Bitmapp.Height)
        Using brush = New LinearGradientBrush(r, Colour1, Colour2, LinearGradientMode.Vertical)
            g.FillRectangle(brush, r)
            sidebarstripGraphics.FillRectangle(brush, r)
        End Using
        r = New Rectangle(Bitmapp.Width - WidthOfFrame, 0, WidthOfFrame, Bitmapp.Height)
        Using brush = New LinearGradientBrush(r, Colour1, Colour2, LinearGradientMode.Vertical)
            g.FillRectangle(brush, r)
        End Using
        r = New Rectangle(0, 0, Bitmapp.Width, WidthOfFrame)
        ' Row WidthOfFrame of the strip is the first row below the top band and Height -
        ' WidthOfFrame the first row of the bottom band; in the 120-pixel example these are rows
        ' 10 and 110.
        g.FillRectangle(New SolidBrush(sidebarstripBitmap.GetPixel(0, WidthOfFrame)), r)
        r = New Rectangle(0, Bitmapp.Height - WidthOfFrame, Bitmapp.Width, WidthOfFrame)
        g.FillRectangle(New SolidBrush(sidebarstripBitmap.GetPixel(0, sidebarstripBitmap.Height - WidthOfFrame)), r)
        g.DrawImage(Bmp, WidthOfFrame, WidthOfFrame)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Builds an image 20 pixels narrower than the input and copies each pixel fully opaque where
    ''' it fits. NumberOfGhosts 1 adds a semi-transparent mark of each pixel 20 pixels to its left,
    ''' 2 also adds one 20 pixels to its right, and any other value adds no marks.
    ''' </summary>
    Public Shared Function GhostImage(ByVal DrawBitmap As Bitmap, ByVal NumberOfGhosts As Integer) As Bitmap
        Dim Bitmapp As Bitmap = New Bitmap(DrawBitmap.Width - 20, DrawBitmap.Height)
        Dim Graphic As Graphics = Graphics.FromImage(Bitmapp)
        For xPixel As Integer = 0 To DrawBitmap.Width - 1
            For yPixel As Integer = 0 To DrawBitmap.Height - 1
                Dim bValB, rValB, gValB As Integer
                rValB = DrawBitmap.GetPixel(xPixel, yPixel).R
                gValB = DrawBitmap.GetPixel(xPixel, yPixel).G
                bValB = DrawBitmap.GetPixel(xPixel, yPixel).B
                Dim NewColour As Color = Color.FromArgb(255, rValB, gValB, bValB)
                ' SetPixel throws for the last 20 input columns, which lie outside the narrower
                ' bitmap, and that pixel is skipped.
                Try
                    Bitmapp.SetPixel(xPixel, yPixel, NewColour)
                Catch sdf As Exception

                End Try
                ' Marks use alpha 150 and blend over what is already there; because copying and
                ' marking advance together column by column, a mark at x - 20 falls on a column
                ' that has already been copied.
                Try
                    NewColour = Color.FromArgb(150, rValB, gValB, bValB)
                    Dim MyPen = New Pen(NewColour)
                    Select Case NumberOfGhosts
                        Case 1
                            Try
                                Graphic.DrawEllipse(MyPen, New Rectangle(xPixel - 20, yPixel, 1, 1))
                            Catch asd As Exception

                            End Try
                        Case 2
                            Try
                                Graphic.DrawEllipse(MyPen, New Rectangle(xPixel - 20, yPixel, 1, 1))
                            Catch dd As Exception

                            End Try
                            Try
                                Graphic.DrawEllipse(MyPen, New Rectangle(xPixel + 20, yPixel, 1, 1))
                            Catch asds As Exception

                            End Try
                    End Select
                Catch ad As Exception

                End Try
            Next
        Next
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Scales ImageIn to the given width and to the height that keeps its proportions, so 800 x 600
    ''' at width 200 gives a ratio of 4 and a height of 150, and a width above the input's enlarges.
    ''' GetThumbnailImage may scale an embedded thumbnail instead of the full picture when the file
    ''' carries one.
    ''' </summary>
    Public Shared Function ImageShrinkToAspectRatio(ByVal Width As Integer, ByVal ImageIn As Image) As Image
        Dim CurrentAspectRatio As Single = ImageIn.Width / Width
        'AR = image.width / width (of image out), PROMPTS HEIGHT OF IMAGE OUT.
        Dim HeightOfImageOut As Integer = ImageIn.Height / CurrentAspectRatio
        'Heightofimageout is the new height of the scaled down image, calculated with an aspect ratio.
        Dim myCallback As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
        Dim myBitmap As Image = ImageIn.GetThumbnailImage(Width, HeightOfImageOut, myCallback, Nothing)
        Return myBitmap
    End Function

    ''' <summary>
    ''' Returns the RGB complement with alpha kept, so (10, 200, 255) becomes (245, 55, 0);
    ''' ReturnInvertedColour does the same arithmetic.
    ''' </summary>
    Public Shared Function InvertColour(ByVal ColourIn As Color) As Color
        Dim InvertedR = 255 - ColourIn.R
        Dim InvertedG = 255 - ColourIn.G
        Dim InvertedB = 255 - ColourIn.B
        Dim InvertedColour As Color
        InvertedColour = Color.FromArgb(ColourIn.A, InvertedR, InvertedG, InvertedB)
        Return InvertedColour
    End Function

    ''' <summary>
    ''' Places the images side by side, each stretched to Width x Height, then fades a band around
    ''' every seam by replacing pixel alpha. Width must be at least 21 so each column touched around
    ''' a seam exists, and an empty list fails when the zero-width bitmap is created.
    ''' </summary>
    Public Shared Function JoinImages(ByVal Images As List(Of Image), ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        Dim NewWidth As Integer = Images.Count * Width
        Dim Bitmapp As New Bitmap(NewWidth, Height)
        Dim Graphic As Graphics = Graphics.FromImage(Bitmapp)
        Dim CurrentPos As Integer
        For Each Img As Image In Images
            Graphic.DrawImage(Img, CurrentPos, 0, Width, Height)
            CurrentPos = CurrentPos + Width
        Next
        ' CurrentPos starts 20 pixels left of 0, so once Width is added it sits 20 pixels before
        ' each seam.
        CurrentPos = (0 - 20)
        For Current = 1 To Images.Count - 1
            CurrentPos = CurrentPos + Width
            ' For Counter 0 to 20 the alpha runs from 215 down to 15 in steps of 10, written at
            ' CurrentPos + Counter and mirrored at CurrentPos + 40 - Counter. With Width 100 the
            ' first seam is at x = 100: columns 80 to 100 and 120 down to 100 both fade from 215
            ' to 15, and column 100 ends at 15.
            For Counter = 0 To 20
                For counter2 = 0 To Height - 1
                    Dim NewColour As New Color
                    ' FromArgb with a base colour keeps its RGB and overwrites alpha, so a pixel
                    ' that was transparent becomes partly opaque.
                    NewColour = Color.FromArgb(255 - ((Counter * 10) + 40), Bitmapp.GetPixel(CurrentPos + Counter, counter2))
                    Bitmapp.SetPixel(CurrentPos + Counter, counter2, NewColour)
                    Dim NewColourP2 As New Color
                    NewColourP2 = Color.FromArgb(255 - ((Counter * 10) + 40), Bitmapp.GetPixel(CurrentPos + (40 - Counter), counter2))
                    Bitmapp.SetPixel(CurrentPos + (40 - Counter), counter2, NewColourP2)
                Next
            Next
        Next
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Brightens the bitmap in place by adding 255 - CapValue to each colour channel and capping at
    ''' 255, keeping alpha; with CapValue 200 the added 55 turns 100 into 155 and 220 into 255. As
    ''' in DimImage, Ypos walks the columns.
    ''' </summary>
    Public Shared Function LightenImage(ByVal BitmapIn As Bitmap, ByVal CapValue As Integer) As Bitmap
        Dim aValM, rValM, gValM, bValM As Integer
        For Ypos As Integer = 0 To BitmapIn.Width - 1
            For Xpos As Integer = 0 To BitmapIn.Height - 1
                aValM = BitmapIn.GetPixel(Ypos, Xpos).A
                rValM = BitmapIn.GetPixel(Ypos, Xpos).R + (255 - CapValue)
                gValM = BitmapIn.GetPixel(Ypos, Xpos).G + (255 - CapValue)
                bValM = BitmapIn.GetPixel(Ypos, Xpos).B + (255 - CapValue)
                If rValM > 255 Then rValM = 255
                If gValM > 255 Then gValM = 255
                If bValM > 255 Then bValM = 255
                Dim NewColour As Color
                NewColour = Color.FromArgb(aValM, rValM, gValM, bValM)
                BitmapIn.SetPixel(Ypos, Xpos, NewColour)
            Next
        Next
        Return BitmapIn
    End Function

    ''' <summary>
    ''' Passes the image through BBMIWantItThere.IWantItThereColourMode with black and a one-item
    ''' list holding Transparent, tiles the result two by two on a canvas twice the size, and tints
    ''' three quadrants with SetIntensity without high points. The top-left tile stays as it is, the
    ''' top-right is Yellow, the bottom-left Cyan and the bottom-right Magenta. The quadrant ends
    ''' are inclusive halves of the canvas, so for a 100 x 80 source the canvas is 200 x 160 and the
    ''' Yellow pass covers x 100 to 199 and y 0 to 80.
    ''' </summary>
    Public Shared Function MakeFourPartCYMIntensityCompilation(ByVal DrawBitmap As Bitmap) As Bitmap
        Dim ExceptionColour As New List(Of Color)
        ExceptionColour.Add(Color.Transparent)
        DrawBitmap = BBMIWantItThere.IWantItThereColourMode(DrawBitmap, Color.Black, ExceptionColour, 10, 10, False)
        Dim TempImage As Image = DrawBitmap
        DrawBitmap = New Bitmap(DrawBitmap.Width * 2, DrawBitmap.Height * 2)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(DrawBitmap)
        Dim Intpart As Integer = DrawBitmap.Height / 2
        Dim Intpart2 As Integer = DrawBitmap.Width / 2
        CurrentGraphic.DrawImage(TempImage, 0, 0, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, Intpart2, 0, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, 0, Intpart, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, Intpart2, Intpart, TempImage.Width, TempImage.Height)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Yellow, False, DrawBitmap.Width / 2, 0, DrawBitmap.Width - 1, DrawBitmap.Height / 2)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Cyan, False, 0, DrawBitmap.Height / 2, DrawBitmap.Width / 2, DrawBitmap.Height - 1)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Magenta, False, DrawBitmap.Width / 2, DrawBitmap.Height / 2, DrawBitmap.Width - 1, DrawBitmap.Height - 1)
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Same steps as MakeFourPartCYMIntensityCompilation, but the top-right, bottom-left and
    ''' bottom-right quadrants are tinted Red, Green and Blue.
    ''' </summary>
    Public Shared Function MakeFourPartRGBIntensityCompilation(ByVal DrawBitmap As Bitmap) As Bitmap
        Dim ExceptionColour As New List(Of Color)
        ExceptionColour.Add(Color.Transparent)
        DrawBitmap = BBMIWantItThere.IWantItThereColourMode(DrawBitmap, Color.Black, ExceptionColour, 10, 10, False)
        Dim TempImage As Image = DrawBitmap
        DrawBitmap = New Bitmap(DrawBitmap.Width * 2, DrawBitmap.Height * 2)
        Dim CurrentGraphic As Graphics = Graphics.FromImage(DrawBitmap)
        Dim Intpart As Integer = DrawBitmap.Height / 2
        Dim Intpart2 As Integer = DrawBitmap.Width / 2
        CurrentGraphic.DrawImage(TempImage, 0, 0, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, Intpart2, 0, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, 0, Intpart, TempImage.Width, TempImage.Height)
        CurrentGraphic.DrawImage(TempImage, Intpart2, Intpart, TempImage.Width, TempImage.Height)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Red, False, DrawBitmap.Width / 2, 0, DrawBitmap.Width - 1, DrawBitmap.Height / 2)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Green, False, 0, DrawBitmap.Height / 2, DrawBitmap.Width / 2, DrawBitmap.Height - 1)
        DrawBitmap = SetIntensity(DrawBitmap, SYVERELStylesAndTypes.ColourType.Blue, False, DrawBitmap.Width / 2, DrawBitmap.Height / 2, DrawBitmap.Width - 1, DrawBitmap.Height - 1)
        Return DrawBitmap

    End Function


    ''' <summary>
    ''' Returns a copy whose left half fades in: columns 0 to half the width get their alpha
    ''' replaced by a value that starts at 0 and rises by 5 every IncreaseAlphaAmount columns,
    ''' capped at 255, while the right half keeps its pixels.
    ''' </summary>
    Public Shared Function MakeHalfAlpha(ByVal i As Image) As Image
        'Needed to create images to mere to save into BIF and BIF GIF files.
        'This is fully compited separate to others, as needs to be used in both SYVERELImageFunctions and BBBI_DP_UX.

        Dim TempBitmap As New Bitmap(i)
        Dim PixelVal As Integer = 0
        Dim Count As Integer
        ' A step spans (Width / 2) / 50 columns: for width 1000 each step is 10 columns, so
        ' columns 0 to 9 get alpha 0, 10 to 19 get 5, and column 500 gets 250. Widths under 100
        ' can round the step to 0 (width 40 gives 0.4, stored as 0); then the first column raises
        ' the alpha to 5, Count never returns to 0, and the whole half keeps 5.
        Dim IncreaseAlphaAmount As Integer = (TempBitmap.Width / 2) / 50
        Dim NewColor As Color
        For XPos = 0 To TempBitmap.Width / 2 Step 1
            If Count = IncreaseAlphaAmount Then
                PixelVal = PixelVal + 5
                If PixelVal > 255 Then PixelVal = 255
                Count = 0
            End If
            Count = Count + 1
            For YPos As Integer = 0 To TempBitmap.Height - 1
                NewColor = Color.FromArgb(PixelVal, TempBitmap.GetPixel(XPos, YPos).R, TempBitmap.GetPixel(XPos, YPos).G, TempBitmap.GetPixel(XPos, YPos).B)
                TempBitmap.SetPixel(XPos, YPos, NewColor)
            Next
        Next
        Return TempBitmap
    End Function

    ''' <summary>
    ''' Scales each image to SizeIn square and places them SizeIn / 2 apart, so each covers half of
    ''' the one before. The canvas is SizeIn / 2 per image plus SizeIn / 2 wide, e.g. 200 for three
    ''' images of 100 placed at x 0, 50 and 100. The first image is drawn as is; CurrentMod is never
    ''' reset to 0, so every later image goes through MakeHalfAlpha and its left half fades in over
    ''' its neighbour.
    ''' </summary>
    Public Shared Function MergeImages(ByVal Images As List(Of Image), ByVal SizeIn As Integer) As Image
        Dim CurrentMod As Integer
        Dim Width As Integer = (SizeIn / 2) * Images.Count + SizeIn / 2
        Dim NewBitmap As Bitmap = New Bitmap(Width, SizeIn)
        Dim NewGraphics As Graphics = Graphics.FromImage(NewBitmap)
        Dim currentPos As Point = New Point(0, 0)
        For Current = 0 To Images.Count - 1
            Dim TheImage As Image = Images(Current)
            Dim WorkBitmap As Bitmap = New Bitmap(SizeIn, SizeIn)
            Dim WorkBitmapGraphics As Graphics = Graphics.FromImage(WorkBitmap)
            WorkBitmapGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            WorkBitmapGraphics.DrawImage(TheImage, 0, 0, SizeIn, SizeIn)
            If CurrentMod = 0 Then
                NewGraphics.DrawImage(WorkBitmap, currentPos)
                currentPos.X = currentPos.X + (SizeIn / 2)
                CurrentMod = 1
            ElseIf CurrentMod = 1 Then
                NewGraphics.DrawImage(MakeHalfAlpha(WorkBitmap), currentPos)
                currentPos.X = currentPos.X + (SizeIn / 2)
            End If
        Next
        Return NewBitmap
    End Function

    ''' <summary>
    ''' Returns a new image whose left half is the input's left half and whose right half is that
    ''' half flipped left to right, making it symmetric about the vertical centre line; for a width
    ''' of 200, columns 0 to 99 are copied and columns 100 to 199 hold their mirror.
    ''' </summary>
    Public Shared Function MirrorImageVertically(ByVal ImageIn As Image) As Bitmap
        Dim rDestPart As New Rectangle(0, 0, ImageIn.Width / 2, ImageIn.Height)
        Dim bmpImage As New Bitmap(ImageIn, ImageIn.Width, ImageIn.Height)
        Dim bmpLefthalf As Bitmap = New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim gHalf2nd As Graphics
        Dim WhereLine As Integer = ImageIn.Width / 2
        bmpLefthalf = New Bitmap(WhereLine, ImageIn.Height)
        gHalf2nd = Graphics.FromImage(bmpLefthalf)
        gHalf2nd.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gHalf2nd.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        gHalf2nd.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        ' DrawImage with a source rectangle copies only the left half, at one-to-one scale, into
        ' bmpLefthalf.
        gHalf2nd.DrawImage(bmpImage, 0, 0, rDestPart, GraphicsUnit.Pixel)
        Dim NewBitmap As New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim gPreMirror As Graphics = Graphics.FromImage(NewBitmap)
        gPreMirror.DrawImage(bmpLefthalf, New Point(0, 0))
        Dim bmpRighthalf As New Bitmap(bmpLefthalf)
        Dim gMirror As Graphics = Graphics.FromImage(bmpRighthalf)
        bmpRighthalf.RotateFlip(RotateFlipType.RotateNoneFlipX)
        gPreMirror.DrawImage(bmpRighthalf, New Point((ImageIn.Width / 2), 0))
        Return NewBitmap
    End Function

    ''' <summary>
    ''' Does for the top half what MirrorImageVertically does for the left half: the top half is
    ''' copied, then drawn flipped below WhereLine, making the image symmetric about the horizontal
    ''' centre line.
    ''' </summary>
    Public Shared Function MirrorImageHorizontal(ByVal ImageIn As Image) As Bitmap
        Dim rDestPart As New Rectangle(0, 0, ImageIn.Width, ImageIn.Height / 2)
        Dim bmpImage As New Bitmap(ImageIn, ImageIn.Width, ImageIn.Height)
        Dim bmpLefthalf As Bitmap = New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim gHalf2nd As Graphics
        Dim WhereLine As Integer = ImageIn.Height / 2
        bmpLefthalf = New Bitmap(ImageIn.Width, WhereLine)
        gHalf2nd = Graphics.FromImage(bmpLefthalf)
        gHalf2nd.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gHalf2nd.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        gHalf2nd.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        gHalf2nd.DrawImage(bmpImage, 0, 0, rDestPart, GraphicsUnit.Pixel)
        Dim NewBitmap As New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim gPreMirror As Graphics = Graphics.FromImage(NewBitmap)
        gPreMirror.DrawImage(bmpLefthalf, New Point(0, 0))
        Dim bmpRighthalf As New Bitmap(bmpLefthalf)
        Dim gMirror As Graphics = Graphics.FromImage(bmpRighthalf)
        ' Rotate180FlipX gives the same result as a plain vertical flip, RotateNoneFlipY.
        bmpRighthalf.RotateFlip(RotateFlipType.Rotate180FlipX)
        gPreMirror.DrawImage(bmpRighthalf, New Point(0, WhereLine))
        Return NewBitmap
    End Function

    ''' <summary>
    ''' Copies the screen area under the form into a bitmap of the form's size: the whole primary
    ''' screen is copied, from the primary screen's origin, with a destination offset of minus the
    ''' form's location, so the screen point at the form's top-left lands at (0, 0) and the rest is
    ''' clipped. A form at (100, 50) sized 400 x 300 yields screen pixels (100, 50) to (499, 349),
    ''' including any window overlapping it there.
    ''' </summary>
    Public Shared Function PrintScreenWindow(ByVal Window As Form) As Image
        Dim bmp As Bitmap = New Bitmap(Window.Width, Window.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.CopyFromScreen(My.Computer.Screen.Bounds.X, My.Computer.Screen.Bounds.Y, 0 - Window.Location.X, 0 - Window.Location.Y, Screen.PrimaryScreen.Bounds.Size, CopyPixelOperation.SourceCopy)
        Return bmp
    End Function

    ''' <summary>
    ''' Calls RenameAllImagesInFolder on FolderName and on each of its immediate subfolders, each
    ''' time with True and Nothing, so the images in each folder are named after that folder and
    ''' numbered from 1 again. Returns True, or False when listing the subfolders throws, e.g. for a
    ''' missing folder; the result is an Object.
    ''' </summary>
    Public Shared Function RenameAllImagesInAllFoldersInFolder(ByVal FolderName As String, ByVal UseParentDirectory As Boolean, Optional ByVal Filename As String = Nothing)
        Try
            RenameAllImagesInFolder(FolderName, True, Nothing)
            For Each m As String In My.Computer.FileSystem.GetDirectories(FolderName)
                RenameAllImagesInFolder(m, True, Nothing)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Renames each file directly in the folder whose extension is one of the seven listed,
    ''' compared case-insensitively, to a base name, a space, a running number and the original
    ''' extension, numbering in the order GetFiles returns them. The base is the folder's name
    ''' unless UseParentDirectory is False and Filename is non-empty. In a folder named Trip, a.JPG
    ''' then b.png become Trip 1.JPG and Trip 2.png. Returns False only if listing the folder fails.
    ''' </summary>
    Public Shared Function RenameAllImagesInFolder(ByVal FolderName As String, Optional ByVal UseParentDirectory As Boolean = True, Optional ByVal Filename As String = Nothing) As Boolean
        'ONLY USE THIS FUNCTION IF YOU WANT TO RENAME MULTIPLE FILES, OTHERWISE, USE MY.FILESYSTEM OR ANOTHWER TYPE OF FILE CLASS OR FUNCTION.
        Try
            Dim IndividualCount As Integer = 1
            For Each m As String In My.Computer.FileSystem.GetFiles(FolderName, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly)
                If LCase(m).EndsWith(".jpg") = True Or LCase(m).EndsWith(".bmp") = True Or LCase(m).EndsWith(".png") = True Or LCase(m).EndsWith(".bif") = True Or LCase(m).EndsWith(".bba") = True Or LCase(m).EndsWith(".evledex") = True Or LCase(m).EndsWith(".gif") = True Then
                    Dim NewName As String = Nothing
                    Dim FI As System.IO.FileInfo
                    FI = My.Computer.FileSystem.GetFileInfo(m)
                    ' In Visual Basic a String compared with = Nothing is also True when it is
                    ' empty, so a Filename of "" falls back to the folder name.
                    If UseParentDirectory = True Or Filename = Nothing Then
                        NewName = FI.Directory.Name & " " & IndividualCount & FI.Extension
                    Else
                        NewName = Filename & " " & IndividualCount & FI.Extension
                    End If
                    ' The number advances even when the rename below fails, so a skipped file
                    ' leaves a gap in the sequence.
                    IndividualCount = IndividualCount + 1
                    ' A failed rename, e.g. because a file with the new name already exists from
                    ' an earlier run, is ignored and the loop moves on.
                    Try
                        My.Computer.FileSystem.RenameFile(m, NewName)
                    Catch ex As Exception

                    End Try
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills a new canvas of Size with BackColour and stretches the whole bitmap over it regardless
    ''' of proportions, so the background shows only through transparent or partly transparent
    ''' pixels.
    ''' </summary>
    Public Shared Function ResizeImage(ByVal BitmapIn As Bitmap, ByVal Size As Size, ByVal BackColour As Color) As Image
        Dim Bitmapp As New Bitmap(Size.Width, Size.Height)
        Dim Graphicc As Graphics = Graphics.FromImage(Bitmapp)
        Graphicc.FillRectangle(New SolidBrush(BackColour), New Rectangle(0, 0, Bitmapp.Width, Bitmapp.Height))
        Graphicc.DrawImage(BitmapIn, 0, 0, Size.Width, Size.Height)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Same arithmetic as InvertColour: each colour channel becomes 255 minus itself and alpha is
    ''' kept.
    ''' </summary>
    Public Shared Function ReturnInvertedColour(ByVal ColourIn As Color) As Color
        Dim InvertedR = 255 - ColourIn.R
        Dim InvertedG = 255 - ColourIn.G
        Dim InvertedB = 255 - ColourIn.B
        Dim InvertedColour As Color
        InvertedColour = Color.FromArgb(ColourIn.A, InvertedR, InvertedG, InvertedB)
        Return InvertedColour
    End Function

    ''' <summary>
    ''' Copies the Section rectangle pixel by pixel into a new bitmap of its size, column by column;
    ''' the whole rectangle must lie inside ImageIn or GetPixel throws an
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Shared Function ReturnSectionOfImage(ByVal ImageIn As Bitmap, ByVal Section As Rectangle) As Image
        Dim BMP As New Bitmap(Section.Width, Section.Height)
        Dim G As Graphics = Graphics.FromImage(BMP)
        Dim WidthCount As Integer
        For Xpos = Section.X To Section.X + Section.Width - 1
            ' HeightCount restarts at 0 for each column, while WidthCount carries across columns
            ' from its default of 0.
            Dim HeightCount As Integer = 0
            For YPos = Section.Y To Section.Y + Section.Height - 1
                BMP.SetPixel(WidthCount, HeightCount, ImageIn.GetPixel(Xpos, YPos))
                HeightCount = HeightCount + 1
            Next
            WidthCount = WidthCount + 1
        Next
        Return BMP
    End Function

    ''' <summary>
    ''' Returns a thumbnail stretched to exactly Width x Height; GetThumbnailImage may use a
    ''' thumbnail embedded in the file rather than the full picture, which can look coarse at large
    ''' sizes.
    ''' </summary>
    Public Shared Function ReturnThumbnail(ByVal ImageIn As Image, Width As Integer, Height As Integer) As Image
        Dim cb As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
        Return ImageIn.GetThumbnailImage(Width, Height, cb, Nothing)
    End Function


    ''' <summary>
    ''' Clears a small stepped block at each of the four corners to Color.Transparent, changing the
    ''' bitmap in place: per corner, the rows from the edge inward clear 6, 4, 3, 2, 1 and 1 pixels,
    ''' 17 in all. Any exception, such as one from an image under 6 pixels in a dimension, stops the
    ''' clearing where it failed and the partly changed bitmap is returned.
    ''' </summary>
    Public Shared Function RoundCorners(ByVal DrawBitmap As Bitmap) As Image
        Try
            Dim TransColour As Color = Color.Transparent
            DrawBitmap.SetPixel(0, 0, TransColour)
            DrawBitmap.SetPixel(1, 0, TransColour)
            DrawBitmap.SetPixel(2, 0, TransColour)
            DrawBitmap.SetPixel(3, 0, TransColour)
            DrawBitmap.SetPixel(4, 0, TransColour)
            DrawBitmap.SetPixel(5, 0, TransColour)
            DrawBitmap.SetPixel(0, 1, TransColour)
            DrawBitmap.SetPixel(1, 1, TransColour)
            DrawBitmap.SetPixel(2, 1, TransColour)
            DrawBitmap.SetPixel(3, 1, TransColour)
            DrawBitmap.SetPixel(0, 2, TransColour)
            DrawBitmap.SetPixel(1, 2, TransColour)
            DrawBitmap.SetPixel(2, 2, TransColour)
            DrawBitmap.SetPixel(0, 3, TransColour)
            DrawBitmap.SetPixel(1, 3, TransColour)
            DrawBitmap.SetPixel(0, 4, TransColour)
            DrawBitmap.SetPixel(0, 5, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(1, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(2, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(3, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(4, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(5, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(1, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(2, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(3, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(1, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(2, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 4, TransColour)
            DrawBitmap.SetPixel(1, DrawBitmap.Height - 4, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 5, TransColour)
            DrawBitmap.SetPixel(0, DrawBitmap.Height - 6, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 4, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 5, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 6, 0, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 4, 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 3, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, 3, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 4, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, 5, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 4, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 5, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 6, DrawBitmap.Height - 1, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 4, DrawBitmap.Height - 2, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 3, DrawBitmap.Height - 3, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 4, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 2, DrawBitmap.Height - 4, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 5, TransColour)
            DrawBitmap.SetPixel(DrawBitmap.Width - 1, DrawBitmap.Height - 6, TransColour)
            Return DrawBitmap
        Catch ex As Exception
            Return DrawBitmap
        End Try
    End Function

    ''' <summary>
    ''' Creates a black canvas Width - 20 wide and Width x RatioValue - 20 tall and draws the image
    ''' unscaled at the origin, so whatever lies past the canvas is cut off; a 200-wide image with
    ''' ratio 0.75 gives 180 x 130. Each offset in ps is a value minus itself, hence 0. DrawImage at
    ''' a point uses the image's resolution, so an image whose DPI differs from the canvas is drawn
    ''' at a different pixel size.
    ''' </summary>
    Public Shared Function SetAspectRatioOnHeight(ByVal DrawBitmap As Bitmap, ByVal RatioValue As Single) As Bitmap
        Dim CurrentImageHeight As Integer = DrawBitmap.Width * RatioValue - 20
        Dim Bitmapp As New Bitmap(DrawBitmap.Width - 20, CurrentImageHeight)
        Dim E As Graphics = Graphics.FromImage(Bitmapp)
        E.Clear(Color.Black)
        Dim ps As Point
        ps.X = (DrawBitmap.Width / 2 - DrawBitmap.Width / 2)
        ps.Y = (DrawBitmap.Height / 2 - DrawBitmap.Height / 2)
        E.DrawImage(DrawBitmap, ps)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Same as SetAspectRatioOnHeight, but the canvas is Height - 20 wide and Height x RatioValue -
    ''' 20 tall, both taken from the image height.
    ''' </summary>
    Public Shared Function SetAspectRatioOnWidth(ByVal DrawBitmap As Bitmap, ByVal RatioValue As Single) As Bitmap
        Dim CurrentImageHeight As Integer = DrawBitmap.Height * RatioValue - 20
        Dim Bitmapp As New Bitmap(DrawBitmap.Height - 20, CurrentImageHeight)
        Dim E As Graphics = Graphics.FromImage(Bitmapp)
        E.Clear(Color.Black)
        Dim ps As Point
        ps.X = (DrawBitmap.Width / 2 - DrawBitmap.Width / 2)
        ps.Y = (DrawBitmap.Height / 2 - DrawBitmap.Height / 2)
        E.DrawImage(DrawBitmap, ps)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Tints a rectangle of the bitmap in place by scaling channels: the channel or channels named
    ''' by c are multiplied by 0.9 and the others by 0.3, and every processed pixel is written fully
    ''' opaque. A red tint turns (200, 100, 50) into (180, 30, 15), and 255 in a named channel
    ''' becomes 230. The rectangle runs from startPos to endPos inclusive, an endPos of 0 meaning
    ''' the last column or row.
    ''' </summary>
    Public Shared Function SetIntensity(ByVal DrawBitmap As Bitmap, ByVal c As SYVERELStylesAndTypes.ColourType, ByVal UseHighPoints As Boolean, Optional ByVal startPosX As Integer = 0, Optional ByVal startPosY As Integer = 0, Optional ByVal endPosX As Integer = 0, Optional ByVal endPosY As Integer = 0, Optional ByVal WhiteTolerance As Integer = 0) As Bitmap
        ' As in AntiIntensity, a ColourType outside the six handled below leaves r, g and b at the
        ' previous pixel's values.
        Dim b, g, r, startPosXX As Integer
        If endPosX = 0 Then
            startPosXX = DrawBitmap.Width - 1
        Else
            startPosXX = endPosX
        End If
        Dim startPosYY As Integer
        If endPosY = 0 Then
            startPosYY = DrawBitmap.Height - 1
        Else
            startPosYY = endPosY
        End If
        For Ypos = startPosY To startPosYY
            For Xpos = startPosX To startPosXX
                Dim ColourIn As Color = DrawBitmap.GetPixel(Xpos, Ypos)
                If c = SYVERELStylesAndTypes.ColourType.Red Then
                    ' With UseHighPoints, a pixel whose three channels are all below 5 is not
                    ' scaled but replaced by the pure tint colour, here opaque red; the other five
                    ' branches do the same with their own colour.
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 255
                        g = 0
                        b = 0
                    Else
                        r = 0.9 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.3 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.3 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Green Then
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 0
                        g = 255
                        b = 0
                    Else
                        r = 0.3 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.9 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.3 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Blue Then
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 0
                        g = 0
                        b = 255
                    Else
                        r = 0.3 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.3 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.9 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Yellow Then
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 255
                        g = 255
                        b = 0
                    Else
                        r = 0.9 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.9 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.3 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Magenta Then
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 255
                        g = 0
                        b = 255
                    Else
                        r = 0.9 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.3 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.9 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                ElseIf c = SYVERELStylesAndTypes.ColourType.Cyan Then
                    If ColourIn.R >= 0 And ColourIn.R < 5 And ColourIn.G >= 0 And ColourIn.G < 5 And ColourIn.B >= 0 And ColourIn.B < 5 And UseHighPoints = True Then
                        r = 0
                        g = 255
                        b = 255
                    Else
                        r = 0.3 * ColourIn.R
                        If r > 255 Then r = 255
                        g = 0.9 * ColourIn.G
                        If g > 255 Then g = 255
                        b = 0.9 * ColourIn.B
                        If b > 255 Then b = 255
                    End If
                End If
                ' The white test runs after the tint and overrides it: a pixel whose three
                ' channels all exceed 255 - WhiteTolerance becomes white. With the default of 0 no
                ' byte can exceed 255, so nothing turns white; a tolerance of 10 whitens pixels
                ' with every channel at 246 or more.
                If ColourIn.R > 255 - WhiteTolerance And ColourIn.G > 255 - WhiteTolerance And ColourIn.B > 255 - WhiteTolerance Then
                    DrawBitmap.SetPixel(Xpos, Ypos, Color.White)
                Else
                    DrawBitmap.SetPixel(Xpos, Ypos, Color.FromArgb(255, r, g, b))
                End If
            Next
        Next
        Return DrawBitmap
    End Function

    ''' <summary>
    ''' Returns a new image of the same size with ImageIn shrunk by 10 pixels in each direction at
    ''' the origin, a black outline around it, and a grey band 10 pixels wide along the right and
    ''' bottom edges that starts 10 pixels in from the top and left, so the band reads as a shadow
    ''' offset down and to the right.
    ''' </summary>
    Public Shared Function SetShadowImage(ByVal ImageIn As Image) As Bitmap
        Dim NewColour, OldColour As Color
        Dim NewBitmap As New Bitmap(ImageIn.Width, ImageIn.Height)
        Dim NewG As Graphics = Graphics.FromImage(NewBitmap)
        For counter As Integer = 10 To NewBitmap.Height - 1
            For counter2 As Integer = 0 To 9
                NewColour = Color.FromArgb(255, 191, 191, 191)
                NewBitmap.SetPixel(counter2 + ImageIn.Width - 10, counter, NewColour)
            Next
        Next
        For counter As Integer = 10 To NewBitmap.Width - 1
            For counter2 As Integer = 0 To 9
                NewColour = Color.FromArgb(255, 191, 191, 191)
                NewBitmap.SetPixel(counter, counter2 + ImageIn.Height - 10, NewColour)
            Next
        Next
        NewG.DrawImage(ImageIn, 0, 0, ImageIn.Width - 10, ImageIn.Height - 10)
        NewG.DrawLine(Pens.Black, 0, 0, 0, ImageIn.Height - 10)
        NewG.DrawLine(Pens.Black, 0, 0, ImageIn.Width - 10, 0)
        NewG.DrawLine(Pens.Black, 0, ImageIn.Height - 10, ImageIn.Width - 10, ImageIn.Height - 10)
        NewG.DrawLine(Pens.Black, ImageIn.Width - 10, 0, ImageIn.Width - 10, ImageIn.Height - 10)
        Return NewBitmap
    End Function

    ''' <summary>
    ''' Draws one shape chosen by ShapeType onto a copy of ImageIn and returns the copy as an
    ''' Object. The shape goes onto a work bitmap 60 pixels smaller in each direction, cleared to
    ''' BackColour, between points 30 pixels in from its corners; the result passes through
    ''' BBMIWantItThere.IWantItThereTransparentMode and is stretched back over the whole copy. For a
    ''' 300 x 200 image the work bitmap is 240 x 140, the shape box runs from (30, 30) to (210,
    ''' 110), and the final draw scales by 1.25 across and about 1.43 down.
    ''' </summary>
    Public Shared Function ShapeIt(ByVal ImageIn As Image, ByVal ShapeType As ShapeType, ByVal PrimaryColour As Color, ByVal BackColour As Color)
        Dim TheBitmap As New Bitmap(ImageIn)
        Dim TheGraphics As Graphics = Graphics.FromImage(TheBitmap)
        Dim WorkBitmap As Bitmap
        Dim TransparentLst As List(Of Color)
        Dim graph As Graphics
        Dim Point1, Point2 As Point
        WorkBitmap = New Bitmap(ImageIn.Width - 60, ImageIn.Height - 60)
        graph = Graphics.FromImage(WorkBitmap)
        graph.CompositingMode = CompositingMode.SourceCopy
        graph.Clear(BackColour)
        Point1 = New Point(30, 30)
        Point2 = New Point(WorkBitmap.Width - 30, WorkBitmap.Height - 30)
        ' The parameter ShapeType hides the enum of the same name, so the cases reach the enum
        ' through SYVERELImageFunctions.
        Select Case ShapeType
            Case SYVERELImageFunctions.ShapeType.Arrow
                WorkBitmap = SYVERELDrawShapes.DrawArrowShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.Circle
                WorkBitmap = SYVERELDrawShapes.DrawCircleShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.Rectangle
                WorkBitmap = SYVERELDrawShapes.DrawRectangleShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.Star
                WorkBitmap = SYVERELDrawShapes.DrawStarShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.Triangle
                WorkBitmap = SYVERELDrawShapes.DrawTriangleShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.RoundRectangle
                WorkBitmap = SYVERELDrawShapes.DrawRoundedRectangleShape(WorkBitmap, 8, Point1, Point2, New SolidBrush(PrimaryColour), New SolidBrush(InvertColour(BackColour)), SmoothingMode.AntiAlias)
            Case SYVERELImageFunctions.ShapeType.Line
                WorkBitmap = SYVERELDrawShapes.DrawLineShape(WorkBitmap, New Pen(PrimaryColour, 8), Point1, Point2)
            Case SYVERELImageFunctions.ShapeType.Curve
                ' The curve passes through three points: the box's top-left, top-right and
                ' bottom-right corners.
                WorkBitmap = SYVERELDrawShapes.DrawCurveShape(WorkBitmap, New Pen(PrimaryColour, 8), Point1, New Point(Point2.X, Point1.Y), Point2)
        End Select
        TransparentLst = New List(Of Color)
        ' The inverted back colour is the second brush given to each filled-shape drawer, and the
        ' same colour is listed here for the transparent-mode pass.
        TransparentLst.Add(InvertColour(BackColour))
        WorkBitmap = BBMIWantItThere.IWantItThereTransparentMode(WorkBitmap, TransparentLst, 2, 2, True)
        TheGraphics.DrawImage(WorkBitmap, 0, 0, ImageIn.Width, ImageIn.Height)
        Return TheBitmap
    End Function

    ''' <summary>
    ''' Returns a new image 49 pixels larger in each direction with the input at (25, 25) and a
    ''' border of Colour at alpha 150 that fades to transparent away from the image on all four
    ''' sides, while the 25 x 25 corner squares stay transparent; a 100 x 100 input gives 149 x 149.
    ''' </summary>
    Public Shared Function SoftenEdges(ByVal DrawBitmap As Bitmap, ByVal Colour As Color) As Bitmap


        Dim bm As Bitmap = New Bitmap(DrawBitmap.Width + 49, DrawBitmap.Height + 49)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim cOld As Color
        Dim cName, cNew As Color
        g.CompositingMode = CompositingMode.SourceCopy
        Dim lg As Drawing2D.LinearGradientBrush
        Dim rc As Rectangle

        ' Under SourceCopy these fills write fully transparent pixels into the four band areas,
        ' replacing whatever is there.
        g.FillRectangle(Brushes.Transparent, New Rectangle(0, 0, bm.Width, 25))
        g.FillRectangle(Brushes.Transparent, New Rectangle(0, 0, 25, bm.Height))
        g.FillRectangle(Brushes.Transparent, New Rectangle(0, bm.Height - 25, bm.Width, 25))
        g.FillRectangle(Brushes.Transparent, New Rectangle(bm.Width - 25, 0, 25, bm.Height))

        Dim Intensity As Integer = 0
        cOld = Colour
        rc = New Rectangle(0, 0, 25, 25)
        cName = System.Drawing.Color.FromArgb(150, Colour)
        ' Switches to SourceOver so the gradients blend; the top and left bands go from
        ' transparent at the outer edge to cName next to the image, and the bottom and right bands
        ' run the other way.
        g.CompositingMode = CompositingMode.SourceOver

        rc = New Rectangle(25, 0, bm.Width - 50, 25)
        lg = New Drawing2D.LinearGradientBrush(rc, Color.Transparent, cName, LinearGradientMode.Vertical)
        g.FillRectangle(lg, rc)

        rc = New Rectangle(0, 25, 25, bm.Height - 50)
        lg = New Drawing2D.LinearGradientBrush(rc, Color.Transparent, cName, LinearGradientMode.Horizontal)
        g.FillRectangle(lg, rc)


        rc = New Rectangle(25, bm.Height - 25, bm.Width - 50, 25)

        lg = New Drawing2D.LinearGradientBrush(rc, cName, Color.Transparent, LinearGradientMode.Vertical)
        g.FillRectangle(lg, rc)

        rc = New Rectangle(bm.Width - 25, 25, 25, bm.Height - 50)

        lg = New Drawing2D.LinearGradientBrush(rc, cName, Color.Transparent, LinearGradientMode.Horizontal)
        g.FillRectangle(lg, rc)

        g.CompositingMode = CompositingMode.SourceCopy
        ' SourceCopy carries the image's own alpha into the canvas. Because the canvas is 49 and
        ' not 50 pixels larger, the right and bottom bands start at the image's last column and
        ' row, and this draw covers that overlap.
        g.DrawImage(DrawBitmap, 25, 25, DrawBitmap.Width, DrawBitmap.Height)

        Return bm

    End Function

    ''' <summary>
    ''' Draws the image at the top of a canvas twice its height, flips the whole canvas vertically
    ''' so that copy moves upside down to the bottom half, then draws the image at the top again.
    ''' </summary>
    Public Shared Function StraightReflect(ByVal DrawBitmap As Bitmap) As Bitmap
        Dim Bitmapp As Bitmap = New Bitmap(DrawBitmap.Width, DrawBitmap.Height * 2)
        Dim WorkGraphic As Graphics = Graphics.FromImage(Bitmapp)
        WorkGraphic.DrawImage(DrawBitmap, 0, 0)
        Bitmapp.RotateFlip(RotateFlipType.RotateNoneFlipY)
        WorkGraphic.DrawImage(DrawBitmap, 0, 0)
        Return Bitmapp
    End Function

    ''' <summary>
    ''' Each call to GetThumbnailImage in this class passes this as its GetThumbnailImageAbort
    ''' delegate; it returns True.
    ''' </summary>
    Public Shared Function ThumbnailCallback() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Walks a pen position across a canvas with a 20-pixel margin round the image, reading a
    ''' source pixel offset by the margin and the current step, adding half of the colour already on
    ''' the canvas, and drawing that colour as a tiny ellipse. Any exception, whether from a source
    ''' read outside the image or a blended channel over 255, turns the direction and restarts from
    ''' the last successful point. The loop ends when TopLeft reaches BottomRight on either axis or
    ''' leaves the canvas; the result is an Object.
    ''' </summary>
    Public Shared Function WholeImageToSpiral(ByVal ImageIn As Image) As Object
        Dim Bitmapp As New Bitmap(ImageIn.Width + 40, ImageIn.Height + 40)
        Dim Graphics As Graphics = Graphics.FromImage(Bitmapp)
        Dim CurrentColour As Integer
        Dim TopLeft As New Point(20, 20)
        Dim BottomRight As New Point(ImageIn.Width + 20, ImageIn.Height + 20)
        Dim LastSuccessful As Point
        ' The step is x1 + x2 across and y1 + y2 down, starting at (1, 1.5); Point fields are
        ' Integer, so a Decimal half such as 1.5 rounds to the even neighbour when assigned.
        Dim CurrentDirectionx1 As Decimal = 1
        Dim CurrentDirectionx2 As Decimal = 0
        Dim CurrentDirectiony1 As Decimal = 0
        Dim CurrentDirectiony2 As Decimal = 1.5
        Dim NewPoint2 As Point
        Dim NewColour, OldColour, ExistingColour As Color
        Dim OldPen, NewPen As New Pen(Color.Black)
        While TopLeft.X < BottomRight.X And TopLeft.Y < BottomRight.Y
            If TopLeft.X > Bitmapp.Width - 1 Or TopLeft.Y > Bitmapp.Height - 1 Or TopLeft.X < 0 Or TopLeft.Y < 0 Then
                Return Bitmapp
            End If
            Try
                CurrentColour = CType(ImageIn, Bitmap).GetPixel(NewPoint2.X - CurrentDirectionx1 - CurrentDirectionx2 - 20, NewPoint2.Y - CurrentDirectiony2 - CurrentDirectiony1 - 20).ToArgb
                OldColour = Color.FromArgb(CurrentColour)
                NewColour = NewPen.Color
                ExistingColour = Bitmapp.GetPixel(NewPoint2.X, NewPoint2.Y)
                ' Only the existing colour is halved: a source R of 200 over an existing R of 120
                ' gives 260, which makes FromArgb throw and sends the walk into the Catch branch.
                NewColour = Color.FromArgb(OldColour.A, OldColour.R + ExistingColour.R / 2, OldColour.G + ExistingColour.G / 2, OldColour.B + ExistingColour.B / 2)
                NewPen.Color = NewColour
                Graphics.DrawEllipse(NewPen, New Rectangle(NewPoint2.X, NewPoint2.Y, 1, 1))
                LastSuccessful.X = NewPoint2.X - CurrentDirectionx1 - CurrentDirectionx2
                LastSuccessful.Y = NewPoint2.Y - CurrentDirectiony2 - CurrentDirectiony1
                NewPoint2.X = NewPoint2.X + CurrentDirectionx1 + CurrentDirectionx2
                NewPoint2.Y = NewPoint2.Y + CurrentDirectiony2 + CurrentDirectiony1
            Catch ex As Exception
                ' Each failure adds 1 to x2 and y1 and then resets any component above 1 to 0, so
                ' the step goes from (1, 1.5) to (2, 1), then (1, 0), then back to (2, 1),
                ' alternating from there.
                CurrentDirectionx1 = CurrentDirectionx1 + 0
                CurrentDirectionx2 = CurrentDirectionx2 + 1
                CurrentDirectiony1 = CurrentDirectiony1 + 1
                CurrentDirectiony2 = CurrentDirectiony2 + 0
                If CurrentDirectionx1 > 1 Then
                    CurrentDirectionx1 = 0
                End If
                If CurrentDirectionx2 > 1 Then
                    CurrentDirectionx2 = 0
                End If
                If CurrentDirectiony1 > 1 Then
                    CurrentDirectiony1 = 0
                End If
                If CurrentDirectiony2 > 1 Then
                    CurrentDirectiony2 = 0
                End If
                NewPoint2.X = LastSuccessful.X + CurrentDirectionx1 + CurrentDirectionx2
                NewPoint2.Y = LastSuccessful.Y + CurrentDirectiony2 + CurrentDirectiony1
            End Try
            ' TopLeft moves whether or not the draw succeeded, and the horizontal step is 1 or 2
            ' in every state, so TopLeft.X reaches BottomRight.X and the loop ends.
            TopLeft.X = TopLeft.X + CurrentDirectionx1 + CurrentDirectionx2
            TopLeft.Y = TopLeft.Y + CurrentDirectiony2 + CurrentDirectiony1
        End While
        Return Bitmapp
    End Function


End Class
