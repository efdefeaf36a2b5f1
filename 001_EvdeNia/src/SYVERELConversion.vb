' Converts rich text to HTML and also offers unrelated shared helpers that parse and format
' strings, colours, fonts, dates, booleans, sizes, lists and icons. The rtf and html properties
' share one hidden RichTextBox, so RTF must be assigned before html is read, and reading html
' moves that box's selection. Among the shared helpers, only SortedArrayList calls the two ListBox
' converters and only BBImageToIcon calls DestroyIcon; the others stand alone.
Imports System.Drawing
Imports System.Windows.Forms

Public Class SYVERELConversion

    ''' <summary>
    ''' Never shown on screen; it parses the RTF and reports per-character formatting to GetHtml.
    ''' </summary>
    Dim _rtfSource As New RichTextBox

    Friend Property rtf() As String
        Get
            Return _rtfSource.Rtf
        End Get
        Set(ByVal value As String)
            _rtfSource.Rtf = value
        End Set
    End Property

    Friend ReadOnly Property html() As String
        Get
            Return GetHtml()
        End Get
    End Property

    ''' <summary>
    ''' Named colours give their lowercase name, so Red becomes "red". Other colours take Name,
    ''' which holds the ARGB value in hex; the last six digits drop the alpha, so "ff1a2b3c" becomes
    ''' "#1a2b3c".
    ''' </summary>
    Private Function HtmlColorFromColor(ByRef clr As System.Drawing.Color) As String

        Dim s As String = ""

        If clr.IsNamedColor = True Then
            s = clr.Name.ToLower
        Else
            s = clr.Name
            If s.Length > 6 Then
                s = s.Substring(s.Length - 6, 6)
            End If
            s = "#" & s
        End If

        Return s

    End Function

    ''' <summary>
    ''' Fills the CSS font shorthand slots in the order style, variant, weight, size/line-height,
    ''' family, and the unconditional "normal " is the variant. A bold 12pt Arial gives "normal
    ''' normal bold 12pt/normal Arial". The invariant culture keeps 10.5 as "10.5" under
    ''' comma-decimal locales.
    ''' </summary>
    Private Function HtmlFontStyleFromFont(ByRef fnt As System.Drawing.Font) As String

        Dim s As String = ""

        If fnt.Italic = True Then
            s &= "italic "
        Else
            s &= "normal "
        End If

        s &= "normal "

        If fnt.Bold = True Then
            s &= "bold "
        Else
            s &= "normal "
        End If
        s &= fnt.SizeInPoints.ToString(System.Globalization.CultureInfo.InvariantCulture) & "pt/normal "
        s &= fnt.FontFamily.Name

        Return s

    End Function

    ''' <summary>
    ''' Walks the text one character at a time and tracks four properties in the nesting order
    ''' colour span, background span, font span, then paragraph. When an outer property changes,
    ''' every element inside it is closed and reopened with the last known inner values, so the tags
    ''' stay balanced. At index 0 all four are opened once.
    ''' </summary>
    Private Function GetHtml() As String

        Dim LastAlign As HorizontalAlignment
        Dim LastColor As System.Drawing.Color
        Dim LastBack As System.Drawing.Color
        Dim LastFont As System.Drawing.Font
        Dim i As Int32

        Dim sReturn As String = "<div>"

        LastColor = Color.Black
        LastBack = Color.Black
        LastFont = _rtfSource.Font
        LastAlign = HorizontalAlignment.Left

        ' For empty text the loop body never runs, so no opening tags are written before the
        ' closing ones below.
        For i = 0 To _rtfSource.Text.Length - 1

            ' Selecting a single character makes the Selection properties describe exactly that
            ' character.
            _rtfSource.Select(i, 1)

            If i = 0 Then
                sReturn &= "<span style=""color:" & HtmlColorFromColor(_rtfSource.SelectionColor) & """>"
                LastColor = _rtfSource.SelectionColor
            ElseIf _rtfSource.SelectionColor <> LastColor Then
                ' Closes paragraph, font, background and colour in that order, then rebuilds the
                ' stack with the new colour on the outside.
                sReturn &= "</p></span></span></span>"
                sReturn &= "<span style=""color:" & HtmlColorFromColor(_rtfSource.SelectionColor) & """>"
                sReturn &= "<span style=""background-color:" & HtmlColorFromColor(LastBack) & """>"
                sReturn &= "<span style=""font:" & HtmlFontStyleFromFont(LastFont) & """>"
                sReturn &= "<p style=""text-align:" & LastAlign.ToString & """>"
                LastColor = _rtfSource.SelectionColor
            End If

            If i = 0 Then
                sReturn &= "<span style=""background-color:" & HtmlColorFromColor(_rtfSource.SelectionBackColor) & """>"
                LastBack = _rtfSource.SelectionBackColor
            ElseIf _rtfSource.SelectionBackColor <> LastBack Then
                sReturn &= "</p></span></span>"
                sReturn &= "<span style=""background-color:" & HtmlColorFromColor(_rtfSource.SelectionBackColor) & """>"
                sReturn &= "<span style=""font:" & HtmlFontStyleFromFont(LastFont) & """>"
                sReturn &= "<p style=""text-align:" & LastAlign.ToString & """>"
                LastBack = _rtfSource.SelectionBackColor
            End If

            If i = 0 Then
                sReturn &= "<span style=""font:" & HtmlFontStyleFromFont(_rtfSource.SelectionFont) & """>"
                LastFont = _rtfSource.SelectionFont
            ElseIf _rtfSource.SelectionFont.GetHashCode <> LastFont.GetHashCode Then
                sReturn &= "</p></span>"
                sReturn &= "<span style=""font:" & HtmlFontStyleFromFont(_rtfSource.SelectionFont) & """>"
                sReturn &= "<p style=""text-align:" & LastAlign.ToString & """>"
                LastFont = _rtfSource.SelectionFont
            End If

            If i = 0 Then
                sReturn &= "<p style=""text-align:" & _rtfSource.SelectionAlignment.ToString & """>"
                LastAlign = _rtfSource.SelectionAlignment
            ElseIf _rtfSource.SelectionAlignment <> LastAlign Then
                sReturn &= "</p>"
                sReturn &= "<p style=""text-align:" & _rtfSource.SelectionAlignment.ToString & """>"
                LastAlign = _rtfSource.SelectionAlignment
            End If

            ' Each character is escaped on its own before it is appended.
            sReturn &= _rtfSource.Text.Substring(i, 1).Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
        Next

        sReturn &= "</span>"
        sReturn &= "</span>"
        sReturn &= "</span>"

        sReturn &= "</p>"

        sReturn &= "</div>"

        ' Runs after escaping over the whole result, turning each LF from the box's text into a
        ' line break.
        sReturn = sReturn.Replace(Convert.ToChar(10), "<br />")

        Return sReturn

    End Function

    ''' <summary>
    ''' Appends vbNewLine after every item, including the last; an empty list returns Nothing.
    ''' </summary>
    Public Shared Function ListToString(ByVal ListIn As List(Of String)) As String
        Dim sOut As String = Nothing
        For Each s As String In ListIn
            sOut = sOut & s & vbNewLine
        Next
        Return sOut
    End Function

    ''' <summary>
    ''' ReadLine returns Nothing at the end, and a trailing newline adds no empty item, so text from
    ''' ListToString splits back into the same list.
    ''' </summary>
    Public Shared Function StringToList(ByVal StringIn As String) As List(Of String)
        Dim sTempList As New List(Of String)
        Dim sr As New System.IO.StringReader(StringIn)
        Dim s As String = ""
        Do
            s = sr.ReadLine
            If s IsNot Nothing Then
                sTempList.Add(s)
            End If
        Loop Until s Is Nothing
        sr.Close()
        Return sTempList
    End Function

    ''' <summary>
    ''' Splits on "/"; the normal order is day/month/year and the inverted order is year/month/day.
    ''' Fewer than three parts fall back to year 1000, month 1, day 1. Parts that form no valid date
    ''' fall back to the same values.
    ''' </summary>
    Public Shared Function ReturnDateFromString(ByVal StringIn As String, ByVal UseInvertFormat As Boolean) As Date
        Dim d, m, y As String
        Dim ds() As String = Split(StringIn, "/")
        Try
            If UseInvertFormat = True Then
                d = ds(2)
                m = ds(1)
                y = ds(0)
            Else
                d = ds(0)
                m = ds(1)
                y = ds(2)
            End If
        Catch ex As Exception
            d = 1
            m = 1
            y = 1000
        End Try
        Try
            Return New Date(y, m, d)
        Catch ex As Exception
            Return New Date(1000, 1, 1)
        End Try
    End Function

    ''' <summary>
    ''' Expects "family,size,style,a,r,g,b". The style field holds one flag: 0 regular, 1 bold, 2
    ''' italic, 4 underline, 8 strikeout. Any other code leaves iBold at zero, which is Regular.
    ''' </summary>
    Public Shared Function StringToFont(ByVal StringIn As String, Optional ByRef ColourOut As Color = Nothing) As Font

        Dim EffectString() As String = Split(StringIn, ",")
        Dim iBold As FontStyle

        Select Case EffectString(2).ToString
            Case 1
                iBold = FontStyle.Bold
            Case 2
                iBold = FontStyle.Italic
            Case 0
                iBold = FontStyle.Regular
            Case 8
                iBold = FontStyle.Strikeout
            Case 4
                iBold = FontStyle.Underline
        End Select

        ' Val yields a Double, and assigning it to an Integer rounds it, so a size of "12.5"
        ' becomes a whole number of points.
        Dim iSize As Integer = Val(EffectString(1))

        Dim f As New Font(EffectString(0), iSize, iBold)

        Try
            ' Fields 3 to 6 are read as alpha, red, green, blue; missing or out-of-range parts
            ' fall back to black.
            ColourOut = Color.FromArgb(Val(EffectString(3)), Val(EffectString(4)), Val(EffectString(5)), Val(EffectString(6)))
        Catch ex As Exception
            ColourOut = Drawing.Color.Black
        End Try


        Return f

    End Function

    ''' <summary>
    ''' Reads the "a,r,g,b" text that ColourToString writes; any parse or range failure returns
    ''' white.
    ''' </summary>
    Public Shared Function StringToColour(ByVal StringIn As String) As Color
        Try
            Dim ColourString() As String = Split(StringIn, ",")
            Return Color.FromArgb(Val(ColourString(0)), Val(ColourString(1)), Val(ColourString(2)), Val(ColourString(3)))
        Catch ex As Exception
            Return Color.White
        End Try
    End Function

    Public Shared Function ColourToString(ByVal ColourIn As Color) As String
        Dim sReturn As String
        sReturn = ColourIn.A & "," & ColourIn.R & "," & ColourIn.G & "," & ColourIn.B
        Return sReturn
    End Function

    Public Shared Function ReturnBooleanFromString(ByVal StringIn As String) As Boolean
        ' Only "true" in any letter case gives True; "yes" or "1" give False.
        If LCase(StringIn) = "true" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' OK, Yes and Retry fall into Case Else and give True.
    ''' </summary>
    Public Shared Function ReturnBooleanFromDialogResult(ByVal Result As System.Windows.Forms.DialogResult) As Boolean

        Select Case Result
            Case DialogResult.Abort
                Return False
            Case DialogResult.Cancel
                Return False
            Case DialogResult.Ignore
                Return False
            Case DialogResult.No
                Return False
            Case DialogResult.None
                Return False
            Case Else
                Return True
        End Select

    End Function

    Public Shared Function ReturnSizeUsingHeightAspectRatio(ByVal ImageIn As Image, ByVal SizeIn As Size) As Size

        'This forces a new width based on height keeping same aspect ratio
        Dim fScale As Double = ImageIn.Width / ImageIn.Height
        ' A 400×200 image has scale 2, so a requested height of 50 gives width 100; the height is
        ' kept.
        SizeIn.Width = CInt(SizeIn.Height * fScale)
        Return SizeIn

    End Function

    Public Shared Function ReturnIntegerFromByte(ByVal ByteIn As Byte) As Integer
        ' Goes through text and Val, so the result is the plain value 0 to 255.
        Return Val(ByteIn.ToString)
    End Function

    Public Shared Function ReturnByteFromInteger(ByVal int As Integer) As Byte
        ' CByte throws an OverflowException for values outside 0 to 255.
        Dim byt As Byte = CByte(int)
        Return byt
    End Function

    Public Shared Function ReturnSizeOfString(ByVal StringIn As String, ByVal Font As Font) As Size
        ' The 1×1 bitmap exists only to obtain a Graphics for measuring; the float size is rounded
        ' to whole pixels.
        Using b As Bitmap = New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(b)
                Dim sf As SizeF = g.MeasureString(StringIn, Font)
                Return New Size(sf.Width, sf.Height)
            End Using
        End Using
    End Function

    Public Shared Function DayOfWeekToStringName(ByVal DayOfWeek As DayOfWeek) As String
        Select Case DayOfWeek
            ' Compares DayOfWeek by its numeric value, and Case Else covers 6.
            Case 0
                Return "Sunday"
            Case 1
                Return "Monday"
            Case 2
                Return "Tuesday"
            Case 3
                Return "Wednesday"
            Case 4
                Return "Thursday"
            Case 5
                Return "Friday"
            Case Else
                Return "Saturday"
        End Select
    End Function

    Public Shared Function BBImageToIcon(ByVal ImageIn As Image) As Icon
        ' ImageIn must really be a Bitmap, or CType throws.
        Dim bitmap1 As Bitmap = CType(ImageIn, Bitmap)
        Dim hIcon As IntPtr = bitmap1.GetHicon()
        Dim icon1 As Icon
        Try
            ' Icon.FromHandle does not own hIcon, so the icon is cloned first; the Finally block
            ' then frees the unmanaged handle while the clone stays usable.
            Using tempIcon As Icon = Icon.FromHandle(hIcon)
                icon1 = CType(tempIcon.Clone(), Icon)
            End Using
        Finally
            DestroyIcon(hIcon)
        End Try
        Return icon1
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Each item is stored as its string form.
    ''' </summary>
    Public Shared Function ArrayListToListBox(ByVal ArrayIn As ArrayList) As ListBox
        Dim tempLB As New ListBox
        For iRecord = 0 To ArrayIn.Count - 1
            tempLB.Items.Add(Convert.ToString(ArrayIn(iRecord)))
        Next
        Return tempLB
    End Function

    Public Shared Function ListBoxToArrayList(ByVal ListBoxIn As ListBox) As ArrayList
        Dim ArrayOut As New ArrayList
        For iRecord = 0 To ListBoxIn.Items.Count - 1
            ArrayOut.Add(ListBoxIn.Items(iRecord))
        Next
        Return ArrayOut
    End Function

    ''' <summary>
    ''' Sorts through a hidden sorted ListBox, so the order is alphabetical by text ("10" comes
    ''' before "9") and the items come back as strings.
    ''' </summary>
    Public Shared Function SortedArrayList(ByVal ArrayIn As ArrayList) As ArrayList
        Dim LB As ListBox = ArrayListToListBox(ArrayIn)
        LB.Sorted = True
        Return ListBoxToArrayList(LB)
    End Function

    ''' <summary>
    ''' Clamps the value into Min..Max; for example, 15 with range 0 to 10 returns 10.
    ''' </summary>
    Public Shared Function LimitIntegerInRange(ByVal IntegerIn As Integer, ByVal Min As Integer, ByVal Max As Integer)
        If IntegerIn < Min Then
            Return Min
        ElseIf IntegerIn > Max Then
            Return Max
        Else
            Return IntegerIn
        End If
    End Function

    Public Shared Function AsciiByteToChar(ByVal b As Byte) As Char
        Dim ByteArray(0) As Byte
        ByteArray(0) = b
        'http://en.wikipedia.org/wiki/ASCII
        Dim ASCIEncal As System.Text.Encoding = System.Text.Encoding.ASCII
        Dim CharArray() As Char
        ' The ASCII encoding decodes bytes above 127 to "?".
        CharArray = ASCIEncal.GetChars(ByteArray)
        Return CharArray(0)
    End Function


End Class
