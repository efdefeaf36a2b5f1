Partial Friend Class PRILANEXSplashScreen

    ''' <summary>
    ''' Drawn on the glass at 40,100 only when the OS major version is 6 or higher.
    ''' </summary>
    Property Title As String
    ''' <summary>
    ''' Drawn in the bottom-right corner, 20 pixels in from each edge.
    ''' </summary>
    Property Copyright As String
    Property IconIn As Image

    Private Sub PRILANEXSplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim OsString As String = Nothing
        Dim Counter As Integer
        Dim CountDots As Integer

        'Get the actual OS version
        Do Until Counter = My.Computer.Info.OSVersion.ToString.Length
            ' Copies characters up to the second dot, so "6.1.7601" yields "6.1", which Val reads
            ' as 6.1.
            OsString = OsString & My.Computer.Info.OSVersion.Chars(Counter)
            Counter += 1
            ' Counter is already advanced, so this checks the character after the one just copied.
            If My.Computer.Info.OSVersion.Chars(Counter) = "." Then CountDots = CountDots + 1
            If My.Computer.Info.OSVersion.Chars(Counter) = "." And CountDots = 2 Then Exit Do
        Loop

        'determine GUI capabilities
        If Val(OsString) >= 6 Then
            Dim bl As New SYVERELInterfaces
            bl.MakeWindowGlass(Me.Handle, Me.Width / 2, Me.Width / 2, 0, 0)
            Dim drwsz As Size
            'Draw the application title
            drwsz = SYVERELConversion.ReturnSizeOfString(Me.Title, New Font("Segoe UI", 9))
            ' The box is padded past the measured text, e.g. 100×15 text gets 120×20.
            bl.DrawTextOnGlass(Me.Handle, Me.Title, New Font("Segoe UI", 9), New System.Drawing.Rectangle(40, 100, drwsz.Width + 20, drwsz.Height + 5), 10)

            'Draw the copyright
            drwsz = SYVERELConversion.ReturnSizeOfString(Me.Copyright, New Font("Segoe UI", 9))
            ' With 200×15 text on a 500×300 form, the 220×20 box starts at 260,260.
            bl.DrawTextOnGlass(Me.Handle, Me.Copyright, New Font("Segoe UI", 9), New System.Drawing.Rectangle(Me.Width - 20 - (drwsz.Width + 20), Me.Height - 20 - (drwsz.Height + 5), drwsz.Width + 20, drwsz.Height + 5), 10)

        End If

    End Sub
End Class
