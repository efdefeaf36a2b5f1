' Handles the image editor's Image, Help, Special and Effects menu commands and a row of toolbar
' shape buttons. Each handler reads the current image or selection from DrawingControl, transforms
' it through library functions, and hands the result back to the control. Handlers that replace
' the image call DrawingControl.AddToUndo first, so the undo history holds the state from before
' the change. Circuit symbols are drawn onto a new fixed-size bitmap and pasted, and the toolbar
' buttons reuse the matching menu handlers. Effect handlers also record the clicked item in
' mCommandList and mLastCommand, and work on the cropped selection instead of the whole image when
' one exists.
Imports VallaTor
Imports EvdeNia
Imports EvdeNia.SYVERELImageFunctions
Imports EvdeNia.SYVERELDisplays
Imports EvdeNia.SYVERELCircuitDrawing

Imports System.Drawing
Imports System.Deployment.Application
Imports System.Windows.Forms

Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

#Region " Image Menu Actions "

    ''' <summary>
    ''' Resizes to a fixed width-to-height figure passed as a decimal. The returned image replaces
    ''' the main image, with False as the second argument to SetMainImage, as in every
    ''' image-replacing handler in this class.
    ''' </summary>
    Private Sub OnWidthToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnWidthToolStripMenuItem.Click
        ' The undo snapshot is taken before GetMainImage is transformed, so undo brings back the
        ' image as it was before the ratio change.
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnWidth(DrawingControl.GetMainImage, 1.77), False)
    End Sub

    ''' <summary>
    ''' Same flow as the width variant, but calls SetAspectRatioOnHeight with the same 1.77 figure.
    ''' </summary>
    Private Sub OnHeightToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnHeightToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnHeight(DrawingControl.GetMainImage, 1.77), False)
    End Sub

    ''' <summary>
    ''' The menu suffixes do not follow the ratios. Item2 (5:4) is 1.25 and Item1 (4:3) is 1.33.
    ''' </summary>
    Private Sub OnWidthToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnWidthToolStripMenuItem2.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnWidth(DrawingControl.GetMainImage, 1.25), False)
    End Sub

    Private Sub OnHeightToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnHeightToolStripMenuItem2.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnHeight(DrawingControl.GetMainImage, 1.25), False)
    End Sub

    Private Sub OnWidthToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnWidthToolStripMenuItem1.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnWidth(DrawingControl.GetMainImage, 1.33), False)
    End Sub

    Private Sub OnHeightToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnHeightToolStripMenuItem1.Click
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(SetAspectRatioOnHeight(DrawingControl.GetMainImage, 1.33), False)
    End Sub

    ''' <summary>
    ''' The undo snapshot is taken before the colour dialog opens, so an entry is recorded even when
    ''' the dialog is cancelled.
    ''' </summary>
    Private Sub FillSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FillSelectionToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        Dim lNewColourPicker As New ColorDialog

        If lNewColourPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only an OK result applies a fill, using the colour chosen in the dialog on whatever
            ' selection DrawingControl currently holds.
            DrawingControl.FillSelection(lNewColourPicker.Color)
        End If
    End Sub

    Private Sub CaptionAndFrameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionAndFrameToolStripMenuItem.Click
        ' The caption is asked for before the undo snapshot is taken. The text, the control's
        ' FontType and its PrimaryColor then all go to CreateImageWithCaption, and the result
        ' replaces the main image.
        Dim lInputCaption As String = BBTextInputBox("Please insert a caption for the image", Me.ForeColor, Me.BackColor, "Caption")
        DrawingControl.AddToUndo()
        DrawingControl.SetMainImage(CreateImageWithCaption(DrawingControl.GetMainImage, lInputCaption, DrawingControl.FontType, DrawingControl.PrimaryColor), False)
    End Sub

    Private Sub WatermarkToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WatermarkToolStripMenuItem.Click
        Dim newopendialog As New OpenFileDialog
        ' One filter entry whose pattern accepts .jpg, .bmp and .png files together.
        newopendialog.Filter = "All supported (.jpg, *.bmp, *.png)|*.jpg; *.bmp; *.png"
        If newopendialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Using NewImage As System.Drawing.Image = System.Drawing.Image.FromFile(newopendialog.FileName)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub HorizontalConnectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HorizontalConnectionToolStripMenuItem.Click
        ' A new SYVERELCircuitDrawing is created on each click. The 100 by 8 bitmap gives a thin
        ' horizontal strip, drawn from the origin in PrimaryColor, and the returned image goes
        ' straight to Paste.
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawHorizontalConnection(New Bitmap(100, 8), New Point(0, 0), DrawingControl.PrimaryColor))
    End Sub

    Private Sub VerticalConnectionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerticalConnectionsToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        ' Vertical counterpart of the horizontal connection, using an 8 by 100 canvas.
        DrawingControl.Paste(mCircuitDrawing.DrawVerticalConnection(New Bitmap(8, 100), New Point(0, 0), DrawingControl.PrimaryColor))
    End Sub

    ''' <summary>
    ''' Two-colour symbols receive both PrimaryColor and SecondaryColor, so changing either colour
    ''' on the control changes the next symbol drawn.
    ''' </summary>
    Private Sub ACSupplyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ACSupplyToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawACSupply(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub AmmeterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmmeterToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawAmmeter(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    ''' <summary>
    ''' Battery, fuse, resistor, switch, thermistor and variable resistor get a wider 150 by 100
    ''' canvas. The other two-colour symbols use 100 by 100.
    ''' </summary>
    Private Sub BatteryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatteryToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawBattery(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub CapacitorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapacitorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawCapacitor(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub CellToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawCell(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub DiodeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiodeToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawDiode(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub FuseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuseToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawFuse(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub LampToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LampToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawLamp(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub MotorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MotorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawMotor(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub ResistorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResistorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawResistor(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub SwitchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawSwitch(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub ThermistorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThermistorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawThermistor(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub TransistorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransistorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawTransistor(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub VariableResistorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariableResistorToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawVariableResistor(New Bitmap(150, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

    Private Sub VoltmeterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoltmeterToolStripMenuItem.Click
        Dim mCircuitDrawing As New SYVERELCircuitDrawing()
        DrawingControl.Paste(mCircuitDrawing.DrawVoltmeter(New Bitmap(100, 100), New Point(0, 0), DrawingControl.PrimaryColor, DrawingControl.SecondaryColor))
    End Sub

#Region " Shape button actions "
    ''' <summary>
    ''' Each toolbar button raises its menu item's Click through PerformClick. A change to a
    ''' symbol's canvas size or colours therefore only needs to be made in the menu handler.
    ''' </summary>
    Private Sub cmdHorizontalLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHorizontalLine.Click
        HorizontalConnectionToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdVerticalLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVerticalLine.Click
        VerticalConnectionsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdACSupply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdACSupply.Click
        ACSupplyToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdAmmetre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAmmetre.Click
        AmmeterToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdBattery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBattery.Click
        BatteryToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdCapacitor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCapacitor.Click
        CapacitorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdCell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCell.Click
        CellToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdDiode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDiode.Click
        DiodeToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdFuse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFuse.Click
        FuseToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdLamp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLamp.Click
        LampToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdMotor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMotor.Click
        MotorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdResistor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdResistor.Click
        ResistorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSwitch.Click
        SwitchToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdThermistor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdThermistor.Click
        ThermistorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdTransistor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTransistor.Click
        TransistorToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' This button is wired to the variable resistor menu item, despite its transistor name.
    ''' </summary>
    Private Sub cmdVariableTransistor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVariableTransistor.Click
        VariableResistorToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cmdVoltmetre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVoltmetre.Click
        VoltmeterToolStripMenuItem.PerformClick()
    End Sub
