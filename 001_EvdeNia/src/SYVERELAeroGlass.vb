' Draws glowing theme text onto a window's DWM glass and extends the glass frame into the client
' area, both only while desktop composition is on, and also finds the largest image in a list by
' pixel area. DrawTextOnGlass renders text off-screen into a top-down DIB on a memory DC with
' DrawThemeTextEx, then copies it onto the window's DC with BitBlt. MakeWindowGlass hands margins
' to DwmExtendFrameIntoClientArea. Both first ask IsWindowsAeroEnabled and return without action
' when it is false. SYVERELInterfaces inherits every member unchanged under another name.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
''' <summary>
''' Image helpers that hold no state; callers use them through the Shared function.
''' </summary>
Public Class SYVERELImagery

#Region "Functions"

    ''' <summary>
    ''' Areas are compared, not sides: 4x3 (12) loses to 2x8 (16). Ties keep the earlier image. An
    ''' empty list returns the 1x1 seed, and an image of area 1 or less never replaces it.
    ''' </summary>
    Public Shared Function GetLargestImageSize(ByVal ImgList As List(Of Image)) As Size

        Dim LargeSize As New Size(1, 1)

        For Each thisImage As Image In ImgList
            If thisImage.Size.Width * thisImage.Size.Height > LargeSize.Width * LargeSize.Height Then
                LargeSize = thisImage.Size
            End If
        Next

        Return LargeSize

    End Function

#End Region

End Class
Friend Class SYVERELAeroGlass

#Region "Subs"

    ''' <summary>
    ''' Glow spreads beyond the text, so the buffer is grown by twice glowSize on the right and
    ''' bottom before drawing. For drawRectangle (10,5,100,20) with glowSize 8, rcPaint is left 10,
    ''' top 5, right 126, bottom 41. That makes a 116x36 buffer, which is blitted back at (10,5).
    ''' </summary>
    Public Sub DrawTextOnGlass(ByVal handle As IntPtr, ByVal text As String, ByVal font As Font, ByVal drawRectangle As Rectangle, ByVal glowSize As Integer)
        ' As with MakeWindowGlass, there is no glass to draw on while composition is off.
        If Not IsWindowsAeroEnabled() Then Exit Sub

        Dim hDIBBitmap As IntPtr = IntPtr.Zero
        Dim hDC As IntPtr = SYVERELAeroGlass.GetDC(handle)
        Dim hMemDC As IntPtr
        Dim dib As New SYVERELAeroGlass.BITMAPINFO
        Dim options As New SYVERELAeroGlass.DTTOPTS
        ' ToHfont creates a new GDI font owned by this method, and it is deleted near the end.
        Dim hFont As IntPtr = font.ToHfont
        Dim hOldBitmap As IntPtr
        Dim hOldFont As IntPtr
        Dim rcPaint As New SYVERELAeroGlass.RECT
        Dim rcPaint2 As New SYVERELAeroGlass.RECT
        ' Supplies the theme handle of the active caption element that DrawThemeTextEx draws with.
        Dim vsr As New Windows.Forms.VisualStyles.VisualStyleRenderer(Windows.Forms.VisualStyles.VisualStyleElement.Window.Caption.Active)
        Dim dwFlags As Integer

        hMemDC = SYVERELAeroGlass.CreateCompatibleDC(hDC)

        rcPaint.left = drawRectangle.Left
        rcPaint.right = drawRectangle.Right + (2 * glowSize)
        rcPaint.top = drawRectangle.Top
        rcPaint.bottom = drawRectangle.Bottom + (2 * glowSize)

        ' rcPaint2 is in buffer coordinates with its origin at zero, so its right and bottom equal
        ' the buffer's width and height.
        rcPaint2.left = 12
        rcPaint2.top = 0
        rcPaint2.right = rcPaint.right - rcPaint.left
        rcPaint2.bottom = rcPaint.bottom - rcPaint.top

        ' A negative height makes the DIB top-down, so row 0 is the top, matching the window
        ' coordinates used by BitBlt.
        dib.bmiHeader.biHeight = -(rcPaint.bottom - rcPaint.top)
        dib.bmiHeader.biWidth = (rcPaint.right - rcPaint.left)
        dib.bmiHeader.biPlanes = CShort(1)
        dib.bmiHeader.biSize = Marshal.SizeOf(GetType(SYVERELAeroGlass.BITMAPINFOHEADER))
        ' DT_SINGLELINE is &H20, so the DIB gets 32 bits per pixel.
        dib.bmiHeader.biBitCount = DT_SINGLELINE
        dib.bmiHeader.biCompression = BI_RGB

        ' Everything that needs the bitmap or font selected stays inside this check. The deletes
        ' after the block run either way.
        If SYVERELAeroGlass.SaveDC(hMemDC) <> 0 Then

            ' Passing 0 for ppvBits means no pointer to the pixel bits is returned; the bitmap is
            ' only drawn into through the DC.
            hDIBBitmap = SYVERELAeroGlass.CreateDIBSection(hMemDC, dib, DIB_RGB_COLORS, 0, IntPtr.Zero, 0)
            If hDIBBitmap <> IntPtr.Zero Then
                hOldBitmap = SYVERELAeroGlass.SelectObject(hMemDC, hDIBBitmap)
                hOldFont = SYVERELAeroGlass.SelectObject(hMemDC, hFont)

                Try

                    ' The options struct's size must be set before the call, and it is measured
                    ' from the managed layout below.
                    options.dwSize = CUInt(Marshal.SizeOf(GetType(SYVERELAeroGlass.DTTOPTS)))
                    ' Composited drawing writes alpha into the 32-bit buffer, and the glow flag
                    ' makes iGlowSize take effect.
                    options.dwFlags = DTT_COMPOSITED Or DTT_GLOWSIZE
                    options.iGlowSize = glowSize

                    ' A count of -1 draws the string up to its end.
                    SYVERELAeroGlass.DrawThemeTextEx(vsr.Handle, hMemDC, 0I, 0I, text, -1, dwFlags, rcPaint2, options)

                    SYVERELAeroGlass.BitBlt(hDC, rcPaint.left, rcPaint.top, rcPaint.right - rcPaint.left, rcPaint.bottom - rcPaint.top, hMemDC, 0I, 0I, SRCCOPY)

                Catch ex As Exception

                    ' An exception is shown to the user instead of propagating, so the cleanup
                    ' below still runs.
                    MessageBox.Show(ex.Message, "Error Drawing On Glass", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

                ' The previous bitmap and font are selected back before the DIB is deleted,
                ' because a bitmap still selected into a DC should not be deleted.
                SYVERELAeroGlass.SelectObject(hMemDC, hOldBitmap)
                SYVERELAeroGlass.SelectObject(hMemDC, hOldFont)
                SYVERELAeroGlass.DeleteObject(hDIBBitmap)

            End If


        End If

        ' Releases the handles in reverse order: the font from ToHfont, the memory DC from
        ' CreateCompatibleDC, and the window DC from GetDC.
        SYVERELAeroGlass.DeleteObject(hFont)
        SYVERELAeroGlass.DeleteDC(hMemDC)
        SYVERELAeroGlass.ReleaseDC(handle, hDC)

    End Sub

    ''' <summary>
    ''' The margins go to DWM unchanged, in pixels from each edge, and the HRESULT is ignored.
    ''' </summary>
    Public Sub MakeWindowGlass(ByVal hWnd As IntPtr, ByVal leftMargin As Integer, ByVal rightMargin As Integer, ByVal topMargin As Integer, ByVal bottomMargin As Integer)

        If IsWindowsAeroEnabled() = True Then

            Dim margins As New SYVERELAeroGlass.MARGINS

            margins.cxLeftWidth = leftMargin
            margins.cxRightWidth = rightMargin
            margins.cyTopHeight = topMargin
            margins.cyBottomHeight = bottomMargin

            SYVERELAeroGlass.DwmExtendFrameIntoClientArea(hWnd, margins)

        End If

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Any exception, such as dwmapi.dll failing to load, is treated as composition being off.
    ''' </summary>
    Friend Function IsWindowsAeroEnabled() As Boolean
        Try
            Dim enabled As Integer = 0
            SYVERELAeroGlass.DwmIsCompositionEnabled(enabled)
            ' DWM writes a nonzero BOOL when composition is on, and the zero start value stands
            ' for off.
            If enabled > 0 Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

#End Region

#Region "Apis"

    ''' <summary>
    ''' These structures are passed by reference to native calls, so their field order and types
    ''' must stay in the native layout. biSize and dwSize are taken from Marshal.SizeOf, so any
    ''' field change also changes the size sent.
    ''' </summary>
    Public Structure BITMAPINFO
        Public bmiHeader As SYVERELAeroGlass.BITMAPINFOHEADER
        Public bmiColors As SYVERELAeroGlass.RGBQUAD
    End Structure

    Public Structure BITMAPINFOHEADER
        Public biSize As Integer
        Public biWidth As Integer
        Public biHeight As Integer
        Public biPlanes As Short
        Public biBitCount As Short
        Public biCompression As Integer
        Public biSizeImage As Integer
        Public biXPelsPerMeter As Integer
        Public biYPelsPerMeter As Integer
        Public biClrUsed As Integer
        Public biClrImportant As Integer
    End Structure

    ''' <summary>
    ''' Options for DrawThemeTextEx. Only dwSize, dwFlags and iGlowSize are set here; the others
    ''' stay zero.
    ''' </summary>
    Public Structure DTTOPTS
        Public dwSize As UInt32
        Public dwFlags As UInt32
        Public crText As UInt32
        Public crBorder As UInt32
        Public crShadow As UInt32
        Public iTextShadowType As Integer
        Public ptShadowOffset As SYVERELAeroGlass.POINTAPI
        Public iBorderSize As Integer
        Public iFontPropId As Integer
        Public iColorPropId As Integer
        Public iStateId As Integer
        Public fApplyOverlay As Integer
        Public iGlowSize As Integer
        Public pfnDrawTextCallback As IntPtr
        Public lParam As Integer
    End Structure

    Public Structure MARGINS
        Public cxLeftWidth As Integer
        Public cxRightWidth As Integer
        Public cyTopHeight As Integer
        Public cyBottomHeight As Integer
    End Structure

    Public Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure

    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    Public Structure RGBQUAD
        Public rgbBlue As Byte
        Public rgbGreen As Byte
        Public rgbRed As Byte
        Public rgbReserved As Byte
    End Structure

    Public Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As Integer
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As Integer
        Public lpIDList As Integer
        Public lpClass As String
        Public hkeyClass As Integer
        Public dwHotKey As Integer
        Public hIcon As Integer
        Public hProcess As Integer
    End Structure

    ''' <summary>
    ''' Win32 values for the calls in this class. DT_ and DTT_ are text-drawing flags, and SRCCOPY
    ''' is the raster operation for a straight copy.
    ''' </summary>
    Friend Const BI_RGB As Integer = 0
    Friend Const DIB_RGB_COLORS As Integer = 0
    Friend Const DT_CENTER As Integer = &H1
    Friend Const DTT_COMPOSITED As Integer = (CInt(1) << 13)
    Friend Const DTT_GLOWSIZE As Integer = (CInt(1) << 11)
    Friend Const DT_NOPREFIX As Integer = &H800
    Friend Const DT_SINGLELINE As Integer = &H20
    Friend Const DT_VCENTER As Integer = &H4
    Friend Const SRCCOPY As Integer = &HCC0020
    Friend Const WM_DWMCOMPOSITIONCHANGED As Integer = &H31E

    ''' <summary>
    ''' The empty bodies are filled by the runtime, which binds each declaration to the named DLL
    ''' export on first call.
    ''' </summary>
    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function BitBlt(ByVal hdc As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As UInteger) As Boolean

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function CreateCompatibleDC(ByVal hDC As IntPtr) As IntPtr

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function CreateDIBSection(ByVal hdc As IntPtr, ByRef pbmi As SYVERELAeroGlass.BITMAPINFO, ByVal iUsage As UInteger, ByVal ppvBits As Integer, ByVal hSection As IntPtr, ByVal dwOffset As UInteger) As IntPtr

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DeleteDC(ByVal hdc As IntPtr) As Boolean

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean

    End Function

    <DllImport("UxTheme.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DrawThemeText(ByVal hTheme As IntPtr, ByVal hdc As IntPtr, ByVal iPartId As Integer, ByVal iStateId As Integer, ByVal text As String, ByVal iCharCount As Integer, ByVal dwFlags1 As Integer, ByVal dwFlags2 As Integer, ByRef pRect As SYVERELAeroGlass.RECT) As Integer

    End Function

    <DllImport("UxTheme.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DrawThemeTextEx(ByVal hTheme As IntPtr, ByVal hdc As IntPtr, ByVal iPartId As Integer, ByVal iStateId As Integer, ByVal text As String, ByVal iCharCount As Integer, ByVal dwFlags As Integer, ByRef pRect As SYVERELAeroGlass.RECT, ByRef pOptions As SYVERELAeroGlass.DTTOPTS) As Integer

    End Function

    <DllImport("dwmapi.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As SYVERELAeroGlass.MARGINS) As Integer

    End Function

    <DllImport("dwmapi.dll", CharSet:=CharSet.Auto)> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)

    End Sub

    ''' <summary>
    ''' Despite the parameter name, the window handle goes here, and the DC it returns must be
    ''' handed back through ReleaseDC.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function GetDC(ByVal hdc As IntPtr) As IntPtr

    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function SaveDC(ByVal hdc As IntPtr) As Integer

    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function SelectObject(ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr

    End Function

#End Region

End Class
    

''' <summary>
''' SYVERELAeroGlass under the name the dialogs use.
''' </summary>
Friend Class SYVERELInterfaces
    Inherits SYVERELAeroGlass
End Class
