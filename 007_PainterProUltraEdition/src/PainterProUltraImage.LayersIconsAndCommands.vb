' Event handlers for the image form's menus, buttons and sliders. Each one turns a user action
' into a call on the form's DrawingControl or on a helper library, and writes any new picture back
' with SetMainImage. Pixel-changing edits such as resize, rotate, caption, colour shift and the
' button effects first call AddToUndo, so the previous image can be restored. The layer, orb and
' icon builders gather images through file dialogs, compose them into a new main image and dispose
' of what they loaded. The script, macro and command-list handlers share the control's macros and
' the form's mCommandList and mLastCommand fields.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports EvdeNia
Imports VallaTor
Imports ObneTor
Imports RalvaTro
Imports Warcraft3IconExtensionLibrary

Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    Private Sub LayerOctagonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayerOctagonToolStripMenuItem.Click
        ' Builds an octagon composite from images the user picks, possibly over several dialog
        ' rounds, into a 500x500 result with 150x150 tiles.
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (.jpg, *.bmp, *.png)|*.jpg; *.bmp; *.png"
        mOpenFile.Multiselect = True

        Dim Items As New List(Of Image)

        ' The dialog reopens after each selection, so files from several folders can be combined.
        ' It stops on Cancel or once more than seven images have been gathered. For example,
        ' picking 3 files and then 5 gives 8, which ends the loop.
        While mOpenFile.ShowDialog() <> DialogResult.Cancel
            For Each mItem In mOpenFile.FileNames
                Items.Add(Image.FromFile(mItem))
            Next

            If Items.Count > 7 Then
                Exit While
            End If
        End While

        ' The composite is set as the main image before the sources are disposed, so
        ' CreateLayerOctagon still has live images to read. Cancelling before any pick passes an
        ' empty list.
        DrawingControl.SetMainImage(SYVERELImageFunctions.CreateLayerOctagon(Items, New Size(500, 500), New Size(150, 150)), False)
        ' Each loaded image holds its file open until it is disposed.
        For Each mLoaded In Items
            mLoaded.Dispose()
        Next
    End Sub

    Private Sub LayerSquareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayerSquareToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (.jpg, *.bmp, *.png)|*.jpg; *.bmp; *.png"
        mOpenFile.Multiselect = True

        Dim Items As New List(Of Image)
        ' Unlike the octagon builder there is no count limit: the dialog keeps reopening until the
        ' user cancels.
        While mOpenFile.ShowDialog() <> Windows.Forms.DialogResult.Cancel
            For Each mItem In mOpenFile.FileNames
                Items.Add(Image.FromFile(mItem))
            Next
        End While

        ' Builds the layer cake from every collected image with the fixed numeric settings 5, 300
        ' and 5, then releases the source files below.
        DrawingControl.SetMainImage(SYVERELImageFunctions.CreateLayerCake(Items, 5, 300, 5, Nothing), False)
        For Each mLoaded In Items
            mLoaded.Dispose()
        Next
    End Sub

    Private Sub cmdAddLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLayer.Click
        Dim mOpenFile As New OpenFileDialog

        ' BIF files are listed with the usual raster formats, but they go through a different
        ' loader below.
        mOpenFile.Filter = "All supported layer types (*.bmp, *.jpg, *.png, *.bif)|*.bmp; *.png; *.jpg; *.bif"
        mOpenFile.Multiselect = True

        ' Nothing is added if the dialog is not confirmed. With several files selected, each one
        ' becomes its own layer in selection order.
        If mOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim z As FileInfo
            For Each item In mOpenFile.FileNames
                z = My.Computer.FileSystem.GetFileInfo(item)
                ' Extension matching ignores case, so a file ending in ".BIF" is also read through
                ' the BIF loader.
                If z.Extension.ToLowerInvariant() = ".bif" Then
                    Dim mSerial As New BBEBIFSerials

                    ' The layer is named after the file name with its extension, for example
                    ' "sky.bif", and not the full path.
                    DrawingLayers.AddLayers(mSerial.LoadBIF(item, "", "", False, False), z.Name)
                Else
                    ' Non-BIF files go through Image.FromFile. A file that cannot be decoded
                    ' throws here and stops the remaining files in the loop.
                    DrawingLayers.AddLayers(Image.FromFile(item), z.Name)
                End If
            Next
        End If
    End Sub

    Private Sub ResizeImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResizeImageToolStripMenuItem.Click
        ' The undo snapshot is taken before the prompts, so it is stored even if the resize later
        ' fails.
        DrawingControl.AddToUndo()
        ' Val reads the leading number from the text and the Double is rounded into the Integer.
        ' "640px" gives 640 and text that is not numeric gives 0. The current control width is
        ' offered as the default.
        Dim width As Integer = Val(SYVERELDisplays.BBTextInputBox("Please insert the width as integer", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, DrawingControl.Width))
        Dim height As Integer = Val(SYVERELDisplays.BBTextInputBox("Please insert the height as integer", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, DrawingControl.Height))
        If MessageBox.Show("Would you like to use the dynamic resize function?", "Painter Pro", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Try
                ' True selects the dynamic resize path. Any exception, such as one from a zero
                ' size, is caught and no message is shown.
                DrawingControl.ResizeImage(New Size(width, height), True)
            Catch ex As Exception
            End Try
        Else
            Try
                DrawingControl.ResizeImage(New Size(width, height), False)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ResizeImageWithMouseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResizeImageWithMouseToolStripMenuItem.Click
        ' Only switches the control into a mouse-driven resize mode. The resize itself happens
        ' later through the control's own mouse handling.
        If MessageBox.Show("Would you like to use the dynamic resize function?", "Painter Pro", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Try
                DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.ResizeDynamicallyMode
            Catch ex As Exception
            End Try
        Else
            Try
                DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.ResizeMode
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub cmdAddColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddColour.Click
        ' The item text lists the channels separated by spaces, for example "255 0 128", and the
        ' item is drawn in that colour.
        Dim mView1 As New ListViewItem
        mView1.ForeColor = DrawingControl.PrimaryColor
        mView1.Text = DrawingControl.PrimaryColor.R & " " & DrawingControl.PrimaryColor.G & " " & DrawingControl.PrimaryColor.B
        ' SelectedColours and the viewer's items are added to together, so their indexes match.
        ' The clear handler empties both to keep them in step.
        SelectedColours.Add(DrawingControl.PrimaryColor)
        SelectedColoursViewer.Items.Add(mView1)
    End Sub

    Private Sub cmdClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearSelected.Click
        SelectedColoursViewer.Clear()
        SelectedColours.Clear()
    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        Dim mDialog As New FontDialog
        ' The dialog starts from the control's current font, and only an OK result replaces it.
        mDialog.Font = DrawingControl.FontType
        If mDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            DrawingControl.FontType = mDialog.Font
        End If
    End Sub

    Private Sub CreditsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditsToolStripMenuItem.Click
        PainterProCredits.ShowDialog()
    End Sub

    Private Sub CreateBTNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBTNToolStripMenuItem.Click
        Try
            DrawingControl.AddToUndo()
            ' The current image goes through the library's button transform and the result
            ' replaces it. A failure anywhere in the call, including a missing library assembly,
            ' lands in the catch.
            DrawingControl.SetMainImage(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateBtn(DrawingControl.GetMainImage()), False)
        Catch ex As Exception

            MsgBox("There appears to have been a problem accessing the library. If the library is not found, the code cannot be executed. If you have not got the library on this computer, please download from http://software.example/")

        End Try
    End Sub

    Private Sub CreateDISBTNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateDISBTNToolStripMenuItem.Click
        Try
            DrawingControl.AddToUndo()
            ' Same flow as the BTN command, using the disabled-button transform.
            DrawingControl.SetMainImage(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateDisBtn(DrawingControl.GetMainImage()), False)
        Catch ex As Exception

            MsgBox("There appears to have been a problem accessing the library. If the library is not found, the code cannot be executed. If you have not got the library on this computer, please download from http://software.example/")

        End Try
    End Sub

    Private Sub CreateATCBTNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateATCBTNToolStripMenuItem.Click
        Try
            DrawingControl.AddToUndo()
            ' Same flow as the BTN command, using the ATC button transform.
            DrawingControl.SetMainImage(SYVERELExtensibleBlizzardWarcraftTFTExtensions.CreateATCBtn(DrawingControl.GetMainImage()), False)
        Catch ex As Exception
            MsgBox("There appears to have been a problem accessing the library. If the library is not found, the code cannot be executed. If you have not got the library on this computer, please download from http://software.example/")
        End Try
    End Sub

    Private Sub CreateOrbToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateOrbToolStripMenuItem.Click
        ' Builds an orb on a new 640x480 canvas. It fills a gradient circle from the chosen
        ' colour, centres a picked image on it, and optionally adds a reflection and a shine.
        Dim mDialog As New ColorDialog

        If mDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NewFile(640, 480)
            ' The control's compositing mode is saved here and set back at the end of the
            ' confirmed branch, after the steps below switch it.
            Dim playcompositingmode As CompositingMode = DrawingControl.DrawingControlCompositingMode
            DrawingControl.DrawingControlCompositingMode = CompositingMode.SourceCopy
            DrawingControl.DrawingControlCompositingMode = playcompositingmode
            Dim rect As New Rectangle(0, 0, DrawingControl.GetMainImage.Width, DrawingControl.GetMainImage.Height)
            ' The gradient runs top to bottom across the whole canvas, from the chosen colour to
            ' black.
            Dim brush As New LinearGradientBrush(rect, mDialog.Color, Color.Black, LinearGradientMode.Vertical)
            DrawingControl.SetMainImage(SYVERELImageFunctions.CirculateWithFrame(DrawingControl.GetMainImage(), brush, Color.Black), False)
            brush.Dispose()

            Dim mFile As New OpenFileDialog()
            mFile.Filter = "All supported (*.bmp, *.jpg, *.gif, *.png)|*.bmp; *.jpg; *.gif; *.png"

            If mFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' SourceOver blends the centred picture over the orb, so its transparent pixels
                ' let the gradient show through.
                DrawingControl.DrawingControlCompositingMode = CompositingMode.SourceOver
                Dim input As Image
                input = Image.FromFile(mFile.FileName)
                Dim output As Image
                Dim w As Integer

                ' BBMsgBox is compared against OK, so its affirmative button is treated as
                ' acceptance.
                If SYVERELDisplays.BBMsgBox("Would you like to add a reflection?", mColour1, mColour2, "Message", False, True, False, Nothing, False, FormStartPosition.CenterScreen) = DialogResult.OK Then
                    ' A 400x200 input gives 0.5 * 200 = 100, so the resized image is 200 wide and
                    ' 100 high before the 100-pixel reflection is added.
                    dim mHeight as Integer = (input.Height / input.Width * 200)

                    output = SYVERELImageFunctions.ResizeImage(input, New Size(200, mHeight), Color.Transparent)
                    ' Adds a 100-pixel reflection below the 200-wide resized image.
                    output = SYVERELImageEffects.ImageReflect(output, 100, True)
                Else
                    ' The Double ratio is rounded to Integer on assignment. A 300x200 input gives
                    ' 200 / 300 * 300 = 200, so the output is 300 wide and 200 high.
                    w = (input.Height / input.Width * 300)
                    output = SYVERELImageFunctions.ResizeImage(input, New Size(300, w), Color.Transparent)
                End If

                ' Only the input is disposed. The output has already been drawn onto the canvas at
                ' its centre.
                DrawingControl.DrawImageAtCenter(output)
                input.Dispose()


                ' The shine step runs in SourceCopy mode, not in the SourceOver mode used for the
                ' picture.
                DrawingControl.DrawingControlCompositingMode = CompositingMode.SourceCopy

                If SYVERELDisplays.BBMsgBox("Would you like to add a shine?", mColour1, mColour2, "Message", False, True, False, Nothing, False, FormStartPosition.CenterScreen) = DialogResult.OK Then
                    DrawingControl.SetMainImage(SYVERELImageEffects.AddAboveShine(DrawingControl.GetMainImage()), False)
                End If
            End If
            DrawingControl.DrawingControlCompositingMode = playcompositingmode
        End If
    End Sub

    Private Sub BatchImageEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchImageEditorToolStripMenuItem.Click
        SYVERELDisplays.BBBatchImageEditor()
    End Sub

    Private Sub RenameAllImagesInAFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameAllImagesToolStripMenuItem.Click
        ' Undo is recorded, but the rename works on files in the chosen folder tree and does not
        ' touch the open image.
        DrawingControl.AddToUndo()
        Dim mfileopen As New FolderBrowserDialog
        If mfileopen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' True and Nothing are passed as the library's remaining options for the recursive
            ' rename.
            SYVERELImageFunctions.RenameAllImagesInAllFoldersInFolder(mfileopen.SelectedPath, True, Nothing)
        End If
    End Sub

    Private Sub LolcatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LolcatsToolStripMenuItem.Click
        ' An empty default means an unchanged prompt gives an empty caption, which is still
        ' applied.
        Dim caption As String = SYVERELDisplays.BBTextInputBox("Please insert a caption for the image", Me.ForeColor, BackColor, "Caption", False, False, False, FormStartPosition.CenterScreen, "")
        DrawingControl.AddToUndo()
        ' The caption is upper-cased and drawn in 40-point Times New Roman in black.
        DrawingControl.SetMainImage(SYVERELImageFunctions.CreateImageWithCaption(DrawingControl.GetMainImage, UCase(caption), New Font("Times New Roman", 40), Color.Black), False)
    End Sub

    Private Sub Left90ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Left90ToolStripMenuItem.Click
        Try
            Dim mImage As PainterProUltraImage
            ' Acts on the form selected in the main MDI tab control, which may be another image
            ' form than this one. The assignment relies on late binding to convert the selected
            ' form.
            mImage = PainterProUltraMain.MainMDITabControl.SelectedForm
            mImage.DrawingControl.AddToUndo()
            ' Rotate270FlipNone turns 270 degrees clockwise, which equals 90 degrees to the left.
            ' If no image form is selected, the resulting exception is caught and nothing happens.
            mImage.DrawingControl.RotateImage(RotateFlipType.Rotate270FlipNone, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Right90ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Right90ToolStripMenuItem.Click
        Try
            Dim mImage As PainterProUltraImage
            mImage = PainterProUltraMain.MainMDITabControl.SelectedForm
            mImage.DrawingControl.AddToUndo()
            ' Rotate90FlipNone turns the image 90 degrees clockwise.
            mImage.DrawingControl.RotateImage(RotateFlipType.Rotate90FlipNone, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FlipHorizontallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlipHorizontallyToolStripMenuItem.Click
        Try
            Dim mImage As PainterProUltraImage
            mImage = PainterProUltraMain.MainMDITabControl.SelectedForm
            mImage.DrawingControl.AddToUndo()
            ' RotateNoneFlipX mirrors the image left to right.
            mImage.DrawingControl.RotateImage(RotateFlipType.RotateNoneFlipX, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FlipVerticallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlipVerticallyToolStripMenuItem.Click
        Try
            Dim mImage As PainterProUltraImage
            mImage = PainterProUltraMain.MainMDITabControl.SelectedForm
            mImage.DrawingControl.AddToUndo()
            ' A 180-degree turn followed by a horizontal flip equals a vertical flip, so the image
            ' is mirrored top to bottom.
            mImage.DrawingControl.RotateImage(RotateFlipType.Rotate180FlipX, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DrawingControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawingControl.Resize
        ' Shows the control's size as width*height, for example "640*480".
        lblSizeOfImage.Text = DrawingControl.Size.Width & "*" & DrawingControl.Size.Height
    End Sub

    Private Sub SelectColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectColourToolStripMenuItem.Click
        DrawingControl.GetColour()
    End Sub

    Private Sub OpenWithVUEBBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenWithVUEBBToolStripMenuItem.Click
        'Save the current image as a temporary file in the temp folder and then open it with VUEBB
        Try
            Dim mScript As RalvaTroInterpreter
            mScript = New RalvaTroInterpreter
            Dim mImage As Image
            mImage = DrawingControl.GetMainImage()
            ' The image is written to a fixed name in the temp folder, so each call overwrites the
            ' previous export.
            mImage.Save(My.Computer.FileSystem.SpecialDirectories.Temp + "\t1.png", ImageFormat.Png)
            Dim mTempFile As String
            mTempFile = My.Computer.FileSystem.SpecialDirectories.Temp + "\t1.png"
            ' Spaces in the path become %20 before the path is handed to RunVUEBB.
            mTempFile = mTempFile.Replace(" ", "%20")
            BBMBBSoftware.RunVUEBB(mTempFile)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToleranceBarMain_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToleranceBarMain.Scroll
        ' One slider drives both tolerance controls, so the low and high levels always end up
        ' equal after a scroll.
        LowToleranceLevel.Value = ToleranceBarMain.Value
        HighToleranceLevel.Value = ToleranceBarMain.Value
    End Sub

    Private Sub SpecialIconToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpecialIconToolStripMenuItem.Click
        Dim mDialog As New ColorDialog
        If mDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Builds a 96x96 icon: a white circle on a new canvas, a picked image centred on it,
            ' and an optional forward diagonal shine.
            NewFile(96, 96)
            Dim playcompositingmode As CompositingMode = DrawingControl.DrawingControlCompositingMode
            DrawingControl.DrawingControlCompositingMode = CompositingMode.SourceCopy
            DrawingControl.DrawingControlCompositingMode = playcompositingmode
            DrawingControl.SetMainImage(SYVERELImageFunctions.CirculateWithoutFrame(DrawingControl.GetMainImage(), New SolidBrush(Color.White)), False)

            Dim mFile As New OpenFileDialog()
            mFile.Filter = "All supported (*.jpg, *.bmp, *.png)|*.bmp; *.jpg; *.png"

            If mFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim mGraphics As Graphics
                mGraphics = Graphics.FromImage(DrawingControl.GetMainImage())
                mGraphics.Dispose()
                ' The Using block releases the picture file once it has been drawn onto the
                ' canvas.
                Using mPicture As Image = Image.FromFile(mFile.FileName)
                    DrawingControl.DrawImageAtCenter(mPicture)
                End Using
                If SYVERELDisplays.BBMsgBox("Would you like to add a shine?", mColour1, mColour2, "Message", False, True, False, Nothing, False, FormStartPosition.CenterScreen) = DialogResult.OK Then
                    DrawingControl.SetMainImage(SYVERELImageFunctions.AddDiagonalShine(DrawingControl.GetMainImage(), SYVERELStylesAndTypes.DiagonalGradientType.Forwards), False)
                End If
            End If
        End If
    End Sub

    Private Sub RGBToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RGBToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        ' Each prompt's text goes through Val. A cancelled InputBox returns an empty string, which
        ' gives 0 and leaves that channel unshifted.
        Dim mRed As Integer = Val(InputBox("Please insert what will be added to the red component"))
        Dim mGreen As Integer = Val(InputBox("Please insert what will be added to the green component"))
        Dim mBlue As Integer = Val(InputBox("Please insert what will be added to the blue component"))
        ' Passes the three offsets to AddValuesToIndividualColors as red, green and blue
        ' adjustments for the current image.
        DrawingControl.SetMainImage(SYVERELImageFunctions.AddValuesToIndividualColors(DrawingControl.GetMainImage, mRed, mGreen, mBlue), False)
    End Sub

    Private Sub ThemeCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeCreatorToolStripMenuItem.Click
        SYVERELDisplays.BBThemeCreator(mColour1, mColour2)
    End Sub

    ''' <summary>
    ''' Attaches a MelriDex script file to the image: a .brp project is rich text, a .brs script
    ''' plain text.
    ''' </summary>
    Private Sub ImportMelriDexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMelriDexToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "MelriDex scripts (*.brp, *.brs)|*.brp; *.brs"
        If mOpenFile.ShowDialog() = DialogResult.OK Then
            Dim mScript As New RichTextBox
            ' LCase makes the extension check ignore case, so ".BRP" is also read as rich text.
            mScript.LoadFile(mOpenFile.FileName, If(LCase(mOpenFile.FileName).EndsWith(".brp"), RichTextBoxStreamType.RichText, RichTextBoxStreamType.PlainText))
            ' Only the plain text is attached. The RichTextBox serves just to read either file
            ' format.
            DrawingControl.AttachScript(mScript.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs the image's script and shows the lines that failed.
    ''' </summary>
    Private Sub TestScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestScriptToolStripMenuItem.Click
        Dim mOutput As String = Nothing
        Dim mInterpreter As New RalvaTroInterpreter
        ' After the run, mOutput is read as the list of failed lines.
        mInterpreter.RunMacroInProceduralMode(DrawingControl.DocumentMacros, mOutput, Nothing)
        ' In Visual Basic, comparing a string with Nothing is also true for an empty string. So
        ' both Nothing and "" count as a run without errors.
        If mOutput = Nothing Then
            MsgBox("The script ran without errors.", MsgBoxStyle.Information)
        Else
            MsgBox("These lines of the script failed:" & vbNewLine & mOutput, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub DebugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugToolStripMenuItem.Click
        DrawingControl.DebugScript()
    End Sub

    Private Sub NewMSIInterfaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMSIInterfaceToolStripMenuItem.Click
        Dim mInput As String = SYVERELDisplays.BBTextInputBox("Insert in the box below the syntax of the macro script that will be run", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
        ' The typed syntax goes to CreateRalvaTro unchecked. An unchanged prompt passes an empty
        ' string.
        DrawingControl.CreateRalvaTro(mInput)
    End Sub

    Private Sub EditCurrentMacrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCurrentMacrosToolStripMenuItem.Click
        DrawingControl.EditMacros()
    End Sub

    Private Sub RedoLastCommandWithCurrentSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoLastCommandWithCurrentSettingsToolStripMenuItem.Click
        ' Repeats the last recorded command by raising its click again, so it runs with the
        ' current settings. Nothing happens before any command has been recorded.
        If mLastCommand IsNot Nothing Then
            mLastCommand.PerformClick()
        End If
    End Sub

    Private Sub ElipseWidth_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElipseWidth.Scroll
        ' The slider value is used directly as the width for the ellipse tool.
        DrawingControl.ElipsisWidth = ElipseWidth.Value
    End Sub

    Private Sub FillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillToolStripMenuItem.Click
        DrawingControl.Mode = EVLEDEXDrawingControl.ModeType.PaintBucket
    End Sub

    Private Sub ClearCurrentCommandListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearCurrentCommandListToolStripMenuItem.Click
        ' Only the in-memory list is emptied. A list saved earlier stays on disk.
        mCommandList.Clear()
    End Sub

    Private Sub SaveCurrentCommandListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentCommandListToolStripMenuItem.Click
        Dim mSafeDialog As New SaveFileDialog()
        mSafeDialog.Filter = "Text (*.ppclist)|*.ppclist"
        If mSafeDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The list is turned into text by ListToString. The False argument overwrites an
            ' existing file instead of appending to it.
            My.Computer.FileSystem.WriteAllText(mSafeDialog.FileName, SYVERELConversion.ListToString(mCommandList), False)
        End If
    End Sub

End Class