#End Region

#End Region

#Region " Help Menu Actions "
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim lCopyright As String
        Dim lProductName As String = "Painter Pro Ultra 1.2.1"
        Dim lVersion As String
        Dim lAboutInfo As String
        Dim lTimeRemain As TimeSpan

        lCopyright = "Copyright 2008 - 2011 Northwind Studio"
        ' Subtracting Today from ExpireDate gives a TimeSpan. With an expiry ten days ahead,
        ' TotalDays is 10; once the date has passed, the figure is negative and is passed on as
        ' is.
        lTimeRemain = My.Settings.ExpireDate - Today
        ' The standard labels are joined with vbNewLine so each one shows on its own line in the
        ' dialog.
        lAboutInfo = "Complies with standards:" & vbNewLine &
            "BBSA-WUX" & vbNewLine &
            "BBSA-BIF" & vbNewLine &
            "BBSA-BBA" & vbNewLine &
            "BBSA-EVLEDEX"
        Try
            ' DeployedVersion throws when the program is not running as a ClickOnce deployment, so
            ' the catch supplies a fixed four-part version instead.
            lVersion = PainterProUltraMain.DeployedVersion().Major & "." & PainterProUltraMain.DeployedVersion().Minor & "." & PainterProUltraMain.DeployedVersion().Build & "." & PainterProUltraMain.DeployedVersion().Revision
        Catch ex As Exception
            lVersion = "1.2.1.6000"
        End Try

        ' The dialog receives the form-level colours mColour1 and mColour2, the remaining days as
        ' a Double, the Registered setting and the license resource, all in this order.
        BBAboutDialog(lProductName, mColour1, mColour2, lCopyright, lVersion, My.Resources.PainterPro, lTimeRemain.TotalDays, My.Settings.Registered, My.Resources.License, lAboutInfo)
    End Sub

    Private Sub StoreOriginalFormatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StoreOriginalFormatToolStripMenuItem.Click
        ' Store, revert and clear delegate straight to DrawingControl and, unlike the other
        ' image-changing handlers, push no undo entry first.
        DrawingControl.SetOriginalImage()
    End Sub

    Private Sub RevertToOriginalFormatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RevertToOriginalFormatToolStripMenuItem.Click
        DrawingControl.RevertOriginalImage()
    End Sub

    Private Sub ClearOriginalFormatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearOriginalFormatToolStripMenuItem.Click
        DrawingControl.ClearOriginalImage()
    End Sub

