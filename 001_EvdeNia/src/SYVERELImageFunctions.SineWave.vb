''' <summary>
''' Drawing helpers that the circuit symbols use.
''' </summary>
Partial Public Class SYVERELImageFunctions

    ''' <summary>
    ''' One period of a sine wave drawn with Pen across a transparent 100 x 100 image, for the AC
    ''' supply symbol.
    ''' </summary>
    Public Shared Function IdealSineWave(ByVal Pen As Pen) As Image
        Dim wave As New Bitmap(100, 100)
        Dim points(100) As PointF
        For x As Integer = 0 To 100
            points(x) = New PointF(x, CSng(50 - 40 * Math.Sin(x / 100.0 * 2 * Math.PI)))
        Next
        Using g As Graphics = Graphics.FromImage(wave)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.DrawLines(Pen, points)
        End Using
        Return wave
    End Function
End Class
