''' <summary>
''' A colour picker: a square of the selected colour's hue from white (left) to full colour (right)
''' and down to black, beside a hue strip. Dragging raises ColourChoiceChange; releasing the mouse
''' makes the choice (SelectedColour) and raises ColourChoiceMade.
''' </summary>
Public Class EVLEDEXColourPickerControl
    Inherits UserControl

    Public Event ColourChoiceChange(ByVal ColourChosen As Color)
    Public Event ColourChoiceMade(ByVal ColourChosen As Color)

    Private Const StripWidth As Integer = 20
    Private mSelectedColour As Color = Color.Red
    Private mHue As Double

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(260, 260)
    End Sub

    ''' <summary>The colour chosen; setting it also sets the hue of the square and makes the choice.</summary>
    Public Property SelectedColour As Color
        Get
            Return mSelectedColour
        End Get
        Set(ByVal value As Color)
            mSelectedColour = value
            mHue = value.GetHue
            Invalidate()
            RaiseEvent ColourChoiceMade(value)
        End Set
    End Property

    Private ReadOnly Property Square As Rectangle
        Get
            Return New Rectangle(0, 0, Math.Max(1, ClientSize.Width - StripWidth - 4), Math.Max(1, ClientSize.Height))
        End Get
    End Property

    ''' <summary>The colour under a point: in the square, or a hue on the strip.</summary>
    Public Function ColourAt(ByVal p As Point) As Color
        Dim sq As Rectangle = Square
        If p.X >= sq.Right Then
            Return EVLEDEXColourWheel.FromHsv(Math.Max(0, Math.Min(359.9, p.Y * 360.0 / ClientSize.Height)), 1, 1)
        End If
        Dim saturation As Double = Math.Max(0, Math.Min(1, p.X / CDbl(sq.Width)))
        Dim value As Double = 1 - Math.Max(0, Math.Min(1, p.Y / CDbl(sq.Height)))
        Return EVLEDEXColourWheel.FromHsv(mHue, saturation, value)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim sq As Rectangle = Square
        Using across As New Drawing2D.LinearGradientBrush(sq, Color.White, EVLEDEXColourWheel.FromHsv(mHue, 1, 1), Drawing2D.LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(across, sq)
        End Using
        Using down As New Drawing2D.LinearGradientBrush(sq, Color.FromArgb(0, Color.Black), Color.Black, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(down, sq)
        End Using
        For y As Integer = 0 To ClientSize.Height - 1
            Using hue As New Pen(EVLEDEXColourWheel.FromHsv(Math.Min(359.9, y * 360.0 / ClientSize.Height), 1, 1))
                e.Graphics.DrawLine(hue, sq.Right + 4, y, ClientSize.Width, y)
            End Using
        Next
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If e.Button = MouseButtons.Left AndAlso e.X < Square.Right Then RaiseEvent ColourChoiceChange(ColourAt(e.Location))
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button <> MouseButtons.Left Then Exit Sub
        If e.X >= Square.Right Then
            mHue = ColourAt(e.Location).GetHue
            Invalidate()
            RaiseEvent ColourChoiceChange(EVLEDEXColourWheel.FromHsv(mHue, 1, 1))
        Else
            mSelectedColour = ColourAt(e.Location)
            RaiseEvent ColourChoiceMade(mSelectedColour)
        End If
    End Sub
End Class
