' Extends the RichTextBox with native Rich Edit features that the managed control does not expose,
' all reached by sending window messages through the P/Invoke declarations and structure layouts
' in this class. BeginUpdate and EndUpdate share a nesting counter and a saved event mask, so that
' a batch of edits runs with repainting and change notifications off and both come back only when
' the outermost call ends. Character effects such as shadow and emboss go through
' SetSelectionStyle, and paragraph alignment through the SelectionAlignment property. GetLinkData
' and GetLinkText split strings of the form text'(data) into their two parts.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Partial Public Class EVLEDEXCobraBackgroundRTB
    Inherits RichTextBox
    ''' <summary>
    ''' Event mask in force before the outermost BeginUpdate, saved so that EndUpdate can restore
    ''' it.
    ''' </summary>
    Private oldEventMask As System.Int32 = 0
    ''' <summary>
    ''' Nesting depth of BeginUpdate calls; only the change from 0 to 1 and back to 0 touches the
    ''' control.
    ''' </summary>
    Private updating As System.Int32 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Declared against user32's SendMessageA with pointer-sized arguments; SetSelectionStyle uses
    ''' it to pass a pointer to unmanaged CHARFORMAT2 memory.
    ''' </summary>
    Declare Function mciSendString Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Public Sub BeginUpdate()
        updating += 1

        ' Nested calls only raise the depth, so inner BeginUpdate/EndUpdate pairs inside a batch
        ' leave the saved mask untouched.
        If updating > 1 Then
            Return
        End If
        ' Setting the event mask to 0 turns off the control's notifications, and the message
        ' returns the previous mask, which is kept for EndUpdate.
        oldEventMask = CInt(SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.EM_SETEVENTMASK, 0, 0))
        ' WM_SETREDRAW with wParam 0 stops repainting until EndUpdate sends 1.
        SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.WM_SETREDRAW, 0, 0)
    End Sub

    ''' <summary>
    ''' Runs each time the window handle is created, including when it is recreated, so the
    ''' typography option is never lost with an old handle.
    ''' </summary>
    Protected Overloads Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)

        ' wParam is the option value and lParam the mask of options to change, so passing
        ' TO_ADVANCEDTYPOGRAPHY in both switches that one option on; Rich Edit needs it to display
        ' Justify alignment.
        SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.EM_SETTYPOGRAPHYOPTIONS, CHARFORMAT2.TO_ADVANCEDTYPOGRAPHY, CHARFORMAT2.TO_ADVANCEDTYPOGRAPHY)
    End Sub

    Public Sub EndUpdate()
        updating -= 1
        ' Calls must be paired with BeginUpdate; only the call that brings the depth back to 0
        ' restores redraw and the saved event mask.
        If updating > 0 Then
            Return
        End If
        SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.WM_SETREDRAW, 1, 0)
        ' Restored after redraw is back on, so that notifications raised by restoring the mask are
        ' not lost.
        SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.EM_SETEVENTMASK, 0, oldEventMask)

    End Sub

    ''' <summary>
    ''' Expects text'(data) followed by at least one more character, and returns data. For
    ''' "Go'(abc)#" the search starts at index 7, finds ")" there, prepends characters back to the
    ''' "(" at index 3 that follows "'", giving "abc)", and then drops the ")" to return "abc".
    ''' </summary>
    Friend Function GetLinkData(ByVal LinkIn As String) As String
        ' Starts one character before the end, so a ")" in the last position is not the one
        ' matched.
        Dim Index As Int32 = LinkIn.Length - 2
        ' Nothing concatenates as an empty string, so the first prepend gives a one-character
        ' string.
        Dim ReturnValue As String = Nothing

        While LinkIn(Index) <> ")"
            Index -= 1
        End While

        ' Both sides of And are evaluated each time, so a string without a "'(" pair before the
        ' ")" lets Index fall below zero and raises an exception.
        While Not (LinkIn(Index) = "(" And LinkIn(Index - 1) = "'")
            ReturnValue = LinkIn(Index) & ReturnValue
            Index -= 1
        End While

        ' Removes the ")" that the loop above added first.
        ReturnValue = ReturnValue.Substring(0, ReturnValue.Length - 1)

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns everything before the first "'(" pair; for "Go'(abc)#" this is "Go". If the pair
    ''' opens the string the result is Nothing, and a string without the pair runs past its end and
    ''' raises an exception.
    ''' </summary>
    Friend Function GetLinkText(ByVal LinkIn As String) As String
        Dim ReturnValue As String = Nothing
        Dim Index As Int32 = 0

        While Not (LinkIn(Index) = "'" And LinkIn(Index + 1) = "(")
            ReturnValue &= LinkIn(Index)
            Index += 1
        End While

        Return ReturnValue
    End Function
