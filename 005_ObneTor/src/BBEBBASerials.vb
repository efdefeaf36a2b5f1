Imports System.Runtime.InteropServices

<Serializable()> Public Class BBEBBASerials
    Public Function OpenBBAFile(ByVal Filename As String) As Bitmap
        Dim dummybitmap As New Bitmap(1, 1)
        Dim rgbcolour As Color
        Dim sr As New System.IO.StreamReader(Filename)
        Dim line As String = ""
        Dim TotalString As New ArrayList
        Do
            line = sr.ReadLine()
            If Not line Is Nothing Then
                TotalString.Add(line)
            End If
        Loop Until line Is Nothing
        sr.Close()
        Dim aborders() As String = Split(CStr(TotalString.Item(0)), "|")
        dummybitmap = New Bitmap(aborders.Length - 1, TotalString.Count)
        Dim Rows() As String
        Dim Column() As String
        For i = 0 To TotalString.Count - 1
            Rows = Split(CStr(TotalString(i)), "|")
            For j = 0 To Rows.Length - 2
                Column = Split(Rows(j), ", ")
                Select Case Rows(j)
                    Case "r"
                        dummybitmap.SetPixel(j, i, rgbcolour)
                    Case Else
                        dummybitmap.SetPixel(j, i, Color.FromArgb(CInt(Column(3)), CInt(Column(2)), CInt(Column(1)), CInt(Column(0))))
                        rgbcolour = Color.FromArgb(CInt(Column(3)), CInt(Column(2)), CInt(Column(1)), CInt(Column(0)))
                End Select
            Next
        Next
        Return dummybitmap
    End Function
    Public Sub SaveBBAFile(ByVal Filename As String, ByVal ImageIn As Bitmap)
        Dim c As New ColorConverter(ImageIn)
        My.Computer.FileSystem.WriteAllText(Filename, c.SaveBBA, False)
    End Sub
End Class

Friend Class ColorConverter
    ' The bitmap that is passed to the ColorConverter constructor.
    Private m_Image As Bitmap
    Private m_width As Integer
    ' Holds information about how the Bitmap is stored in memory.
    Private m_BitmapData As System.Drawing.Imaging.BitmapData = Nothing
    ' Holds the address of the data.
    Private pBase As IntPtr = Nothing
    ' Holds the number of pixels per row.
    Private m_NumPixelsPerRow As Integer
    ' Holds the color to change.
    ' Holds the color to use as the replacement.
    Private m_ColorToChange As Color = Color.Red
    Private m_NewColor As Color = Color.Blue

    ' Constructor.  The caller passes in the Bitmap with which to work.
    Public Sub New(ByVal image As Bitmap)
        m_Image = image
    End Sub

    ' Disposes of the converter's bitmap.
    ' (You should also call UnLockBits)
    Public Sub Dispose()
        m_Image.Dispose()
    End Sub

    ' Return a reference to the bitmap with which we're working.
    Public ReadOnly Property Image() As Bitmap
        Get
            Return m_Image
        End Get

    End Property

    ' Let the user set and get the color to change.
    Public Property ColorToChange() As Color
        Get
            Return m_ColorToChange
        End Get
        Set(ByVal Value As Color)
            m_ColorToChange = Value
        End Set
    End Property

    ' Let the user set and get the replacement color.
    Public Property NewColor() As Color
        Get
            Return m_NewColor
        End Get
        Set(ByVal Value As Color)
            m_NewColor = Value
        End Set
    End Property

    ' Return the size of the image as a Point.
    Public ReadOnly Property PixelSize() As Point
        Get
            Dim rect As RectangleF = Image.GetBounds(GraphicsUnit.Pixel)
            Return New Point(CInt(rect.Width), CInt(rect.Height))
        End Get
    End Property

    ' Lock the bitmap and get pointers to its properties and data.
    Public Sub LockBitmap()
        ' Get the image's bounding rectangle.
        Dim bounds As RectangleF = Image.GetBounds(GraphicsUnit.Pixel)
        Dim rect As New Rectangle(CInt(bounds.X), CInt(bounds.Y), CInt(bounds.Width), CInt(bounds.Height))

        ' Get the width we actually will give the bitmap data.
        m_width = CInt(rect.Width * Marshal.SizeOf(GetType(PixelData)))
        If (m_width Mod 4) <> 0 Then
            m_width = CInt(4 * (m_width / 4) + 1)
        End If

        ' Lock the image.
        m_BitmapData = Image.LockBits( _
            rect, _
            System.Drawing.Imaging.ImageLockMode.ReadWrite, _
            Imaging.PixelFormat.Format32bppArgb)
        pBase = m_BitmapData.Scan0

    End Sub

    ' Release access to the bitmap.
    Public Sub UnLockBitmap()
        Image.UnlockBits(m_BitmapData)
        m_BitmapData = Nothing
        pBase = Nothing
    End Sub

    Public Function SaveBBA() As String
        Dim col As Integer
        Dim size As Point = PixelSize

        ' Process the image's data.
        Dim pixel_size As Integer = 4
        Dim preader As New PixelData()
        Dim row_width As Integer = size.X * pixel_size
        Dim pixels(0 To row_width - 1) As Byte
        LockBitmap()

        Dim pRow As IntPtr = pBase
        Dim wid As Integer = size.Y
        Dim pix As Integer = 0
        Dim TotalString As String = Nothing
        Dim PrevString As String = Nothing
        Dim CurString As String = Nothing
        Do While wid <> 0
            Marshal.Copy(pRow, pixels, 0, row_width)
            For col = 0 To row_width - 1 Step 4
                Dim PixelString As String = CStr(pixels(col)) & ", " & CStr(pixels(col + 1)) & ", " & CStr(pixels(col + 2)) & ", " & CStr(pixels(col + 3)) & "|"
                If PixelString = PrevString Then
                    CurString = "r|"
                Else
                    CurString = PixelString
                End If
                PrevString = PixelString
                pix += 1
                If pix = Image.Width Then
                    TotalString += CurString & Chr(13) & Chr(10)
                    pix = 0
                Else
                    TotalString += CurString
                End If

            Next

            Marshal.Copy(pixels, 0, pRow, row_width)
            pRow = CType(pRow.ToInt64 + m_BitmapData.Stride, IntPtr)
            wid -= 1
        Loop
        UnLockBitmap()
        Return TotalString
    End Function

    ' Define the structure PixelData that holds a blue, green and red value.
    Structure PixelData
        Dim blue As Byte
        Dim green As Byte
        Dim red As Byte
    End Structure
End Class
