''' <summary>
''' A label that scrolls on the ScrollIt timer. Each tick moves scrlLabel one pixel left. Once the
''' label is wholly past the left edge, the control raises ScrolledToEnd and puts it 10 pixels
''' beyond the right edge. Speed only sets the tick interval. Setting LabelText starts the timer,
''' and Enabled reads and sets the timer directly.
''' </summary>
<System.ComponentModel.Description("Automatically scrolling label. Scrolls horizontally.")> _
Public Class EVLEDEXScrollingLabel
    Dim TextIn As String = "BBScrollingLabel1"
    Dim MySpeed As Integer
    Dim MyFont As System.Drawing.Font

    <System.ComponentModel.Description("The text found on the label")> _
    Public Property LabelText() As String
        Get
            Return TextIn
        End Get
        Set(ByVal value As String)
            TextIn = value
            ScrollIt.Enabled = True
        End Set
    End Property

    <System.ComponentModel.Description("The speed at which the label will scroll")> _
    Public Property Speed() As SpeedType
        Get
            Return MySpeed
        End Get
        Set(ByVal value As SpeedType)
            MySpeed = value
            ' Fastest ticks every 10 ms, so a 200-pixel label starting at X 0 needs 200 ticks,
            ' nominally 2 seconds, to leave. Slow moves it 1 pixel per second.
            Select Case MySpeed
                Case SpeedType.Fastest
                    ScrollIt.Interval = 10
                Case SpeedType.Medium
                    ScrollIt.Interval = 100
                Case SpeedType.Slow
                    ScrollIt.Interval = 1000
            End Select
        End Set
    End Property
    Public Overloads Property Enabled() As Boolean
        Get
            Return ScrollIt.Enabled
        End Get
        Set(ByVal value As Boolean)
            ScrollIt.Enabled = value
        End Set
    End Property

    Enum SpeedType
        Fastest
        Medium
        Slow
    End Enum


    Event ScrolledToEnd()

    Private Sub ScrollIt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollIt.Tick
        If scrlLabel.Location.X <= -scrlLabel.Size.Width Then
            RaiseEvent ScrolledToEnd()
            Dim MyLoc As New Point
            MyLoc.X = Me.Size.Width + 10
            MyLoc.Y = scrlLabel.Location.Y
            scrlLabel.Location = MyLoc
        Else
            Dim MyLoc As New Point
            MyLoc.X = scrlLabel.Location.X - 1
            MyLoc.Y = scrlLabel.Location.Y
            scrlLabel.Location = MyLoc
        End If
        ' Text and Font are recopied on every tick, so a change to LabelText or Font shows within
        ' one interval.
        scrlLabel.Text = TextIn
        MyFont = Font
        scrlLabel.Font = MyFont
    End Sub
End Class
