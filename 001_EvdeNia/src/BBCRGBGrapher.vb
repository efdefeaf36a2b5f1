''' <summary>
''' A bar graph of a colour's red, green and blue parts (0 to 255), with an optional grid.
''' </summary>
Public Class BBCRGBGrapher
    Inherits UserControl

    Private mColour As Color = Color.Black

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(256, 256)
    End Sub

    Public Property ShowGrid As Boolean

    ''' <summary>Draws the graph of a colour.</summary>
    Public Sub DrawGraph(ByVal Colour As Color)
        mColour = Colour
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim h As Integer = ClientSize.Height, third As Integer = ClientSize.Width \ 3
        If ShowGrid Then
            For y As Integer = 0 To h Step Math.Max(1, h \ 8)
                e.Graphics.DrawLine(Pens.LightGray, 0, y, ClientSize.Width, y)
            Next
        End If
        Dim parts As Integer() = {mColour.R, mColour.G, mColour.B}
        Dim brushes As Brush() = {Drawing.Brushes.Red, Drawing.Brushes.Green, Drawing.Brushes.Blue}
        For i As Integer = 0 To 2
            Dim barHeight As Integer = parts(i) * h \ 255
            e.Graphics.FillRectangle(brushes(i), i * third + 4, h - barHeight, third - 8, barHeight)
            TextRenderer.DrawText(e.Graphics, CStr(parts(i)), Font, New Point(i * third + 4, 2), ForeColor)
        Next
    End Sub
End Class
