' Implements the image editor form's tool selection, colour editing, and file, print and edit
' commands, forwarding nearly all the drawing work to DrawingControl. Tool handlers set a drawing
' mode or shape style on DrawingControl and then choose which half of ToolsSplitContainer is
' visible. The ColorChoice field links the colour handlers: False means the RGBA sliders edit the
' primary colour, True means they edit the secondary one. Each DrawingControl colour event resets
' ColorChoice and refreshes the sliders, swatches and tool buttons. File handlers share LastFile,
' so a later Save knows whether to write in place or ask for a path. Menu handlers act on
' whichever PainterProUltraImage is selected in the main tab control and ignore most failures.
Imports VallaTor
Imports EvdeNia
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.Deployment.Application


Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a texture image and makes it the fill for Texture mode. Image.FromFile throws on an
    ''' unreadable or unsupported file before Mode is set, so a failed load shows the message and
    ''' leaves the current mode and texture unchanged.
    ''' </summary>
    Public Sub TextureMode()
        Dim ofd As New OpenFileDialog
        ' The dialog lists only BMP, JPEG and GIF, but any file the user types in is still passed
        ' to Image.FromFile.
        ofd.Filter = "All supported textures (*.bmp, *.jpg, *.gif)|*.bmp; *.jpg; *.gif"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                DrawingControl.TextureToUse = Image.FromFile(ofd.FileName)
                DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Texture
                NoShapePanel()
            Catch ex As Exception
                MsgBox("This texture is unsupported", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lasso and the other non-shape modes show the regular tool panel (Panel1) and collapse the
    ''' shape panel (Panel2).
    ''' </summary>
    Public Sub LassoMode()
        NoShapePanel()
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Lasso
    End Sub
    ''' <summary>
    ''' Switches to Shape mode and shows the shape options panel. ShapeStyle must be set separately,
    ''' as the shape handlers below do.
    ''' </summary>
    Public Sub ShapeMode()
        ShapePanel()
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Shape
    End Sub
    Private Sub PathingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathingToolStripMenuItem.Click
        NoShapePanel()
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.GraphicsPathMode
    End Sub
    Private Sub RalvaTroDetectorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RalvaTroDetectorToolStripMenuItem.Click, BRDetectorCmd.Click
        NoShapePanel()
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.RalvaTroDetector
    End Sub
    ''' <summary>
    ''' ShapePanel and NoShapePanel each set both Panel1Collapsed and Panel2Collapsed, so exactly
    ''' one half of ToolsSplitContainer stays visible.
    ''' </summary>
    Private Sub ShapePanel()
        ToolsSplitContainer.Panel1Collapsed = True
        ToolsSplitContainer.Panel2Collapsed = False
    End Sub
    Private Sub NoShapePanel()
        ToolsSplitContainer.Panel1Collapsed = False
        ToolsSplitContainer.Panel2Collapsed = True
    End Sub


    ''' <summary>
    ''' Each shape handler sets the style and then calls ShapeMode, which shows the shape panel,
    ''' followed by NoShapePanel. The result is Shape mode with the chosen style, while the regular
    ''' tool panel is the one left visible.
    ''' </summary>
    Private Sub RectangleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSquare.Click, RectangleToolStripMenuItem.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Rectangle
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub TriangleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTriangle.Click, TriangleToolStripMenuItem.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Triangle
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub CircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCircle.Click, CircleToolStripMenuItem.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Circle
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub ArrowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdArrow.Click, ArrowToolStripMenuItem.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Arrow
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub StarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStar.Click, StarToolStripMenuItem.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Star
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub LineToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLine.Click, LineToolStripMenuItem1.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Line
        ShapeMode()
        NoShapePanel()
    End Sub
    Private Sub CurveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurve.Click, CurveToolStripMenuItem1.Click
        DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Curve
        ShapeMode()
        NoShapePanel()
    End Sub

    ''' <summary>
    ''' When the mouse is released on a red, green or blue slider, the colour picker is synced to
    ''' DrawingControl.PrimaryColor. This happens whatever ColorChoice is.
    ''' </summary>
    Private Sub RedSlider_ValueHasChangedMouseHasBeenRaised(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles RedSlider.ValueHasChangedMouseHasBeenRaised
        EvledexColourPickerControl1.SelectedColour = DrawingControl.PrimaryColor
    End Sub
    Private Sub GreenSlider_ValueHasChangedMouseHasBeenRaised(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles GreenSlider.ValueHasChangedMouseHasBeenRaised
        EvledexColourPickerControl1.SelectedColour = DrawingControl.PrimaryColor
    End Sub
    Private Sub BlueSlider_ValueHasChangedMouseHasBeenRaised(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles BlueSlider.ValueHasChangedMouseHasBeenRaised
        EvledexColourPickerControl1.SelectedColour = DrawingControl.PrimaryColor
    End Sub
    ''' <summary>
    ''' Opens the colour dialog seeded with the current primary colour and stores whatever colour it
    ''' returns as the new primary colour.
    ''' </summary>
    Private Sub ColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourToolStripMenuItem.Click
        DrawingControl.PrimaryColor = EvdeNia.SYVERELDisplays.BBColourSelectorDialog(DrawingControl.PrimaryColor)
    End Sub

    ''' <summary>
    ''' GMode keeps the last gradient setting. It seeds the dialog so the user starts from the
    ''' previous choice, and the result is kept for next time as well as being applied to
    ''' DrawingControl.
    ''' </summary>
    Private Sub GradientModeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradientModeToolStripMenuItem1.Click
        GMode = EvdeNia.SYVERELDisplays.BBGradientDialog(GMode)
        DrawingControl.GradientDrawMode = GMode

    End Sub

    ''' <summary>
    ''' Runs after each paint stroke. When "after each paint" is checked, the primary colour is
    ''' replaced with a random opaque colour.
    ''' </summary>
    Private Sub DrawingControl_BrushedWithPaint() Handles DrawingControl.BrushedWithPaint
        If AfterEachPaintToolStripMenuItem.Checked = True Then
            Dim myRand As Random = New Random
            Dim Red, Green, Blue As Integer
            ' Random.Next has an exclusive upper bound, so Next(1, 255) gives 1 to 254 per
            ' channel. Pure black (0) and full-intensity channels (255) never come up; for
            ' example, (254, 1, 254) is the most extreme magenta it can produce.
            Red = myRand.Next(1, 255)
            Green = myRand.Next(1, 255)
            Blue = myRand.Next(1, 255)
            Dim newColour As Color = Color.FromArgb(255, Red, Green, Blue)
            DrawingControl.PrimaryColor = newColour
        End If
    End Sub

    ''' <summary>
    ''' Raised when the user picks a primary colour inside DrawingControl. The sliders are pointed
    ''' at the primary colour and loaded with its channels, and the swatches and RGB graph are
    ''' redrawn, so later slider moves edit this colour.
    ''' </summary>
    Private Sub DrawingControl_PrimaryColourHasBeenUserChanged() Handles DrawingControl.PrimaryColourHasBeenUserChanged
        ColorChoice = False
        RedSlider.MainValue = DrawingControl.PrimaryColor.R
        GreenSlider.MainValue = DrawingControl.PrimaryColor.G
        BlueSlider.MainValue = DrawingControl.PrimaryColor.B
        AlphaSlider.MainValue = DrawingControl.PrimaryColor.A
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
        BbcrgbGrapher1.DrawGraph(DrawingControl.PrimaryColor)
    End Sub
    ''' <summary>
    ''' Covers primary colour changes of any origin. It switches slider editing to the primary
    ''' colour and tints the pencil, brush and spray buttons to match, but does not reload the
    ''' slider positions.
    ''' </summary>
    Private Sub DrawingControl_PrimaryColourHasChanged() Handles DrawingControl.PrimaryColourHasChanged
        ColorChoice = False
        PencilModeCmd.BackColor = DrawingControl.PrimaryColor
        PaintBrushModeCmd.BackColor = DrawingControl.PrimaryColor
        SprayModeCmd.BackColor = DrawingControl.PrimaryColor
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub
    ''' <summary>
    ''' Secondary-colour version of the user-change handler. ColorChoice becomes True so slider
    ''' moves now write to SecondaryColor. Unlike the primary version, it does not redraw the RGB
    ''' graph.
    ''' </summary>
    Private Sub DrawingControl_SecondaryColourHasBeenUserChanged() Handles DrawingControl.SecondaryColourHasBeenUserChanged
        ColorChoice = True
        RedSlider.MainValue = DrawingControl.SecondaryColor.R
        GreenSlider.MainValue = DrawingControl.SecondaryColor.G
        BlueSlider.MainValue = DrawingControl.SecondaryColor.B
        AlphaSlider.MainValue = DrawingControl.SecondaryColor.A
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub
    ''' <summary>
    ''' Any secondary colour change makes the sliders target the secondary colour and tints the tool
    ''' buttons with it.
    ''' </summary>
    Private Sub DrawingControl_SecondaryColourHasChanged() Handles DrawingControl.SecondaryColourHasChanged
        ColorChoice = True
        PencilModeCmd.BackColor = DrawingControl.SecondaryColor
        PaintBrushModeCmd.BackColor = DrawingControl.SecondaryColor
        SprayModeCmd.BackColor = DrawingControl.SecondaryColor
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Every slider handler rebuilds the whole colour from all four sliders, not just the one that
    ''' moved. Example: A=255, R=200, G=100, B=50 gives an opaque orange, which goes to PrimaryColor
    ''' when ColorChoice is False and to SecondaryColor when it is True. Color.FromArgb throws if
    ''' any slider value falls outside 0 to 255.
    ''' </summary>
    Private Sub RedSlider_ValueHasChanged(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles RedSlider.ValueHasChanged
        Dim newColour As Color = Color.FromArgb(AlphaSlider.MainValue, RedSlider.MainValue, GreenSlider.MainValue, BlueSlider.MainValue)
        If ColorChoice = False Then
            DrawingControl.PrimaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.PrimaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.PrimaryColor
            SprayModeCmd.BackColor = DrawingControl.PrimaryColor
        Else
            DrawingControl.SecondaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.SecondaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.SecondaryColor
            SprayModeCmd.BackColor = DrawingControl.SecondaryColor
        End If
        ' Both swatches are refreshed on every change, so the swatch that was not edited also
        ' shows its current value.
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Same as the red handler: the colour is rebuilt from all four sliders and sent to the target
    ''' chosen by ColorChoice.
    ''' </summary>
    Private Sub GreenSlider_ValueHasChanged(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles GreenSlider.ValueHasChanged
        Dim newColour As Color = Color.FromArgb(AlphaSlider.MainValue, RedSlider.MainValue, GreenSlider.MainValue, BlueSlider.MainValue)
        If ColorChoice = False Then
            DrawingControl.PrimaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.PrimaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.PrimaryColor
            SprayModeCmd.BackColor = DrawingControl.PrimaryColor
        Else
            DrawingControl.SecondaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.SecondaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.SecondaryColor
            SprayModeCmd.BackColor = DrawingControl.SecondaryColor
        End If
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Same as the red handler: the colour is rebuilt from all four sliders and sent to the target
    ''' chosen by ColorChoice.
    ''' </summary>
    Private Sub BlueSlider_ValueHasChanged(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles BlueSlider.ValueHasChanged
        Dim newColour As Color = Color.FromArgb(AlphaSlider.MainValue, RedSlider.MainValue, GreenSlider.MainValue, BlueSlider.MainValue)
        If ColorChoice = False Then
            DrawingControl.PrimaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.PrimaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.PrimaryColor
            SprayModeCmd.BackColor = DrawingControl.PrimaryColor
        Else
            DrawingControl.SecondaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.SecondaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.SecondaryColor
            SprayModeCmd.BackColor = DrawingControl.SecondaryColor
        End If
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Alpha goes first in FromArgb, so moving this slider changes only the opacity of the targeted
    ''' colour.
    ''' </summary>
    Private Sub AlphaSlider_ValueHasChanged(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer) Handles AlphaSlider.ValueHasChanged
        Dim newColour As Color = Color.FromArgb(AlphaSlider.MainValue, RedSlider.MainValue, GreenSlider.MainValue, BlueSlider.MainValue)
        If ColorChoice = False Then
            DrawingControl.PrimaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.PrimaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.PrimaryColor
            SprayModeCmd.BackColor = DrawingControl.PrimaryColor
        Else
            DrawingControl.SecondaryColor = newColour
            PencilModeCmd.BackColor = DrawingControl.SecondaryColor
            PaintBrushModeCmd.BackColor = DrawingControl.SecondaryColor
            SprayModeCmd.BackColor = DrawingControl.SecondaryColor
        End If
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Clicking the first swatch makes the primary colour the slider target, marks it with a 3D
    ''' border, and loads its channels into the sliders. Later slider moves then start from the
    ''' primary colour's real values.
    ''' </summary>
    Private Sub Color1Display_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Color1Display.Click
        ColorChoice = False
        Color1Display.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        Color2Display.BorderStyle = Windows.Forms.BorderStyle.None
        RedSlider.MainValue = DrawingControl.PrimaryColor.R
        GreenSlider.MainValue = DrawingControl.PrimaryColor.G
        BlueSlider.MainValue = DrawingControl.PrimaryColor.B
        AlphaSlider.MainValue = DrawingControl.PrimaryColor.A
    End Sub

    ''' <summary>
    ''' Mirror of the first swatch: it makes the secondary colour the slider target and loads its
    ''' channels.
    ''' </summary>
    Private Sub Color2Display_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Color2Display.Click
        ColorChoice = True
        Color2Display.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        Color1Display.BorderStyle = Windows.Forms.BorderStyle.None
        RedSlider.MainValue = DrawingControl.SecondaryColor.R
        GreenSlider.MainValue = DrawingControl.SecondaryColor.G
        BlueSlider.MainValue = DrawingControl.SecondaryColor.B
        AlphaSlider.MainValue = DrawingControl.SecondaryColor.A
    End Sub

    ''' <summary>
    ''' Starts a blank document, 640 by 480 when no size is given. LastFile is cleared so the next
    ''' Save goes through SaveAs. The command list and layers are reset, leaving one "Background"
    ''' layer built from the new main image, and the tool returns to Pencil.
    ''' </summary>
    Sub NewFile(Optional ByVal Width As Integer = 640, Optional ByVal Height As Integer = 480)
        DrawingControl.NewImage(New Size(Width, Height))
        LastFile = vbNullString
        Text = "Untitled image"
        mCommandList.Clear()
        DrawingLayers.ClearLayers()
        DrawingLayers.AddLayers(DrawingControl.GetMainImage, "Background")
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Pencil
    End Sub
    ''' <summary>
    ''' Opens an image from a path, or asks for one with a dialog. The special value "newopen",
    ''' Nothing and "" all lead to the dialog, because VB string comparison treats Nothing as equal
    ''' to "". On success, LastFile, the window title and the recent list are updated, and the file
    ''' can optionally be added to the favourites kept under the application's registry key.
    ''' </summary>
    Sub OpenFile(ByVal AddToFaves As Boolean, Optional ByVal Filename As String = vbNullString)
        If Filename = "newopen" Then
            Filename = Nothing
        End If
        If Filename = vbNullString Then
            Dim ofd As New OpenFileDialog
            ofd.Filter = "All supported formats (*.bif, *.bba,*.evledex, *.bmp, *.jpg, *.gif,  *.emf, *.ico, *.png, tiff)|*.bif; *.bmp; *.jpg; *.gif; *.evledex; *.emf; *.ico; *.png; *.tiff; *.bba|Rennerex's Imaging Format (*.bif)|*.bif|Bitmap images (*.bmp)|*.bmp|Joint Photographics Experts Group (*.jpg)|*.jpg|Graphics Interchange Format (*.gif)|*.gif|Rennerex's Business Compression method (*.evledex)|*.evledex|Rennerex's Business Advanced compression method (*.bba)|*.bba|Icon format for Windows (*.ico)|*.ico|Tagged Image File Format (*.tiff)|*.tiff|Enhanced Metafile (*.emf)|*.emf|Portable Network Graphics (*.png)|*.png"
            ' Pre-fills the dialog with the bare file name of the last document. The comparison
            ' with "" also skips this when LastFile is Nothing.
            If LastFile <> "" Then
                ofd.FileName = My.Computer.FileSystem.GetFileInfo(LastFile).Name
            End If
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                If AddToFaves = True Then
                    SYVERELSpecialisedFunctions.AddToFavourites(ofd.FileName, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition")
                End If

                ' After loading, if the file produced any tags, the sidebar switches to its second
                ' page so they are visible.
                DrawingControl.OpenFile(ofd.FileName)
                If EvledexTagListBox1.Items.Count > 0 Then
                    Sidebar.SelectedIndex = 1
                End If
                LastFile = ofd.FileName
                Dim PainterProFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(LastFile)
                Text = PainterProFileInfo.Name
                RefreshRecent(ofd.FileName)
            End If
        Else
            If AddToFaves = True Then
                SYVERELSpecialisedFunctions.AddToFavourites(Filename, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition")
            End If
            DrawingControl.OpenFile(Filename)
            LastFile = Filename
            Dim PainterProFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(LastFile)
            Text = PainterProFileInfo.Name
            RefreshRecent(Filename)
        End If
        ' SendPing runs on every path, including when the open dialog is cancelled.
        MyTabPage.SendPing()
    End Sub
    ''' <summary>
    ''' Fills the ten favourite menu items and their parent menu from the list stored under the
    ''' application's registry key. AddToFavourites in OpenFile writes to that same key.
    ''' </summary>
    Sub RefreshFavourites()
        Dim MySpecialisedFunctions As New SYVERELSpecialisedFunctions
        MySpecialisedFunctions.RefreshFavourites("Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", Favourite1ToolStripMenuItem, Favourite2ToolStripMenuItem, Favourite3ToolStripMenuItem, Favourite4ToolStripMenuItem, Favourite5ToolStripMenuItem, Favourite6ToolStripMenuItem, Favourite7ToolStripMenuItem, Favourite8ToolStripMenuItem, Favourite9ToolStripMenuItem, Favourite10ToolStripMenuItem, FavouriteDocumentsToolStripMenuItem)
    End Sub
    ''' <summary>
    ''' Writes in place when the document already has a path. Otherwise, for example after NewFile,
    ''' it falls through to SaveAs so the user chooses one.
    ''' </summary>
    Sub SaveFile()
        If LastFile = vbNullString Then
            SaveAs()
        Else
            DrawingControl.SaveFile(LastFile)
            Dim PainterProFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(LastFile)
            Text = PainterProFileInfo.Name
            RefreshRecent(LastFile)
        End If
    End Sub
    ''' <summary>
    ''' Asks for a save path, saves, and makes that path the document's LastFile. The format picked
    ''' last time is restored from the registry value "sbFI". If that value is missing or not an
    ''' integer, the exception is ignored and the dialog keeps its default first filter.
    ''' </summary>
    Sub SaveAs()
        Dim sfd As New SaveFileDialog
        If LastFile IsNot Nothing Then
            sfd.FileName = My.Computer.FileSystem.GetFileInfo(LastFile).Name
        End If
        sfd.Filter = "Rennerex's Imaging Format (*.bif)|*.bif|Portable Network Graphics (*.png)|*.png|Joint Photographics Experts Group (*.jpg)|*.jpg|Graphics Interchange Format (*.gif)|*.gif|Rennerex's Business Compression method (*.evledex)|*.evledex|Rennerex's Business Advanced compression method (*.bba)|*.bba|Icon format for Windows (*.ico)|*.ico|Tagged Image File Format (*.tiff)|*.tiff|Enhanced Metafile (*.emf)|*.emf|Bitmap images (*.bmp)|*.bmp"
        Try
            sfd.FilterIndex = CType(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.HKCU, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "sbFI"), Integer)
        Catch ex As Exception

        End Try
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen filter index is stored before saving, so it is remembered even if
            ' SaveFile then throws.
            SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.HKCU, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "sbFI", sfd.FilterIndex)
            DrawingControl.SaveFile(sfd.FileName)
            LastFile = sfd.FileName
            Dim PainterProFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(LastFile)
            Text = PainterProFileInfo.Name
            RefreshRecent(sfd.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Prints the main image by pasting it into a temporary rich text box and sending that box's
    ''' RTF to the print routine, using the printer settings from the print dialog. The font, dialog
    ''' and text box are disposed whether or not the user confirms.
    ''' </summary>
    Sub PrintSub()
        Dim ImageStore As New EVLEDEXCobraRichTextBox
        ImageStore.PasteImage(DrawingControl.GetMainImage, False)
        Dim pd As New SYVERELGreenPrint
        Dim FontToUse As New Font("Courier New", 10, FontStyle.Regular)
        Dim OurDialog As New PrintDialog
        If OurDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.PrintRTB(ImageStore.Rtf, "", "", FontToUse, FontToUse, Color.White, False, SYVERELGreenPrint.PageStampType.None, False, False, False, False, OurDialog.PrinterSettings, Nothing, Nothing)
        End If
        FontToUse.Dispose()
        OurDialog.Dispose()
        ImageStore.Dispose()
    End Sub
    ''' <summary>
    ''' Adds DrawingControl's print preview as a new tab in the main tab control, using this form's
    ''' icon.
    ''' </summary>
    Sub PrintPreviewSub()
        PainterProUltraMain.MainMDITabControl.TabPages.Add(DrawingControl.PrintPreview(Me.Icon), Nothing, Nothing, Nothing, Nothing, False, Nothing, Nothing, True, 0, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The recent-file items keep their full path in ToolTipText. It is read late-bound from sender
    ''' and opened without adding to favourites.
    ''' </summary>
    Private Sub RecentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recent1ToolStripMenuItem.Click, Recent2ToolStripMenuItem.Click, Recent3ToolStripMenuItem.Click, Recent4ToolStripMenuItem.Click
        OpenFile(False, sender.ToolTipText)
    End Sub
    ''' <summary>
    ''' This handler and most handlers below act on the form selected in the main tab control, which
    ''' may not be this instance. If the selected form is not a PainterProUltraImage, or none is
    ''' selected, the cast or the call throws and the exception is swallowed, so nothing happens.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).NewFile()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).OpenFile(False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Failures are reported only when the selected form really is an image form. Cast errors from
    ''' other tab types stay silent, while real save errors such as I/O failures are shown.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).SaveFile()
        Catch ex As Exception
            If TypeOf PainterProUltraMain.MainMDITabControl.SelectedForm Is PainterProUltraImage Then
                MsgBox("The image could not be saved: " & ex.Message, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).SaveAs()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).PrintSub()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        PrintPreviewSub()
    End Sub
    Private Sub PainterProOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PainterProOptionsToolStripMenuItem.Click
        PainterProUltraMain.ShowOptions()
    End Sub
    ''' <summary>
    ''' End stops the whole process at once, without raising the forms' closing events, so unsaved
    ''' changes are not prompted for.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
    ''' <summary>
    ''' Unlike the menu handlers that resolve the selected tab, this one and the screen capture work
    ''' on this form's own DrawingControl. If the clipboard holds no image, the failure is
    ''' swallowed.
    ''' </summary>
    Private Sub NewImageFromClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewImageFromClipboardToolStripMenuItem.Click
        Try
            DrawingControl.SetMainImage(Clipboard.GetImage, False)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub NewImageFromScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewImageFromScreenToolStripMenuItem.Click
        Try
            DrawingControl.SetMainImage(SYVERELDisplays.BBScreenCapture, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Undo and redo are handled entirely by the selected form's DrawingControl.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.UndoAction()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.RedoAction()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the whole main image of this form, not the current selection. Cut and Copy below work
    ''' on the selected form's selection.
    ''' </summary>
    Private Sub CopyImageToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyImageToClipboardToolStripMenuItem.Click
        Try
            Clipboard.SetImage(DrawingControl.GetMainImage)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.Cut()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.Copy()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paste is called with Nothing, leaving DrawingControl to decide what it does with no explicit
    ''' image.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.Paste(Nothing)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.DeleteSelection()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ChangeTransparencyStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeTransparencyStyleToolStripMenuItem.Click
        Try
            CType(PainterProUltraMain.MainMDITabControl.SelectedForm, PainterProUltraImage).DrawingControl.ChangeHatchingBackground()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the Fill Selection menu item only while a selection exists. The check runs each time
    ''' the user finishes a selection.
    ''' </summary>
    Private Sub DrawingControl_UserHasFinishedSelection() Handles DrawingControl.UserHasFinishedSelection
        If DrawingControl.SelectionOn = True Then
            FillSelectionToolStripMenuItem.Visible = True
        Else
            FillSelectionToolStripMenuItem.Visible = False

        End If
    End Sub
End Class