#End Region

#Region " Special Actions "
    Private Sub MergeMultipleImagesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MergeMultipleImagesToolStripMenuItem.Click

        ' The dialog reopens after each confirmed pick, so the user can add files from several
        ' folders. Only Cancel ends the loop and moves on to merging.
        Dim OpenFileDialog As New OpenFileDialog
        OpenFileDialog.Filter = "All supported (.jpg, *.bmp, *.png)|*.jpg; *.bmp; *.png"
        ' Multiselect lets one pass add several files, and FileNames returns all of them in one
        ' array.
        OpenFileDialog.Multiselect = True

        Dim sList As New List(Of Image)
        Try
            While OpenFileDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel
                For Each filename As String In OpenFileDialog.FileNames
                    ' Image.FromFile keeps each file open while its image is alive, until the
                    ' images are released below. One bad file ends the loading before anything
                    ' is merged.
                    sList.Add(System.Drawing.Image.FromFile(filename))
                Next
            End While

            ' All loaded images go to MergeImages with 300 as the second argument. If the first
            ' dialog is cancelled, the list is empty and still reaches MergeImages. No undo entry
            ' is pushed before the merged image replaces the main image.
            DrawingControl.SetMainImage(MergeImages(sList, 300), False)
        Catch ex As Exception
            ' A failed load or merge is shown as a message, and the main image is left unchanged.
            MessageBox.Show(ex.Message)
        Finally
            ' Finally disposes each source image after SetMainImage has run or after an error, so
            ' the merge has finished with them by this point. Merged images must not refer back to
            ' the sources.
            For Each sImage As Image In sList
                sImage.Dispose()
            Next
        End Try
    End Sub
#End Region