#Region "ShadowText"

    ''' <summary>
    ''' Values equal CFM_SHADOW (&amp;H400) and CFM_EMBOSS (&amp;H800); for these effects the effect
    ''' bit equals the mask bit, so the same value serves as both arguments of SetSelectionStyle.
    ''' </summary>
    Public Enum FormatStyle
        Shadow = 1024
        Emboss = 2048
    End Enum
    ''' <summary>
    ''' mask chooses which attributes change and effect gives their new on/off bits;
    ''' SetSelectionStyle(FormatStyle.Shadow, FormatStyle.Shadow) turns shadow on for the selection,
    ''' and SetSelectionStyle(FormatStyle.Shadow, 0) turns it off. Attributes outside the mask are
    ''' left as they are.
    ''' </summary>
    Public Sub SetSelectionStyle(ByVal mask As UInt32, ByVal effect As UInt32)
        Dim cf As CHARFORMAT2_STRUCT = New CHARFORMAT2_STRUCT()
        ' cbSize tells the control which structure version it is reading, so it must be the
        ' marshaled size and not a managed size.
        cf.cbSize = CUInt(Marshal.SizeOf(cf))
        cf.dwMask = mask
        cf.dwEffects = effect

        ' SCF_SELECTION applies the format to the current selection only.
        Dim wpar As New IntPtr(CHARFORMAT2.SCF_SELECTION)
        ' The structure is copied to unmanaged memory because the message takes a raw pointer in
        ' lParam; the block is freed right after the synchronous send.
        Dim lpar As System.IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(cf))
        Marshal.StructureToPtr(cf, lpar, False)

        Dim res As IntPtr = mciSendString(Me.Handle, CHARFORMAT2.EM_SETCHARFORMAT, wpar, lpar)
        ' Free the memory
        Marshal.FreeCoTaskMem(lpar)
    End Sub

