''' <summary>
''' A colour wheel: hue round the circle, saturation out from the centre. Pressing or dragging on it
''' raises ColourChosen with the colour under the mouse; releasing raises ColourSelected.
''' </summary>
Public Class EVLEDEXColourWheel
    Inherits UserControl

    Public Event ColourChosen(ByVal Colour As Color, ByVal e As MouseEventArgs)
    Public Event ColourSelected(ByVal Colour As Color, ByVal e As MouseEventArgs)

    Private mWheel As Bitmap

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(128, 128)
    End Sub

    ''' <summary>The colour at a point of the control, or Color.Empty outside the wheel.</summary>
    Public Function ColourAt(ByVal p As Point) As Color
        Dim radius As Double = Math.Min(ClientSize.Width, ClientSize.Height) / 2
        Dim dx As Double = p.X - ClientSize.Width / 2, dy As Double = p.Y - ClientSize.Height / 2
        Dim distance As Double = Math.Sqrt(dx * dx + dy * dy)
        If radius <= 0 OrElse distance > radius Then Return Color.Empty
        Dim hue As Double = (Math.Atan2(dy, dx) * 180 / Math.PI + 360) Mod 360
        Return FromHsv(hue, distance / radius, 1)
    End Function

    ''' <summary>A colour from hue (0-360), saturation and value (0-1).</summary>
    Friend Shared Function FromHsv(ByVal Hue As Double, ByVal Saturation As Double, ByVal Value As Double) As Color
        Dim c As Double = Value * Saturation
        Dim x As Double = c * (1 - Math.Abs((Hue / 60) Mod 2 - 1))
        Dim m As Double = Value - c
        Dim r, g, b As Double
        Select Case CInt(Math.Floor(Hue / 60)) Mod 6
            Case 0 : r = c : g = x
            Case 1 : r = x : g = c
            Case 2 : g = c : b = x
            Case 3 : g = x : b = c
            Case 4 : r = x : b = c
            Case Else : r = c : b = x
        End Select
        Return Color.FromArgb(255, CInt((r + m) * 255), CInt((g + m) * 255), CInt((b + m) * 255))
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If mWheel Is Nothing OrElse mWheel.Size <> ClientSize Then
            If ClientSize.Width <= 0 OrElse ClientSize.Height <= 0 Then Exit Sub
            mWheel = New Bitmap(ClientSize.Width, ClientSize.Height)
            For x As Integer = 0 To mWheel.Width - 1
                For y As Integer = 0 To mWheel.Height - 1
                    Dim c As Color = ColourAt(New Point(x, y))
                    If c <> Color.Empty Then mWheel.SetPixel(x, y, c)
                Next
            Next
        End If
        e.Graphics.DrawImage(mWheel, 0, 0)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim c As Color = ColourAt(e.Location)
        If c <> Color.Empty Then RaiseEvent ColourChosen(c, e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If e.Button = MouseButtons.None Then Exit Sub
        Dim c As Color = ColourAt(e.Location)
        If c <> Color.Empty Then RaiseEvent ColourChosen(c, e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim c As Color = ColourAt(e.Location)
        If c <> Color.Empty Then RaiseEvent ColourSelected(c, e)
    End Sub
End Class