#Region " Image Effects Actions "
    Private Sub CartooniseImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CartooniseImageToolStripMenuItem.Click
        ' Shared order for each effect handler: push undo, record the item name, apply the effect
        ' to the crop or the whole image, then remember the item as the last command.
        DrawingControl.AddToUndo()
        ' sender is typed Object, so reading Name is late-bound and needs Option Strict off. The
        ' name is appended to mCommandList before the effect runs.
        mCommandList.Add(sender.Name)
        ' With no crop, the whole image is replaced. With a crop, the effect runs on the cropped
        ' bitmap and DrawImageOnCrop receives the result. ReturnCroppedBitmap is read twice, once
        ' for the test and once for the input.
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            DrawingControl.SetMainImage(SYVERELImageEffects.CartoonMode(DrawingControl.GetMainImage), False)
        Else
            DrawingControl.DrawImageOnCrop(SYVERELImageEffects.CartoonMode(DrawingControl.ReturnCroppedBitmap))
        End If
        ' DirectCast throws InvalidCastException if sender is not a ToolStripMenuItem. By then,
        ' the undo entry, the command record and the effect have already been applied.
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

    Private Sub CartooniseCertainColoursToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CartooniseCertainColoursToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            ' With no colours selected, the list passed to the effect holds only PrimaryColor.
            ' With one or more selected, SelectedColours is passed as it stands.
            If SelectedColours.Count = 0 Then
                Dim sColours As New List(Of Color)
                sColours.Add(DrawingControl.PrimaryColor)
                ' The high and low tolerance controls are read at click time, so the current
                ' slider values apply to this run.
                DrawingControl.SetMainImage(CartoonModeOnColours(DrawingControl.GetMainImage, sColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            Else
                DrawingControl.SetMainImage(CartoonModeOnColours(DrawingControl.GetMainImage, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            End If
        Else
            DrawingControl.DrawImageOnCrop(CartoonModeOnColours(DrawingControl.ReturnCroppedBitmap, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True))
        End If
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Mirrors the on-colours handler, including the PrimaryColor fallback, but calls
    ''' CartoonModeSkippingColours with the same colour list and tolerances.
    ''' </summary>
    Private Sub CartooniseSkippingColoursToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CartooniseSkippingColoursToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            If SelectedColours.Count = 0 Then
                Dim sColours As New List(Of Color)
                sColours.Add(DrawingControl.PrimaryColor)
                DrawingControl.SetMainImage(CartoonModeSkippingColours(DrawingControl.GetMainImage, sColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            Else
                DrawingControl.SetMainImage(CartoonModeSkippingColours(DrawingControl.GetMainImage, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            End If
        Else
            DrawingControl.DrawImageOnCrop(CartoonModeSkippingColours(DrawingControl.ReturnCroppedBitmap, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True))
        End If
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Same crop-or-whole-image flow as the cartoon effect, but calls MakeGrayscale, which takes no
    ''' colour or tolerance arguments.
    ''' </summary>
    Private Sub MakeImageGrayscaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MakeImageGrayscaleToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            DrawingControl.SetMainImage(SYVERELImageEffects.MakeGrayscale(DrawingControl.GetMainImage), False)
        Else
            DrawingControl.DrawImageOnCrop(SYVERELImageEffects.MakeGrayscale(DrawingControl.ReturnCroppedBitmap))
        End If
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Colour-restricted grayscale, following the same fallback to PrimaryColor when
    ''' SelectedColours is empty.
    ''' </summary>
    Private Sub MakeCertainColourGrayscaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MakeCertainColoursGrayscaleToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            If SelectedColours.Count = 0 Then
                Dim sColours As New List(Of Color)
                sColours.Add(DrawingControl.PrimaryColor)
                DrawingControl.SetMainImage(MakeImageGrayscaleOnColours(DrawingControl.GetMainImage, sColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            Else
                DrawingControl.SetMainImage(MakeImageGrayscaleOnColours(DrawingControl.GetMainImage, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            End If
        Else
            DrawingControl.DrawImageOnCrop(MakeImageGrayscaleOnColours(DrawingControl.ReturnCroppedBitmap, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True))
        End If
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Grayscale variant that passes the colour list to MakeImageGrayscaleSkippingColours, built
    ''' the same way as in the other colour-based handlers.
    ''' </summary>
    Private Sub MakeGrayscaleSkippingAColourToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MakeGrayscaleSkippingColoursToolStripMenuItem.Click
        DrawingControl.AddToUndo()
        mCommandList.Add(sender.Name)
        If DrawingControl.ReturnCroppedBitmap Is Nothing Then
            If SelectedColours.Count = 0 Then
                Dim sColours As New List(Of Color)
                sColours.Add(DrawingControl.PrimaryColor)
                DrawingControl.SetMainImage(MakeImageGrayscaleSkippingColours(DrawingControl.GetMainImage, sColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            Else
                DrawingControl.SetMainImage(MakeImageGrayscaleSkippingColours(DrawingControl.GetMainImage, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True), False)
            End If
        Else
            DrawingControl.DrawImageOnCrop(MakeImageGrayscaleSkippingColours(DrawingControl.ReturnCroppedBitmap, SelectedColours, HighToleranceLevel.Value, LowToleranceLevel.Value, True))
        End If
        ' The last command is stored only after the effect has been applied, so a failing effect
        ' leaves mLastCommand pointing at the previous item.
        mLastCommand = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
    End Sub

#End Region

End Class
