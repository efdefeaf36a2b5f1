Public Class CanvasTests
    Private Shared Function NewCanvas(host As Form) As EVLEDEXDrawingControl
        Dim canvas As New EVLEDEXDrawingControl
        host.Controls.Add(canvas)
        host.Show()
        canvas.NewImage(New Size(100, 80))
        Return canvas
    End Function

    Private Shared Function Pixel(canvas As EVLEDEXDrawingControl, x As Integer, y As Integer) As Integer
        Return CType(canvas.GetMainImage, Bitmap).GetPixel(x, y).ToArgb
    End Function

    <Fact>
    Public Sub PencilShapeFillAndUndoChangeTheImage()
        Using host As New Form With {.Size = New Size(300, 300)}
            Dim canvas As EVLEDEXDrawingControl = NewCanvas(host)
            canvas.PrimaryColor = Color.Red
            canvas.SecondaryColor = Color.Blue

            ' The pencil draws 12 pixels left of and below the pointer (the pen's grip).
            Drag(canvas.MainImage, MouseButtons.Left, New Point(22, 8), New Point(42, 8), New Point(62, 8))
            Assert.Equal(Color.Red.ToArgb, Pixel(canvas, 30, 20))
            Assert.NotEqual(Color.Red.ToArgb, Pixel(canvas, 30, 40))
            Dim modes As New List(Of Integer)
            AddHandler canvas.DrawingMouseUp, Sub() modes.Add(1)

            canvas.Mode = EVLEDEXDrawingControl.ModeType.Shape
            canvas.ShapeStyle = EVLEDEXDrawingControl.ShapeType.Rectangle
            canvas.ElipsisWidth = 2
            Drag(canvas.MainImage, MouseButtons.Left, New Point(10, 40), New Point(30, 60), New Point(50, 70))
            Assert.Equal(Color.Blue.ToArgb, Pixel(canvas, 30, 55))
            Assert.Equal(Color.Red.ToArgb, Pixel(canvas, 10, 55))
            Assert.Equal({1}, modes.ToArray)

            canvas.Mode = EVLEDEXDrawingControl.ModeType.PaintBucket
            Drag(canvas.MainImage, MouseButtons.Right, New Point(90, 5))
            Assert.Equal(Color.Blue.ToArgb, Pixel(canvas, 95, 75))
            Assert.Equal(Color.Red.ToArgb, Pixel(canvas, 30, 20))

            canvas.UndoAction()
            Assert.Equal(0, Color.FromArgb(Pixel(canvas, 95, 75)).A)
            Assert.Equal(Color.Blue.ToArgb, Pixel(canvas, 30, 55))

            canvas.Mode = EVLEDEXDrawingControl.ModeType.TextInput
            Answer("WW")
            Drag(canvas.MainImage, MouseButtons.Left, New Point(60, 5))
            Assert.Contains(Enumerable.Range(60, 20), Function(x) Color.FromArgb(Pixel(canvas, x, 12)).A > 0)

            ' With double-click paste, a click readies the clip and the double-click puts it at the pointer.
            canvas.DoubleClickPaste = True
            Dim clip As New Bitmap(8, 8)
            Using g As Graphics = Graphics.FromImage(clip)
                g.Clear(Color.Green)
            End Using
            canvas.Paste(clip)
            Drag(canvas.MainImage, MouseButtons.Left, New Point(70, 50))
            Raise(canvas.MainImage, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 70, 50, 0))
            Assert.Equal(Color.Green.ToArgb, Pixel(canvas, 72, 52))
            Assert.NotEqual(Color.Green.ToArgb, Pixel(canvas, 2, 2))

            ' A dropper whose tip is off the picture picks no colour; on it, it picks and reports the colour.
            canvas.Mode = EVLEDEXDrawingControl.ModeType.ColorThief
            Drag(canvas.MainImage, MouseButtons.Left, New Point(5, 75))
            Assert.Equal(Color.Red.ToArgb, canvas.PrimaryColor.ToArgb)
            Dim picked As Boolean
            AddHandler canvas.PrimaryColourHasBeenUserChanged, Sub() picked = True
            canvas.Mode = EVLEDEXDrawingControl.ModeType.ColorThief
            Drag(canvas.MainImage, MouseButtons.Left, New Point(42, 43))
            Assert.Equal(Color.Blue.ToArgb, canvas.PrimaryColor.ToArgb)
            Assert.True(picked)

            ' Cutting a selection clears it.
            canvas.Mode = EVLEDEXDrawingControl.ModeType.Selection
            Drag(canvas.MainImage, MouseButtons.Left, New Point(20, 30), New Point(40, 50), New Point(60, 70))
            canvas.Cut()
            Assert.Equal(0, Color.FromArgb(Pixel(canvas, 30, 55)).A)

            ' The script detector runs the macro whose area the pointer is in, past no macros and a line without an area.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\VallaTorTests", False)
            canvas.Mode = EVLEDEXDrawingControl.ModeType.RalvaTroDetector
            Raise(canvas.MainImage, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            canvas.DocumentMacros = "A note" & vbNewLine & "Write Registry [HKCU, ""Software\VallaTorTests"", ""detector"", ""ran""]'('0,0,20,20"
            Raise(canvas.MainImage, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.Equal("ran", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VallaTorTests").GetValue("detector"))
        End Using
    End Sub

    <Fact>
    Public Sub CanvasSavesAndOpensBifPngAndGif()
        Dim folder As String = NewFolder()
        Using host As New Form With {.Size = New Size(300, 300)}
            Dim canvas As EVLEDEXDrawingControl = NewCanvas(host)
            canvas.FillEllipse(New SolidBrush(Color.Green), New Rectangle(10, 10, 30, 30))
            canvas.SaveFile(IO.Path.Combine(folder, "a.bif"))
            canvas.SaveFile(IO.Path.Combine(folder, "a.png"))
            canvas.SaveFile(IO.Path.Combine(folder, "b.PNG"))
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, "b.PNG")))
            canvas.GetMainImage.Save(IO.Path.Combine(folder, "a.gif"), Imaging.ImageFormat.Gif)

            For Each name As String In {"a.bif", "a.png", "a.gif", "b.PNG"}
                Dim again As EVLEDEXDrawingControl = NewCanvas(host)
                again.OpenFile(IO.Path.Combine(folder, name))
                ' What the canvas shows, at the picture's size.
                Assert.Equal(New Size(100, 80), again.MainImage.Image.Size)
                Assert.Equal(Color.Green.ToArgb, CType(again.MainImage.Image, Bitmap).GetPixel(25, 25).ToArgb)
            Next

            ' Reverting after drawing brings back the picture as it was opened.
            Dim drawn As EVLEDEXDrawingControl = NewCanvas(host)
            drawn.OpenFile(IO.Path.Combine(folder, "a.png"))
            Drag(drawn.MainImage, MouseButtons.Left, New Point(37, 13), New Point(57, 13))
            drawn.RevertOriginalImage()
            Assert.Equal(Color.Green.ToArgb, Pixel(drawn, 25, 25))
            Drag(drawn.MainImage, MouseButtons.Left, New Point(37, 13), New Point(57, 13))
            drawn.RevertOriginalImage()
            Assert.Equal(Color.Green.ToArgb, Pixel(drawn, 25, 25))
        End Using
    End Sub
End Class
