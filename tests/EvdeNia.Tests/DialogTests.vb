Public Class DialogTests

    <Fact>
    Public Sub MessageBoxReturnsTheButtonPressed()
        WhenShown(Of PRILANEXGlassMessageBox)(Sub(box) box.No_Button.PerformClick())
        Assert.Equal(DialogResult.No, SYVERELDisplays.BBMsgBox("Save first?", Color.Black, Color.White, "Question", False, True))
    End Sub

    <Fact>
    Public Sub TextInputBoxReturnsWhatWasTypedOrNothingOnCancel()
        WhenShown(Of PRILANEXInputBoxText)(Sub(box)
                                              box.InsertTextHere.Text = "Ann"
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal("Ann", SYVERELDisplays.BBTextInputBox("Your name?", Color.Black, Color.White))

        WhenShown(Of PRILANEXInputBoxText)(Sub(box) box.Cancel_Button.PerformClick())
        Assert.Null(SYVERELDisplays.BBTextInputBox("Your name?", Color.Black, Color.White))
    End Sub

    <Fact>
    Public Sub ListCreatorReturnsExactlyTheItemsOfTheList()
        Dim initial As New List(Of SYVERELStructures.BBSDualString) From {
            New SYVERELStructures.BBSDualString With {.String1 = "teh", .String2 = "the"},
            New SYVERELStructures.BBSDualString With {.String1 = "adn", .String2 = "and"}}
        WhenShown(Of PRILANEXListBoxDialog)(Sub(box) box.cmdOK.PerformClick())

        Dim result As List(Of SYVERELStructures.BBSDualString) = SYVERELDisplays.BBListCreatorDialog(initial)
        Assert.Equal({"adn=and", "teh=the"}, result.Select(Function(d) d.String1 & "=" & d.String2).OrderBy(Function(s) s).ToArray)
    End Sub

    <Fact>
    Public Sub GradientDialogStartsOnTheModePassedAndReturnsThePick()
        Dim shownChecked As Boolean
        WhenShown(Of PRILANEXGradientMode)(Sub(box)
                                              shownChecked = box.radioHorizontal.Checked
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal(Drawing2D.LinearGradientMode.Horizontal, SYVERELDisplays.BBGradientDialog(Drawing2D.LinearGradientMode.Horizontal))
        Assert.True(shownChecked)

        WhenShown(Of PRILANEXGradientMode)(Sub(box)
                                              box.radioDiag2.Checked = True
                                              box.OK_Button.PerformClick()
                                          End Sub)
        Assert.Equal(Drawing2D.LinearGradientMode.ForwardDiagonal, SYVERELDisplays.BBGradientDialog())
    End Sub
End Class

Public Class PickerAndImageDialogTests

    <Fact>
    Public Sub ComboAndTrackInputBoxesReturnTheChosenValue()
        WhenShown(Of PRILANEXInputBoxCombo)(Sub(box)
                                               box.InsertTextHere.SelectedIndex = 2
                                               box.OK_Button.PerformClick()
                                           End Sub)
        Assert.Equal("Large", SYVERELDisplays.BBComboInputBox("Size?", Color.Black, Color.White, New List(Of String) From {"Small", "Medium", "Large"}))

        WhenShown(Of PRILANEXInputBoxTrack)(Sub(box)
                                               box.TrackBarMain.Value = 40
                                               box.OK_Button.PerformClick()
                                           End Sub)
        Assert.Equal(40, SYVERELDisplays.BBTrackInputBox("Zoom?", Color.Black, Color.White, 100, 10))
    End Sub

    <Fact>
    Public Sub ColourAndLineCapDialogsReturnThePick()
        Dim swatch As Color
        WhenShown(Of PRILANEXColourPicker)(Sub(box)
                                              swatch = box.PictureBox5.BackColor
                                              Raise(box.PictureBox5, "OnClick", EventArgs.Empty)
                                              box.cmdOK.PerformClick()
                                          End Sub)
        Dim picked As Color = SYVERELDisplays.BBColourSelectorDialog(Color.Black)
        Assert.Equal(swatch.ToArgb, picked.ToArgb)

        Dim startCap As Drawing2D.LineCap = Drawing2D.LineCap.Flat
        Dim endCap As Drawing2D.LineCap = Drawing2D.LineCap.Flat
        WhenShown(Of PRILANEXLineCappingMode)(Sub(box)
                                                 box.StartCapComboBox.SelectedItem = "Round"
                                                 box.EndCapComboBox.SelectedItem = "Diamond"
                                                 box.OK_Button.PerformClick()
                                             End Sub)
        SYVERELDisplays.BBLineCapDialog(startCap, endCap)
        Assert.Equal(Drawing2D.LineCap.Round, startCap)
        Assert.Equal(Drawing2D.LineCap.DiamondAnchor, endCap)
    End Sub

    <Fact>
    Public Sub FileSelectorOpensAFolderAndReturnsTheChosenFile()
        Dim folder As String = NewFolder()
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "Letters"))
        Dim letter As String = IO.Path.Combine(folder, "Letters", "to Ann.txt")
        IO.File.WriteAllText(letter, "Dear Ann")
        WhenShown(Of PRILANEXFileBrowser)(Sub(box)
                                             Dim files As EVLEDEXFileCollector = box.EvledexFileCollector1
                                             files.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Letters").Selected = True
                                             files.OpenSelection()
                                             files.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "to Ann.txt").Selected = True
                                             files.OpenSelection()
                                         End Sub)
        Assert.Equal(letter, SYVERELDisplays.BBFileSelector(folder))
    End Sub

    <Fact>
    Public Sub QuickQuizQuestionAcceptsTheRightAnswerAndRefusesAWrongOne()
        For Each pick As String In {"Paris", "Rome"}
            Dim shownQuestion As String = Nothing
            WhenShown(Of PRILANEXQuickQuizQuestion)(Sub(box)
                                                       WaitFor(Function() box.FlowLayoutPanel1.Controls.Count = 3)
                                                       shownQuestion = box.questionLbl.Text
                                                       box.FlowLayoutPanel1.Controls.OfType(Of RadioButton).First(Function(r) r.Text = pick).Checked = True
                                                       box.cmdSubmitAnswer.PerformClick()
                                                   End Sub)
            Dim result As DialogResult = SYVERELDisplays.BBQuickQuestion("Capital of France?, Paris#Rome#Oslo#Paris", False)
            Assert.Equal("Capital of France?", shownQuestion)
            Assert.Equal(If(pick = "Paris", DialogResult.Yes, DialogResult.No), result)
        Next
    End Sub

    <Fact>
    Public Sub BatchEditorWritesItsEditedCopiesIntoBatchEdited()
        Dim folder As String = NewFolder()
        For Each name As String In {"a.jpg", "b.jpg"}
            Using picture As New Bitmap(30, 20)
                Using g As Graphics = Graphics.FromImage(picture)
                    g.Clear(Color.Red)
                End Using
                picture.Save(IO.Path.Combine(folder, name), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        WhenShown(Of PRILANEXBatchImageEditor)(Sub(box)
                                                  box.DirectoryBox.Text = folder
                                                  box.chckGrayscale.Checked = True
                                                  box.chckRotate90Left.Checked = True
                                                  Answer("No")
                                                  box.cmdGo.PerformClick()
                                              End Sub)
        SYVERELDisplays.BBBatchImageEditor()

        For Each name As String In {"a.jpg", "b.jpg"}
            Using edited As New Bitmap(IO.Path.Combine(folder, "Batch Edited", name))
                Assert.Equal(New Size(20, 30), edited.Size)
                Dim middle As Color = edited.GetPixel(10, 15)
                Assert.True(Math.Abs(CInt(middle.R) - middle.B) < 8 AndAlso middle.R > 40, middle.ToString)
            End Using
        Next

        ' The library call writes its copies into the same subfolder.
        Assert.True(SYVERELImageFunctions.BatchEditImage(folder, SYVERELStylesAndTypes.FileTypeExtension.JPG, False, False, False, False, False, False, False, RotateFlipType.RotateNoneFlipNone, False, False, SYVERELStylesAndTypes.FileTypeExtension.PNG))
        For Each name As String In {"a.png", "b.png"}
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, "Batch Edited", name)), name)
        Next
    End Sub

    Private Shared Function RedAndBlue() As Bitmap
        Dim picture As New Bitmap(40, 20)
        Using g As Graphics = Graphics.FromImage(picture)
            g.Clear(Color.Blue)
            g.FillRectangle(Brushes.Red, 0, 0, 20, 20)
        End Using
        Return picture
    End Function

    Private Shared Function IsGray(c As Color) As Boolean
        Return c.R = c.G AndAlso c.G = c.B
    End Function

    <Fact>
    Public Sub EditImageDialogTurnsThePictureTheWayItsRotationSays()
        WhenShown(Of PRILANEXEditImage)(Sub(box)
                                            ' A width that is no number is refused by a message, and the dialog stays.
                                            box.radioBDynamic.PerformClick()
                                            box.txtWidth.Text = "wide"
                                            Answer("OK")
                                            box.btnGeneratePreview.PerformClick()
                                            box.radioBPercentage.PerformClick()
                                            box.cmboxRotate.Text = "Left 90/Right 270"
                                            box.OK_Button.PerformClick()
                                        End Sub)
        Dim turned As Bitmap = SYVERELDisplays.BBEditImageDialog(Color.Black, Color.White, RedAndBlue())
        ' A quarter turn to the left takes the red left half to the bottom.
        Assert.True(turned.Height > turned.Width)
        Assert.Equal(Color.Red.ToArgb, turned.GetPixel(turned.Width \ 2, turned.Height * 3 \ 4).ToArgb)
    End Sub

    <Fact>
    Public Sub ImageEffectFamiliesChangeThePixelsTheirNamesSay()
        Dim red As New List(Of Color) From {Color.Red}

        Dim whole As Bitmap = SYVERELImageEffects.MakeGrayscale(RedAndBlue())
        Assert.True(IsGray(whole.GetPixel(5, 5)) AndAlso IsGray(whole.GetPixel(35, 5)))

        Dim onRed As Bitmap = SYVERELImageEffects.MakeImageGrayscaleOnColours(RedAndBlue(), red, 5, 5)
        Assert.True(IsGray(onRed.GetPixel(5, 5)))
        Assert.Equal(Color.Blue.ToArgb, onRed.GetPixel(35, 5).ToArgb)

        Dim skippingRed As Bitmap = SYVERELImageEffects.MakeImageGrayscaleSkippingColours(RedAndBlue(), red, 5, 5)
        Assert.Equal(Color.Red.ToArgb, skippingRed.GetPixel(5, 5).ToArgb)
        Assert.True(IsGray(skippingRed.GetPixel(35, 5)))

        Dim sepia As Color = SYVERELImageEffects.MakeSepia(RedAndBlue()).GetPixel(35, 5)
        Assert.True(sepia.R >= sepia.G AndAlso sepia.G >= sepia.B AndAlso sepia.R > sepia.B, sepia.ToString)

        Dim inverted As Bitmap = SYVERELImageEffects.InvertColouring(RedAndBlue())
        Assert.Equal(Color.FromArgb(0, 255, 255).ToArgb, inverted.GetPixel(5, 5).ToArgb)

        Dim doubled As Bitmap = SYVERELImageFunctions.DoublePixelsInImage(RedAndBlue())
        Assert.Equal(New Size(80, 40), doubled.Size)
        Assert.Equal(Color.Red.ToArgb, doubled.GetPixel(39, 39).ToArgb)
        Assert.Equal(Color.Blue.ToArgb, doubled.GetPixel(40, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub ShapesAreDrawnOnThePicture()
        Dim white As New Bitmap(200, 100)
        Graphics.FromImage(white).Clear(Color.White)
        Dim arc As Bitmap = SYVERELDrawShapes.DrawArcShape(New Bitmap(white), 4, New Point(20, 20), New Point(180, 80), Brushes.Black, Drawing2D.SmoothingMode.None)
        Assert.Equal(Color.Black.ToArgb, arc.GetPixel(100, 21).ToArgb)
        Assert.Equal(Color.White.ToArgb, arc.GetPixel(100, 79).ToArgb)

        For Each kind As SYVERELImageFunctions.ShapeType In {SYVERELImageFunctions.ShapeType.RoundRectangle, SYVERELImageFunctions.ShapeType.Line, SYVERELImageFunctions.ShapeType.Curve}
            Dim shaped As Bitmap = SYVERELImageFunctions.ShapeIt(New Bitmap(white), kind, Color.Green, Color.White)
            Dim greens As Integer = 0
            For x As Integer = 0 To 199 Step 2
                For y As Integer = 0 To 99 Step 2
                    If shaped.GetPixel(x, y).G > 100 AndAlso shaped.GetPixel(x, y).R < 60 Then greens += 1
                Next
            Next
            Assert.True(greens > 20, kind.ToString & " " & greens)
        Next
    End Sub
End Class
