' Menu handlers on the main editing form apply colour effects, mirroring, reflection and shape
' overlays to the picture held by DrawingControl. Most handlers follow the same sequence. They
' take an undo snapshot, append the menu item's Name to mCommandList, and run an effect from the
' image libraries. The result goes either to the whole main image through SetMainImage or, when a
' cropped region exists, back into that region through DrawImageOnCrop. Finally sender is stored
' in mLastCommand. Colour-targeted effects read the shared SelectedColours list and the
' HighToleranceLevel and LowToleranceLevel controls, falling back to the primary colour when
' nothing is selected.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports EvdeNia
Imports EvdeNia.BBMIOFunctions
Imports VallaTor
Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

#Region " Variables "
#End Region

    ''' <summary>
    ''' Applies sepia to the whole image or only to the cropped region, depending on whether a crop
    ''' currently exists.
    ''' </summary>
    Private Sub MakeImageSepiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeImageSepiaToolStripMenuItem.Click

        ' The snapshot is taken before any pixels change, so undo restores the image as it was
        ' before this effect.
        Me.DrawingControl.AddToUndo()
        ' sender is typed Object, so Name is resolved late at run time; any control raising this
        ' handler must expose a Name member.
        mCommandList.Add(sender.Name)

        ' A non-Nothing cropped bitmap means the user has a selection, and the effect is confined
        ' to it instead of the full picture.
        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.MakeSepia(CType(Me.DrawingControl.GetMainImage(), Bitmap)), False)
        Else
            ' The effect works on the cropped bitmap alone, and DrawImageOnCrop writes the
            ' processed pixels back into the selection on the main image.
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.MakeSepia(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)))
        End If
        ' Storing the sender keeps a reference to the menu item that ran last.
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Applies sepia only to pixels near the chosen colours, using the high and low tolerance
    ''' slider values to decide how close a pixel must be.
    ''' </summary>
    Private Sub MakeCertainColourSepiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeCertainColourSepiaToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' With no colours selected, the whole-image path builds a one-item list holding the
            ' primary drawing colour. This leaves the shared SelectedColours list itself
            ' unchanged.
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.MakeImageSepiaOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.MakeImageSepiaOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            ' The cropped path passes SelectedColours directly, without the primary-colour
            ' fallback used above.
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.MakeImageSepiaOnColours(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' The inverse of the previous handler: every pixel gets sepia except those within tolerance of
    ''' the chosen colours, with the same primary-colour fallback on the whole-image path.
    ''' </summary>
    Private Sub MakeSepiaSkippingAColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeSepiaSkippingColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.MakeImageSepiaSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.MakeImageSepiaSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.MakeImageSepiaSkippingColours(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Inverts every pixel's colour, on the whole image or only on the cropped region.
    ''' </summary>
    Private Sub InvertColouringToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertColouringToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.InvertColouring(CType(Me.DrawingControl.GetMainImage(), Bitmap)), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.InvertColouring(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Inverts only the pixels that match the chosen colours within the tolerance range.
    ''' </summary>
    Private Sub InvertCertainColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertCertainColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' Unlike the sepia handlers, this adds the primary colour into the shared SelectedColours
        ' list itself. The colour therefore stays selected for every later colour-targeted
        ' command, and both the whole-image and cropped paths see a non-empty list.
        If SelectedColours.Count = 0 Then
            SelectedColours.Add(Me.DrawingControl.PrimaryColor)
        End If

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.InvertColouringOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.InvertColouringOnColours((CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Inverts every pixel except those matching the chosen colours within tolerance.
    ''' </summary>
    Private Sub InvertColouringSkippingColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertColouringSkippingColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        ' As in the invert-certain-colours handler, the primary colour is added to the shared
        ' list, so it persists as a selection after this command.
        If SelectedColours.Count = 0 Then
            SelectedColours.Add(Me.DrawingControl.PrimaryColor)
        End If

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.InvertColouringSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.InvertColouringSkippingColours(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If

        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Washes out the whole image, or only the cropped region when one exists; the extra True flag
    ''' is passed through unchanged to the effect.
    ''' </summary>
    Private Sub WashoutImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WashoutImageToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.WashoutImage(CType(Me.DrawingControl.GetMainImage(), Bitmap), True), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WashoutImage((CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)), True))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Washes out only the pixels that match the chosen colours within the tolerance range.
    ''' </summary>
    Private Sub WashoutCertainColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WashoutCertainColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' Falls back to a temporary one-item list of the primary colour, so the shared
            ' selection is not altered.
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WashoutImageOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WashoutImageOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            ' The cropped path uses SelectedColours as it stands, with no fallback.
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WashoutImageOnColours((CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Washes out every pixel except those matching the chosen colours within tolerance.
    ''' </summary>
    Private Sub WashoutImageSkippingCertainColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WashoutImageSkippingCertainColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' Same temporary primary-colour fallback as the other sepia and washout handlers.
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WashoutImageSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WashoutImageSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WashoutImageSkippingColours((CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Asks the user to pick red, green or blue, then applies an intensity effect for that channel
    ''' to the image or the cropped region.
    ''' </summary>
    Private Sub RGBIrradianceEffectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGBIrradianceEffectsToolStripMenuItem.Click
        ' The strings in this list must match the Case labels below exactly, or a choice falls
        ' through to Case Else.
        Dim Colours As New List(Of String)
        Colours.Add("Red")
        Colours.Add("Green")
        Colours.Add("Blue")
        ' The snapshot and command record happen before the choice box appears, so they are made
        ' even though the user has not yet picked a channel.
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        Dim chosenColourType As SYVERELStylesAndTypes.ColourType = SYVERELStylesAndTypes.ColourType.Red
        ' The combo box returns the chosen text, and the Select Case maps it to the library's
        ' colour-type value.
        Select Case SYVERELDisplays.BBComboInputBox("Please select a colour to set the effect with.", Me.mColour1, Me.mColour2, Colours, "Input Box", False, False, 0, FormStartPosition.CenterScreen)
            Case "Red" : chosenColourType = SYVERELStylesAndTypes.ColourType.Red
            Case "Green" : chosenColourType = SYVERELStylesAndTypes.ColourType.Green
            ' Any reply other than Red or Green selects Blue, so blue is what gets applied when
            ' the reply is neither of the first two.
            Case Else : chosenColourType = SYVERELStylesAndTypes.ColourType.Blue
        End Select

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' SetIntensity gets the chosen channel, a True flag and five zero arguments, all
            ' passed through unchanged.
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.SetIntensity(CType(Me.DrawingControl.GetMainImage(), Bitmap), chosenColourType, True, 0, 0, 0, 0, 0), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageFunctions.SetIntensity(CType((Me.DrawingControl.ReturnCroppedBitmap), Bitmap), chosenColourType, True, 0, 0, 0, 0, 0))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Replaces the main image with a four-part RGB intensity compilation built from it.
    ''' </summary>
    Private Sub RGBCompilationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGBCompilationToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        ' This handler always works on the full main image and ignores any cropped region.
        Me.DrawingControl.SetMainImage(SYVERELImageFunctions.MakeFourPartRGBIntensityCompilation(CType(Me.DrawingControl.GetMainImage(), Bitmap)), False)
        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Same flow as the RGB handler, but offering cyan, yellow and magenta.
    ''' </summary>
    Private Sub CYMIrradianceEffectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CYMIrradianceEffectsToolStripMenuItem.Click
        Dim Colours As New List(Of String)
        Colours.Add("Cyan")
        Colours.Add("Yellow")
        Colours.Add("Magenta")
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        ' The starting value is overwritten on every path through the Select Case, since Case Else
        ' covers all remaining replies.
        Dim chosenColourType As SYVERELStylesAndTypes.ColourType = SYVERELStylesAndTypes.ColourType.Cyan
        Select Case SYVERELDisplays.BBComboInputBox("Please select a colour to set the effect with.", Me.mColour1, Me.mColour2, Colours, "Input Box", False, False, 0, FormStartPosition.CenterScreen)
            Case "Cyan" : chosenColourType = SYVERELStylesAndTypes.ColourType.Cyan
            Case "Yellow" : chosenColourType = SYVERELStylesAndTypes.ColourType.Yellow
            ' Any reply other than Cyan or Yellow selects Magenta.
            Case Else : chosenColourType = SYVERELStylesAndTypes.ColourType.Magenta
        End Select

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' The Me qualifier is dropped here, but DrawingControl still refers to the same form
            ' member.
            DrawingControl.SetMainImage(SYVERELImageFunctions.SetIntensity(CType(DrawingControl.GetMainImage(), Bitmap), chosenColourType, True, 0, 0, 0, 0, 0), False)
        Else
            DrawingControl.DrawImageOnCrop(SYVERELImageFunctions.SetIntensity(CType((DrawingControl.ReturnCroppedBitmap), Bitmap), chosenColourType, True, 0, 0, 0, 0, 0))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Builds a four-part CYM intensity compilation from the full main image, ignoring any crop.
    ''' </summary>
    Private Sub CYMCompilationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CYMCompilationToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        DrawingControl.SetMainImage(SYVERELImageFunctions.MakeFourPartCYMIntensityCompilation(CType(DrawingControl.GetMainImage(), Bitmap)), False)
        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Applies the white and black emboss effect to the whole image or only to the cropped region.
    ''' </summary>
    Private Sub MakeImageWhiteBlackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeImageWhiteBlackToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.WhiteBlackEmbose(CType(Me.DrawingControl.GetMainImage(), Bitmap)), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WhiteBlackEmbose(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap)))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Applies white and black emboss only to pixels near the chosen colours, within the tolerance
    ''' range.
    ''' </summary>
    Private Sub MakeCertainColoursWhiteBlackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeCertainColoursWhiteBlackToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' Uses a temporary primary-colour list when nothing is selected, leaving
            ' SelectedColours empty.
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WhiteBlackEmboseOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WhiteBlackEmboseOnColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            ' The cropped path passes SelectedColours directly.
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WhiteBlackEmboseOnColours(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Applies white and black emboss to everything except pixels near the chosen colours.
    ''' </summary>
    Private Sub MakeWhiteBlackSkippingCertainColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeWhiteBlackSkippingCertainColoursToolStripMenuItem.Click
        Me.DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)

        If Me.DrawingControl.ReturnCroppedBitmap() Is Nothing Then
            ' Same temporary primary-colour fallback as the other whole-image branches.
            If SelectedColours.Count = 0 Then
                Dim SingleColor As New List(Of Color)
                SingleColor.Add(Me.DrawingControl.PrimaryColor)
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WhiteBlackEmboseSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SingleColor, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            Else
                Me.DrawingControl.SetMainImage(SYVERELImageEffects.WhiteBlackEmboseSkippingColours(CType(Me.DrawingControl.GetMainImage(), Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True), False)
            End If
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.WhiteBlackEmboseSkippingColours(CType(Me.DrawingControl.ReturnCroppedBitmap, Bitmap), SelectedColours, Me.HighToleranceLevel.Value, Me.LowToleranceLevel.Value, True))
        End If
        mLastCommand = sender
    End Sub


    ''' <summary>
    ''' Asks whether to mirror horizontally or vertically, then flips the image or the cropped
    ''' region.
    ''' </summary>
    Private Sub MirroringToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirroringToolStripMenuItem.Click
        ' The command is recorded before the user chooses, so it is logged even when neither
        ' direction is picked.
        mCommandList.Add(sender.Name)
        Dim list As New List(Of String)
        list.Add("Horizontally") : list.Add("Vertically")
        ' Only the two listed strings trigger a flip; any other reply matches no Case, so nothing
        ' happens apart from the logging above and below.
        Select Case SYVERELDisplays.BBComboInputBox("Please choose the way you wish to mirror the image", Me.mColour1, Me.mColour2, list, "Mirroring", False, False, 0, FormStartPosition.CenterScreen)
            Case "Horizontally"
                ' Undo is taken inside each branch, so a reply that matches no direction does not
                ' push an undo snapshot.
                DrawingControl.AddToUndo()
                If Me.DrawingControl.ReturnCroppedBitmap Is Nothing Then
                    ' The mirroring functions get the image directly, with no Bitmap cast as used
                    ' by the colour effects.
                    Me.DrawingControl.SetMainImage(SYVERELImageFunctions.MirrorImageHorizontal(Me.DrawingControl.GetMainImage), False)
                Else
                    Me.DrawingControl.DrawImageOnCrop(SYVERELImageFunctions.MirrorImageHorizontal(Me.DrawingControl.ReturnCroppedBitmap))
                End If
            Case "Vertically"
                DrawingControl.AddToUndo()
                If Me.DrawingControl.ReturnCroppedBitmap Is Nothing Then
                    Me.DrawingControl.SetMainImage(SYVERELImageFunctions.MirrorImageVertically(Me.DrawingControl.GetMainImage), False)
                Else
                    Me.DrawingControl.DrawImageOnCrop(SYVERELImageFunctions.MirrorImageVertically(Me.DrawingControl.ReturnCroppedBitmap))
                End If
        End Select
        ' mLastCommand is set even when no mirroring happened.
        mLastCommand = sender
    End Sub
    ''' <summary>
    ''' Reflects the image or the cropped region, with a reflection percentage the user chooses on a
    ''' trackbar.
    ''' </summary>
    Private Sub PhaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhaseToolStripMenuItem.Click
        mCommandList.Add(sender.Name)
        ' The snapshot is taken before the trackbar box opens, so it exists whatever value is
        ' chosen.
        DrawingControl.AddToUndo()

        ' The trackbar dialog returns an integer. That integer is passed unchanged to ImageReflect
        ' as the reflection percentage.
        Dim percent As Integer = SYVERELDisplays.BBTrackInputBox("Please insert a reflection percentage using the trackbar", Me.mColour1, Me.mColour2, 100, 100, "Reflection percentage", 10, False, "%", FormStartPosition.CenterScreen)

        If Me.DrawingControl.ReturnCroppedBitmap Is Nothing Then
            ' The True flag is passed through to ImageReflect as given.
            Me.DrawingControl.SetMainImage(SYVERELImageEffects.ImageReflect(CType(DrawingControl.GetMainImage, Bitmap), percent, True), False)
        Else
            Me.DrawingControl.DrawImageOnCrop(SYVERELImageEffects.ImageReflect(CType(DrawingControl.ReturnCroppedBitmap, Bitmap), percent, True))
        End If
        mLastCommand = sender
    End Sub

    ''' <summary>
    ''' Lets the user pick a second colour, then overlays an arrow shape on the full main image
    ''' using the primary colour and the picked colour.
    ''' </summary>
    Private Sub ArrowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrowToolStripMenuItem1.Click
        Dim cd As New ColorDialog
        ' Undo is taken and the image changed only when the dialog returns OK, so cancelling
        ' leaves the image and undo history unchanged.
        If cd.ShowDialog = DialogResult.OK Then
            DrawingControl.AddToUndo()
            ' The shape handlers neither record to mCommandList nor set mLastCommand. They also
            ' always target the main image, never a cropped region.
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.ShapeIt(Me.DrawingControl.GetMainImage, SYVERELImageFunctions.ShapeType.Arrow, Me.DrawingControl.PrimaryColor, cd.Color), False)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the arrow handler, overlaying a circle.
    ''' </summary>
    Private Sub CircleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CircleToolStripMenuItem1.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog = DialogResult.OK Then
            DrawingControl.AddToUndo()
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.ShapeIt(Me.DrawingControl.GetMainImage, SYVERELImageFunctions.ShapeType.Circle, Me.DrawingControl.PrimaryColor, cd.Color), False)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the arrow handler, overlaying a rectangle.
    ''' </summary>
    Private Sub RectangleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleToolStripMenuItem1.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog = DialogResult.OK Then
            DrawingControl.AddToUndo()
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.ShapeIt(Me.DrawingControl.GetMainImage, SYVERELImageFunctions.ShapeType.Rectangle, Me.DrawingControl.PrimaryColor, cd.Color), False)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the arrow handler, overlaying a star.
    ''' </summary>
    Private Sub StarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StarToolStripMenuItem1.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog = DialogResult.OK Then
            DrawingControl.AddToUndo()
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.ShapeIt(Me.DrawingControl.GetMainImage, SYVERELImageFunctions.ShapeType.Star, Me.DrawingControl.PrimaryColor, cd.Color), False)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the arrow handler, overlaying a triangle.
    ''' </summary>
    Private Sub TriangleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TriangleToolStripMenuItem1.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog = DialogResult.OK Then
            DrawingControl.AddToUndo()
            Me.DrawingControl.SetMainImage(SYVERELImageFunctions.ShapeIt(Me.DrawingControl.GetMainImage, SYVERELImageFunctions.ShapeType.Triangle, Me.DrawingControl.PrimaryColor, cd.Color), False)
        End If
    End Sub

End Class
