' Menu and button handlers on the image form that change the picture held by DrawingControl. They
' fill the background by mode, add edges, frames and shine, apply half-image split filters, and
' handle tags and layers. Most image handlers follow one sequence: add the sender's name to
' mCommandList, take an undo snapshot with AddToUndo, build a new bitmap from GetMainImage with a
' library function, write it back with SetMainImage(..., False), and store the menu item in
' mLastCommand. The background-mode handlers also read HighToleranceLevel and LowToleranceLevel.
' When ReturnCroppedBitmap is not Nothing, they work only on the cropped bitmap and paint the
' result back with DrawImageOnCrop. Tag handlers exchange names and addresses through
' SYVERELDisplays, and layer buttons delegate to DrawingLayers.
Imports Warcraft3IconExtensionLibrary
Imports VallaTor
Imports EvdeNia
Imports ObneTor

Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Alpha mode fills the picture with a chosen image file. The undo snapshot is taken only after
    ''' the file dialog returns OK, so cancelling leaves the undo history and the picture unchanged.
    ''' The colour handed to the mode is always DrawingControl.PrimaryColor, with no branch on
    ''' SelectedColours.
    ''' </summary>
    Private Sub AlphaModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlphaModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim OFD As New OpenFileDialog
        OFD.Filter = "All supported files (*.bmp, *.jpg, *.png)|*.bmp; *.jpg; *.png"
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.AddToUndo()
            ' Image.FromFile keeps the source file open until the Dispose below, so img1 must stay
            ' alive until the mode function has returned its result.
            Dim img1 As Image = Image.FromFile(OFD.FileName)
            ' The answer is compared with "<> No", so resize is True for Yes and False only for
            ' No.
            Dim resize As Boolean = MessageBox.Show("Would you like to Dynamically Resize the background image?", "Resize", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.No
            ' If a crop region exists, only the cropped bitmap is processed and the result is
            ' painted back into the crop. Otherwise the whole main image is replaced.
            If DrawingControl.ReturnCroppedBitmap Is Nothing Then
                DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereAlphaMode(DrawingControl.GetMainImage, DrawingControl.PrimaryColor, img1, HighToleranceLevel.Value, LowToleranceLevel.Value, resize, True), False)
            Else
                DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereAlphaMode((DrawingControl.ReturnCroppedBitmap), DrawingControl.PrimaryColor, img1, HighToleranceLevel.Value, LowToleranceLevel.Value, resize, True))
            End If
            img1.Dispose()
        End If
        ' This runs whether or not a file was chosen, so even a cancelled dialog updates
        ' mLastCommand.
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    Private Sub ImageModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim OFD As New OpenFileDialog
        OFD.Filter = "All supported files (*.bmp, *.jpg, *.png)|*.bmp; *.jpg; *.png"
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This one-entry list of the primary colour stands in for SelectedColours when no
            ' colours have been selected. The cropped path always uses it.
            Dim colours As New List(Of Color)
            colours.Add(DrawingControl.PrimaryColor)
            DrawingControl.AddToUndo()
            Dim img1 As Image = Image.FromFile(OFD.FileName)
            Dim resize As Boolean = MessageBox.Show("Would you like to Dynamically Resize the background image?", "Resize", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.No
            If DrawingControl.ReturnCroppedBitmap Is Nothing Then
                ' With no selected colours, only the primary colour is matched. For example, if
                ' the primary colour is white and SelectedColours is empty, only white-ish pixels
                ' within the tolerance range are replaced by the image.
                If SelectedColours.Count = 0 Then
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereBasicImageMode(DrawingControl.GetMainImage, img1, colours, HighToleranceLevel.Value, LowToleranceLevel.Value, resize, True), False)

                Else
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereBasicImageMode(DrawingControl.GetMainImage, img1, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, resize, True), False)
                End If
            Else
                ' The cropped branch passes the primary-only list whatever SelectedColours holds.
                DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereBasicImageMode((DrawingControl.ReturnCroppedBitmap), img1, colours, HighToleranceLevel.Value, LowToleranceLevel.Value, resize, True))

            End If
            ' The loaded image is released once the mode function has produced its result, which
            ' frees the file handle.
            img1.Dispose()
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Colour mode replaces the matched colours with one colour picked in a ColorDialog. Nothing
    ''' changes, and no undo snapshot is taken, unless the dialog returns OK.
    ''' </summary>
    Private Sub ColourModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim CD As New ColorDialog
        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.AddToUndo()
            Dim newColour As Color = CD.Color
            Dim light As New List(Of Color)
            ' As in image mode, the list "light" holds only PrimaryColor and is used when
            ' SelectedColours is empty and always in the cropped branch.
            light.Add(DrawingControl.PrimaryColor)
            If DrawingControl.ReturnCroppedBitmap Is Nothing Then
                If SelectedColours.Count = 0 Then
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereColourMode(DrawingControl.GetMainImage, newColour, light, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

                Else
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereColourMode(DrawingControl.GetMainImage, newColour, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

                End If
            Else
                DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereColourMode(DrawingControl.ReturnCroppedBitmap, newColour, light, HighToleranceLevel.Value, LowToleranceLevel.Value, True))

            End If
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Gradient mode fills matched colours with a gradient between two picked colours, in the style
    ''' given by GMode.
    ''' </summary>
    Private Sub GradientModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradientModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim CD As New ColorDialog, CD2 As New ColorDialog
        ' "And" (not AndAlso) evaluates both sides, so the second dialog is always shown even if
        ' the first was cancelled. The effect runs only when both return OK; for example,
        ' cancelling the first and accepting the second changes nothing.
        If CD.ShowDialog = Windows.Forms.DialogResult.OK And CD2.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.AddToUndo()
            Dim color1 As Color = CD.Color
            Dim color2 As Color = CD2.Color
            Dim light As New List(Of Color)
            light.Add(DrawingControl.PrimaryColor)
            If DrawingControl.ReturnCroppedBitmap Is Nothing Then
                If SelectedColours.Count = 0 Then
                    ' color1 comes from the first dialog and color2 from the second, and they are
                    ' passed in that order.
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereGradientMode(DrawingControl.GetMainImage, light, color1, color2, HighToleranceLevel.Value, LowToleranceLevel.Value, GMode, True), False)

                Else
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereGradientMode(DrawingControl.GetMainImage, SelectedColours, color1, color2, HighToleranceLevel.Value, LowToleranceLevel.Value, GMode, True), False)

                End If
            Else
                DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereGradientMode(DrawingControl.ReturnCroppedBitmap, light, color1, color2, HighToleranceLevel.Value, LowToleranceLevel.Value, GMode, True))

            End If
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Transparent mode makes the matched colours transparent. It opens no dialog, so every click
    ''' takes an undo snapshot and changes the image.
    ''' </summary>
    Private Sub TransparentModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransparentModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        DrawingControl.AddToUndo()
        Dim light As New List(Of Color)
        light.Add(DrawingControl.PrimaryColor)
        ' Colour choice follows the other modes: SelectedColours on the whole image when any are
        ' selected, otherwise PrimaryColor alone. A crop always uses PrimaryColor alone.
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            If SelectedColours.Count = 0 Then
                DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereTransparentMode(DrawingControl.GetMainImage, light, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

            Else
                DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereTransparentMode(DrawingControl.GetMainImage, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

            End If
        Else
            DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereTransparentMode(DrawingControl.ReturnCroppedBitmap, light, HighToleranceLevel.Value, LowToleranceLevel.Value, True))

        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Special mode takes a colour from a ColorDialog along with PrimaryColor as its single match
    ''' colour. The undo snapshot is taken only after OK.
    ''' </summary>
    Private Sub SpecialModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpecialModeToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim CD As New ColorDialog
        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.AddToUndo()
            Dim newColour As Color = CD.Color
            If DrawingControl.ReturnCroppedBitmap Is Nothing Then
                If SelectedColours.Count = 0 Then
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereSpecialMode(DrawingControl.GetMainImage, newColour, DrawingControl.PrimaryColor, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

                Else
                    DrawingControl.SetMainImage(BBMIWantItThere.IWantItThereSpecialMode(DrawingControl.GetMainImage, newColour, DrawingControl.PrimaryColor, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)

                End If
            Else
                ' In the cropped branch, the result is drawn into the crop rather than replacing
                ' the main image.
                DrawingControl.DrawImageOnCrop(BBMIWantItThere.IWantItThereSpecialMode(DrawingControl.ReturnCroppedBitmap, newColour, DrawingControl.PrimaryColor, HighToleranceLevel.Value, LowToleranceLevel.Value, True))

            End If
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' The bottom clip always works on the whole main image, even when a crop exists. It passes the
    ''' fixed arguments 40 and 20.
    ''' </summary>
    Private Sub ClipBottomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClipBottomToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELImageFunctions.ClipAtBottom(DrawingControl.GetMainImage, 40, 20), False)
    End Sub

    ''' <summary>
    ''' Rounded corners follow the crop rule: the cropped bitmap if one exists, otherwise the whole
    ''' image.
    ''' </summary>
    Private Sub RoundCornersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoundCornersToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        DrawingControl.AddToUndo()
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            DrawingControl.SetMainImage(SYVERELImageFunctions.RoundCorners(DrawingControl.GetMainImage), False)
        Else
            DrawingControl.DrawImageOnCrop(SYVERELImageFunctions.RoundCorners(DrawingControl.ReturnCroppedBitmap))
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    Private Sub SkewImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkewImageToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        DrawingControl.AddToUndo()
        ' VB evaluates arguments left to right, so the horizontal skew prompt appears before the
        ' vertical one. The undo snapshot is taken before either prompt is shown.
        DrawingControl.SkewImage(SYVERELDisplays.BBTrackInputBox("Insert the horizontal skew percentage required.", mColour1, mColour2, 100, 0, "Skew image", 10, False, "%", FormStartPosition.CenterScreen), SYVERELDisplays.BBTrackInputBox("Insert the vertical skew percentage required.", mColour1, mColour2, 100, 0, "Skew image", 10, False, "%", FormStartPosition.CenterScreen))
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub
    Private Sub SoftenEdgesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoftenEdgesToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        DrawingControl.AddToUndo()
        ' Edge softening uses the current primary colour and always works on the whole image.
        DrawingControl.SetMainImage(SYVERELImageFunctions.SoftenEdges(DrawingControl.GetMainImage, DrawingControl.PrimaryColor), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub CirculateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirculateToolStripMenuItem.Click
        ' Here the undo snapshot is taken before the command name is recorded, the reverse of the
        ' earlier handlers. Both happen before the image changes.
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' The Using block disposes the white brush once CirculateWithoutFrame returns, so the
        ' brush is only valid during that call.
        Using whiteBrush As New SolidBrush(Color.White)
            DrawingControl.SetMainImage(SYVERELImageFunctions.CirculateWithoutFrame(DrawingControl.GetMainImage, whiteBrush), False)
        End Using
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub CirculateWithFrameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirculateWithFrameToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        Using whiteBrush As New SolidBrush(Color.White)
            ' Same as above, with a black frame colour added. The brush is disposed after the
            ' call.
            DrawingControl.SetMainImage(SYVERELImageFunctions.CirculateWithFrame(DrawingControl.GetMainImage, whiteBrush, Color.Black), False)
        End Using
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub GradientFrameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradientFrameToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' The frame takes its colours from the primary and secondary colours and its size value
        ' from DrawingControl.ElipsisWidth.
        DrawingControl.SetMainImage(SYVERELImageFunctions.GradientFrameImage(DrawingControl.GetMainImage, DrawingControl.PrimaryColor, DrawingControl.SecondaryColor, DrawingControl.ElipsisWidth), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    ''' <summary>
    ''' The glow colour comes from a ColorDialog. The picture and undo history change only if the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub GlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlowToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        Dim CD As New ColorDialog
        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.AddToUndo()
            DrawingControl.SetMainImage(SYVERELImageEffects.AddGlow(DrawingControl.GetMainImage, CD.Color), False)
        End If
        mLastCommand = DirectCast(sender, ToolStripMenuItem)
    End Sub

    Private Sub AddShineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddShineToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' Shine effects take no user input and always apply to the whole main image after an undo
        ' snapshot.
        DrawingControl.SetMainImage(SYVERELImageEffects.AddAboveShine(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub AddCurveShineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCurveShineToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        DrawingControl.SetMainImage(SYVERELImageEffects.AddCurvedShine(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub AddDiagonalShineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDiagonalShineToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' The diagonal shine is always drawn in the Forwards diagonal direction.
        DrawingControl.SetMainImage(SYVERELImageFunctions.AddDiagonalShine(DrawingControl.GetMainImage, SYVERELStylesAndTypes.DiagonalGradientType.Forwards), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    ''' <summary>
    ''' The split handlers below apply a filter to the left or right part of the whole image through
    ''' SYVERELSplitPersonalities, ignoring any crop.
    ''' </summary>
    Private Sub LeftGrayscaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftGrayscaleToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitLeftGray(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub RightGrayscaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightGrayscaleToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitRightGray(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub LeftIntensityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftIntensityToolStripMenuItem.Click
        Dim intense As SYVERELStylesAndTypes.ColourType
        Dim comboitems As New List(Of String), selectedcolour As String
        ' Red is preset so that any reply not in the list leaves the filter at Red. For example, a
        ' reply of "Cyan" selects Cyan, while any other text stays Red.
        intense = SYVERELStylesAndTypes.ColourType.Red

        comboitems.Add("Red")
        comboitems.Add("Green")
        comboitems.Add("Blue")
        comboitems.Add("Cyan")
        comboitems.Add("Magenta")
        comboitems.Add("Yellow")
        ' The combo box lists the six names added above and starts at index 0, which is "Red".
        selectedcolour = SYVERELDisplays.BBComboInputBox("Please select a colour to apply intensity to.", mColour1, mColour2, comboitems, "Intensity", False, False, 0, FormStartPosition.CenterScreen)
        ' Each branch maps the combo text, compared exactly, to the ColourType member of the same
        ' name.
        If selectedcolour = "Red" Then
            intense = SYVERELStylesAndTypes.ColourType.Red

        ElseIf selectedcolour = "Green" Then
            intense = SYVERELStylesAndTypes.ColourType.Green

        ElseIf selectedcolour = "Blue" Then
            intense = SYVERELStylesAndTypes.ColourType.Blue

        ElseIf selectedcolour = "Cyan" Then
            intense = SYVERELStylesAndTypes.ColourType.Cyan

        ElseIf selectedcolour = "Magenta" Then
            intense = SYVERELStylesAndTypes.ColourType.Magenta

        ElseIf selectedcolour = "Yellow" Then
            intense = SYVERELStylesAndTypes.ColourType.Yellow

        End If
        ' The undo snapshot is taken only after the colour prompt, just before the image changes.
        DrawingControl.AddToUndo()

        ' The chosen colour goes to SplitLeftIntensity with the fixed arguments True and 15.
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitLeftIntensity(DrawingControl.GetMainImage, intense, True, 15), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub RightIntensityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightIntensityToolStripMenuItem.Click
        Dim intense As SYVERELStylesAndTypes.ColourType
        Dim comboitems As New List(Of String), selectedcolour As String
        ' Same mapping as the left-side intensity handler: Red is preset, and unmatched replies
        ' keep it.
        intense = SYVERELStylesAndTypes.ColourType.Red

        comboitems.Add("Red")
        comboitems.Add("Green")
        comboitems.Add("Blue")
        comboitems.Add("Cyan")
        comboitems.Add("Magenta")
        comboitems.Add("Yellow")
        ' The prompt text and list are the same as on the left side; only the split function
        ' called afterwards differs.
        selectedcolour = SYVERELDisplays.BBComboInputBox("Please select a colour to apply intensity to.", mColour1, mColour2, comboitems, "Intensity", False, False, 0, FormStartPosition.CenterScreen)
        If selectedcolour = "Red" Then
            intense = SYVERELStylesAndTypes.ColourType.Red

        ElseIf selectedcolour = "Green" Then
            intense = SYVERELStylesAndTypes.ColourType.Green

        ElseIf selectedcolour = "Blue" Then
            intense = SYVERELStylesAndTypes.ColourType.Blue

        ElseIf selectedcolour = "Cyan" Then
            intense = SYVERELStylesAndTypes.ColourType.Cyan

        ElseIf selectedcolour = "Magenta" Then
            intense = SYVERELStylesAndTypes.ColourType.Magenta

        ElseIf selectedcolour = "Yellow" Then
            intense = SYVERELStylesAndTypes.ColourType.Yellow

        End If
        DrawingControl.AddToUndo()
        ' Uses the same fixed True and 15 arguments as the left-side version.
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitRightIntensity(DrawingControl.GetMainImage, intense, True, 15), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    ''' <summary>
    ''' The sepia, washout and inverted handlers need no input. Each takes an undo snapshot and
    ''' replaces the whole image with the split result.
    ''' </summary>
    Private Sub LeftSepiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftSepiaToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitLeftSepia(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub RightSepiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightSepiaToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitRightSepia(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub LeftWashoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftWashoutToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitLeftWashout(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub RightWashoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightWashoutToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitRightWashout(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub LeftInvertedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftInvertedToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitLeftInverted(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub RightInvertedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightInvertedToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SYVERELSplitPersonalities.SplitRightInverted(DrawingControl.GetMainImage), False)
        mLastCommand = DirectCast(sender, ToolStripMenuItem)

    End Sub

    Private Sub cmdFindMoreTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindMoreTags.Click
        ' The text of the first selected tag is used; with no tag selected nothing happens.
        ' Whatever BBGetTags returns is opened in a new child window.
        If EvledexTagListBox1.SelectedItems.Count > 0 Then
            My.Forms.PainterProUltraMain.NewChild(SYVERELDisplays.BBGetTags(EvledexTagListBox1.SelectedItems.Item(0).Text))
        End If

    End Sub

    Private Sub TagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagToolStripMenuItem.Click
        ' Whatever text the input box returns, including its empty default, is passed to TagArea
        ' as the tag name.
        Dim tagname As String = SYVERELDisplays.BBTextInputBox("Please insert a name for the tagged area or person.", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        DrawingControl.TagArea(tagname)

    End Sub

    Private Sub FindAllImagesWithATagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAllImagesWithATagToolStripMenuItem.Click
        ' The input box uses the form's own fore and back colours, so it matches the window's
        ' look.
        Dim strTagName As String = SYVERELDisplays.BBTextInputBox("Please insert the name of the tag to be found", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        ' BBGetTags turns the tag name into an address that can be opened.
        Dim strAddress As String = SYVERELDisplays.BBGetTags(strTagName)
        ' With the VB "=" operator, Nothing and the empty string compare equal, so either result
        ' ends the handler without opening anything.
        If (strAddress = vbNullString) Then
            Return
        End If
        ' The returned address is loaded into this window's drawing control, not a new child
        ' window as with the button above.
        DrawingControl.OpenFile(strAddress)
    End Sub

    Private Sub cmdApplyAllLayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyAllLayers.Click
        ' The snapshot comes before ApplyLayers, so the merged layers can be undone through
        ' DrawingControl's history.
        DrawingControl.AddToUndo()
        DrawingLayers.ApplyLayers()

    End Sub

    Private Sub cmdClearAllLayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAllLayers.Click
        ' No undo snapshot is taken here before the layers are cleared.
        DrawingLayers.ClearLayers()

    End Sub

End Class