#End Region
#Region "ParagraphAlign"
    ''' <summary>
    ''' Values 1 to 4 are the Rich Edit paragraph alignment codes, so they are cast straight to and
    ''' from PARAFORMAT.wAlignment.
    ''' </summary>
    Public Enum TextAlign
        Left = 1
        Right = 2
        Center = 3
        Justify = 4
    End Enum

    ''' <summary>
    ''' Integer overload used for messages whose arguments are plain numbers, such as redraw, event
    ''' mask and typography options.
    ''' </summary>
    <DllImport("user32", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Passing the PARAFORMAT ByRef marshals it both ways, so EM_GETPARAFORMAT can fill in the
    ''' fields that SelectionAlignment then reads.
    ''' </summary>
    <DllImport("user32", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As Integer, ByRef lp As PARAFORMAT) As Integer
    End Function
    ''' <summary>
    ''' Rectangle in twips as used by FORMATRANGE; field order gives the sequential native layout.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure CHARRANGE
        Public cpMin As Integer ' First character of range (0 for start of doc)
        Public cpMax As Integer ' Last character of range (-1 for end of doc)
    End Structure

    ''' <summary>
    ''' Argument layout for EM_FORMATRANGE (1081 = WM_USER + 57), which renders a character range
    ''' onto a device context.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure FORMATRANGE
        Public hdc As IntPtr 'Actual HDC to render to
        Public hdcTarget As IntPtr ' Target HDC (used for determining text formatting)

        Public rc As RECT 'Region of the HDC to render to (in twips)
        Public rcPage As RECT 'Whole region of the page (in twips)
        Public chrg As CHARRANGE 'Range of text to render
    End Structure

    ''' <summary>
    ''' Field order and sizes give the native CHARFORMAT2 layout sent by SetSelectionStyle;
    ''' reordering or resizing any field shifts every later field the control reads.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
   Friend Structure CHARFORMAT2_STRUCT
        Public cbSize As UInt32
        Public dwMask As UInt32
        Public dwEffects As UInt32
        Public yHeight As Int32
        Public yOffset As Int32
        Public crTextColor As Int32
        Public bCharSet As Byte
        Public bPitchAndFamily As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> _
        Public szFaceName() As Char
        Public wWeight As UInt16
        Public sSpacing As UInt16
        Public crBackColor As Integer ' Color.ToArgb() -> int
        Public lcid As Integer
        Public dwReserved As Integer
        Public sStyle As Int16
        Public wKerning As Int16
        Public bUnderlineType As Byte
        Public bAnimation As Byte
        Public bRevAuthor As Byte
        Public bReserved1 As Byte
    End Structure

    ''' <summary>
    ''' Holds only constants: message numbers, SCF flags and the CFE/CFM bits.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure CHARFORMAT2
        Friend Const WM_USER As Int32 = &H400
        Friend Const EM_GETCHARFORMAT As Int32 = WM_USER + 58
        ''' <summary>
        ''' WM_USER + 68 = &amp;H444.
        ''' </summary>
        Friend Const EM_SETCHARFORMAT As Int32 = WM_USER + 68

        Friend Const SCF_SELECTION As Int32 = &H1
        Friend Const SCF_WORD As Int32 = &H2
        Friend Const SCF_ALL As Int32 = &H4

        Friend Const CFE_BOLD As UInt32 = &H1
        Friend Const CFE_ITALIC As UInt32 = &H2
        Friend Const CFE_UNDERLINE As UInt32 = &H4
        Friend Const CFE_STRIKEOUT As UInt32 = &H8
        Friend Const CFE_PROTECTED As UInt32 = &H10
        Friend Const CFE_LINK As UInt32 = &H20
        Friend Const CFE_AUTOCOLOR As UInt32 = &H40000000 '    // NOTE: this corresponds to
        Friend Const CFE_SUBSCRIPT As UInt32 = &H10000 '       // CFE_SUPERSCRIPT in CHARFORMAT
        Friend Const CFE_SUPERSCRIPT As UInt32 = &H20000
        '                                                   // CFM_SMALLCAPS, CFM_ALLCAPS,
        '                                                   // CFM_HIDDEN, CFM_OUTLINE,
        '                                                   // CFM_SHADOW, CFM_EMBOSS,
        '                                                   // & CFM_IMPRINT in CFM

        ' (*wMask member*)
        Friend Const CFM_SMALLCAPS As Int32 = &H40 '     // (*see CFE_SMALLCAPS*)
        Friend Const CFM_ALLCAPS As Int32 = &H80 '       // Displayed by 3.0
        Friend Const CFM_HIDDEN As Int32 = &H100 '       // Hidden by 3.0
        Friend Const CFM_OUTLINE As Int32 = &H200 '      // (*see CFE_OUTLINE*)
        Friend Const CFM_SHADOW As Int32 = &H400 '       // (*see CFE_SHADOW*)
        Friend Const CFM_EMBOSS As Int32 = &H800 '       // (*see CFE_EMBOSS*)
        Friend Const CFM_IMPRINT As Int32 = &H1000 '     // (*see CFE_IMPRINT*)
        Friend Const CFM_DISABLED As Int32 = &H2000
        Friend Const CFM_REVISED As Int32 = &H4000

        Friend Const CFM_BACKCOLOR As Int32 = &H4000000
        Friend Const CFM_LCID As Int32 = &H2000000
        Friend Const CFM_UNDERLINETYPE As Int32 = &H800000 'Actually a bitmask with wasted space, no ?
        Friend Const CFM_WEIGHT As Int32 = &H400000
        Friend Const CFM_SPACING As Int32 = &H200000
        Friend Const CFM_KERNING As Int32 = &H100000
        Friend Const CFM_STYLE As Int32 = &H80000
        Friend Const CFM_ANIMATION As Int32 = &H40000
        Friend Const CFM_REVAUTHOR As Int32 = &H8000

        Friend Const CFM_BOLD As UInt32 = &H1
        Friend Const CFM_ITALIC As UInt32 = &H2
        Friend Const CFM_UNDERLINE As UInt32 = &H4
        Friend Const CFM_STRIKEOUT As UInt32 = &H8
        Friend Const CFM_PROTECTED As UInt32 = &H10
        Friend Const CFM_LINK As UInt32 = &H20
        Friend Const CFM_SIZE As UInt32 = &H80
        Friend Const CFM_COLOR As UInt32 = &H40000000
        Friend Const CFM_FACE As UInt32 = &H20000000
        Friend Const CFM_OFFSET As UInt32 = &H10000000
        Friend Const CFM_CHARSET As UInt32 = &H8000000
        ''' <summary>
        ''' &amp;H30000 is CFE_SUBSCRIPT or CFE_SUPERSCRIPT (&amp;H10000 or &amp;H20000), so either
        ''' mask covers both bits and setting one effect clears the other.
        ''' </summary>
        Friend Const CFM_SUBSCRIPT As UInt32 = &H30000 '// Superscript and subscript are 
        Friend Const CFM_SUPERSCRIPT As UInt32 = &H30000 '// mutually exclusive			 

        Friend Const CFU_UNDERLINENONE As Byte = &H0
        Friend Const CFU_UNDERLINE As Byte = &H1
        Friend Const CFU_UNDERLINEWORD As Byte = &H2  ' (* displayed as ordinary underline *)
        Friend Const CFU_UNDERLINEDOUBLE As Byte = &H3  ' (* displayed as ordinary underline *)
        Friend Const CFU_UNDERLINEDOTTED As Byte = &H4
        Friend Const CFU_UNDERLINEDASH As Byte = &H5
        Friend Const CFU_UNDERLINEDASHDOT As Byte = &H6
        Friend Const CFU_UNDERLINEDASHDOTDOT As Byte = &H7
        Friend Const CFU_UNDERLINEWAVE As Byte = &H8
        Friend Const CFU_UNDERLINETHICK As Byte = &H9
        Friend Const CFU_UNDERLINEHAIRLINE As Byte = &HA ' (* displayed as ordinary underline *)


        ''' <summary>
        ''' Message numbers written directly: 1081 is WM_USER + 57, &amp;H445 is WM_USER + 69, 1095
        ''' is WM_USER + 71 and &amp;H43D is WM_USER + 61.
        ''' </summary>
        Friend Const EM_FORMATRANGE As Integer = 1081
        Friend Const EM_SETEVENTMASK As Int32 = &H445
        Friend Const EM_SETPARAFORMAT As Int32 = 1095
        Friend Const EM_GETPARAFORMAT As Int32 = &H43D
        Friend Const EM_SETTYPOGRAPHYOPTIONS As Int32 = &H4CA

        Friend Const WM_SETREDRAW As Int32 = &HB

        Friend Const TO_ADVANCEDTYPOGRAPHY As Int32 = &H1

        ''' <summary>
        ''' Bit of PARAFORMAT.dwMask used by SelectionAlignment both to request the alignment and to
        ''' test whether it came back uniform.
        ''' </summary>
        Friend Const PFM_ALIGNMENT As Int32 = &H8
    End Structure

    ''' <summary>
    ''' Further PARAFORMAT dwMask bits, kept as constants only.
    ''' </summary>
    Friend Structure PARAGRAPHFORMAT
        Friend Const PFM_SPACEBEFORE As UInt32 = &H40
        Friend Const PFM_SPACEAFTER As UInt32 = &H80

        Friend Const PFM_STARTINDENT As UInt32 = &H1
        Friend Const PFM_RIGHTINDENT As UInt32 = &H2
        Friend Const PFM_OFFSET As UInt32 = &H4
        Friend Const PFM_TABSTOPS As UInt32 = &H10
        Friend Const PFM_NUMBERING As UInt32 = &H20
        Friend Const PFM_OFFSETINDENT As UInt32 = &H80

        ' // New for v2. Addded starting at RE 2.0
        Friend Const PFM_LINESPACING As UInt32 = &H100
        Friend Const PFM_STYLE As UInt32 = &H400
        Friend Const PFM_BORDER As UInt32 = &H800
        Friend Const PFM_SHADING As UInt32 = &H1000
        Friend Const PFM_NUMBERINGSTYLE As UInt32 = &H2000
        Friend Const PFM_NUMBERINGTAB As UInt32 = &H4000
        Friend Const PFM_NUMBERINGSTART As UInt32 = &H8000

        Friend Const PFM_RTLPARA As UInt32 = &H10000
        Friend Const PFM_KEEP As UInt32 = &H20000
        Friend Const PFM_KEEPNEXT As UInt32 = &H40000
        Friend Const PFM_PAGEBREAKBEFORE As UInt32 = &H80000
        Friend Const PFM_NOLINENUMBER As UInt32 = &H100000
        Friend Const PFM_NOWIDOWCONTROL As UInt32 = &H200000
        Friend Const PFM_DONOTHYPHEN As UInt32 = &H400000
        Friend Const PFM_SIDEBYSIDE As UInt32 = &H800000

        Friend Const PFM_TABLE As UInt32 = &H40000000
        Friend Const PFM_TEXTWRAPPINGBREAK As UInt32 = &H20000000
        Friend Const PFM_TABLEROWDELIMITER As UInt32 = &H10000000

        ' // New for v3. Added starting at RE 3.0
        Friend Const PFM_COLLAPSED As UInt32 = &H1000000
        Friend Const PFM_OUTLINELEVEL As UInt32 = &H2000000
        Friend Const PFM_BOX As UInt32 = &H4000000
        Friend Const PFM_RESERVED2 As UInt32 = &H8000000


    End Structure


    ''' <summary>
    ''' Includes the extended paragraph fields after rgxTabs, so its marshaled size is 188 bytes,
    ''' and that size set in cbSize makes the control treat it as the extended format.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure PARAFORMAT
        Public cbSize As Integer
        Public dwMask As UInt32
        Public wNumbering As Int16
        Public wReserved As Int16
        Public dxStartIndent As Int32
        Public dxRightIndent As Int32
        Public dxOffset As Int32
        Public wAlignment As Int16
        Public cTabCount As Int16
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> _
        Public rgxTabs() As System.Int32
        Public dySpaceBefore As Int32
        Public dySpaceAfter As Int32
        Public dyLineSpacing As Int32
        Public sStyle As Int16
        Public bLineSpacingRule As Byte
        Public bOutlineLevel As Byte
        Public wShadingWeight As Int16
        Public wShadingStyle As Int16
        Public wNumberingStart As Int16
        Public wNumberingStyle As Int16
        Public wNumberingTab As Int16
        Public wBorderSpace As Int16
        Public wBorderWidth As Int16
        Public wBorders As Int16

    End Structure



    ''' <summary>
    ''' Variant with pointer-sized indent and spacing fields, paired with the SendMessage overload
    ''' below that marshals it as a pointer.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Friend Structure PARAFORMAT2
        Public cbSize As Int32
        Public dwMask As Int32
        Public wNumbering As Int16
        Public wReserved As Int16
        Public dxStartIndent As IntPtr
        Public dxRightIndent As IntPtr
        Public dxOffset As IntPtr
        Public wAlignment As Int16
        Public cTabCount As Int16
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> _
        Public rgxTabs() As System.IntPtr
        Public dySpaceBefore As IntPtr
        Public dySpaceAfter As IntPtr
        Public dyLineSpacing As IntPtr
        Public sStyle As Int16
        Public bLineSpacingRule As Byte
        Public bOutlineLevel As Byte
        Public wShadingWeight As Int16
        Public wShadingStyle As Int16
        Public wNumberingStart As Int16
        Public wNumberingStyle As Int16
        Public wNumberingTab As Int16
        Public wBorderSpace As Int16
        Public wBorderWidth As Int16
        Public wBorders As Int16

    End Structure


    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Friend Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, _
    ByVal wParam As Integer, <[In](), Out(), MarshalAs(UnmanagedType.LPStruct)> _
        ByVal lParam As PARAFORMAT2) As IntPtr
    End Function
