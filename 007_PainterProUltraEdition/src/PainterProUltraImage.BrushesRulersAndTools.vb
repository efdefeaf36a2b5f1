' Handles the painting form's menus and tool buttons for brushes, colours, rulers, macro command
' lists and inserted shapes, mostly by passing each event on to properties and methods of
' DrawingControl. Macro replay reads a .ppclist file, turns its text into a list of names, and
' clicks the matching menu items in order through ClickControlFromName, so a replayed effect runs
' the same Click handler a user click would. Colour state lives on DrawingControl: the ColorChoice
' flag decides whether the colour wheel edits the primary or the secondary slot, and the swatches
' and sliders are then refreshed from the control. The ruler and unit handlers keep the rulers'
' visibility and the one checked unit in step with the menu.
Imports EvdeNia
Imports EvdeNia.SYVERELDisplays
Imports EvdeNia.SYVERELGeneralIcons
Imports EvdeNia.SYVERELCartoonising
Imports EvdeNia.SYVERELBrushEffects
Imports EvdeNia.SYVERELImageEffects
Imports EvdeNia.SYVERELWorkingWithColour
Imports EvdeNia.SYVERELFilterActions
Imports EvdeNia.SYVERELPositioning
Imports EvdeNia.SYVERELLoadSave
Imports EvdeNia.SYVERELFlash
Imports EvdeNia.SYVERELSpecialisedFunctions
Imports EvdeNia.SYVERELCommunication
Imports EvdeNia.SYVERELBackground
Imports EvdeNia.SYVERELStringDatabase
Imports EvdeNia.SYVERELRegistryActions
Imports EvdeNia.SYVERELAlpha
Imports EvdeNia.SYVERELFadeIn
Imports EvdeNia.SYVERELSharedMemory
Imports EvdeNia.SYVERELRennerexsKnowledgeEngine
Imports EvdeNia.SYVERELDatabaseFunctions
Imports EvdeNia.SYVERELGraphicsEffects
Imports EvdeNia.SYVERELInternetFunctions
Imports EvdeNia.SYVERELSound
Imports EvdeNia.SYVERELConversion
Imports EvdeNia.SYVERELFileDialogs
Imports System.Math

Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a stored control name to the menu item of the same name and raises its Click, so a
    ''' macro step runs exactly the code a user click would. A name that matches no Case is ignored
    ''' without error, so a misspelt or unsupported entry in a command list is skipped and the rest
    ''' of the list still runs. Only the items listed here can be replayed, and adding a new
    ''' replayable command needs a Case whose string matches the item's field name exactly.
    ''' </summary>
    Private Sub ClickControlFromName(ByVal Name As String)
        'Used for the loading of macro command lists
        Select Case Name
            ' Each Case string equals the field name of the item it clicks. Keep them identical
            ' when renaming a menu item, or saved command lists will silently stop triggering it.
            Case "CartooniseImageToolStripMenuItem"
                CartooniseImageToolStripMenuItem.PerformClick()
            Case "CartooniseCertainColoursToolStripMenuItem"
                CartooniseCertainColoursToolStripMenuItem.PerformClick()
            Case "CartooniseSkippingColoursToolStripMenuItem"
                CartooniseSkippingColoursToolStripMenuItem.PerformClick()
            Case "MakeImageGrayscaleToolStripMenuItem"
                MakeImageGrayscaleToolStripMenuItem.PerformClick()
            Case "MakeCertainColoursGrayscaleToolStripMenuItem"
                MakeCertainColoursGrayscaleToolStripMenuItem.PerformClick()
            Case "MakeGrayscaleSkippingColoursToolStripMenuItem"
                MakeGrayscaleSkippingColoursToolStripMenuItem.PerformClick()
            Case "InvertColouringToolStripMenuItem"
                InvertColouringToolStripMenuItem.PerformClick()
            Case "InvertCertainColoursToolStripMenuItem"
                InvertCertainColoursToolStripMenuItem.PerformClick()
            Case "InvertColouringSkippingColoursToolStripMenuItem"
                InvertColouringSkippingColoursToolStripMenuItem.PerformClick()
            Case "RGBCompilationToolStripMenuItem"
                RGBCompilationToolStripMenuItem.PerformClick()
            Case "CYMCompilationToolStripMenuItem"
                CYMCompilationToolStripMenuItem.PerformClick()
            Case "RGBIrradianceEffectsToolStripMenuItem"
                RGBIrradianceEffectsToolStripMenuItem.PerformClick()
            Case "CYMIrradianceEffectsToolStripMenuItem"
                CYMIrradianceEffectsToolStripMenuItem.PerformClick()
            Case "MakeImageSepiaToolStripMenuItem"
                MakeImageSepiaToolStripMenuItem.PerformClick()
            Case "MakeImageSepiaToolStripMenuItem"
                MakeImageSepiaToolStripMenuItem.PerformClick()
            Case "MakeCertainColourSepiaToolStripMenuItem"
                MakeCertainColourSepiaToolStripMenuItem.PerformClick()
            Case "MakeSepiaSkippingColoursToolStripMenuItem"
                MakeSepiaSkippingColoursToolStripMenuItem.PerformClick()
            Case "WashoutImageToolStripMenuItem"
                WashoutImageToolStripMenuItem.PerformClick()
            Case "WashoutCertainColoursToolStripMenuItem"
                WashoutCertainColoursToolStripMenuItem.PerformClick()
            Case "WashoutImageSkippingCertainColoursToolStripMenuItem"
                WashoutImageSkippingCertainColoursToolStripMenuItem.PerformClick()
            Case "MakeImageWhiteBlackToolStripMenuItem"
                MakeImageWhiteBlackToolStripMenuItem.PerformClick()
            Case "MakeCertainColoursWhiteBlackToolStripMenuItem"
                MakeCertainColoursWhiteBlackToolStripMenuItem.PerformClick()
            Case "MakeWhiteBlackSkippingCertainColoursToolStripMenuItem"
                MakeWhiteBlackSkippingCertainColoursToolStripMenuItem.PerformClick()
            Case "MirroringToolStripMenuItem"
                MirroringToolStripMenuItem.PerformClick()
            Case "PhaseToolStripMenuItem"
                PhaseToolStripMenuItem.PerformClick()
            Case "ClipBottomToolStripMenuItem"
                ClipBottomToolStripMenuItem.PerformClick()
            Case "RoundCornersToolStripMenuItem"
                RoundCornersToolStripMenuItem.PerformClick()
            Case "SkewImageToolStripMenuItem"
                SkewImageToolStripMenuItem.PerformClick()
            Case "SoftenEdgesToolStripMenuItem"
                SoftenEdgesToolStripMenuItem.PerformClick()
            Case "CirculateToolStripMenuItem"
                CirculateToolStripMenuItem.PerformClick()
            Case "CirculateWithFrameToolStripMenuItem"
                CirculateWithFrameToolStripMenuItem.PerformClick()
            Case "GradientFrameToolStripMenuItem"
                GradientFrameToolStripMenuItem.PerformClick()
            Case "GlowToolStripMenuItem"
                GlowToolStripMenuItem.PerformClick()
            ' The mode items can be replayed as well, so a command list can switch a mode partway
            ' through, and the entries after it run once that change is made.
            Case "AlphaModeToolStripMenuItem"
                AlphaModeToolStripMenuItem.PerformClick()
            Case "ImageModeToolStripMenuItem"
                ImageModeToolStripMenuItem.PerformClick()
            Case "ColourModeToolStripMenuItem"
                ColourModeToolStripMenuItem.PerformClick()
            Case "GradientModeToolStripMenuItem"
                GradientModeToolStripMenuItem.PerformClick()
            Case "TransparentModeToolStripMenuItem"
                TransparentModeToolStripMenuItem.PerformClick()
            Case "SpecialModeToolStripMenuItem"
                SpecialModeToolStripMenuItem.PerformClick()
            Case "AddShineToolStripMenuItem"
                AddShineToolStripMenuItem.PerformClick()
            Case "AddCurveShineToolStripMenuItem"
                AddCurveShineToolStripMenuItem.PerformClick()
            Case "AddDiagonalShineToolStripMenuItem"
                AddDiagonalShineToolStripMenuItem.PerformClick()
        End Select
    End Sub


    ''' <summary>
    ''' Lets the user pick a .ppclist file and replays it. The file's whole text goes through
    ''' StringToList, and each resulting entry is passed to ClickControlFromName in list order, so
    ''' effects build on each other in the order written. For example, a list of
    ''' InvertColouringToolStripMenuItem followed by MirroringToolStripMenuItem inverts first and
    ''' then mirrors the inverted image. Cancelling the dialog does nothing.
    ''' </summary>
    Private Sub OpenCommandListAndRunToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenCommandListAndRunToolStripMenuItem.Click
        Dim CommandlistFilename As New OpenFileDialog
        CommandlistFilename.Filter = "Text (*.ppclist)|*.ppclist"
        If CommandlistFilename.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Commandlist As List(Of String)
            ' ReadAllText throws if the file cannot be read. There is no handler here, so such a
            ' failure propagates out of the click handler.
            Commandlist = StringToList(My.Computer.FileSystem.ReadAllText(CommandlistFilename.FileName))
            For Each Command As String In Commandlist
                ClickControlFromName(Command)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stores the wheel's colour in whichever slot ColorChoice selects: False writes PrimaryColor
    ''' and True writes SecondaryColor. Both swatches are then repainted from the control's
    ''' properties rather than from the argument, so they show what DrawingControl actually holds.
    ''' </summary>
    Private Sub EvledexColourWheel1_ColourChosen(ByVal Colour As System.Drawing.Color, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EvledexColourWheel1.ColourChosen
        If Not ColorChoice Then
            DrawingControl.PrimaryColor = Colour
        Else
            DrawingControl.SecondaryColor = Colour
        End If
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor
    End Sub

    ''' <summary>
    ''' Copies the active slot's four channels into the sliders. It reads DrawingControl's stored
    ''' colour rather than the Colour argument, so the sliders reflect whatever the control holds at
    ''' that moment. A is the alpha channel, where 0 is fully transparent and 255 is opaque.
    ''' </summary>
    Private Sub EvledexColourWheel1_ColourSelected(ByVal Colour As System.Drawing.Color, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EvledexColourWheel1.ColourSelected
        If Not ColorChoice Then
            RedSlider.MainValue = DrawingControl.PrimaryColor.R
            GreenSlider.MainValue = DrawingControl.PrimaryColor.G
            BlueSlider.MainValue = DrawingControl.PrimaryColor.B
            AlphaSlider.MainValue = DrawingControl.PrimaryColor.A
        Else
            RedSlider.MainValue = DrawingControl.SecondaryColor.R
            GreenSlider.MainValue = DrawingControl.SecondaryColor.G
            BlueSlider.MainValue = DrawingControl.SecondaryColor.B
            AlphaSlider.MainValue = DrawingControl.SecondaryColor.A
        End If
    End Sub

    Private Sub cmdSwitchColours_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSwitchColours.Click
        DrawingControl.SwitchColours()
    End Sub

    ''' <summary>
    ''' Shows the bundled welcome picture. A blank 640 by 480 document is created first, then the
    ''' embedded resource bytes are written to a fixed path under the user's Documents folder and
    ''' opened from there. The False argument makes WriteAllBytes overwrite rather than append, so
    ''' the disk copy is replaced by the resource on every call. Any exception in these steps,
    ''' whether from writing or from OpenFile, lands in the single catch and shows the same message.
    ''' The title changes only when every step succeeded.
    ''' </summary>
    Public Sub WelcomeDocument()
        Try
            NewFile(640, 480)
            My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\Painter Pro Ultra Edition\Resources\Welcome.bif", My.Resources.Welcomes, False)
            OpenFile(False, My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\Painter Pro Ultra Edition\Resources\Welcome.bif")
            Me.Text = "Welcome to Painter Pro"
        Catch ex As Exception
            MsgBox("The Welcome document has been edited externally. This prevents it from opening.", MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Reuses WelcomeDocument, so the menu entry and any other caller get identical behaviour.
    ''' </summary>
    Private Sub WelcomeToPainterProToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WelcomeToPainterProToolStripMenuItem.Click
        WelcomeDocument()
    End Sub


    ''' <summary>
    ''' Checked selects SourceOver, where a semi-transparent stroke blends with the pixels beneath
    ''' it. Unchecked selects SourceCopy, where the stroke's colour, including its alpha, replaces
    ''' the destination pixel. For example, a brush at alpha 128 over opaque red leaves a
    ''' half-transparent brush-coloured pixel instead of a tinted red one.
    ''' </summary>
    Private Sub chckAlphaMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chckAlphaMode.CheckedChanged
        If chckAlphaMode.Checked Then
            DrawingControl.DrawingControlCompositingMode = Drawing2D.CompositingMode.SourceOver
        Else
            DrawingControl.DrawingControlCompositingMode = Drawing2D.CompositingMode.SourceCopy
        End If
    End Sub

    ''' <summary>
    ''' Passes the check box state straight through. How joined points are drawn is decided inside
    ''' DrawingControl.
    ''' </summary>
    Private Sub chckJoinMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chckJoinMode.CheckedChanged
        DrawingControl.JoinBrushPoints = chckJoinMode.Checked
    End Sub

    ''' <summary>
    ''' Each brush-shape item sets a single BrushModeType value. BrushMode holds only one value, so
    ''' the last item clicked wins.
    ''' </summary>
    Private Sub ElipsisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ElipsisToolStripMenuItem.Click
        DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.Elipsis
    End Sub

    Private Sub DiagonalBrushType1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DiagonalBrushType1ToolStripMenuItem.Click
        DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.DiagonalLine1
    End Sub

    Private Sub DiagonalBrushType2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DiagonalBrushType2ToolStripMenuItem.Click
        DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.DiagonalLine2
    End Sub

    Private Sub VerticalBrushToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VerticalBrushToolStripMenuItem.Click
        DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.VerticalLine
    End Sub

    Private Sub HorizontalBrushToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HorizontalBrushToolStripMenuItem.Click
        DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.HorizontalLine
    End Sub

    ''' <summary>
    ''' Gives the container focus on hover, so keyboard input reaches it without a click first.
    ''' sender is typed Object, so Focus is resolved by late binding at run time.
    ''' </summary>
    Private Sub MainImageContainer_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MainImageContainer.MouseEnter
        sender.Focus()
    End Sub

    Private Sub MainImageContainer_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MainImageContainer.Paint

    End Sub

    ''' <summary>
    ''' Calls OpenFile with True and Nothing, unlike WelcomeDocument, which passes False and an
    ''' explicit path.
    ''' </summary>
    Private Sub OpenAsAFavouriteDocumentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenAsAFavouriteDocumentToolStripMenuItem.Click
        OpenFile(True, Nothing)
    End Sub

    ''' <summary>
    ''' Loads a picture as DrawingControl's background image so the user can draw over it.
    ''' Image.FromFile keeps the source file locked for as long as that Image object is alive.
    ''' </summary>
    Private Sub TraceAnImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TraceAnImageToolStripMenuItem.Click
        Dim UnderlayFilename As New OpenFileDialog
        UnderlayFilename.Filter = "All supported (.jpg, *.bmp, *.png)|*.jpg; *.bmp; *.png"
        If UnderlayFilename.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.SetupBackgroundImage(Image.FromFile(UnderlayFilename.FileName))
        End If
    End Sub

    Private Sub RemoveUnderlayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveUnderlayToolStripMenuItem.Click
        ' Passing Nothing clears the background set by the trace handler above.
        DrawingControl.SetupBackgroundImage(Nothing)
    End Sub

    ''' <summary>
    ''' Prompts four times, in the order first X, first Y, second X, second Y, because Visual Basic
    ''' evaluates constructor arguments left to right. Val reads the leading number of each reply
    ''' and returns 0 when there is none, so a blank or non-numeric reply puts that coordinate at 0.
    ''' The Double is then rounded to Integer with banker's rounding: "7px" gives 7, "12.5" gives 12
    ''' and "13.5" gives 14. The line is drawn in the primary colour.
    ''' </summary>
    Private Sub DrawLineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DrawLineToolStripMenuItem.Click
        Dim Coord1 As New Point(Val(BBTextInputBox("Please insert the X co-ordinate for the first point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")), Val(BBTextInputBox("Please insert the Y co-ordinate for the first point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")))
        Dim Coord2 As New Point(Val(BBTextInputBox("Please insert the X co-ordinate for the second point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")), Val(BBTextInputBox("Please insert the Y co-ordinate for the second point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")))
        DrawingControl.DrawLine(Coord1, Coord2, DrawingControl.PrimaryColor)
    End Sub

    Private Sub DrawCurveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DrawCurveToolStripMenuItem.Click
        ' Uses the same prompting and Val rounding as DrawLine but collects three points, so there
        ' are six prompts in order. No colour is passed, so the colour is chosen inside DrawCurve.
        Dim Coord1 As New Point(Val(BBTextInputBox("Please insert the X co-ordinate for the first point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")), Val(BBTextInputBox("Please insert the Y co-ordinate for the first point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")))
        Dim Coord2 As New Point(Val(BBTextInputBox("Please insert the X co-ordinate for the second point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")), Val(BBTextInputBox("Please insert the Y co-ordinate for the second point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")))
        Dim Coord3 As New Point(Val(BBTextInputBox("Please insert the X co-ordinate for the third point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")), Val(BBTextInputBox("Please insert the Y co-ordinate for the third point", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")))
        DrawingControl.DrawCurve(Coord1, Coord2, Coord3)
    End Sub

    Private Sub DrawingLayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DrawingLayers.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Saves the current image under one fixed name in the temp folder, replacing the previous file
    ''' each time, then passes that path as the final argument to BBSendEmail.
    ''' </summary>
    Private Sub SendAFileAsAnEmailToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SendAFileAsAnEmailToolStripMenuItem.Click
        Dim FileName As String
        FileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "ppimg.jpg")
        DrawingControl.SaveFile(FileName)
        BBSendEmail(mColour1, mColour2, "", "", "", Nothing, Nothing, FileName)
    End Sub

    Private Sub LineCappingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LineCappingToolStripMenuItem.Click
        BBLineCapDialog(DrawingControl.LineStartCap, DrawingControl.LineEndCap)
    End Sub

    ''' <summary>
    ''' Asks for text and renders it onto the current image using the control's FontType, with
    ''' Color.Transparent as the last argument. AddToUndo runs before SetMainImage so the undo entry
    ''' holds the image as it was before the text was added.
    ''' </summary>
    Private Sub WordArtToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WordArtToolStripMenuItem.Click
        Dim Wordarter As New SYVERELTextFunctions
        Dim Text As String
        Text = BBTextInputBox("Please insert the text to display in the image", mColour1, mColour2, "Input Box", False, True, False, FormStartPosition.CenterScreen, "")
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(Wordarter.WordArt(Text, DrawingControl.FontType, DrawingControl.GetMainImage, Color.Transparent), False)
    End Sub

    Private Sub BlurToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BlurToolStripMenuItem.Click
        ' Replaces the main image with a blurred copy built by BlurImage using a 6 by 6 size.
        DrawingControl.SetMainImage(BlurImage(DrawingControl.GetMainImage, False, New Size(6, 6), True), False)
    End Sub


    ''' <summary>
    ''' Shows or hides both rulers according to the item's Checked state, and records the choice as
    ''' the text "True" or "False" under the showRulers value in the LocalMachine registry hive.
    ''' Both branches place DrawingControl at (1, 1).
    ''' </summary>
    Private Sub ShowRulersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowRulersToolStripMenuItem.Click
        Dim Registry As New SYVERELRegistryActions
        HRulerTable.Visible = ShowRulersToolStripMenuItem.Checked
        EvledexVerticalRuler1.Visible = ShowRulersToolStripMenuItem.Checked
        Dim RulerLocation As Point
        If ShowRulersToolStripMenuItem.Checked Then
            RulerLocation.X = 1
            RulerLocation.Y = 1
            Registry.WriteRegistry(SYVERELRegistryActions.RegistryType.LocalMachine, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "showRulers", "True")
        Else
            RulerLocation.X = 1
            RulerLocation.Y = 1
            Registry.WriteRegistry(SYVERELRegistryActions.RegistryType.LocalMachine, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "showRulers", "False")
        End If
        DrawingControl.Location = RulerLocation
    End Sub

    Private Sub ShowGridLinesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowGridLinesToolStripMenuItem.Click
        ' The grid flag on DrawingControl mirrors the menu item's check state.
        DrawingControl.ShowGridReferrenceLines = ShowGridLinesToolStripMenuItem.Checked
    End Sub

    Private Sub cmdShowGridMarkers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdShowGridMarkers.Click
        ' Routes the button through the menu item, so the button and the menu share one handler
        ' and one check state.
        ShowGridLinesToolStripMenuItem.PerformClick()
    End Sub


    ''' <summary>
    ''' Each of the four unit handlers checks only its own item, clears the other three, and sets
    ''' both rulers to the same unit, so horizontal and vertical readings always agree. Each ruler
    ''' has its own SizeMode enum, hence the two separate assignments.
    ''' </summary>
    Private Sub PixelsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PixelsToolStripMenuItem.Click
        InchesToolStripMenuItem.Checked = False
        MetresToolStripMenuItem.Checked = False
        CentimetresToolStripMenuItem.Checked = False
        PixelsToolStripMenuItem.Checked = True
        EvledexHorizontalRuler1.Measurements = EvdeNia.EVLEDEXHorizontalRuler.SizeMode.Pixels
        EvledexVerticalRuler1.Measurements = EvdeNia.EVLEDEXVerticalRuler.SizeMode.Pixels
    End Sub

    Private Sub InchesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InchesToolStripMenuItem.Click
        InchesToolStripMenuItem.Checked = True
        MetresToolStripMenuItem.Checked = False
        CentimetresToolStripMenuItem.Checked = False
        PixelsToolStripMenuItem.Checked = False
        EvledexHorizontalRuler1.Measurements = EVLEDEXHorizontalRuler.SizeMode.Inches
        EvledexVerticalRuler1.Measurements = EVLEDEXVerticalRuler.SizeMode.Inches
    End Sub

    Private Sub CentimetresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CentimetresToolStripMenuItem.Click
        InchesToolStripMenuItem.Checked = False
        MetresToolStripMenuItem.Checked = False
        CentimetresToolStripMenuItem.Checked = True
        PixelsToolStripMenuItem.Checked = False
        EvledexHorizontalRuler1.Measurements = EVLEDEXHorizontalRuler.SizeMode.Centimetres
        EvledexVerticalRuler1.Measurements = EVLEDEXVerticalRuler.SizeMode.Centimetres
    End Sub

    Private Sub MetresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MetresToolStripMenuItem.Click
        InchesToolStripMenuItem.Checked = False
        MetresToolStripMenuItem.Checked = True
        CentimetresToolStripMenuItem.Checked = False
        PixelsToolStripMenuItem.Checked = False
        EvledexHorizontalRuler1.Measurements = EVLEDEXHorizontalRuler.SizeMode.Metres
        EvledexVerticalRuler1.Measurements = EVLEDEXVerticalRuler.SizeMode.Metres
    End Sub

    ''' <summary>
    ''' Pastes a picture loaded from a bmp, jpg or gif file into the drawing through
    ''' DrawingControl.Paste.
    ''' </summary>
    Private Sub ImageToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImageToolStripMenuItem1.Click
        Dim ImageFilename As New OpenFileDialog
        ImageFilename.Filter = "All supported (*.bmp, *.jpg, *.gif)|*.bmp; *.jpg; *.gif"
        If ImageFilename.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.Paste(Image.FromFile(ImageFilename.FileName))
        End If
    End Sub

    ''' <summary>
    ''' Draws a horizontal wall on a new 100 wide by 15 high bitmap from its origin, using the
    ''' primary and secondary colours, then pastes the result. The vertical wall below swaps these
    ''' to 15 by 100.
    ''' </summary>
    Private Sub HorizontalWallToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HorizontalWallToolStripMenuItem.Click
        Dim FloorMaker As New SYVERELFloorPlan
        DrawingControl.Paste(FloorMaker.DrawHorizontalWall(New Bitmap(100, 15), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub VerticalWallToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VerticalWallToolStripMenuItem.Click
        Dim FloorMaker As New SYVERELFloorPlan
        DrawingControl.Paste(FloorMaker.DrawVerticalWall(New Bitmap(15, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    ''' <summary>
    ''' The staircase is drawn on a 40 by 100 bitmap and uses only the primary colour.
    ''' </summary>
    Private Sub StairCaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StairCaseToolStripMenuItem.Click
        Dim FloorMaker As New SYVERELFloorPlan
        DrawingControl.Paste(FloorMaker.DrawStraightStairCase(New Bitmap(40, 100), New Point(0, 0), DrawingControl.PrimaryColor))
    End Sub

    Private Sub EvledexColourPickerControl1_ColourChoiceMade(ByVal ColourChosen As System.Drawing.Color) Handles EvledexColourPickerControl1.ColourChoiceMade
        ' The picker writes only the primary slot, whatever ColorChoice is set to.
        DrawingControl.PrimaryColor = ColourChosen
    End Sub

    ''' <summary>
    ''' When the after-mouse-up option is checked, picks a new opaque primary colour each time a
    ''' stroke ends. Random.Next(1, 255) excludes its upper bound, so each channel falls between 1
    ''' and 254 and never reaches 0 or 255; a possible result is (255, 17, 200, 254).
    ''' </summary>
    Private Sub DrawingControl_DrawingMouseUp() Handles DrawingControl.DrawingMouseUp
        If AfterMouseUpToolStripMenuItem.Checked Then
            Dim Generator As New Random
            Dim ColourAmount1 As Integer = Generator.Next(1, 255)
            Dim ColourAmount2 As Integer = Generator.Next(1, 255)
            Dim ColourAmount3 As Integer = Generator.Next(1, 255)
            Dim Colour As Color = Color.FromArgb(255, ColourAmount1, ColourAmount2, ColourAmount3)
            DrawingControl.PrimaryColor = Colour
        End If
    End Sub

    Private Sub AfterEachPaintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AfterEachPaintToolStripMenuItem.Click
        ' Both timing options pass the parent random-colour item and the clicked item to
        ' UnCheckAllItemsInListExceptSender, so the timings act as a choice of one.
        UnCheckAllItemsInListExceptSender(RandomColouredBrushToolStripMenuItem, sender)
    End Sub

    Private Sub AfterMouseUpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AfterMouseUpToolStripMenuItem.Click
        UnCheckAllItemsInListExceptSender(RandomColouredBrushToolStripMenuItem, sender)
    End Sub

    Private Sub cmdBackToTools_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBackToTools.Click
        ' Leaves the shape options by calling NoShapePanel.
        NoShapePanel()
    End Sub


    Private Sub GrayscaleBrushToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GrayscaleBrushToolStripMenuItem.Click
        ' These items set DrawingControl.Mode, a property separate from BrushMode, so a paint mode
        ' is chosen independently of the brush shape.
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Grayscale
    End Sub

    Private Sub EmboseBrushToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EmboseBrushToolStripMenuItem.Click
        DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Embose
    End Sub

    Private Sub PencilModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PencilModeCmd.Click
        ' Each tool button calls the matching mode method of this class rather than setting
        ' DrawingControl directly, so the setup in that method runs the same way whichever control
        ' chose the mode.
        PencilMode()
    End Sub

    Private Sub ShapeModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShapeModeCmd.Click
        ShapeMode()
    End Sub

    Private Sub ColourThiefModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourThiefModeCmd.Click
        ColourThiefMode()
    End Sub

    Private Sub SprayModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SprayModeCmd.Click
        SprayCanMode()
    End Sub

    Private Sub TextureModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextureModeCmd.Click
        TextureMode()
    End Sub

    Private Sub HatchingModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HatchingModeCmd.Click
        HatchingMode()
    End Sub

    Private Sub TextModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextModeCmd.Click
        TextMode()
    End Sub

    Private Sub PaintBrushModeCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaintBrushModeCmd.Click
        BrushMode()
    End Sub
End Class
