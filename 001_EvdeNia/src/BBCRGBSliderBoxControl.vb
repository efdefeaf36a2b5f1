''' <summary>
''' Shows a strip that ramps one colour channel from 0 to 254 and lets the user pick a level with
''' the mouse. The Load handler paints the ramp into a bitmap shown in BMPBox, and setting
''' ColorChoice repaints it by calling that handler directly. A click, or a move with a button held,
''' reads the chosen column back from the bitmap, moves the slide1 marker over it and raises
''' ValueHasChanged. Releasing the button does the same but raises
''' ValueHasChangedMouseHasBeenRaised. MainValue and SetValue place the marker from code and raise
''' no events.
''' </summary>
<System.ComponentModel.DefaultEvent("ValueHasChanged")> _
Public Class BBCRGBSliderBoxControl
    ''' <summary>
    ''' ColorVal1 is the chosen channel's level and ColorVal2 a second channel of the same pixel.
    ''' ColorOut is that pixel, and ButtonPress is 0, 1 or 2 for the left, middle or right button.
    ''' </summary>
    Public Event ValueHasChanged(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer)
    ''' <summary>
    ''' Takes the same arguments as ValueHasChanged but comes from MouseUp, so it marks the end of a
    ''' press rather than each move.
    ''' </summary>
    Public Event ValueHasChangedMouseHasBeenRaised(ByVal ColorVal1 As Integer, ByVal ColorVal2 As Integer, ByVal ColorOut As System.Drawing.Color, ByVal ButtonPress As Integer)
    Public Enum ColourType
        Red = 0
        Green = 1
        Blue = 2
        Alpha = 3
    End Enum
    ''' <summary>
    ''' The ramp bitmap has one column per level 0..254 over BMPBox's full height, and every read of
    ''' a level goes through it.
    ''' </summary>
    Dim BMP As Bitmap
    ''' <summary>
    ''' Kept within 0..254, and the mouse handlers overwrite it even on the paths that raise no
    ''' event.
    ''' </summary>
    Dim Color1 As Integer 'Red for instance, green and blue in second, third
    Dim mColorChoice As ColourType
    <System.ComponentModel.Description("A color choice is made whether it represents red (0), green (1) or blue (2) as an integer value")> _
    Public Property ColorChoice() As ColourType
        Get
            Return mColorChoice
        End Get
        Set(ByVal value As ColourType)
            mColorChoice = value
            ' Rebuilding through the Load handler keeps the ramp in step with the new channel.
            ' BMPBox must be at least 255 pixels wide and 2 high, since columns 0..254 are written
            ' and row 1 is read later.
            Call SliderBoxControl_Load(New Object, New System.EventArgs)
        End Set
    End Property

    <System.ComponentModel.Description("Gets or Sets the main value of the slider")> _
    Public Property MainValue() As Integer
        Get
            Return Color1
        End Get
        Set(ByVal value As Integer)
            ' Values of 255 or more store 254 and negatives store 0. Only in-range values read the
            ' bitmap and move the marker, so out-of-range input leaves slide1 where it was.
            If value >= 255 Then
                Color1 = 254
            Else
                If value < 0 Then
                    Color1 = 0
                Else
                    Color1 = value

                    ' BMP is built here if it does not exist yet. The level is read back from row 1, e.g. value
                    ' 100 with Red reads pixel (100,1) = (255,100,0,0), giving 100.
                    If BMP Is Nothing Then
                        Call SliderBoxControl_Load(Me, System.EventArgs.Empty)
                    End If
                    Dim Level As Integer
                    Select Case ColorChoice
                        Case ColourType.Red
                            Level = BMP.GetPixel(value, 1).R()
                        Case ColourType.Green
                            Level = BMP.GetPixel(value, 1).G()
                        Case ColourType.Blue
                            Level = BMP.GetPixel(value, 1).B()
                        Case ColourType.Alpha
                            Level = BMP.GetPixel(value, 1).A()
                    End Select
                    Color1 = Level

                    ' The marker goes two pixels left of the column's place in the control, e.g.
                    ' BMPBox at X=10 and value 100 put slide1 at X=108.
                    Dim p As Point
                    p.Y = 1
                    p.X = BMPBox.Location.X + value - 2
                    slide1.Location = p
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shared by click and move, so a move with no button held does nothing. An X outside 0..254
    ''' only clamps Color1, without moving the marker or raising the event. Only row 1 is read, so
    ''' the pointer's Y has no effect.
    ''' </summary>
    Private Sub CodeToReturn(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Middle Or e.Button = Windows.Forms.MouseButtons.Right Then
            If e.X >= 255 Then
                Color1 = 254
            Else
                If e.X < 0 Then
                    Color1 = 0
                Else
                    ' Color2 reads a channel the ramp leaves at 0 (blue for Red, red for Green,
                    ' green for Blue, red for Alpha), so with the ramp as built it comes out 0.
                    Dim Color2 As Integer
                    Select Case ColorChoice
                        Case ColourType.Red
                            Color1 = BMP.GetPixel(e.X, 1).R
                            Color2 = BMP.GetPixel(e.X, 1).B
                        Case ColourType.Green
                            Color1 = BMP.GetPixel(e.X, 1).G
                            Color2 = BMP.GetPixel(e.X, 1).R
                        Case ColourType.Blue
                            Color1 = BMP.GetPixel(e.X, 1).B
                            Color2 = BMP.GetPixel(e.X, 1).G
                        Case ColourType.Alpha
                            Color1 = BMP.GetPixel(e.X, 1).A
                            Color2 = BMP.GetPixel(e.X, 1).R
                    End Select

                    Dim p As Point
                    p.Y = 1
                    p.X = BMPBox.Location.X + e.X - 2
                    slide1.Location = p

                    Dim inte As Integer
                    Select Case e.Button
                        Case Windows.Forms.MouseButtons.Left
                            inte = 0
                        Case Windows.Forms.MouseButtons.Middle
                            inte = 1
                        ' Only the right button reaches this branch, because the test above admits
                        ' just the three buttons.
                        Case Else
                            inte = 2
                    End Select

                    ' ColorOut is the whole pixel, e.g. column 100 under Red gives A=255, R=100,
                    ' G=0, B=0.
                    RaiseEvent ValueHasChanged(Color1, Color2, BMP.GetPixel(e.X, 1), inte)
                End If
            End If
        End If
    End Sub

    Private Sub BMPBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BMPBox.MouseClick
        CodeToReturn(e)
    End Sub

    Public Sub ValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BMPBox.MouseMove
        CodeToReturn(e)
    End Sub

    ''' <summary>
    ''' Moves only the marker, with no range check; Color1 and the events are untouched.
    ''' </summary>
    Public Sub SetValue(ByVal ValueToUse As Integer)
        Dim p As Point
        p.Y = 1
        p.X = BMPBox.Location.X + ValueToUse - 2
        slide1.Location = p
    End Sub

    ''' <summary>
    ''' Each column colorValue gets one colour down its full height. That colour is fully opaque
    ''' with only the chosen channel set, or for Alpha it is black with alpha colorValue. Columns
    ''' from 255 on stay transparent, as a new Bitmap starts.
    ''' </summary>
    Private Sub SliderBoxControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oldBMP As Bitmap = BMP
        BMP = New Bitmap(BMPBox.Size.Width, BMPBox.Size.Height)

        For colorValue = 0 To 254
            Dim ColorToGet As Color
            Select Case ColorChoice
                Case ColourType.Red
                    ColorToGet = Color.FromArgb(255, colorValue, 0, 0)
                Case ColourType.Green
                    ColorToGet = Color.FromArgb(255, 0, colorValue, 0)
                Case ColourType.Blue
                    ColorToGet = Color.FromArgb(255, 0, 0, colorValue)
                Case ColourType.Alpha
                    ColorToGet = Color.FromArgb(colorValue, 0, 0, 0)
                Case Else
            End Select
            Dim colorDown As Integer = 0
            While colorDown <> BMPBox.Height
                BMP.SetPixel(colorValue, colorDown, ColorToGet)
                colorDown += 1
            End While
        Next
        ' The old bitmap and background are disposed only once the new ones are in place. On the
        ' first load there is no old bitmap, so the background already set is left undisposed.
        Dim oldBackground As Image = Me.BackgroundImage
        Me.BackgroundImage = My.Resources.TransparentZone.GetThumbnailImage(8, 8, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero)
        BMPBox.Image = BMP
        If oldBMP IsNot Nothing Then
            oldBMP.Dispose()
            If oldBackground IsNot Nothing Then oldBackground.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Repeats CodeToReturn but raises ValueHasChangedMouseHasBeenRaised on release, so one click
    ''' yields both events: one from MouseClick and one from here.
    ''' </summary>
    Private Sub BMPBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BMPBox.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Middle Or e.Button = Windows.Forms.MouseButtons.Right Then
            If e.X >= 255 Then
                Color1 = 254
            Else
                If e.X < 0 Then
                    Color1 = 0
                Else
                    Dim Color2 As Integer
                    Select Case ColorChoice
                        Case ColourType.Red
                            Color1 = BMP.GetPixel(e.X, 1).R
                            Color2 = BMP.GetPixel(e.X, 1).B
                        Case ColourType.Green
                            Color1 = BMP.GetPixel(e.X, 1).G
                            Color2 = BMP.GetPixel(e.X, 1).R
                        Case ColourType.Blue
                            Color1 = BMP.GetPixel(e.X, 1).B
                            Color2 = BMP.GetPixel(e.X, 1).G
                        Case ColourType.Alpha
                            Color1 = BMP.GetPixel(e.X, 1).A
                            Color2 = BMP.GetPixel(e.X, 1).R
                    End Select

                    Dim p As Point
                    p.Y = 1
                    p.X = BMPBox.Location.X + e.X - 2
                    slide1.Location = p

                    Dim inte As Integer
                    Select Case e.Button
                        Case Windows.Forms.MouseButtons.Left
                            inte = 0
                        Case Windows.Forms.MouseButtons.Middle
                            inte = 1
                        Case Else
                            inte = 2
                    End Select

                    RaiseEvent ValueHasChangedMouseHasBeenRaised(Color1, Color2, BMP.GetPixel(e.X, 1), inte)
                End If
            End If
        End If
    End Sub

End Class
