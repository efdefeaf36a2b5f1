''' <summary>
''' Lets the user build a two-bar theme by previewing it on EvledexTopBar1 and EvledexBottomBar1,
''' then saving or reloading it through BBEThemeFileSerial. Colour pickers push the choice into the
''' preview controls and, for fore, hover and background colours, into the form's fields, which are
''' what the save handler writes. Background images come from double-clicking a bar or from
''' cmdForceImage. The layout chosen in SelectionBox is applied to both bars whenever its selection
''' changes, and opening a theme relies on that same change handler.
''' </summary>
Friend Class PRILANEXThemeCreatorMain
    ''' <summary>
    ''' These defaults match the designer values of EvledexTopBar1, so a theme saved without picking
    ''' colours matches the preview.
    ''' </summary>
    Dim ForeColour As Color = Color.Black
    Dim BackgroundColour As Color = Color.White
    Dim HoverColour As Color = Color.LightBlue

    Private Sub cmdSaveTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveTheme.Click

        Dim SaveDialog As New SaveFileDialog
        With SaveDialog
            .Filter = "Rennerex's Business Theme (*.bbt)|*.bbt"
        End With
        If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Save
            Dim ThemeSaver As New BBEThemeFileSerial
            Dim imgLayout As Windows.Forms.ImageLayout
            ' Combo text maps to ImageLayout, and "Tiled" or any unrecognised text falls through
            ' to Tile. The same mapping is repeated in SelectionBox_SelectedIndexChanged and must
            ' be kept in step with it.
            Select Case CStr(SelectionBox.SelectedItem)
                Case "Stretched"
                    imgLayout = Windows.Forms.ImageLayout.Stretch
                Case "Zoom"
                    imgLayout = Windows.Forms.ImageLayout.Zoom
                Case "None"
                    imgLayout = Windows.Forms.ImageLayout.None
                Case "Center"
                    imgLayout = Windows.Forms.ImageLayout.Center
                Case Else
                    imgLayout = Windows.Forms.ImageLayout.Tile
            End Select
            ' Fore, hover and background colours come from the fields, not the preview bars, so a
            ' colour reaches the file only if its picker updated the field. The two strip colours
            ' are read straight from the colour boxes.
            ThemeSaver.SaveThemeFile(SaveDialog.FileName, txtThemeName.Text, Me.EvledexTopBar1.BackgroundImage, Me.EvledexBottomBar1.BackgroundImage, ForeColour, HoverColour, BackgroundColour, imgLayout, TopColourPic.BackColor, BottomColourPic.BackColor)
        End If
    End Sub

    Private Sub cmdSelectForeColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectForeColour.Click
        Dim colourChooser As New ColorDialog
        colourChooser.FullOpen = True

        ' The dialog starts from the top bar's fore colour rather than the field, so the two agree
        ' only while every change goes through this handler.
        colourChooser.Color = Me.EvledexTopBar1.ForeColor
        If colourChooser.ShowDialog = Windows.Forms.DialogResult.OK Then
            ForeColour = colourChooser.Color
            Me.EvledexTopBar1.ForeColor = colourChooser.Color
            Me.EvledexBottomBar1.ForeColor = colourChooser.Color
        End If

    End Sub

    Private Sub cmdSelectHoverColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectHoverColour.Click

        Dim colourChooser As New ColorDialog
        colourChooser.FullOpen = True
        colourChooser.Color = Me.EvledexTopBar1.HoverColor
        If colourChooser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            HoverColour = colourChooser.Color
            ' Hover colour is previewed on the top bar only.
            Me.EvledexTopBar1.HoverColor = colourChooser.Color
        End If

    End Sub

    Private Sub cmdOpenTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenTheme.Click
        'Open something
        Dim OpenDialog As New OpenFileDialog
        With OpenDialog
            .Filter = "Rennerex's Business Theme (*.bbt)|*.bbt"

        End With
        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Open
            Dim ThemeLoader As New BBEThemeFileSerial
            ' The 1x1 placeholders are what the bars receive if the loader leaves these variables
            ' unchanged.
            Dim imgTopBg As Image = New Bitmap(1, 1)
            Dim imgBottomBg As Image = New Bitmap(1, 1)
            Dim imgLayout As Windows.Forms.ImageLayout
            ' Text and BackColor properties are passed as arguments. Where the loader takes them
            ' ByRef, Visual Basic copies the results back into those properties after the call.
            ThemeLoader.OpenThemeFile(OpenDialog.FileName, txtThemeName.Text, imgTopBg, imgBottomBg, ForeColour, HoverColour, BackgroundColour, imgLayout, TopColourPic.BackColor, BottomColourPic.BackColor)
            ' The combo items name Stretch and Tile as "Stretched" and "Tiled".
            SelectionBox.SelectedItem = If(imgLayout = ImageLayout.Stretch, "Stretched", If(imgLayout = ImageLayout.Tile, "Tiled", imgLayout.ToString))
            EvledexTopBar1.BackgroundImage = imgTopBg
            EvledexBottomBar1.BackgroundImage = imgBottomBg

        End If
    End Sub

    Private Sub cmdSelectBackgroundColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectBackgroundColour.Click
        Dim colourChooser As New ColorDialog
        ' Background colour has no preview and is only held for the next save. This dialog also
        ' opens without FullOpen.
        colourChooser.Color = BackgroundColour
        If colourChooser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BackgroundColour = colourChooser.Color
        End If
    End Sub

    Private Sub ThemeSelectorMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first item raises SelectedIndexChanged, so the bars start with that item's
        ' layout.
        SelectionBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Both colour boxes share this handler. Because sender is a late-bound Object, BackColor is
    ''' resolved at run time on whichever box was clicked.
    ''' </summary>
    Private Sub TopColourPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopColourPic.Click, BottomColourPic.Click
        Dim colourChooser As New ColorDialog
        colourChooser.FullOpen = True
        colourChooser.Color = sender.BackColor
        If colourChooser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.BackColor = colourChooser.Color
        End If

    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        ' The top box resets to ControlLight, while the bottom box below resets to
        ' ControlLightLight.
        TopColourPic.BackColor = Color.FromKnownColor(KnownColor.ControlLight)
    End Sub

    Private Sub ResetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem1.Click
        BottomColourPic.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
    End Sub

    Private Sub picImageTopBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The parameterless signature is accepted through Visual Basic's relaxed delegate conversion.
    ''' </summary>
    Private Sub EvledexTopBar1_DoubleClick() Handles EvledexTopBar1.DoubleClick
        Dim ofd As New OpenFileDialog
        ofd.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.gif; *.bmp; *.jpg"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.EvledexTopBar1.BackgroundImage = Image.FromFile(ofd.FileName)
        End If
    End Sub
    Private Sub EvledexBottomBar1_DoubleClick() Handles EvledexBottomBar1.DoubleClick
        Dim ofd As New OpenFileDialog
        ofd.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.gif; *.bmp; *.jpg"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.EvledexBottomBar1.BackgroundImage = Image.FromFile(ofd.FileName)
        End If
    End Sub

    Private Sub SelectionBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectionBox.SelectedIndexChanged
        Dim imgLayout As Windows.Forms.ImageLayout
        Select Case CStr(SelectionBox.SelectedItem)
            Case "Stretched"
                imgLayout = Windows.Forms.ImageLayout.Stretch
            Case "Zoom"
                imgLayout = Windows.Forms.ImageLayout.Zoom
            Case "None"
                imgLayout = Windows.Forms.ImageLayout.None
            Case "Center"
                imgLayout = Windows.Forms.ImageLayout.Center
            Case Else
                imgLayout = Windows.Forms.ImageLayout.Tile
        End Select
        ' Both bars always share one layout.
        Me.EvledexTopBar1.BackgroundImageLayout = imgLayout
        Me.EvledexBottomBar1.BackgroundImageLayout = imgLayout
    End Sub

    Private Sub cmdForceImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForceImage.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.gif; *.bmp; *.jpg"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim bitmapLocal As Image = Image.FromFile(ofd.FileName)
            ' The top bar gets a strip as tall as itself from the image's top edge, and the bottom
            ' bar gets one from the bottom edge. For an 800x600 image with bars 40 and 30 high,
            ' the rectangles are (0,0,800,40) and (0,570,800,30).
            EvledexTopBar1.BackgroundImage = CropImage(bitmapLocal, New Rectangle(0, 0, bitmapLocal.Width, EvledexTopBar1.Height))
            EvledexBottomBar1.BackgroundImage = CropImage(bitmapLocal, New Rectangle(0, bitmapLocal.Height - EvledexBottomBar1.Height, bitmapLocal.Width, EvledexBottomBar1.Height))
        End If
    End Sub
End Class
