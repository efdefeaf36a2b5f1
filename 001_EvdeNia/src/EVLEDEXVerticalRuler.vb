''' <summary>
''' Vertical ruler that draws its scale into a bitmap used as rulerV's background, with lblMarker as
''' the cursor line. It is redrawn on load, on resize and whenever Measurements is set.
''' </summary>
Public Class EVLEDEXVerticalRuler
#Region "Constructor"
    'The mouse position to the ruller
    Dim Measure As Integer
    'The measure size to move the marker
    Dim RulerPosPlus As Integer
    'the constructor 
    Public Sub New()
        'Control's initialization
        InitializeComponent()
    End Sub
#End Region

#Region "Loads"
    Private Sub BBVeritcalRuler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Build the ruler
        RefreshVerticalRuler()
    End Sub
   
#End Region

#Region "Enumarations"
    'Enumarations for RulerControl 
    Enum SizeMode
        Pixels = 0
        Centimetres = 1
        Metres = 2
        Inches = 3
    End Enum
    ''' <summary>
    ''' Keep this text in step with the integer values of SizeMode.
    ''' </summary>
    <System.ComponentModel.Description("Select a measurement as an integer. 0 = pixels, 1 = cm, 2 = metres and 3 = inches")> _
    Public Property Measurements() As EVLEDEXVerticalRuler.SizeMode
        Get
            ' Measure is stored as an Integer, so any value other than 0, 2 or 3 is drawn by Case
            ' Else.
            Return Measure
        End Get
        Set(ByVal value As EVLEDEXVerticalRuler.SizeMode)
            Measure = value
            'Build the ruler
            RefreshVerticalRuler()
        End Set
    End Property
#End Region
    Private _FlipImageWhenDone As Boolean
    ''' <summary>
    ''' Setting this does not redraw. The flip shows on the next refresh, such as a resize or a
    ''' change of Measurements.
    ''' </summary>
    Public Property FlipImageWhenDone() As Boolean
        Get
            Return _FlipImageWhenDone
        End Get
        Set(ByVal value As Boolean)
            _FlipImageWhenDone = value
        End Set
    End Property
    ''' <summary>
    ''' Move the measurement cursor to the specifided position
    ''' </summary>
    ''' <param name="Position"></param>
    ''' <remarks></remarks>
    Public Sub MoveCursorPosition(ByVal Position As Integer)
        ' The marker stays hidden until the first call. Only positions below the bottom are
        ' clamped, to Height. Negative positions are used unchanged.
        lblMarker.Show()
        Dim LabelVerticalMarkerPosition As Point
        LabelVerticalMarkerPosition.X = 0
        If Position > Me.Height Then
            LabelVerticalMarkerPosition.Y = Me.Height
        Else
            LabelVerticalMarkerPosition.Y = Position
        End If
        lblMarker.Location = LabelVerticalMarkerPosition

    End Sub

    ''' <summary>
    ''' Forces the vertical ruler to update it's measurements
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshVerticalRuler()
        'declare the bitmap
        Dim bmp As New Bitmap(rulerV.Width, My.Computer.Screen.WorkingArea.Height)
        'create a new graphics image. we will work with it
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        'we will use StringFormatFalgs.DirectionVertical for verical writing

        Dim strf As New StringFormat
        ' Labels run down the column, and each one is centred on its tick by half its measured
        ' height.
        strf.FormatFlags = StringFormatFlags.DirectionVertical
        ' Centimetres has no Case of its own and is drawn by Case Else.
        Select Case Measurements
            'Show in Pixels
            Case SizeMode.Pixels
                'A loop to create a "pixel" ruler
                'we draw 10 pixels at each border 
                'the interval of each line is 100 pixels
                Dim counter As Integer = 0
                ' One tick every 100 pixels, none at 0. With Height 150 the only tick is at 100.
                Do While counter < Me.Height
                    If counter <> 0 Then
                        'some lines from start and end
                        gr.DrawLine(Pens.Black, 0, counter, 10, counter)
                        'defined the font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(counter, "0"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(counter, "0"), pixelFont, Brushes.Black, 10, counter - size.Height / 2, strf)
                        pixelFont.Dispose()
                    End If
                    'increase the Counter
                    counter += 100
                    RulerPosPlus = 100
                Loop
            ' Quarter metre steps: 37.7952755910 pixels per centimetre times 25 gives 944.88
            ' pixels. The label is pCount / 4, shown with up to two decimals by the "0.##" format.
            Case SizeMode.Metres
                'A loop to create a "Metre" ruler
                'we draw 10 pixels at each border
                Dim counter As Single = 0
                ' pCount also counts the undrawn step at 0, so the first drawn tick has pCount 1.
                Dim pCount As Integer = 0
                'We have not covered the whole screen yet!
                Do Until counter >= Me.Height
                    'Unwanted line removal 
                    If counter = 0 Then
                        'Don't draw the line!
                    Else
                        'Add lines at start and end of M
                        gr.DrawLine(Pens.Black, 0, counter, 10, counter)
                        'defined the  font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(pCount / 4, "0.##"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(pCount / 4, "0.##"), pixelFont, Brushes.Black, 10, counter - size.Height / 2, strf)
                        pixelFont.Dispose()
                    End If

                    'increase the Counter
                    counter += 944.881889775 'as one m is 37.7952755910 W * 25 then to equal a quater of M x4 above is allowed for
                    RulerPosPlus = 945
                    pCount += 1
                Loop
            Case SizeMode.Inches
                Dim counter As Single = 0
                Dim pCount As Integer = 0
                
                'We have not covered the whole screen yet!
                Do Until counter >= Me.Height
                    'Unwanted line removal 
                    If counter = 0 Then
                        'Don't draw the line!
                    Else
                        'Add lines at start and end of M
                        gr.DrawLine(Pens.Black, 0, counter, 10, counter)
                        'defined the  font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(pCount, "0"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(pCount, "0"), pixelFont, Brushes.Black, 10, counter - size.Height / 2, strf)
                        pixelFont.Dispose()
                    End If
                    ' 96 pixels per inch at 100% scaling, so the tick at 96 is labelled 1.
                    counter += 96
                    RulerPosPlus = 96
                    pCount += 1
                Loop
            ' Centimetres: 96 / 2.54 = 37.795 pixels each. The Single counter keeps the fraction,
            ' so tick 3 falls at about 113.39.
            Case Else
                Dim counter As Single = 0
                Dim pCount As Integer = 0

                'You need to use counter as a single to overcome floating point error!
                'We have not covered the whole screen yet!
                Do Until counter >= Me.Height
                    'Unwanted line removal 
                    If counter = 0 Then
                        'Don't draw the line!
                    Else
                        'Add lines at start and end of M
                        gr.DrawLine(Pens.Black, 0, counter, 10, counter)
                        'defined the  font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(pCount, "0"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(pCount, "0"), pixelFont, Brushes.Black, 10, counter - size.Height / 2, strf)
                        pixelFont.Dispose()
                    End If

                    'increase the Counter
                    counter += 37.795275591
                    'To get better speed increase it faster!
                    RulerPosPlus = 38
                    pCount += 1
                Loop
        End Select
        ' The flip runs after drawing, so the ticks move to the right edge and the labels are
        ' mirrored as well.
        If FlipImageWhenDone Then
            'As screen rotation does not work the way it should do then we simply flip the image
            bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If


        gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        gr.Dispose()
        ' The bitmap is as tall as the screen working area, but the ticks stop at Height and the
        ' rest stays blank.
        Dim oldImage As Image = rulerV.BackgroundImage
        rulerV.BackgroundImage = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    'the ruler's sized changed. we need to resize the ruler
    Private Sub BBVerticalRuler_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        RefreshVerticalRuler()
    End Sub

End Class
