''' <summary>
''' Brightens an image by multiplying each pixel's A, R, G and B values by 3.41 and capping each at
''' 255, visiting columns then rows with GetPixel and SetPixel. Any channel value of 75 or more
''' saturates: 75 × 3.41 = 255.75, which rounds to 256 and is capped to 255, while 74 gives 252.
''' Alpha is scaled as well, so partly transparent pixels become more opaque and fully transparent
''' ones stay at 0. LoadImage returns a new bitmap and does not change the input. SaveImage applies
''' the same scaling to a copy and writes it as a BMP only when CodeP equals the fixed code string;
''' otherwise it writes nothing, and it disposes the output bitmap in both cases.
''' </summary>
Public Class BBEBBCSerials
    Public Function LoadImage(ByVal bitmapIn As Bitmap) As Bitmap
        Dim BitmapOut As New Bitmap(bitmapIn.Width, bitmapIn.Height)
        For i = 0 To bitmapIn.Width - 1
            For j = 0 To bitmapIn.Height - 1
                Dim CurPixel As Color = bitmapIn.GetPixel(i, j)
                Dim R As Integer = CInt(CurPixel.R * 3.41)
                Dim G As Integer = CInt(CurPixel.G * 3.41)
                Dim B As Integer = CInt(CurPixel.B * 3.41)
                Dim A As Integer = CInt(CurPixel.A * 3.41)
                If R > 255 Then R = 255
                If G > 255 Then G = 255
                If B > 255 Then B = 255
                If A > 255 Then A = 255
                BitmapOut.SetPixel(i, j, Color.FromArgb(A, R, G, B))
            Next
        Next
        Return BitmapOut
    End Function
    Public Sub SaveImage(ByVal Filename As String, ByVal BitmapIn As Image, ByVal CodeP As String)
        Dim BitmapOut As New Bitmap(BitmapIn.Width, BitmapIn.Height)
        If CodeP = "4313-BBPC-0791-7184-4312-5696-5236-6864-7723-6542-4785" Then
            Dim BitmapSrc As New Bitmap(BitmapIn)
            For i = 0 To BitmapIn.Width - 1
                For j = 0 To BitmapIn.Height - 1
                    Dim CurPixel As Color = BitmapSrc.GetPixel(i, j)
                    Dim R As Integer = CInt(CurPixel.R * 3.41)
                    Dim G As Integer = CInt(CurPixel.G * 3.41)
                    Dim B As Integer = CInt(CurPixel.B * 3.41)
                    Dim A As Integer = CInt(CurPixel.A * 3.41)
                    If R > 255 Then R = 255
                    If G > 255 Then G = 255
                    If B > 255 Then B = 255
                    If A > 255 Then A = 255
                    BitmapOut.SetPixel(i, j, Color.FromArgb(A, R, G, B))
                Next
            Next
            BitmapOut.Save(Filename, Imaging.ImageFormat.Bmp)
            BitmapSrc.Dispose()
        End If
        BitmapOut.Dispose()

    End Sub
End Class
