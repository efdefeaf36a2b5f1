' Runs an image-editing dialog that takes a caller-supplied bitmap in DrawBitmap, lets the user
' choose effects, a resize mode, a rotation and a flip, and hands the result back through
' ReturnImage. Load fills the controls and the preview from DrawBitmap, so DrawBitmap must be set
' before the form is shown. RefreshEffects builds a new bitmap from DrawBitmap on each run. It
' applies the checked effects in a fixed order, then resizes, rotates and flips the result, and
' stores it in ReturnImage. The preview button and OK both call it, and SizeOfContainer supplies
' the target size for shrink-to-fit.
Imports System.Drawing.Drawing2D
Friend Class PRILANEXEditImage
    Public DrawBitmap As Bitmap
    Dim DrawGraphics As Graphics
    Public BackColorIn As Color
    Public Property SizeOfContainer As Size
    Public Property ReturnImage As Image

    ''' <summary>
    ''' Resets every option to its neutral state and shows DrawBitmap unchanged, with its pixel size
    ''' in the width and height boxes. Only top-level controls get the form's ForeColor, which is
    ''' why the two size labels are set again by name.
    ''' </summary>
    Private Sub Edit_Image_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each nextControl As Control In Me.Controls
            nextControl.ForeColor = Me.ForeColor
        Next
        ' Any failure here cancels and closes the dialog, for example Graphics.FromImage throwing
        ' because DrawBitmap is Nothing.
        Try
            Me.widthInfoLbl.ForeColor = Me.ForeColor
            Me.heightInfoLbl.ForeColor = Me.ForeColor

            trackReflect.Enabled = False
            trackReflect.Value = 100

            chkAddReflect.Checked = False
            chkAddGrayscale.Checked = False
            chkAddSepia.Checked = False

            cmboxRotate.Text = "None"
            cmboxFlip.Text = "None"
            IrradianceSelector.Text = "None"
            chkRoundCorners.Checked = False

            OK_Button.ForeColor = Color.Black
            Cancel_Button.ForeColor = Color.Black
            btnGeneratePreview.ForeColor = Color.Black

            DrawGraphics = Graphics.FromImage(DrawBitmap)
            PreviewImage.Image = DrawBitmap
            txtWidth.Text = PreviewImage.Image.Width
            txtHeight.Text = PreviewImage.Image.Height
        Catch ex As Exception
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the edited image from scratch, so changing an option and previewing again never
    ''' starts from the previous preview. Exceptions are not handled here; both callers catch them
    ''' and show a message.
    ''' </summary>
    Private Sub RefreshEffects()

        ' Effects work on this copy rather than on DrawBitmap, and each step's result replaces
        ' thisBit so the next step builds on it.
        Dim thisBit As New Bitmap(DrawBitmap)

        DrawGraphics = Graphics.FromImage(DrawBitmap)
        PreviewImage.Image = DrawBitmap

        If chkRoundCorners.Checked = True Then
            thisBit = SYVERELImageFunctions.RoundCorners(DrawBitmap)
        End If

        If chkAddGrayscale.Checked Then
            thisBit = SYVERELImageEffects.MakeGrayscale(thisBit, False)
        End If

        If chkAddSepia.Checked Then
            thisBit = SYVERELImageEffects.MakeSepia(thisBit, False)
        End If

        ' Only the six colour names listed change the image; "None" or any other text leaves
        ' thisBit as it is.
        Select Case IrradianceSelector.Text
            Case "Red"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Red, True, 0, 0, 0, 0, 0)
            Case "Green"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Green, True, 0, 0, 0, 0, 0)
            Case "Blue"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Blue, True, 0, 0, 0, 0, 0)
            Case "Cyan"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Cyan, True, 0, 0, 0, 0, 0)
            Case "Magenta"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Magenta, True, 0, 0, 0, 0, 0)
            Case "Yellow"
                thisBit = SYVERELImageFunctions.SetIntensity(thisBit, SYVERELStylesAndTypes.ColourType.Yellow, True, 0, 0, 0, 0, 0)
        End Select

        If chkInvertColor.Checked = True Then
            thisBit = SYVERELImageEffects.InvertColouring(thisBit, False)
        End If

        If chkAddReflect.Checked = True Then
            thisBit = SYVERELImageEffects.ImageReflect(thisBit, trackReflect.Value, False)
        End If

        If chkRoundCorners.Checked = True Then
            thisBit = SYVERELImageFunctions.RoundCorners(thisBit)
        End If

        If chckWashout.Checked Then
            thisBit = SYVERELImageEffects.WashoutImage(thisBit, False)
        End If

        'resizes current image
        Dim resizeBit As Bitmap
        Dim thisBitmap As Bitmap

        ' The track value is a percentage that becomes a divisor. For example, at 50 nFloat is 100
        ' / 50 = 2, so an 800x600 image becomes 400x300. The Scroll handler keeps the value at 20
        ' or more, so the divisor is at most 5.
        If radioBPercentage.Checked Then
            Dim nFloat As Single = (100 / Single.Parse(trackPercentage.Value))
            Dim oldBit As New Bitmap(thisBit)

            resizeBit = New Bitmap(CType(oldBit.Width / nFloat, Integer), CType(oldBit.Height / nFloat, Integer))

            Dim resizeGraph As Graphics = Graphics.FromImage(resizeBit)

            ' The destination rectangle is one pixel larger than resizeBit in each direction, so
            ' the scaled image fills the whole bitmap and anything past its right and bottom edges
            ' is clipped.
            resizeGraph.DrawImage(oldBit, 0, 0, CType(resizeBit.Width + 1, Integer), CType(resizeBit.Height + 1, Integer))

            Try
                thisBitmap = resizeBit
            Catch ex As Exception
                thisBitmap = thisBit
            End Try
        ElseIf radioBDynamic.Checked Then
            ' The width and height boxes are converted directly to integers. Empty or non-numeric
            ' text throws here, and the calling button reports the error.
            thisBitmap = SYVERELImageFunctions.DynamicallyExpandImage(thisBit, CType(txtWidth.Text, Integer), CType(txtHeight.Text, Integer))
        ElseIf radioBShrinkToFit.Checked Then
            ' Shrink-to-fit uses the caller's SizeOfContainer instead of the text boxes.
            thisBitmap = SYVERELImageFunctions.DynamicallyExpandImage(thisBit, SizeOfContainer.Width, SizeOfContainer.Height)
        Else
            thisBitmap = thisBit
        End If

        ' Rotation happens in place after resizing, so a 90 or 270 degree turn swaps the final
        ' width and height. "Left 90" is the same as 270 degrees clockwise.
        Select Case cmboxRotate.Text
            Case "Left 90/Right 270"
                thisBitmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case "Left 180/Right 180"
                thisBitmap.RotateFlip(RotateFlipType.Rotate180FlipNone)
            Case "Left 270/Right 90"
                thisBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End Select

        ' Rotate180FlipX gives the same result as a vertical flip, and Rotate180FlipNone mirrors
        ' both axes.
        Select Case cmboxFlip.Text
            Case "Vertically"
                thisBitmap.RotateFlip(RotateFlipType.Rotate180FlipX)
            Case "Horizontally"
                thisBitmap.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Case "Both"
                thisBitmap.RotateFlip(RotateFlipType.Rotate180FlipNone)
        End Select

        ' The preview now shows the result, so RadioButtons later reads its size rather than
        ' DrawBitmap's.
        ReturnImage = thisBitmap
        PreviewImage.Image = ReturnImage
    End Sub

    ''' <summary>
    ''' A final refresh makes ReturnImage match the current options. If it throws, the dialog still
    ''' closes with OK, and ReturnImage keeps whatever the last successful preview set, or Nothing
    ''' if none ran.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            RefreshEffects()
        Catch ex As Exception
            Me.Enabled = True
            MsgBox("An error occured with the image")
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the scale at 20% or more and echoes the value in percentLbl.
    ''' </summary>
    Private Sub TrackPercentage_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackPercentage.Scroll
        If trackPercentage.Value < 20 Then
            trackPercentage.Value = 20
        End If
        percentLbl.Text = trackPercentage.Value & "%"
    End Sub

    ''' <summary>
    ''' The reflection amount only applies while reflection is checked, so its slider and label are
    ''' enabled together with the checkbox.
    ''' </summary>
    Private Sub chkAddReflect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddReflect.CheckedChanged
        If chkAddReflect.Checked Then
            trackReflect.Enabled = True
            reflectLbl.Enabled = True
        Else
            reflectLbl.Enabled = False
            trackReflect.Enabled = False
        End If
    End Sub

    Private Sub btnGeneratePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneratePreview.Click
        Try
            RefreshEffects()
        Catch ex As Exception
            MsgBox("An error occured with the image")
        End Try
    End Sub

    Private Sub radioBPercentage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBPercentage.Click, radioBDynamic.Click, radioBShrinkToFit.Click
        RadioButtons()
    End Sub

    ''' <summary>
    ''' Enables only the inputs that the chosen resize mode uses. It also resets the percentage to
    ''' 100 and refills the size boxes from the image currently previewed.
    ''' </summary>
    Sub RadioButtons()
        If radioBPercentage.Checked Then
            percentInfoLbl.Enabled = True
            percentLbl.Enabled = True

            widthInfoLbl.Enabled = False
            heightInfoLbl.Enabled = False

            percentLbl.Text = "100%"
            trackPercentage.Enabled = True
            trackPercentage.Value = 100

            txtWidth.Enabled = False
            txtHeight.Enabled = False

            txtWidth.Text = PreviewImage.Image.Width
            txtHeight.Text = PreviewImage.Image.Height
        ElseIf radioBDynamic.Checked Then
            percentInfoLbl.Enabled = False
            percentLbl.Enabled = False

            widthInfoLbl.Enabled = True
            heightInfoLbl.Enabled = True

            percentLbl.Text = "100%"
            trackPercentage.Enabled = False
            trackPercentage.Value = 100

            txtWidth.Enabled = True
            txtHeight.Enabled = True

            txtWidth.Text = PreviewImage.Image.Width
            txtHeight.Text = PreviewImage.Image.Height
        Else
            percentInfoLbl.Enabled = False
            percentLbl.Enabled = False

            widthInfoLbl.Enabled = False
            heightInfoLbl.Enabled = False

            percentLbl.Text = "100%"
            trackPercentage.Enabled = False
            trackPercentage.Value = 100

            txtWidth.Enabled = True
            txtHeight.Enabled = True

            txtWidth.Text = PreviewImage.Image.Width
            txtHeight.Text = PreviewImage.Image.Height

        End If
    End Sub

    Dim Dragging As Boolean
    Dim PointClicked As System.Drawing.Point
    Dim cPoint As Point
    ''' <summary>
    ''' Moves the form with the cursor while Dragging is set, first restoring a maximized window so
    ''' its Location can change.
    ''' </summary>
    Private Sub _MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Dragging = True Then
            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
            End If
            Dim p As Point, mpcl As Point
            mpcl = PointClicked
            If PointClicked.X > Me.Width Then mpcl.X = Me.Width
            p = Me.PointToScreen(New Point(e.X, e.Y))
            ' Subtracts the offset where the click happened and the height of the non-client frame
            ' (Height minus client height), so the form keeps the same point under the cursor.
            p.Offset(-mpcl.X, -mpcl.Y - (Me.Height - Me.ClientRectangle.Height))
            p = New Point(p.X - cPoint.X, p.Y - cPoint.Y)
            Me.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Clearing Dragging stops _MouseMove from moving the form.
    ''' </summary>
    Private Sub mainMDITabControl_Tabs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dragging = False
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