#End Region

    ''' <summary>
    ''' Hidden from the designer's property grid; each get or set sends a message to the current
    ''' handle.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property SelectionAlignment() As TextAlign
        Get
            Dim pf As PARAFORMAT
            pf = New PARAFORMAT()
            ' cbSize must be set before sending, or the control does not know how many bytes it
            ' may fill.
            pf.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(pf)
            ' The control clears PFM_ALIGNMENT in the returned dwMask when the selected paragraphs
            ' do not all share one alignment.
            Dim lRes As Integer = SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.EM_GETPARAFORMAT, CHARFORMAT2.SCF_SELECTION, pf)
            ' Check if all of the selection has same alignment
            If (pf.dwMask And CHARFORMAT2.PFM_ALIGNMENT) = 0 Then
                ' A mixed selection reports Left rather than any one paragraph's alignment.
                Return TextAlign.Left
            Else
                Dim selAlign As Integer = pf.wAlignment
                Return CType(selAlign, TextAlign)
            End If
        End Get
        Set(ByVal value As TextAlign)
            Dim pf2 As PARAFORMAT
            pf2 = New PARAFORMAT()
            pf2.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(pf2)
            ' Only the alignment bit is in the mask, so indents, tabs and spacing of the selected
            ' paragraphs stay as they are.
            pf2.dwMask = CHARFORMAT2.PFM_ALIGNMENT
            pf2.wAlignment = CShort(value)
            ' Applies to every paragraph the selection touches.
            Dim lRes As Integer = SendMessage(New HandleRef(Me, Handle), CHARFORMAT2.EM_SETPARAFORMAT, CHARFORMAT2.SCF_SELECTION, pf2)
        End Set
    End Property

End Class
