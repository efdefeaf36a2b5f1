''' <summary>
''' Horizontal ruler that draws its scale into a bitmap used as rulerH's background, with lblMarker,
''' a child of rulerH, as the cursor line. It is redrawn on load, on resize and when Measurements is
''' set.
''' </summary>
Public Class EVLEDEXHorizontalRuler

#Region "Variables"
    'The mouse position to the ruller
    Dim Measure As Integer
    'The measure size to move the marker
    Dim RulerPosPlus As Integer
#End Region

#Region "Constructor"
    'the constructor 
    Public Sub New()
        'Control's initialization
        InitializeComponent()
    End Sub
#End Region

#Region "Loads"
    Private Sub HorizontalRuler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Build the ruler
        RefreshHorizontalRuler()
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
    Public Property Measurements() As EVLEDEXHorizontalRuler.SizeMode
        Get
            ' Measure is an Integer, so any value other than 0, 2 or 3 is drawn by Case Else.
            Return Measure
        End Get
        Set(ByVal value As EVLEDEXHorizontalRuler.SizeMode)
            Measure = value
            'Build the ruler
            RefreshHorizontalRuler()
        End Set
    End Property
    Private _FlipImageWhenDone As Boolean
    ''' <summary>
    ''' Setting this does not redraw. The flip appears on the next refresh.
    ''' </summary>
    Public Property FlipImageWhenDone() As Boolean
        Get
            Return _FlipImageWhenDone
        End Get
        Set(ByVal value As Boolean)
            _FlipImageWhenDone = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Move the measurement cursor to the specifided position
    ''' </summary>
    ''' <param name="Position"></param>
    ''' <remarks></remarks>
    Public Sub MoveCursorPosition(ByVal Position As Integer)
        ' Hidden until the first call. Only positions past the right edge are clamped, to Width.
        ' Negative values pass through unchanged.
        lblMarker.Show()
        Dim LabelHorizontalMarkerPosition As Point
        LabelHorizontalMarkerPosition.Y = 0
        If Position > Me.Width Then
            LabelHorizontalMarkerPosition.X = Me.Width
        Else
            LabelHorizontalMarkerPosition.X = Position
        End If
        lblMarker.Location = LabelHorizontalMarkerPosition

    End Sub
    ''' <summary>
    ''' Forces the horizontal ruler to update it's measurements
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshHorizontalRuler()

        ' The bitmap spans the screen working area width. Ticks stop at the control's Width and
        ' the rest stays blank.
        Dim bmp As New Bitmap(My.Computer.Screen.WorkingArea.Width, rulerH.Height)

        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim strf As New StringFormat
        strf.FormatFlags = StringFormatFlags.DirectionVertical

        ' Centimetres has no Case of its own and falls to Case Else.
        Select Case Measurements
            'Show in Pixels
            Case SizeMode.Pixels
                'A loop to create a "pixel" ruler
                'we draw 10 pixels at each border 
                'the interval of each line is 100 pixels
                Dim counter As Integer = 0
                ' One tick every 100 pixels, none at 0. Each label is centred on its tick by half
                ' its measured width and sits below it at y 10.
                Do While counter < Me.Width
                    If counter <> 0 Then
                        'some lines from start and end
                        gr.DrawLine(Pens.Black, counter, 0, counter, 10)
                        'defined the font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(counter, "0"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(counter, "0"), pixelFont, Brushes.Black, counter - size.Width / 2, 10)
                        pixelFont.Dispose()
                    End If
                    'increase the Counter
                    counter += 100
                    RulerPosPlus = 100
                Loop
            ' 944.88 pixels is 25 centimetres at 37.795 pixels each, a quarter metre. The label is
            ' pCount / 4, shown with up to two decimals by the "0.##" format.
            Case SizeMode.Metres
                    'A loop to create a "Metre" ruler
                    'we draw 10 pixels at each border
                    Dim counter As Single = 0
                    ' pCount also counts the undrawn step at 0, so the first drawn tick has pCount
                    ' 1.
                    Dim pCount As Integer = 0

                    'We have not covered the whole screen yet!
                    Do Until counter >= Me.Width
                        'Unwanted line removal 
                        If counter = 0 Then
                            'Don't draw the line!
                        Else
                            'Add lines at start and end of M
                            gr.DrawLine(Pens.Black, counter, 0, counter, 10)
                            'defined the font, it's size and style
                            Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                            'get the strin's size to measure its position
                            Dim size As Size = gr.MeasureString(Format(pCount / 4, "0.##"), pixelFont).ToSize
                            'draw a font
                            gr.DrawString(Format(pCount / 4, "0.##"), pixelFont, Brushes.Black, counter - size.Width / 2, 10)
                            pixelFont.Dispose()
                        End If
                        'increase the Counter
                        counter += 944.881889775 'to allow for 1/4 M to be displayed (to allow for resoluitons up to 3600
                        RulerPosPlus = 945
                    pCount += 1
                    Loop
                'inch
            Case SizeMode.Inches
                ' 96 pixels per inch at 100% scaling, so the first tick, at 96, is labelled 1.
                Dim counter As Single = 0
                Dim pCount As Integer = 0
                    'We have not covered the whole screen yet!
                    Do Until counter >= Me.Width
                        'Unwanted line removal 
                        If counter = 0 Then
                            'Don't draw the line!
                        Else
                            'Add lines at start and end of M
                            gr.DrawLine(Pens.Black, counter, 0, counter, 10)
                            'defined the  font, it's size and style
                            Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                            'get the strin's size to measure its position
                            Dim size As Size = gr.MeasureString(Format(pCount, "0"), pixelFont).ToSize
                            'draw a font
                            gr.DrawString(Format(pCount, "0"), pixelFont, Brushes.Black, counter - size.Width / 2, 10)
                            pixelFont.Dispose()
                        End If

                        'increase the Counter
                    counter += 96 'math is 96 > counter for 1 pixel = 1 inch at 100% or best resolution.
                        RulerPosPlus = 96
                    pCount += 1
                    Loop

            ' Centimetres: 3.7795275591 * 10 = 37.795 pixels, which is 96 / 2.54. The Single
            ' counter keeps the fraction, so the 10th tick falls at about 377.95.
            Case Else
                Dim counter As Single = 0
                Dim pCount As Integer = 0


                'You need to use counter as a single to overcome floating point error!
                'We have not covered the whole screen yet!
                Do Until counter >= Me.Width
                    'Unwanted line removal 
                    If counter = 0 Then
                        'Don't draw the line!
                    Else
                        'Add lines at start and end of M
                        gr.DrawLine(Pens.Black, counter, 0, counter, 10)
                        'defined the  font, it's size and style
                        Dim pixelFont As New Font("Arial", 8, FontStyle.Regular)
                        'get the strin's size to measure its position
                        Dim size As Size = gr.MeasureString(Format(pCount, "0"), pixelFont).ToSize
                        'draw a font
                        gr.DrawString(Format(pCount, "0"), pixelFont, Brushes.Black, counter - size.Width / 2, 10)
                        pixelFont.Dispose()


                    End If

                    'increase the Counter
                    counter += 3.7795275591 * 10
                    'To get better speed increase it faster!
                    RulerPosPlus = 38
                    pCount += 1
                Loop
        End Select
        ' The flip runs after drawing, so the labels are mirrored too and the scale is reversed
        ' across the control's width.
        If FlipImageWhenDone Then
            'As screen rotation does not work the way it should do then we simply flip the image
            bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Using src As Bitmap = CType(bmp.Clone(), Bitmap)
                gr.Clear(Color.Transparent)
                gr.DrawImageUnscaled(src, Math.Min(Me.Width - bmp.Width, 0), 0)
            End Using
        End If


        gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        gr.Dispose()
        Dim oldImage As Image = rulerH.BackgroundImage
        rulerH.BackgroundImage = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    'the ruler's sized changed. we need to resize the ruler
    Private Sub BBHorizontalRuler_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The tick loops stop at Width, so a resize must redraw.
        RefreshHorizontalRuler()
    End Sub

End Class
