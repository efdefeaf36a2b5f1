''' <summary>
''' A colour-picking form: the picker control reports colours through two events, and both handlers
''' copy the colour to the graph, the brightness, hue and saturation text boxes, and the three
''' slider boxes as red, green and blue. Only the "made" event stores the colour in the public
''' ColourChoice field, which Load first fills from the control's current selection. OK just closes
''' the form, leaving ColourChoice for the caller to read. The base-colour button and the forty
''' swatch picture boxes send new colours in by setting the control's SelectedColour.
''' </summary>
Friend Class PRILANEXColourPicker

    ''' <summary>
    ''' Green lasts only until Load replaces it with the control's selection.
    ''' </summary>
    Public ColourChoice As Color = Color.Green

    Private Sub EvledexColourPickerControl1_ColourChoiceChange(ByVal ColourChosen As System.Drawing.Color) Handles EvledexColourPickerControl1.ColourChoiceChange
        BbcrgbGrapher1.DrawGraph(ColourChosen)
        ' The Single results are converted to text implicitly; hue runs from 0 to 360, brightness
        ' and saturation from 0 to 1.
        txtBrightness.Text = ColourChosen.GetBrightness
        txtHue.Text = ColourChosen.GetHue
        txtSaturation.Text = ColourChosen.GetSaturation

        ' Sliders get the 0–255 channel values, so Color.Green gives 0, 128 and 0.
        EvledexSliderBoxControl1.MainValue = ColourChosen.R
        EvledexSliderBoxControl2.MainValue = ColourChosen.G
        EvledexSliderBoxControl3.MainValue = ColourChosen.B

    End Sub

    Private Sub EvledexColourPickerControl1_ColourChoiceMade(ByVal ColourChosen As System.Drawing.Color) Handles EvledexColourPickerControl1.ColourChoiceMade
        BbcrgbGrapher1.DrawGraph(ColourChosen)
        txtBrightness.Text = ColourChosen.GetBrightness
        txtHue.Text = ColourChosen.GetHue
        txtSaturation.Text = ColourChosen.GetSaturation

        ' Colours seen only through ColourChoiceChange are not stored here, so ColourChoice keeps
        ' the last colour actually chosen.
        ColourChoice = ColourChosen

        EvledexSliderBoxControl1.MainValue = ColourChosen.R
        EvledexSliderBoxControl2.MainValue = ColourChosen.G
        EvledexSliderBoxControl3.MainValue = ColourChosen.B

    End Sub

    Private Sub PRILANEXColourPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ColourChoice = EvledexColourPickerControl1.SelectedColour
    End Sub

    Private Sub cmdChangeBaseColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeBaseColour.Click
        Dim cdDialog As New ColorDialog
        ' If the dialog is cancelled, the current selection stays as it is.
        If cdDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            EvledexColourPickerControl1.SelectedColour = cdDialog.Color
        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    Private Sub PictureBoxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox2.Click, PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, PictureBox6.Click, PictureBox7.Click, PictureBox8.Click, PictureBox9.Click, PictureBox10.Click, PictureBox11.Click, PictureBox12.Click, PictureBox13.Click, PictureBox14.Click, PictureBox15.Click, PictureBox16.Click, PictureBox17.Click, PictureBox18.Click, PictureBox19.Click, PictureBox20.Click, PictureBox21.Click, PictureBox22.Click, PictureBox23.Click, PictureBox24.Click, PictureBox25.Click, PictureBox26.Click, PictureBox27.Click, PictureBox28.Click, PictureBox29.Click, PictureBox30.Click, PictureBox31.Click, PictureBox32.Click, PictureBox33.Click, PictureBox34.Click, PictureBox35.Click, PictureBox36.Click, PictureBox37.Click, PictureBox38.Click, PictureBox39.Click, PictureBox40.Click
        ' Because sender is typed Object, BackColor is found by late binding at run time, and the
        ' clicked swatch's background becomes the selection.
        EvledexColourPickerControl1.SelectedColour = sender.BackColor
    End Sub
End Class
