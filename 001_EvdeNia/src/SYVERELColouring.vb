Public Class SYVERELColouring
    ''' <summary>Returns two colours, the second one being 40 units lower than the first in an RGB colour scheme.</summary>
    ''' <param name="RandomColour1">The first colour.</param>
    ''' <param name="RandomColour2">The second colour.</param>
    ''' <remarks>Uses RGB colour scheme only.</remarks>
    Public Shared Sub ReturnRandomColour(ByRef RandomColour1 As Color, ByRef RandomColour2 As Color)
        Dim ra As New Random
        Dim r, g, b As Integer
        r = ra.Next(1, 255)
        g = ra.Next(1, 255)
        b = ra.Next(1, 255)
        RandomColour1 = Color.FromArgb(255, r, g, b)
        r = r - 40
        g = g - 40
        b = b - 40
        If r < 0 Then r = r + 80
        If g < 0 Then g = g + 80
        If b < 0 Then b = b + 80
        RandomColour2 = Color.FromArgb(255, r, g, b)
    End Sub
    ''' <summary>Returns two random colours from a predetermined set of 8</summary>
    ''' <param name="RandomColour1">The first ByRef colour.</param>
    ''' <param name="RandomColour2">The second ByRef colour.</param>
    Public Shared Sub ReturnRandomBBColour(ByRef RandomColour1 As Color, ByRef RandomColour2 As Color)
        Dim r As New Random
        Select Case r.Next(1, 9)
            Case 1
                RandomColour1 = Color.Red
                RandomColour2 = Color.OrangeRed
            Case 2
                RandomColour1 = Color.Orange
                RandomColour2 = Color.DarkOrange
            Case 3
                RandomColour1 = Color.Blue
                RandomColour2 = Color.LightBlue
            Case 4
                RandomColour1 = Color.Green
                RandomColour2 = Color.Lime
            Case 5
                RandomColour1 = Color.Magenta
                RandomColour2 = Color.Pink
            Case 6
                RandomColour1 = Color.Brown
                RandomColour2 = Color.RosyBrown
            Case 7
                RandomColour1 = Color.Yellow
                RandomColour2 = Color.LightYellow
            Case 8
                RandomColour1 = Color.Pink
                RandomColour2 = Color.LightPink
        End Select
    End Sub

    ''' <summary>Returns an inverted colour.</summary>
    ''' <param name="ColourIn">The const colour to be inverted</param>
    ''' <returns>Returns an inverted system colour.</returns>
    Public Shared Function ReturnInvertedColour(ByVal ColourIn As Color) As Color
        Return Color.FromArgb(ColourIn.A, 255 - ColourIn.R, 255 - ColourIn.G, 255 - ColourIn.B)
    End Function
End Class
