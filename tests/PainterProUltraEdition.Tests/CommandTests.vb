Imports Painter_Pro_Ultra_Edition.My

' The image window's commands, run through their menu items on the program's own main window.
Public Class CommandTests
    Private Shared Function OpenImage(picture As String) As PainterProUltraImage
        Dim main As PainterProUltraMain = MyProject.Forms.PainterProUltraMain
        ShowMainWindow(main)
        main.NewChild(picture)
        Return CType(main.MainMDITabControl.SelectedForm, PainterProUltraImage)
    End Function

    Private Shared Function Shown(image As PainterProUltraImage) As Bitmap
        Return CType(image.DrawingControl.GetMainImage, Bitmap)
    End Function

    Private Shared Function Pixels(picture As Bitmap) As Integer()
        Dim all As New List(Of Integer)
        For y As Integer = 0 To picture.Height - 1
            For x As Integer = 0 To picture.Width - 1
                all.Add(picture.GetPixel(x, y).ToArgb)
            Next
        Next
        Return all.ToArray
    End Function

    <Fact>
    Public Sub AnEffectChangesThePixels()
        Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))

        image.MakeImageGrayscaleToolStripMenuItem.PerformClick()

        Dim c As Color = Shown(image).GetPixel(50, 30)
        Assert.True(c.R = c.G AndAlso c.G = c.B AndAlso c.B > 0, c.ToString)
    End Sub

    <Fact>
    Public Sub ImageCommandsChangeTheSize()
        Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))

        ' The yellow top-left quarter turns anticlockwise to the bottom left.
        image.Left90ToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(40, 60), Shown(image).Size)
        Assert.Equal(Color.Yellow.ToArgb, Shown(image).GetPixel(2, 57).ToArgb)
        Assert.Equal(Color.Blue.ToArgb, Shown(image).GetPixel(37, 2).ToArgb)

        Answer("30", "20", "No")
        image.ResizeImageToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(30, 20), Shown(image).Size)
    End Sub

    <Fact>
    Public Sub CircuitSymbolsAndFloorPlanPiecesAreDrawnWhereClicked()
        Dim image As PainterProUltraImage = OpenImage(NewPicture(400, 300, Color.White))
        image.DrawingControl.PrimaryColor = Color.Black
        Dim before As Integer() = Pixels(Shown(image))

        image.ThermistorToolStripMenuItem.PerformClick()
        Click(image.DrawingControl.Controls.Find("MainImage", True)(0), 250, 10)
        image.HorizontalWallToolStripMenuItem.PerformClick()
        Click(image.DrawingControl.Controls.Find("MainImage", True)(0), 10, 200)
        image.StairCaseToolStripMenuItem.PerformClick()
        Click(image.DrawingControl.Controls.Find("MainImage", True)(0), 150, 150)

        Dim after As Bitmap = Shown(image)
        Assert.NotEqual(before, Pixels(after))
        Assert.Equal(Color.Black.ToArgb, after.GetPixel(10, 200).ToArgb)
        Assert.Equal(Color.Black.ToArgb, after.GetPixel(160, 159).ToArgb)
    End Sub

    <Fact>
    Public Sub ATagIsSavedIntoABifAndFoundAgain()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "painterprotags" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("XDG_PICTURES_DIR", folder)
        Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))
        Dim saved As String = IO.Path.Combine(folder, "tagged.bif")

        Answer("Harbour")
        image.TagToolStripMenuItem.PerformClick()
        Answer(saved)
        image.SaveAsToolStripMenuItem.PerformClick()
        Assert.True(IO.File.Exists(saved))

        Dim found As PainterProUltraImage = OpenImage(NewPicture(10, 10, Color.Red))
        Answer("harbour")
        Dim listed As String() = Nothing
        Dim picker As New Timer With {.Interval = 500}
        AddHandler picker.Tick, Sub()
                                    Dim list As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = "PRILANEXReturnFilesWithTags")
                                    Dim browser As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Browse For Folder")
                                    If browser IsNot Nothing Then
                                        AllControls(browser).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                    ElseIf list IsNot Nothing Then
                                        picker.Stop()
                                        Dim files As ListBox = CType(list.Controls.Find("lstFiles", True)(0), ListBox)
                                        listed = files.Items.Cast(Of String).ToArray
                                        If listed.Length = 0 Then list.Close() : Exit Sub
                                        files.SelectedIndex = 0
                                        CType(list.Controls.Find("cmdOpen", True)(0), Button).PerformClick()
                                    End If
                                End Sub
        picker.Start()
        found.FindAllImagesWithATagToolStripMenuItem.PerformClick()

        Assert.Equal({saved}, listed)

        Assert.Equal(New Size(60, 40), Shown(found).Size)
        Assert.Equal("Harbour", found.EvledexTagListBox1.Items(0).Text)
    End Sub

    <Fact>
    Public Sub ALayerIsAddedAndApplied()
        Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))
        Dim layer As String = NewPicture(60, 40, Color.Red)

        Answer(layer)
        image.cmdAddLayer.PerformClick()
        Assert.Equal(2, image.DrawingLayers.Items.Count)
        image.cmdApplyAllLayers.PerformClick()

        Assert.Equal(Color.Red.ToArgb, Shown(image).GetPixel(50, 30).ToArgb)
    End Sub

    <Fact>
    Public Sub TheThreeWarcraftIconsAreMade()
        For Each item As Func(Of PainterProUltraImage, ToolStripMenuItem) In {
                Function(i As PainterProUltraImage) i.CreateBTNToolStripMenuItem,
                Function(i As PainterProUltraImage) i.CreateDISBTNToolStripMenuItem,
                Function(i As PainterProUltraImage) i.CreateATCBTNToolStripMenuItem}
            Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))
            item(image).PerformClick()
            Assert.Equal(New Size(64, 64), Shown(image).Size)
        Next
    End Sub

    <Fact>
    Public Sub ACommandListIsSavedReopenedAndReplayedToTheSamePixels()
        Dim picture As String = NewPicture(60, 40, Color.Blue)
        Dim image As PainterProUltraImage = OpenImage(picture)
        Dim list As String = IO.Path.Combine(IO.Path.GetTempPath(), "painterpro" & Guid.NewGuid.ToString("N") & ".ppclist")
        image.MakeImageSepiaToolStripMenuItem.PerformClick()
        image.InvertColouringToolStripMenuItem.PerformClick()
        image.CirculateWithFrameToolStripMenuItem.PerformClick()
        Dim expected As Integer() = Pixels(Shown(image))

        Answer(list)
        image.SaveCurrentCommandListToolStripMenuItem.PerformClick()
        Dim replay As PainterProUltraImage = OpenImage(picture)
        Answer(list)
        replay.OpenCommandListAndRunToolStripMenuItem.PerformClick()

        Assert.Equal(expected, Pixels(Shown(replay)))
    End Sub

    <Fact>
    Public Sub AFileSavedAsEachFormatOpensAgain()
        For Each extension As String In {".bif", ".bba", ".png", ".jpg", ".bmp", ".gif", ".tiff"}
            Dim image As PainterProUltraImage = OpenImage(NewPicture(60, 40, Color.Blue))
            Dim saved As String = IO.Path.Combine(IO.Path.GetTempPath(), "painterpro" & Guid.NewGuid.ToString("N") & extension)
            Answer(saved)
            image.SaveAsToolStripMenuItem.PerformClick()

            Dim reopened As PainterProUltraImage = OpenImage(saved)
            Assert.Equal(New Size(60, 40), Shown(reopened).Size)
            Dim c As Color = Shown(reopened).GetPixel(50, 30)
            Assert.True(c.B > 200 AndAlso c.R < 60, extension & " " & c.ToString)
        Next
    End Sub
End Class
