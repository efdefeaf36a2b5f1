Imports EvdeNia
Imports VallaTor

Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Specifies the tabpage that is linked to this image
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property MyTabPage As EVLEDEXTabPage

    ''' <summary>
    ''' A true Modified flag is the only case that prompts. An unmodified document closes without a
    ''' prompt and does not end the program, even when it is the last tab.
    ''' </summary>
    Private Sub PainterProUltraImage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DrawingControl.Modified Then
            Select Case MessageBox.Show("The image has been modified. Would you like to save the file first?", "Painter Pro Ultra Edition", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                Case Windows.Forms.DialogResult.Yes
                    SaveFile()
                    If PainterProUltraMain.MainMDITabControl.TabPages.Count = 1 Then
                        End
                    Else
                        ' Lets only this window close, so the other open tabs keep the program
                        ' running.
                        e.Cancel = False
                    End If
                Case Windows.Forms.DialogResult.No
                    If PainterProUltraMain.MainMDITabControl.TabPages.Count = 1 Then
                        End
                    Else
                        e.Cancel = False
                    End If
                Case Else
                    ' Cancel, or dismissing the box any other way, keeps the window and its
                    ' unsaved changes.
                    e.Cancel = True
            End Select
        Else
            'do nothing
        End If
    End Sub

    Private Sub FavouriteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Favourite1ToolStripMenuItem.Click, Favourite2ToolStripMenuItem.Click, Favourite3ToolStripMenuItem.Click, _
        Favourite4ToolStripMenuItem.Click, Favourite5ToolStripMenuItem.Click, Favourite6ToolStripMenuItem.Click, _
        Favourite7ToolStripMenuItem.Click, Favourite8ToolStripMenuItem.Click, Favourite9ToolStripMenuItem.Click, _
        Favourite10ToolStripMenuItem.Click
        ' All ten favourite items share this handler. The file path is read from the clicked
        ' item's ToolTipText through a late-bound sender, so the tooltip must hold the full path.
        OpenFile(False, sender.ToolTipText)
    End Sub

    Private Sub PainterProUltraImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim regAc As New SYVERELRegistryActions
        Dim p1 As Point
        Try
            ' Rewrites the welcome page beside the executable on every load, overwriting any
            ' earlier copy. If the write or navigation fails, the error is swallowed, so the
            ' window still loads without the page.
            My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\welcome.tab", My.Resources.Welcome, False)
            ' This must follow the write, because it opens the file just created rather than the
            ' resource itself.
            WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\welcome.tab")
        Catch ex As Exception

        End Try

        'load recents
        RecentFilesUpdate()

        'refresh favourites
        RefreshFavourites()

        'check primary and secondary colours
        Color1Display.BackColor = DrawingControl.PrimaryColor
        Color2Display.BackColor = DrawingControl.SecondaryColor

        'dont update fore of rgb components
        ColorChoice = False

        'check if application is registered
        If My.Settings.Registered = True Then
            ' A registered copy clears the watermark and enables its menu. An unregistered copy
            ' leaves the watermark as the drawing control holds it.
            DrawingControl.WaterMark = Nothing
            WatermarkToolStripMenuItem.Enabled = True
        Else
            WatermarkToolStripMenuItem.Enabled = False
        End If

        'setup rulers
        If regAc.ReadRegistry(SYVERELRegistryActions.RegistryType.LocalMachine, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "showRulers") = "False" Then

            ' Rulers are hidden only when the stored value is exactly "False". A missing value, or
            ' any other text, shows them.
            EvledexVerticalRuler1.Visible = False
            HRulerTable.Visible = False
            ShowRulersToolStripMenuItem.Checked = False
            p1.X = 1
            p1.Y = 1

        Else

            EvledexVerticalRuler1.Visible = True
            HRulerTable.Visible = True
            ShowRulersToolStripMenuItem.Checked = True
            ' Both branches place the drawing at (1, 1), so the ruler setting does not move the
            ' image.
            p1.X = 1
            p1.Y = 1

        End If

        'set up drawing area
        DrawingControl.Location = p1

        'setup integration
        LoadIntegration()

        ' Hands the container's scroll bars to the drawing control after it is positioned, so
        ' drawing coordinates can follow the scrolled view.
        DrawingControl.LinkedVerticalScroll = MainImageContainer.VerticalScroll
        DrawingControl.LinkedHorizontalScroll = MainImageContainer.HorizontalScroll

        'Setup popup bar for this image
        EvledexPopUpMenu1.AddItem("Layers", "View the layers of this project", LayersPanel, Nothing)
        EvledexPopUpMenu1.AddItem("Tags", "View people or objects tagged in the image", TaggedPanel, Nothing)
        EvledexPopUpMenu1.AddItem("Colours", "Store colours temporarily and then use them again", ColoursPanel, Nothing)

        ' Runs last, so the blank 640 by 480 image starts with rulers, colours, watermark state
        ' and scroll links already in place.
        NewFile(640, 480)

    End Sub

    ''' <summary>
    ''' Public so the menu can be rechecked later. It only tests whether the key exists in the
    ''' 32-bit local machine view; values under it are not read.
    ''' </summary>
    Public Sub LoadIntegration()

        'setup availability of optional integration
        If EvdeNia.SYVERELRegistryActions.CheckIfRegistryKeyExists(SYVERELRegistryActions.RegistryType.LocalMachine_Software_32Bit, "Software\Blizzard Entertainment\Warcraft III\Video") = True Then

            WarcraftIIIToolsToolStripMenuItem.Visible = True

        Else

            WarcraftIIIToolsToolStripMenuItem.Visible = False

        End If

    End Sub

    Private Sub FileToolStripMenuItem_DropDownOpened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.DropDownOpened, EditToolStripMenuItem.DropDownOpened, ToolsToolStripMenuItem.DropDownOpened, EffectsToolStripMenuItem.DropDownOpened, ViewToolStripMenuItem.DropDownOpened, HelpToolStripMenuItem.DropDownOpened, ImageToolStripMenuItem.DropDownOpened, DrawingToolStripMenuItem.DropDownOpened, InsertToolStripMenuItem.DropDownOpened
        ' One handler serves every top menu. The sender is late-bound, so each listed item needs a
        ' ForeColor property. Text turns black while the drop-down is open.
        sender.ForeColor = Color.Black
    End Sub

    Private Sub FileToolStripMenuItem_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.DropDownClosed, EditToolStripMenuItem.DropDownClosed, ToolsToolStripMenuItem.DropDownClosed, EffectsToolStripMenuItem.DropDownClosed, ViewToolStripMenuItem.DropDownClosed, HelpToolStripMenuItem.DropDownClosed, ImageToolStripMenuItem.DropDownClosed, DrawingToolStripMenuItem.DropDownClosed, InsertToolStripMenuItem.DropDownClosed
        ' Text returns to white once the drop-down closes.
        sender.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Feeds in a filename to refresh the recent file list
    ''' </summary>
    ''' <param name="Filename"></param>
    ''' <remarks></remarks>
    Public Sub RefreshRecent(ByVal Filename As String)

        ' Stores the file in the four recent slots under this product's registry key, then redraws
        ' the menu from the registry.
        EvdeNia.SYVERELSpecialisedFunctions.RefreshRecents(Filename, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", Recent1ToolStripMenuItem, Recent2ToolStripMenuItem, Recent3ToolStripMenuItem, Recent4ToolStripMenuItem, "Image")
        RecentFilesUpdate()
    End Sub

    Public Sub RecentFilesUpdate()

        ' Also hides or shows the separator depending on the recent entries. Load calls this and
        ' then RefreshFavourites again, so favourites refresh twice at startup.
        EvdeNia.SYVERELSpecialisedFunctions.RecentFilesUpdater("Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", Recent1ToolStripMenuItem, Recent2ToolStripMenuItem, Recent3ToolStripMenuItem, Recent4ToolStripMenuItem, ToolStripSeparator11, "Image")

        RefreshFavourites()

    End Sub

    Public Sub PencilMode()

        'Selects pencil as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()
        ' Every mode method hides the shape panel before switching mode, so a panel from the
        ' previous tool never stays open.
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Pencil

    End Sub

    Public Sub BrushMode()

        'Selects paintbrush as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Brush

    End Sub

    Public Sub AlphaBrushMode()

        'Selects alpha brush as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool
        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.AlphaBrush

    End Sub

    Public Sub SprayCanMode()

        'Selects spray as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()

        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.SprayCan

    End Sub

    Public Sub ColourThiefMode()

        'Selects colour thief as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()

        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.ColorThief

    End Sub

    Public Sub SelectionMode()

        'Selects selection as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Selection

    End Sub

    Public Sub TextMode()

        'Selects text as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool
        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.TextInput

    End Sub

    Public Sub HatchingMode()

        'Selects hatching as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Hatching

    End Sub

    Public Sub GradientMode()

        'Selects gradient as main mode
        'Go through all panels of shape, gradients etc.
        'and make them no longer visible
        'panels will automatically turn visible when
        'user selects the appropriate tool

        NoShapePanel()
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.Gradient

    End Sub

End Class
