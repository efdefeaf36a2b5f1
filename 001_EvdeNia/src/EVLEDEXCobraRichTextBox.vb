Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Net.Mail

''' <summary>
''' Rich text editor control built on EVLEDEXCobraBackgroundRTB that keeps document side data as
''' plain strings beside the RTF. Bookmarks and macros are stored one per line in the form
''' text'(data)[position]. The parsers read the position backwards from the character before the
''' closing ']' up to '[', and the link text forwards up to "'(". The open and save routines carry
''' this data through the ObneTor serial classes, together with the header, footer and linked boxes.
''' ModifiedDocument tracks unsaved edits across all of it.
''' </summary>
<Description("Control by Sam Carter and Rennerex's Business Software Engineering, uses many extensive functions and routines provided by Sam Carter and by others. Inherits from the richtextbox. Also supports WBX, WUX, WEE and WWF Rennerex's Business file types.")>
Public Class EVLEDEXCobraRichTextBox
    Inherits EVLEDEXCobraBackgroundRTB
#Region "Definitions"
    ''' <summary>
    ''' Raised by the auto-read timer when the caret line reaches or passes the last line; the timer
    ''' is stopped and lCountPos reset to zero before it fires.
    ''' </summary>
    Public Event AutoReadHasReachedEndOfDocument()
    ''' <summary>
    ''' Raised after each auto-read tick that moved the caret to the start of the next line and
    ''' scrolled it into view.
    ''' </summary>
    Public Event AutoReadHasMovedDown()
    ''' <summary>
    ''' Raised from LinkInput for link data that starts with "return: ", carrying the text after
    ''' that eight-character prefix to the host.
    ''' </summary>
    Public Event ReturnLinkClicked(ByRef LinkData As String)
    ''' <summary>
    ''' Kind of stamp handed to the preview form and the printer together with PageStampText or
    ''' PageStampImage; also read from and written to WUX and WBX files.
    ''' </summary>
    Public Enum PageStampTypeFormat As Integer
        None = 0
        Text = 1
        Image = 2
    End Enum
    ''' <summary>
    ''' Backing store of DocumentMacros: macro link records in the same text'(macro:
    ''' script)[position] line format as the bookmarks. UpdateLinks and the link click handler read
    ''' the bookmarks and this string concatenated.
    ''' </summary>
    Private mDocumentMacros As String
    ''' <summary>
    ''' Backing store of RalvaTro: a script that RunMacros runs, that is offered for running after a
    ''' WBX or WUX file opens, and that is saved into those files.
    ''' </summary>
    Private internalScript As String
    ''' <summary>
    ''' Backing store of DocumentBookmarks, one record per line ending in vbCrLf. Each line must end
    ''' in ']' because every parser starts its position scan one character before the end of the
    ''' line.
    ''' </summary>
    Private DocBookmarks As String
    ''' <summary>
    ''' Shared by PageSetup, PrintFile, PrintPreview and PageSettingsForDocument, so page settings
    ''' chosen in one place apply to the others and are stored with WUX and WBX files.
    ''' </summary>
    Private PrintDocument1 As New Printing.PrintDocument
    ''' <summary>
    ''' Used by the parameterless Print; PrintFile declares a local dialog with the same name, which
    ''' hides this field inside that method.
    ''' </summary>
    Private PrintDialog1 As New PrintDialog
    Private PageSetupDialog1 As New PageSetupDialog
    ''' <summary>
    ''' Path of the last opened or saved file, cleared by NewFile; exposed as
    ''' CurrentDocumentFilepath and used to prefill the save dialog's folder and name.
    ''' </summary>
    Private mCurrentPath As String
    ''' <summary>
    ''' Keyboard form toggled by ShowOnScreenKeyboard, which makes a fresh instance each time it
    ''' shows one.
    ''' </summary>
    Private OSK As New PRILANEXOnScreenKeyboard
    ''' <summary>
    ''' Columns read from the linked record file. Their titles fill the value selector, and
    ''' MailMerge_MergeAndMail offers them when the user picks the email column.
    ''' </summary>
    Private cList As New List(Of ObneTor.SYVERELStructures.BBSColumn)
    ''' <summary>
    ''' Pairs the merge routines use to substitute another value for a record cell. Reset when a
    ''' database is linked or unlinked, and edited through MailMerge_ReplaceValuesAutomatically.
    ''' </summary>
    Private replaceWords As New List(Of SYVERELStructures.BBSDualString)
    ''' <summary>
    ''' Filled while a WUX or WBX file opens; SaveBBFile passes it to SaveWUXFile through
    ''' StickyEncryptSettings.
    ''' </summary>
    Private mUsesStickyEncrypt As Boolean = False
    ''' <summary>
    ''' True from a key going down until the CursorShow timer fires one second after the last key
    ''' press or release.
    ''' </summary>
    Private mTyping As Boolean
    ''' <summary>
    ''' Line index that the auto-read timer last moved the caret to; reset to zero once the end of
    ''' the document is reached.
    ''' </summary>
    Private lCountPos As Integer
    Private mAlwaysReadOnly As Boolean
    ''' <summary>
    ''' Remembers the choice made in Debug: 0 means not yet asked, 1 means run in the external
    ''' interpreter, 2 means run in process. Later calls skip the question.
    ''' </summary>
    Private useInterpreter As Integer
#End Region

#Region "Constants"
    ''' <summary>
    ''' Hidden marker that PasteLink writes before and after each link. TextSearchForLink finds
    ''' links by pairs of it, and LinkExtrahieren strips it from clicked link text.
    ''' </summary>
    Private Const mLinkDecorator As String = "@@##@@"
    ''' <summary>
    ''' Scale applied to print bounds before they go into the RECT structures; for example, a margin
    ''' edge of 100 becomes 1440.
    ''' </summary>
    Const AnInch As Double = 14.4
#End Region

#Region "Events"

    ''' <summary>
    ''' Raised by the mail merge routines once they finish. Linking passes the record file path and
    ''' merging passes the output folder.
    ''' </summary>
    Public Event MailMerge_DatabaseLinked(ByVal Filename As String)
    Public Event MailMerge_DatabaseUnlinked()
    Public Event MailMerge_Merged(ByVal Filepath As String)
    Public Event MailMerge_ValueInserted()
    Public Event MailMerge_Mailed()

#End Region

#Region "Speech"
    Private c As New SYVERELSpeech
#End Region

#Region "Timers"
    ''' <summary>
    ''' One-second timer restarted on every key press and key release; its tick shows the cursor and
    ''' clears mTyping.
    ''' </summary>
    Private WithEvents CursorShow As New Timer
    ''' <summary>
    ''' Auto-read timer started and stopped by PauseOrResumeAutoRead; each tick moves the caret down
    ''' one line.
    ''' </summary>
    Private WithEvents AutoScrollReadDocument As New Timer
#End Region

#Region "Script Settings"

    <Category("Script Control"), Description("Gets or sets whether the script formatter class should consider case sensitivity or not")>
    Public Property ScriptFormatterCaseSensitive As Boolean

    ''' <summary>
    ''' Keyword list for SetToScriptFormat, split on the three-character token |&amp;|. For example,
    ''' "If|&amp;|Then" gives the two keywords If and Then, and an empty string gives a single empty
    ''' keyword.
    ''' </summary>
    <Description("Gets or sets the list that is used to create keywords. Seperated with a |&|"), Category("Script Control")>
    Public Property ScriptKeywords As String

    ''' <summary>
    ''' The script colours are passed in a fixed order to SetTextToScriptRTF by SetToScriptFormat.
    ''' Changing one affects only the next formatting call, not text already coloured.
    ''' </summary>
    <Description("Gets or sets the fore colour in scripts for <>"), Category("Script Control")>
    Public Property ScriptForeColourPointedBracket As Color = Color.LightBlue

    <Description("Gets or sets the fore colour in scripts for """""), Category("Script Control")>
    Public Property ScriptForeColourSpeechMark As Color = Color.Red

    <Description("Gets or sets the fore colour in scripts for keywords"), Category("Script Control")>
    Public Property ScriptForeColourKeyWord As Color = Color.Purple

    <Description("Gets or sets the fore colour in scripts for non keywords"), Category("Script Control")>
    Public Property ScriptForeColourDefault As Color = Color.Black

    <Description("Gets or sets the fore colour in scripts for {}"), Category("Script Control")>
    Public Property ScriptForeColourBraces As Color = Color.Black

    <Description("Gets or sets the fore colour in scripts for []"), Category("Script Control")>
    Public Property ScriptForeColourSquareBrackets As Color = Color.Cyan

    <Description("Gets or sets the fore colour in scripts for comments"), Category("Script Control")>
    Public Property ScriptForeColourComments As Color = Color.Green

#End Region

#Region "Dialog Settings"
    ''' <summary>
    ''' Used by the BB dialogs that Debug and InsertEditImage show. The input boxes for section
    ''' bookmarks, macros and TextArt use their own fixed colours instead.
    ''' </summary>
    <Description("Describes the colour of the background in any BBDialogs"), Category("Appearance")>
    Public Property DialogBackColour As Color = Color.FromArgb(255, 51, 51, 51)

    <Description("Describes the colour of the foreground in any BBDialogs"), Category("Appearance")>
    Public Property DialogForeColour As Color = Color.White
#End Region

#Region "Linked Controls"

    ''' <summary>
    ''' Every linked control is optional: each use either checks for Nothing first or sits inside a
    ''' Try, so the editor still runs with none of them set. The style buttons are only written, by
    ''' UpdateStyleFaceButtons, and never read.
    ''' </summary>
    Private _LinkedBoldButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedBoldButton() As ToolStripButton
        Get
            Return _LinkedBoldButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedBoldButton = value
        End Set
    End Property

    ''' <summary>
    ''' Cleared by NewFile, refilled from bookmark data when a WBX or WUX file opens, and rebuilt by
    ''' SmartMark. Its OutputBookmarks is saved with WUX and WBX files. The section bookmark inserts
    ''' do nothing while it is unset.
    ''' </summary>
    Private _LinkedBookmarkViewer As EVLEDEXCobraBookmarkViewer

    <Category("Linked Controls")>
    Public Property LinkedBookmarkViewer() As EVLEDEXCobraBookmarkViewer
        Get
            Return _LinkedBookmarkViewer
        End Get
        Set(ByVal value As EVLEDEXCobraBookmarkViewer)
            _LinkedBookmarkViewer = value
        End Set
    End Property

    Private _LinkedCenterAlignButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedCenterAlignButton() As ToolStripButton
        Get
            Return _LinkedCenterAlignButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedCenterAlignButton = value
        End Set
    End Property

    ''' <summary>
    ''' Refilled with the names of the installed font families whenever this control's visibility
    ''' changes.
    ''' </summary>
    Private _LinkedFontComboBox As ToolStripComboBox

    <Category("Linked Controls")>
    Public Property LinkedFontComboBox() As ToolStripComboBox
        Get
            Return _LinkedFontComboBox
        End Get
        Set(ByVal value As ToolStripComboBox)
            _LinkedFontComboBox = value
        End Set
    End Property

    ''' <summary>
    ''' Footer RTF is saved and loaded with WUX, WBX and WEE files and copied into the preview and
    ''' the printer. NewFile empties it.
    ''' </summary>
    Private _LinkedFooter As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedFooter() As RichTextBox
        Get
            Return _LinkedFooter
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedFooter = value
        End Set
    End Property

    ''' <summary>
    ''' Header RTF travels the same way as the footer. PrintPreview also uses its plain text as the
    ''' print document's name.
    ''' </summary>
    Private _LinkedHeader As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedHeader() As RichTextBox
        Get
            Return _LinkedHeader
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedHeader = value
        End Set
    End Property

    Private _LinkedItalicButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedItalicButton() As ToolStripButton
        Get
            Return _LinkedItalicButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedItalicButton = value
        End Set
    End Property

    Private _LinkedJustifyButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedJustifyButton() As ToolStripButton
        Get
            Return _LinkedJustifyButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedJustifyButton = value
        End Set
    End Property

    Private _LinkedLeftAlignButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedLeftAlignButton() As ToolStripButton
        Get
            Return _LinkedLeftAlignButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedLeftAlignButton = value
        End Set
    End Property

    Private _LinkedRightAlignButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedRightAlignButton() As ToolStripButton
        Get
            Return _LinkedRightAlignButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedRightAlignButton = value
        End Set
    End Property

    Private _LinkedStrikeoutButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedStrikeoutButton() As ToolStripButton
        Get
            Return _LinkedStrikeoutButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedStrikeoutButton = value
        End Set
    End Property

    Private _LinkedUnderlineButton As ToolStripButton

    <Category("Linked Controls")>
    Public Property LinkedUnderlineButton() As ToolStripButton
        Get
            Return _LinkedUnderlineButton
        End Get
        Set(ByVal value As ToolStripButton)
            _LinkedUnderlineButton = value
        End Set
    End Property

    ''' <summary>
    ''' The seven QuicWord boxes map, in order, to bcfn1 to bcfn7 on open and BQ1 to BQ7 on save.
    ''' The two orders must stay aligned, or values move between boxes after a round trip.
    ''' </summary>
    Private _LinkedQuicWordBox1 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox1() As TextBox
        Get
            Return _LinkedQuicWordBox1
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox1 = value
        End Set
    End Property

    Private _LinkedQuicWordBox2 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox2() As TextBox
        Get
            Return _LinkedQuicWordBox2
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox2 = value
        End Set
    End Property

    Private _LinkedQuicWordBox3 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox3() As TextBox
        Get
            Return _LinkedQuicWordBox3
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox3 = value
        End Set
    End Property

    Private _LinkedQuicWordBox4 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox4() As TextBox
        Get
            Return _LinkedQuicWordBox4
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox4 = value
        End Set
    End Property

    Private _LinkedQuicWordBox5 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox5() As TextBox
        Get
            Return _LinkedQuicWordBox5
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox5 = value
        End Set
    End Property

    Private _LinkedQuicWordBox6 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox6() As TextBox
        Get
            Return _LinkedQuicWordBox6
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox6 = value
        End Set
    End Property

    Private _LinkedQuicWordBox7 As TextBox
    <Category("Linked Controls")>
    Public Property LinkedQuicWordBox7() As TextBox
        Get
            Return _LinkedQuicWordBox7
        End Get
        Set(ByVal value As TextBox)
            _LinkedQuicWordBox7 = value
        End Set
    End Property

    Private _LinkedSummaryTextBox As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedSummaryTextBox() As RichTextBox
        Get
            Return _LinkedSummaryTextBox
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedSummaryTextBox = value
        End Set
    End Property

    Private _LinkedAuthorTextBox As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedAuthorTextBox() As RichTextBox
        Get
            Return _LinkedAuthorTextBox
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedAuthorTextBox = value
        End Set
    End Property

    Private _LinkedCopyrightTextBox As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedCopyrightTextBox() As RichTextBox
        Get
            Return _LinkedCopyrightTextBox
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedCopyrightTextBox = value
        End Set
    End Property

    Private _LinkedDetailsTextBox As RichTextBox

    <Category("Linked Controls")>
    Public Property LinkedDetailsTextBox() As RichTextBox
        Get
            Return _LinkedDetailsTextBox
        End Get
        Set(ByVal value As RichTextBox)
            _LinkedDetailsTextBox = value
        End Set
    End Property

    Private _LinkedSummaryLabel As Label

    <Category("Linked Controls")>
    Public Property LinkedSummaryLabel() As Label
        Get
            Return _LinkedSummaryLabel
        End Get
        Set(ByVal value As Label)
            _LinkedSummaryLabel = value
        End Set
    End Property

    Private _LinkedAuthorLabel As Label

    <Category("Linked Controls")>
    Public Property LinkedAuthorLabel() As Label
        Get
            Return _LinkedAuthorLabel
        End Get
        Set(ByVal value As Label)
            _LinkedAuthorLabel = value
        End Set
    End Property

    Private _LinkedCopyrightLabel As Label

    <Category("Linked Controls")>
    Public Property LinkedCopyrightLabel() As Label
        Get
            Return _LinkedCopyrightLabel
        End Get
        Set(ByVal value As Label)
            _LinkedCopyrightLabel = value
        End Set
    End Property

    Private _LinkedDetailsLabel As Label

    <Category("Linked Controls")>
    Public Property LinkedDetailsLabel() As Label
        Get
            Return _LinkedDetailsLabel
        End Get
        Set(ByVal value As Label)
            _LinkedDetailsLabel = value
        End Set
    End Property

    ''' <summary>
    ''' Supplies the title, subtitle and section font lists that SmartMark compares against each
    ''' line's font.
    ''' </summary>
    Private _LinkedSpecialSetupList As EVLEDEXSpecialSetupList
    <Category("Linked Controls")>
    Public Property LinkedSpecialSetupList As EVLEDEXSpecialSetupList
        Get
            Return _LinkedSpecialSetupList
        End Get
        Set(ByVal value As EVLEDEXSpecialSetupList)
            _LinkedSpecialSetupList = value
        End Set
    End Property

    ''' <summary>
    ''' Mail merge reads one top-level node per record, with one child per column in the same order
    ''' as the value selector's items. The merge routines that use it show a message and stop unless
    ''' both this and the selector are set.
    ''' </summary>
    Private _LinkedMailMergeTreeViewer As TreeView
    <Category("Linked Controls")>
    Public Property LinkedMailMergeTreeViewer As TreeView
        Get
            Return _LinkedMailMergeTreeViewer
        End Get
        Set(ByVal value As TreeView)
            _LinkedMailMergeTreeViewer = value
        End Set
    End Property

    Private _LinkedMailMergeValueSelector As ComboBox
    <Category("Linked Controls")>
    Public Property LinkedMailMergeValueSelector As ComboBox
        Get
            Return _LinkedMailMergeValueSelector
        End Get
        Set(ByVal value As ComboBox)
            _LinkedMailMergeValueSelector = value
        End Set
    End Property

#End Region

#Region "Properties"

    ''' <summary>
    ''' Reset to "000" by NewFile; WUX and WBX files carry it in and out, and this class never
    ''' changes it otherwise.
    ''' </summary>
    Private _TypeFormatString As String = "000"

    <Category("Rennerex's Business")>
    <Description("Allows additional data to be stored about the document")>
    <Browsable(False)>
    Public Property TypeFormatString As String
        Get
            Return _TypeFormatString
        End Get
        Set(ByVal value As String)
            _TypeFormatString = value
        End Set
    End Property

    ''' <summary>
    ''' Applied only when ReadOnly changes while AlwaysReadOnly is set.
    ''' </summary>
    Private _ReadOnlyCursor As Windows.Forms.Cursor = Cursors.IBeam

    <Category("Rennerex's Business")>
    Public Property ReadOnlyCursor() As Windows.Forms.Cursor
        Get
            Return _ReadOnlyCursor
        End Get
        Set(ByVal value As Windows.Forms.Cursor)
            _ReadOnlyCursor = value
        End Set
    End Property

    ''' <summary>
    ''' Made the active context menu by SelectionChanged, and when visibility changes, whenever the
    ''' selection is not an embedded object.
    ''' </summary>
    Private _StandardContextMenuStrip As ContextMenuStrip

    <Category("Rennerex's Business")>
    Public Property StandardContextMenuStrip() As ContextMenuStrip
        Get
            Return _StandardContextMenuStrip
        End Get
        Set(ByVal value As ContextMenuStrip)
            _StandardContextMenuStrip = value
        End Set
    End Property

    ''' <summary>
    ''' Becomes the active context menu when the selection is an embedded object, such as a pasted
    ''' image.
    ''' </summary>
    Private _ObjectContextMenuStrip As ContextMenuStrip

    <Category("Rennerex's Business")>
    Public Property ObjectContextMenuStrip() As ContextMenuStrip
        Get
            Return _ObjectContextMenuStrip
        End Get
        Set(ByVal value As ContextMenuStrip)
            _ObjectContextMenuStrip = value
        End Set
    End Property

    ''' <summary>
    ''' When true, NewFile, OpenBBFile and SaveBBFile write the title of the hosting form; if the
    ''' control is not on a form, the error is swallowed.
    ''' </summary>
    Private _AutomaticallySetWindowName As Boolean
    <Description("If true, this automatically sets the name of the window to Untitled Document when the new routine is called and the name of the file when opened or saved"), Category("Rennerex's Business")>
    Public Property AutomaticallySetWindowName As Boolean
        Get
            Return _AutomaticallySetWindowName
        End Get
        Set(ByVal value As Boolean)
            _AutomaticallySetWindowName = value
        End Set
    End Property

    ''' <summary>
    ''' When true, saving a WUX file captures the control's screen area as a bitmap and stores it
    ''' with the file; otherwise no image is passed.
    ''' </summary>
    Private _SaveDocumentPreview As Boolean = False

    <Category("Rennerex's Business")>
    Public Property SaveDocumentPreview() As Boolean
        Get
            Return _SaveDocumentPreview
        End Get
        Set(ByVal value As Boolean)
            _SaveDocumentPreview = value
        End Set
    End Property

    ''' <summary>
    ''' Setting it true forces ReadOnly on at once; setting it false leaves ReadOnly as it is. The
    ''' ReadOnlyChanged handler, NewFile and OpenBBFile keep ReadOnly on while it is set.
    ''' </summary>
    <Category("Rennerex's Business")>
    Public Property AlwaysReadOnly() As Boolean
        Get
            Return mAlwaysReadOnly
        End Get
        Set(ByVal value As Boolean)
            mAlwaysReadOnly = value
            If value Then
                Me.ReadOnly = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' When set, the mouse entering forces both scroll bars on and the mouse leaving removes them.
    ''' The bars are not removed until the first time the mouse leaves.
    ''' </summary>
    Private _AutoHideScrollbars As Boolean = False

    <Category("Rennerex's Business")>
    Public Property AutoHideScrollbars As Boolean
        Get
            Return _AutoHideScrollbars
        End Get
        Set(ByVal value As Boolean)
            _AutoHideScrollbars = value
        End Set
    End Property
    ''' <summary>
    ''' When true, scripts in opened files and macro links run without a confirmation box.
    ''' </summary>
    Private _IgnoreRalvaTroWarnings As Boolean = False

    <Category("Rennerex's Business")>
    Public Property IgnoreRalvaTroWarnings As Boolean
        Get
            Return _IgnoreRalvaTroWarnings
        End Get
        Set(ByVal value As Boolean)
            _IgnoreRalvaTroWarnings = value
        End Set
    End Property
    ''' <summary>
    ''' True by default, so web links open without asking. In LinkInput drive paths still prompt; in
    ''' the click handler they do not.
    ''' </summary>
    Private _IgnoreLinkWarnings As Boolean = True

    <Category("Rennerex's Business")>
    Public Property IgnoreLinkWarnings As Boolean
        Get
            Return _IgnoreLinkWarnings
        End Get
        Set(ByVal value As Boolean)
            _IgnoreLinkWarnings = value
        End Set
    End Property

    ''' <summary>
    ''' Unsaved-changes flag. Editing routines and key releases set it; NewFile, OpenBBFile and
    ''' SaveBBFile clear it; the Modified property reads it.
    ''' </summary>
    Private _ModifiedDocument As Boolean = False
    <Category("Rennerex's Business")>
    Friend Property ModifiedDocument As Boolean
        Get
            Return _ModifiedDocument
        End Get
        Set(ByVal value As Boolean)
            _ModifiedDocument = value
        End Set
    End Property

    ''' <summary>
    ''' The page stamp image, text and type are copied into the preview form and the printer, and
    ''' are stored in WUX and WBX files. NewFile does not reset them.
    ''' </summary>
    Private _PageStampImage As Image
    <Category("Rennerex's Business")>
    Public Property PageStampImage As Image
        Get
            Return _PageStampImage
        End Get
        Set(ByVal value As Image)
            _PageStampImage = value
        End Set
    End Property

    Private _PageStampText As String
    <Category("Rennerex's Business")>
    Public Property PageStampText As String
        Get
            Return _PageStampText
        End Get
        Set(ByVal value As String)
            _PageStampText = value
        End Set
    End Property

    Private _PageStampType As PageStampTypeFormat
    <Category("Rennerex's Business")>
    Public Property PageStampType As PageStampTypeFormat
        Get
            Return _PageStampType
        End Get
        Set(ByVal value As PageStampTypeFormat)
            _PageStampType = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the printer and to WUX and WBX files; NewFile leaves it unchanged.
    ''' </summary>
    Private _ShowPageNumbers As Boolean
    <Category("Rennerex's Business")>
    Public Property ShowPageNumbers As Boolean
        Get
            Return _ShowPageNumbers
        End Get
        Set(ByVal value As Boolean)
            _ShowPageNumbers = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and replaces the shared PrintDocument's default page settings, so opening a WBX file
    ''' can fill them and saving can store them.
    ''' </summary>
    <Browsable(False), Category("Rennerex's Business")>
    Public Property PageSettingsForDocument As System.Drawing.Printing.PageSettings
        Get
            Return PrintDocument1.DefaultPageSettings
        End Get
        Set(ByVal value As System.Drawing.Printing.PageSettings)
            PrintDocument1.DefaultPageSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the name part of the current path, so C:\Docs\a.wux gives a.wux. Returns Nothing
    ''' when no path is set or the path cannot be parsed.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property ShortenedFilename As String
        Get
            Try
                Dim fInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(CurrentDocumentFilepath)
                Return fInfo.Name
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property Typing As Boolean
        Get
            Return mTyping
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property UsesStickyEncrypt As Boolean
        Get
            Return mUsesStickyEncrypt
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property CurrentDocumentFilepath As String
        Get
            Return mCurrentPath
        End Get
    End Property

    ''' <summary>
    ''' Document script text. It is set by AttachRalvaTro and by opening files, cleared by NewFile,
    ''' and run by RunMacros.
    ''' </summary>
    <Browsable(False)>
    Public Property RalvaTro As String
        Set(value As String)
            internalScript = value
        End Set
        Get
            Return internalScript
        End Get
    End Property

    <Browsable(False)>
    Friend Property DocumentBookmarks As String
        Set(value As String)
            DocBookmarks = value
        End Set
        Get
            Return DocBookmarks
        End Get
    End Property

    ''' <summary>
    ''' Macro link records written by InsertMSI. On a link click, lines whose link text matches hand
    ''' their data to LinkInput.
    ''' </summary>
    <Browsable(False), Description("Defines any macros that should be read on the selected file when opened")>
    <Category("Rennerex's Business")>
    Public Property DocumentMacros As String
        Set(value As String)
            mDocumentMacros = value
        End Set
        Get
            Return mDocumentMacros
        End Get
    End Property

    ''' <summary>
    ''' Index just past the selection; for example, start 5 and length 3 give 8. Equals
    ''' SelectionStart when nothing is selected.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property SelectionEnd As Integer
        Get
            Return SelectionStart + SelectionLength
        End Get
    End Property

    ''' <summary>
    ''' Passes straight through to the base property; the declaration only changes the attributes it
    ''' shows with.
    ''' </summary>
    <Category("Rennerex's Business")>
    Public Shadows Property DetectUrls As Boolean
        Set(value As Boolean)
            MyBase.DetectUrls = value
        End Set
        Get
            Return MyBase.DetectUrls
        End Get
    End Property

    ''' <summary>
    ''' Reports no changes while the text is empty, whatever ModifiedDocument holds; otherwise
    ''' returns that flag rather than the base control's own state.
    ''' </summary>
    <Browsable(False)>
    Public Shadows ReadOnly Property Modified As Boolean
        Get
            If Text = Nothing Or Text = "" Then Return False
            Return ModifiedDocument
        End Get
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Returns the 1-based line index of the caret as GetLineFromCharIndex counts it, so the caret
    ''' on the first line gives 1.
    ''' </summary>
    Public Function ApproximateLineCountToPosition() As Integer
        Return Me.GetLineFromCharIndex(SelectionStart) + 1
    End Function

    ''' <summary>
    ''' Replaces the selection with a link of the same text and records the bookmark line
    ''' text'(LinkTo)[start]. The start is read after the selection is cleared, so it is where the
    ''' link text goes back in. A later click on that text finds the record and passes LinkTo to
    ''' LinkInput.
    ''' </summary>
    Public Sub CreateHyperLink(ByVal LinkTo As String)
        Dim l As String = Me.SelectedText
        Me.SelectedText = ""
        DocumentBookmarks += l & "'(" & LinkTo & ")[" & CStr(Me.SelectionStart) & "]" & vbCrLf
        InsertLink(l, Me.SelectionStart)
    End Sub

    ''' <summary>
    ''' Splits the text before the caret on single spaces, so "one two " gives 3 and an empty prefix
    ''' gives 1. Newlines do not separate words, and two spaces in a row count an extra word.
    ''' </summary>
    Public Function ApproximateWordCountToPosition() As Integer
        Dim l As String() = Split(Me.Text.Substring(0, SelectionStart), " ")
        Return l.Length
    End Function

    ''' <summary>
    ''' Passes the same value as mask and effect to GetSelectionStyle, so the result is 1 when the
    ''' bit is on across the selection, 0 when it is off, and -1 when the returned mask lacks the
    ''' bit.
    ''' </summary>
    Public Function GetSelectionLink() As Int32
        Return GetSelectionStyle(&H20UI, &H20UI)
    End Function

    ''' <summary>
    ''' Copies the selected plain text into a scratch RichTextBox so that Lines splits it the way
    ''' the control does.
    ''' </summary>
    Public Function GetSelectedLines() As Array
        Dim myLineArray As New RichTextBox
        myLineArray.Text = Me.SelectedText
        Return myLineArray.Lines
    End Function

    ''' <summary>
    ''' Adds up line lengths without counting line breaks and returns the 0-based index of the first
    ''' line whose running total reaches the caret. For lines "ab" and "cd", caret 2 gives 0 and
    ''' caret 3 gives 1. If the caret is past every total, the line count is returned.
    ''' </summary>
    Public Function GetCurrentLineNumber() As Integer
        Dim CharacterCount As Integer
        For LineIndex As Integer = 0 To Lines.Count - 1
            CharacterCount = CharacterCount + Lines(LineIndex).Length
            If SelectionStart <= CharacterCount Then
                Return LineIndex
            End If
        Next
        Return Lines.Count
    End Function

    Public Function GetFirstCharacterNumberFromActualLine(ByVal ActualLineNumber As Integer) As Integer
        Dim CharacterCount As Integer
        For LineIndex As Integer = 0 To ActualLineNumber
            CharacterCount = CharacterCount + Lines(LineIndex).Length
        Next
        Return CharacterCount
    End Function

    ''' <summary>
    ''' Shows each line in turn in a message box; any exception ends the listing without a message.
    ''' </summary>
    Public Sub ListAllLines()
        Try
            For LineIndex As Integer = 0 To Lines.Count
                MsgBox(Lines(LineIndex), , )
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies a CHARFORMAT2 block into unmanaged memory, has the control fill it with the
    ''' selection's format, and reads it back. The result is -1 if mask is not fully present in
    ''' dwMask; otherwise it is 1 or 0, depending on whether every bit of effect is set in
    ''' dwEffects. For example, mask and effect &amp;H20 with dwMask &amp;H20 and dwEffects &amp;H21
    ''' give 1.
    ''' </summary>
    Public Function GetSelectionStyle(ByVal mask As UInt32, ByVal effect As UInt32) As Integer

        ' Create an CHARFORMAT2 structure to work with.
        Dim cf As New CHARFORMAT2_STRUCT

        ' The structure records its own marshalled size before it is copied out, which tells the
        ' control which format structure it is filling.
        cf.cbSize = CType(Runtime.InteropServices.Marshal.SizeOf(cf), UInt32)
        cf.szFaceName = New Char(31) {}

        ' Pointer to the structure (will be set soon).
        Dim wpar As New System.IntPtr(1)
        Dim lpar As System.IntPtr

        ' Allocate some space in the internal RichTextBoxes memory by directly 
        ' sending a EM_GETCHARFORMAT message with a null lParam to the control.
        lpar = _
             System.Runtime.InteropServices.Marshal.AllocCoTaskMem( _
                 System.Runtime.InteropServices.Marshal.SizeOf(cf))

        ' Convert the cf structure to the win32 lParam using the
        ' Marshal class.
        System.Runtime.InteropServices.Marshal.StructureToPtr( _
                 cf, lpar, False)

        ' Send the EM_GETCHARFORMAT message.
        Dim res As IntPtr

        ' Message 1082 goes to this control's handle with wpar 1 and the block at lpar. The
        ' control writes the format into that same block, so it has to be read back before the
        ' memory is freed.
        res = mciSendString(Me.Handle, _
                1082, wpar, lpar)

        ' Convert the lParam memory to the CHARFORMAT2 structure.
        cf = CType( _
                 System.Runtime.InteropServices.Marshal.PtrToStructure( _
                     lpar, GetType(CHARFORMAT2_STRUCT)), _
                 CHARFORMAT2_STRUCT)

        Dim state As Integer

        ' Determine style state
        If (cf.dwMask And mask) = mask Then

            If (cf.dwEffects And effect) = effect Then
                state = 1
            Else
                state = 0
            End If

        Else
            state = -1
        End If

        ' Free the allocated memory on the Heap.
        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(lpar)

        Return state

    End Function

    ''' <summary>
    ''' Renders characters charFrom to charTo onto the page's device context inside the margins, and
    ''' returns the value the control reports for the first character that did not fit. A PrintPage
    ''' handler can pass that back as charFrom for the next page.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, _
        ByVal charTo As Integer, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        As Integer

        ' Calculate the cursor position in the text.
        Dim cr As New CHARRANGE
        ' Character range to render; the caller picks charTo, for example the text length, to
        ' allow as much as fits on the page.
        cr.cpMin = charFrom
        cr.cpMax = charTo
        ' These must be translated into twips and account for margins.
        Dim rc As New RECT

        ' PrintPageEventArgs bounds are in hundredths of an inch, and multiplying by AnInch scales
        ' them; a top margin of 100 becomes 1440.
        rc.Top = CInt(e.MarginBounds.Top * AnInch)
        rc.Bottom = CInt(e.MarginBounds.Bottom * AnInch)
        rc.Left = CInt(e.MarginBounds.Left * AnInch)
        rc.Right = CInt(e.MarginBounds.Right * AnInch)

        Dim rcPage As New RECT
        rcPage.Top = CInt(e.PageBounds.Top * AnInch)
        rcPage.Bottom = CInt(e.PageBounds.Bottom * AnInch)
        rcPage.Left = CInt(e.PageBounds.Left * AnInch)
        rcPage.Right = CInt(e.PageBounds.Right * AnInch)

        'We get the pointer’s value of the associated Graphics object.
        Dim lhdc As IntPtr = e.Graphics.GetHdc()

        ' hdc and hdcTarget both get the printer's HDC, so layout is measured on the same device
        ' it is drawn on.
        Dim fr As New FORMATRANGE

        fr.chrg = cr
        fr.hdc = lhdc
        fr.hdcTarget = lhdc
        fr.rc = rc
        fr.rcPage = rcPage

        Dim renderUnmanagedMem, wpar, lpar As IntPtr

        wpar = IntPtr.Zero

        ' At the call, lpar carries the flag in the wParam position and the unmanaged block goes
        ' in the lParam position, while wpar receives the return value.
        lpar = New System.IntPtr(1)

        renderUnmanagedMem = IntPtr.Zero

        ' The structure is copied into unmanaged memory because the control reads it through a
        ' pointer; the copy is freed once the call returns, and the HDC is then released.
        renderUnmanagedMem = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(fr))

        Runtime.InteropServices.Marshal.StructureToPtr(fr, renderUnmanagedMem, False)


        ' Sends the actual EM_FORMATRANGE message to paint the
        ' control's content. The wpar is specifically set to 1
        ' i.e. should paint text. However for setting the
        ' printing margins, the wpar is set to 0.

        wpar = mciSendString(Me.Handle, 1081, lpar, _
            renderUnmanagedMem)


        'Freeing the memory
        Runtime.InteropServices.Marshal.FreeCoTaskMem(renderUnmanagedMem)

        'Release HDC and restore saved device context
        e.Graphics.ReleaseHdc(lhdc)
        Return wpar.ToInt32

    End Function

    ''' <summary>
    ''' Builds a preview form and returns it without showing it. Background, stamp settings and this
    ''' control are handed over, and the header and footer RTF are copied into fresh controls, so
    ''' the preview does not share state with the linked boxes. If no header is linked, the Try
    ''' swallows the error and the print document keeps its old name.
    ''' </summary>
    Public Function PrintPreview(ByVal IconIn As Icon) As Form
        Dim pView As New PRILANEXPrintPreviewDocument
        pView.mDocumentBackgroundColor = BackColor

        pView.mPageStamp = PageStampType
        pView.mPageStampImage = PageStampImage
        pView.mPageStampText = PageStampText
        pView.Document = Me
        Try
            pView.HeaderRTB = New EVLEDEXCobraRichTextBox With {.Rtf = LinkedHeader.Rtf}
            pView.mHeaderFont = LinkedHeader.Font
            PrintDocument1.DocumentName = LinkedHeader.Text
        Catch ex As Exception

        End Try
        Try
            pView.FooterRTB = New EVLEDEXCobraRichTextBox With {.Rtf = LinkedFooter.Rtf}
            pView.mFooterFont = LinkedFooter.Font
        Catch ex As Exception

        End Try
        ' This is set on the shared PrintDocument, so it still applies to later printing through
        ' PrintFile.
        PrintDocument1.OriginAtMargins = True
        pView.PrintDocument1 = PrintDocument1
        pView.Icon = IconIn
        pView.Text = "Print Preview"
        Return pView
    End Function

    ''' <summary>
    ''' Edits the shared PrintDocument's printer and page settings; cancelling the dialog leaves
    ''' them unchanged.
    ''' </summary>
    Public Sub PageSetup()
        Dim pSettings As Printing.PageSettings
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pSettings = PageSetupDialog1.PageSettings

            PrintDocument1.DefaultPageSettings = pSettings
        End If
    End Sub

    Public Sub SpellChecker()
        Dim s As New SYVERELSpellingChecker
        s.SpellCheckerWithDialog(Me)
    End Sub

    ''' <summary>
    ''' Acts on the data part of a clicked bookmark or macro link. FValue is characters 1 and 2 of
    ''' the lowered string, so "c:\x" gives ":\", which marks a local path; strings shorter than
    ''' three characters leave it empty. Web addresses and paths are started as processes, "macro: "
    ''' data is a runFile request or a script, "return: " data is raised to the host, and anything
    ''' else is read as a character position.
    ''' </summary>
    Private Sub LinkInput(ByVal FString As String)
        Dim FValue As String = ""
        Try
            FValue = LCase(FString).Substring(1, 2)
        Catch ex As Exception
            FValue = ""
        End Try
        If FString.StartsWith("http://") Or FValue = ":\" Or LCase(FString).StartsWith("www.") Then
            Try
                ' Drive paths always ask before starting, even when link warnings are turned off.
                If IgnoreLinkWarnings = True AndAlso Not FValue = ":\" Then
                    Process.Start(FString)
                Else
                    If MsgBox("Warning: A link clicked takes you to a location with the address: " + vbCrLf + vbCrLf + FString + vbCrLf + vbCrLf + "Are you sure you want to proceed to this address?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Process.Start(FString)
                    End If
                End If
            Catch ex As Exception
                ' Any failure to start the process, such as a missing file or an unknown scheme,
                ' produces the same message.
                MsgBox("File or resource no longer exists", MsgBoxStyle.Information)
            End Try
        Else
            If FString.StartsWith("macro: ") Then
                ' Strips the seven-character "macro: " prefix, so "macro: runFile docs\a.wux"
                ' leaves "runFile docs\a.wux".
                Dim MacroString As String = FString.Substring(7, FString.Length - 7)
                If MacroString.StartsWith("runFile ") Then
                    ' Strips "runFile " (eight characters). A path starting with "docs\" is
                    ' rebased on the user's Documents folder by dropping its first four
                    ' characters, so "docs\a.wux" becomes the Documents path followed by "\a.wux".
                    Dim pFilename As String = MacroString.Substring(8, MacroString.Length - 8)
                    If pFilename.StartsWith("docs\") Then
                        pFilename = My.Computer.FileSystem.SpecialDirectories.MyDocuments + pFilename.Substring(4, pFilename.Length - 4)
                    End If
                    ' OpenBBFile starts by calling NewFile, so the document holding the clicked
                    ' link is replaced without any prompt.
                    OpenBBFile(pFilename)
                Else
                    If IgnoreRalvaTroWarnings OrElse MessageBox.Show("The link you have clicked runs the following macro:" + vbCrLf + vbCrLf + MacroString + vbCrLf + vbCrLf + "Would you like to run it?", "MelriDex", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        ' Any other macro text goes to the interpreter. The text it returns is
                        ' shown unless it is empty or is the fixed success message.
                        Dim Executer As New RalvaTro.RalvaTroInterpreter
                        Dim Run As String = Executer.RunMacros(MacroString)
                        If Not Run = Nothing Then
                            If Not Run = "Started application successfully" Then
                                MsgBox(Run)
                            End If
                        End If
                    End If
                End If
            ElseIf FString.StartsWith("return: ") Then
                RaiseEvent ReturnLinkClicked(FString.Substring(8, FString.Length - 8))
            Else


                ' Val reads leading digits, so "120" scrolls to character 120, and data that is
                ' not numeric scrolls to 0.
                Dim sPos As Integer = Val(FString)
                Me.Select(sPos, 0)
                Me.ScrollToCaret()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unchecks whichever alignment buttons are linked. The justify check comes last because a
    ''' missing justify button ends the method early.
    ''' </summary>
    Private Sub ResetAllAlignments()
        Try
            If LinkedLeftAlignButton Is Nothing Then
            Else
                LinkedLeftAlignButton.Checked = False
            End If
            If LinkedCenterAlignButton Is Nothing Then
            Else
                LinkedCenterAlignButton.Checked = False
            End If
            If LinkedRightAlignButton Is Nothing Then
            Else
                LinkedRightAlignButton.Checked = False
            End If
            If LinkedJustifyButton Is Nothing Then Exit Sub
            LinkedJustifyButton.Checked = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recolours the whole document by passing its RTF, font, keyword list and script colours to
    ''' SetTextToScriptRTF, then restores the old selection. The control is read-only while the RTF
    ''' is replaced. A control that is already read-only is not recoloured, but it is still marked
    ''' modified.
    ''' </summary>
    Public Sub SetToScriptFormat()

        Dim sPos As Integer = SelectionStart
        ' The selection is captured before the rewrite because assigning Rtf resets it.
        Dim sLen As Integer = SelectionEnd - SelectionStart

        If Me.ReadOnly = False Then
            Me.ReadOnly = True
            Dim pScriptKeyWords As New List(Of String)
            Dim KeywordParts() As String = Split(ScriptKeywords, "|&|")
            For Each Keyword As String In KeywordParts
                pScriptKeyWords.Add(Keyword)
            Next
            Rtf = SYVERELTextFunctions.SetTextToScriptRTF(Me.Rtf, Me.Font, ScriptForeColourDefault, ScriptForeColourComments, ScriptForeColourSpeechMark, ScriptForeColourPointedBracket, ScriptForeColourBraces, ScriptForeColourSquareBrackets, ScriptForeColourKeyWord, pScriptKeyWords, ScriptFormatterCaseSensitive)
            Me.ReadOnly = False
        End If

        ModifiedDocument = True

        Me.Select(sPos, sLen)

    End Sub

    ''' <summary>
    ''' Shows a print dialog bound to the shared PrintDocument and prints. On a duplex printer the
    ''' user chooses duplex, simplex, or Cancel, which prints nothing. Any exception is reported in
    ''' a message box.
    ''' </summary>
    Private Sub PrintFile()

        Try
            ' Show the dialog and report the result.
            Dim PrintDialog1 As New PrintDialog
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' If the printer supports duplexing, use it.
                If PrintDocument1.PrinterSettings.CanDuplex Then
                    Select Case MsgBox("Your printer supports duplex. " & vbCrLf & vbCrLf & "Would you like to enable duplex printing?", MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Yes
                            ' The duplex choice stays on the shared PrintDocument, so later prints
                            ' keep it.
                            PrintDocument1.PrinterSettings.Duplex = Drawing.Printing.Duplex.Vertical
                            PrintDocument1.Print()
                        Case MsgBoxResult.No
                            PrintDocument1.Print()
                    End Select
                Else
                    PrintDocument1.Print()
                End If
            End If

        Catch ex As Exception
            MsgBox("Print failed an resulted in the following message: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the file as RTF into a scratch control and keeps only its plain text as the document
    ''' script. LoadFile without a stream type expects RTF and throws for other content.
    ''' </summary>
    Public Sub AttachRalvaTro(ByVal Filename As String)
        Dim sector As New RichTextBox
        sector.LoadFile(Filename)
        RalvaTro = sector.Text
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' On each pass, Find searches the whole text again with the chosen options; the first match is
    ''' selected from the returned index and replaced. The loop ends when nothing is found or after
    ''' TextLength + 1 passes. Because every pass restarts from the beginning, replacement text that
    ''' still contains FindText is matched again.
    ''' </summary>
    Public Overloads Sub ReplaceAll(ByVal MatchCase As Boolean, ByVal WholeWord As Boolean, ByVal FindText As String, ByVal ReplaceText As String)
        Dim Found As Integer
        For Attempt As Integer = 0 To Me.TextLength
            If MatchCase Then
                If WholeWord Then
                    Found = Me.Find(FindText, RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord)
                Else
                    Found = Me.Find(FindText, RichTextBoxFinds.MatchCase)
                End If
            Else
                If WholeWord Then
                    Found = Me.Find(FindText, RichTextBoxFinds.WholeWord)
                Else
                    Found = Me.Find(FindText)
                End If
            End If
            If Found < 0 Then
                Exit Sub
            Else
                ' The match is selected from the index Find returns, since Mono's Find does not select it.
                Me.Select(Found, FindText.Length)
                ' Assigning SelectedText replaces the match in place and takes on the formatting
                ' at that point.
                Me.SelectedText = ReplaceText
                ModifiedDocument = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads lines of the form "find|replacement" and runs a whole-word, case-insensitive
    ''' ReplaceAll for each. Text after a second "|" is ignored, and a line without "|" throws.
    ''' </summary>
    Public Sub ConvertSmilies(ByVal Location As String)
        Dim Rea As New StringReader(My.Computer.FileSystem.ReadAllText(Location))
        Dim line As String = ""
        Do
            line = Rea.ReadLine
            If line IsNot Nothing Then
                With line
                    Dim lineS() As String = .Split("|"c)
                    ReplaceAll(False, True, lineS(0), lineS(1))
                End With
            End If
        Loop Until line Is Nothing
        Rea.Close()
    End Sub

    ''' <summary>
    ''' Replaces the control's content with the HTML markup produced from the current RTF, so the
    ''' markup itself becomes the visible plain text.
    ''' </summary>
    Public Sub ConvertToHtml()
        Dim EVLEDEX As New SYVERELConversion
        EVLEDEX.rtf = Rtf
        Text = EVLEDEX.html
    End Sub

    ''' <summary>
    ''' Records a bookmark whose data is a target position, then writes the selected text back over
    ''' itself as a link. A later click passes that number to LinkInput, which scrolls there. For
    ''' "Intro" selected at 40 with target 900, the record is Intro'(900)[40].
    ''' </summary>
    Public Sub CreateDocumentBookmark(DocumentBookmarkPosition As Integer)
        DocumentBookmarks += SelectedText & "'(" & CStr(DocumentBookmarkPosition) & ")[" & CStr(SelectionStart) & "]" & vbCrLf
        InsertLink(SelectedText, Me.SelectionStart)
    End Sub

    ''' <summary>
    ''' Writes the selection back as its own RTF with the last three characters replaced by " \page
    ''' }", putting a page break after the selected content. Any failure is ignored.
    ''' </summary>
    Public Sub CreatePageBreak()
        Try
            Dim str As String = Mid(SelectedRtf, 1, Len(SelectedRtf) - 3)
            SelectedRtf = str + " \page }"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Focuses the control and sends Ctrl+Shift+X as keystrokes, leaving the work to whatever
    ''' handles that shortcut. The document is marked modified even when nothing changes.
    ''' </summary>
    Public Overloads Sub CutSpecial()
        MyBase.Select()
        SendKeys.Send("^+X")
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Sends Ctrl+Shift+C in the same way; copying also marks the document modified.
    ''' </summary>
    Public Overloads Sub CopySpecial()
        MyBase.Select()
        SendKeys.Send("^+C")
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Sends Ctrl+Shift+V in the same way; clipFormat plays no part in what is pasted.
    ''' </summary>
    Public Overloads Sub PasteSpecial(Optional ByVal clipFormat As DataFormats.Format = Nothing)
        MyBase.Select()
        SendKeys.Send("^+V")
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Capitalises the first character of each ". "-separated piece of the selection. Each step
    ''' selects one character and moves on by the piece length plus 2 for the separator, so for "hi.
    ''' yo" at position 10 it uppercases positions 10 and 14.
    ''' </summary>
    Public Sub CorrectCasing()
        Try
            Dim str() As String = Split(SelectedText, ". ")
            Dim SentenceStart As Integer = SelectionStart

            For l As Integer = 0 To str.Length - 1
                Try
                    Me.Select(SentenceStart, 1)
                    SentenceStart = SentenceStart + str(l).Length + 2
                    SelectedText = UCase(SelectedText)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
            MsgBox("An error occured here when trying to correct the casing.", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a one-pixel-high bitmap five pixels narrower than the control, fills it with the
    ''' background colour, paints the chosen colour over all but its last ten pixels, and pastes it
    ''' at the caret. For a control 400 wide, that is a 395-pixel bitmap with a 385-pixel line.
    ''' </summary>
    Public Sub DrawLine()
        Dim ColorBox As New Windows.Forms.ColorDialog
        If ColorBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim bm As New Bitmap(Me.Width - 5, 1)
            Dim Brush1 As New SolidBrush(BackColor)
            Dim Brush2 As SolidBrush
            Dim bmGrfx As Graphics = Graphics.FromImage(bm)
            bmGrfx.FillRectangle(Brush1, New Rectangle(0, 0, bm.Width, 1))
            Dim Img As Image = bm
            Brush2 = New SolidBrush(ColorBox.Color)
            bmGrfx.FillRectangle(Brush2, New Rectangle(0, 0, bm.Width - 10, 1))
            bm.MakeTransparent(Color.FromArgb(255, 0, 0, 211))
            PasteImage(bm, False)
        End If
    End Sub

    ''' <summary>
    ''' Runs the document text as a script. On the first call, if the external interpreter is
    ''' installed, the user chooses between running it there, from tempbr.txt saved as plain text in
    ''' the current directory, and running it in process with ControlConsole as the console.
    ''' useInterpreter keeps the choice. After an in-process run, choosing to run again calls Debug
    ''' with no console, and FaultyLines is then set from the outermost run's output.
    ''' </summary>
    Public Sub Debug(Optional ByRef FaultyLines As String = Nothing, Optional ControlConsole As RichTextBox = Nothing)
        Dim output As String = Nothing

        If useInterpreter = 0 Then


            If BBMBBSoftware.CheckMelriDex2011InterpreterInstalled() Then
                If SYVERELDisplays.BBMsgBox("The procedure can be run using the Script Interpreter which has been found on this system. Doing this will run the script as a seperate process, which will allow it to run faster. It may also be easier to stop." & vbCrLf & vbCrLf & "Would you like to run it in the interpreter?", DialogForeColour, DialogBackColour, "MelriDex Script Interpreter", True, True, False, Nothing, False, FormStartPosition.CenterScreen) = Windows.Forms.DialogResult.OK Then
                    useInterpreter = 1
                    SaveFile("tempbr.txt", RichTextBoxStreamType.PlainText)
                    BBMBBSoftware.RunMelriDex2011Interpreter("tempbr.txt")
                Else
                    useInterpreter = 2
                    Dim running As New RalvaTro.RalvaTroInterpreter
                    running.RunMacroInProceduralMode(Me.Text, output, ControlConsole)
                    If SYVERELDisplays.BBMsgBox("The procedure is completed. Would you like to run it again?", DialogForeColour, DialogBackColour, "MelriDex Script Interpreter", True, True, False, Nothing, False, FormStartPosition.CenterScreen) = Windows.Forms.DialogResult.OK Then
                        Debug()
                    End If
                End If
            Else
                useInterpreter = 2
                Dim running As New RalvaTro.RalvaTroInterpreter
                running.RunMacroInProceduralMode(Me.Text, output, ControlConsole)
                If SYVERELDisplays.BBMsgBox("The procedure is completed. Would you like to run it again?", DialogForeColour, DialogBackColour, "MelriDex Script Interpreter", True, True, False, Nothing, False, FormStartPosition.CenterScreen) = Windows.Forms.DialogResult.OK Then
                    Debug()
                End If
            End If

        ElseIf useInterpreter = 1 Then
            SaveFile("tempbr.txt", RichTextBoxStreamType.PlainText)
            BBMBBSoftware.RunMelriDex2011Interpreter("tempbr.txt")

        Else
            Dim running As New RalvaTro.RalvaTroInterpreter
            running.RunMacroInProceduralMode(Me.Text, output, ControlConsole)
            If SYVERELDisplays.BBMsgBox("The procedure is completed. Would you like to run it again?", DialogForeColour, DialogBackColour, "MelriDex Script Interpreter", True, True, False, Nothing, False, FormStartPosition.CenterScreen) = Windows.Forms.DialogResult.OK Then
                Debug()
            End If
        End If

        FaultyLines = output
    End Sub

    ''' <summary>
    ''' Opens the macro editor modally with this control as its sender.
    ''' </summary>
    Public Sub EditMacros()
        Dim macroEditor As New PRILANEXEditMacros
        macroEditor.SenderControl = Me
        macroEditor.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only when an embedded object is selected. It saves the clipboard image, copies the
    ''' selection so it can be read back as an image, and lets InsertEditImage edit it and paste it
    ''' over the selection. Afterwards it restores the saved image, and the error from restoring an
    ''' empty clipboard is swallowed.
    ''' </summary>
    Public Sub EditSelectedImage()
        If SelectionType = RichTextBoxSelectionTypes.Object Then
            Dim ClipboardImage As Image = Nothing
            Try
                ClipboardImage = Clipboard.GetImage
            Catch ex As Exception

            End Try
            Me.Copy()
            InsertEditImage(Clipboard.GetImage)
            Try
                Clipboard.SetImage(ClipboardImage)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the raw bookmark records to the file, overwriting it; ImportDocumentBookmarks reads
    ''' the same format back.
    ''' </summary>
    Public Sub ExportDocumentBookmarks(ByVal Filename As String)
        Dim replaceString As String = DocumentBookmarks
        My.Computer.FileSystem.WriteAllText(Filename, replaceString, False)
    End Sub

    ''' <summary>
    ''' Colours characters from SelectionStart through SelectionEnd inclusive on a copy of the
    ''' document. Each channel moves by its difference divided by SelectionLength per character,
    ''' clamped to 0..255. For red going from 0 to 200 over four selected characters, the five
    ''' characters touched get 0, 50, 100, 150 and 200. The copy's RTF then replaces the document's.
    ''' </summary>
    Public Sub GradientText(ByVal Color1 As System.Drawing.Color, ByVal Color2 As Color)
        Try
            Dim Rb As New EVLEDEXCobraRichTextBox
            Rb.Rtf = Rtf
            Dim sPos As Integer = SelectionStart
            Dim ePos As Integer = SelectionEnd
            Dim IterateR As Single
            Dim IterateG As Single
            Dim IterateB As Single

            Dim InvertR As Boolean
            Dim InvertG As Boolean
            Dim InvertB As Boolean

            If Color1.R > Color2.R Then
                IterateR = ((Color1.R - Color2.R) / SelectionLength)
                InvertR = True
            Else
                IterateR = ((Color2.R - Color1.R) / SelectionLength)
                InvertR = False
            End If

            If Color1.G > Color2.G Then
                IterateG = ((Color1.G - Color2.G) / SelectionLength)
                InvertG = True
            Else
                IterateG = ((Color2.G - Color1.G) / SelectionLength)
                InvertG = False
            End If
            If Color1.B > Color2.B Then
                IterateB = ((Color1.B - Color2.B) / SelectionLength)
                InvertB = True
            Else
                IterateB = ((Color2.B - Color1.B) / SelectionLength)
                InvertB = False
            End If

            Dim CurrentR As Single = Color1.R
            Dim CurrentG As Single = Color1.G
            Dim CurrentB As Single = Color1.B

            Dim ColorN As Color

            ' The loop includes the character at SelectionEnd, so the final colour lands on the
            ' character just past the selection.
            For l As Integer = sPos To ePos
                Rb.Select(l, 1)
                If CurrentR > 255 Then
                    CurrentR = 255
                ElseIf CurrentR < 0 Then
                    CurrentR = 0
                End If
                If CurrentG > 255 Then
                    CurrentG = 255
                ElseIf CurrentG < 0 Then
                    CurrentG = 0
                End If
                If CurrentB > 255 Then
                    CurrentB = 255
                ElseIf CurrentB < 0 Then
                    CurrentB = 0
                End If
                ColorN = Color.FromArgb(255, CurrentR, CurrentG, CurrentB)
                Rb.SelectionColor = ColorN
                If InvertR Then
                    CurrentR = CurrentR - IterateR
                Else
                    CurrentR = CurrentR + IterateR
                End If
                If InvertG Then
                    CurrentG = CurrentG - IterateG
                Else
                    CurrentG = CurrentG + IterateG
                End If
                If InvertB Then
                    CurrentB = CurrentB - IterateB
                Else
                    CurrentB = CurrentB + IterateB
                End If
            Next

            Rtf = Rb.Rtf
            ModifiedDocument = True
        Catch ex As Exception
            MsgBox("There were errors in the calculation which resulted in a failed attempt to gradient the text", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every bookmark record, adding ValueToIncrement to each stored position at or after
    ''' CharacterPosition, so records can follow text inserted before them. With CharacterPosition
    ''' 50 and increment 3, [40] stays while [50] and [60] become [53] and [63]. Macro records are
    ''' not touched.
    ''' </summary>
    Public Sub IncrementAllDocumentBookmarksByValue(ByVal CharacterPosition As Integer, ByVal ValueToIncrement As Integer)
        Dim str As String = DocumentBookmarks, line As String = Nothing
        If str = Nothing Then Exit Sub
        Dim Rea As New StringReader(str)

        Dim readLine As String = ""
        Dim FinalValue As String = Nothing
        Dim lT As Integer
        Do
            readLine = Rea.ReadLine
            If readLine IsNot Nothing Then
                lT = readLine.Length - 2
                FinalValue = Nothing
                ' Scans backwards from the character before the closing ']' until '[' and builds
                ' the number in reading order; a line without '[' runs the index below zero and
                ' throws.
                Do While Not readLine.Chars(lT) = "["
                    FinalValue = CStr(readLine.Chars(lT)) + FinalValue
                    lT -= 1
                Loop
                If Val(CharacterPosition) > Val(FinalValue) Then
                    line += readLine.Substring(0, lT) + "[" + CStr(Val(FinalValue)) + "]" + vbCrLf
                Else
                    line += readLine.Substring(0, lT) + "[" + CStr(Val(FinalValue) + ValueToIncrement) + "]" + vbCrLf
                End If
            End If
        Loop Until readLine Is Nothing
        Rea.Close()
        DocumentBookmarks = line
    End Sub

    ''' <summary>
    ''' Pastes the image returned by the edit dialog through PasteImage, so it is scaled down to fit
    ''' the control.
    ''' </summary>
    Public Sub InsertEditImage(ByVal EditImage As Image)
        PasteImage(SYVERELDisplays.BBEditImageDialog(DialogForeColour, DialogBackColour, EditImage), False)
    End Sub

    ''' <summary>
    ''' Inserts the RTF built by the equation dialog at the selection; cancelling inserts nothing.
    ''' </summary>
    Public Sub InsertEquation()
        Dim EquationMaker As New PRILANEXEquations()
        If EquationMaker.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.SelectedRtf = EquationMaker.GetEquation()
            EquationMaker.Close()
            ModifiedDocument = True
        End If
    End Sub

    Overloads Sub InsertLink(ByVal text As String)
        InsertLink(text, Me.SelectionStart)
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Setting SelectionStart keeps the current selection length, so text replaces that many
    ''' characters from position; callers that want a pure insert clear the selection first, as
    ''' CreateHyperLink does. The inserted text is then marked as a link and the caret is left after
    ''' it. A position outside 0 to the text length throws.
    ''' </summary>
    Overloads Sub InsertLink(ByVal text As String, ByVal position As Integer)

        ' Validate the position parameter.
        If (position < 0 OrElse position > Me.Text.Length) Then
            Throw New ArgumentOutOfRangeException("position")
        End If

        Me.SelectionStart = position

        Me.SelectedText = text

        Me.Select(position, text.Length)

        Me.SetSelectionLink(True)

        ' Remove selection from link text.
        Me.Select(position + text.Length, 0)
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Marks the current selection as a link without inserting text and without storing a record,
    ''' so a click on it reaches LinkInput only if some bookmark or macro record has the same link
    ''' text.
    ''' </summary>
    Public Sub InsertAutoLink()


        Dim position As Integer = SelectionStart

        ' Validate the position parameter.
        If (position < 0 OrElse position > Me.Text.Length) Then
            Throw New ArgumentOutOfRangeException("position")
        End If

        Me.SelectionStart = position

        Me.SetSelectionLink(True)

        ModifiedDocument = True
    End Sub

    Overloads Sub InsertLink(ByVal text As String, ByVal hyperlink As String)

        InsertLink(text, hyperlink, Me.SelectionStart)
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Inserts text followed by hidden "#" and hyperlink as one RTF fragment, then marks text, '#'
    ''' and hyperlink as a link; LinkExtrahieren later splits the clicked text on '#'. The selection
    ''' length counts the hidden characters, so "Go" with "abc" selects 2 + 3 + 1 = 6 characters.
    ''' </summary>
    Overloads Sub InsertLink(ByVal text As String, ByVal hyperlink As String, ByVal position As Integer)

        ' Validate the position parameter.
        If (position < 0 OrElse position > Me.Text.Length) Then
            Throw New ArgumentOutOfRangeException("position")
        End If

        Me.SelectionStart = position

        ' Set the text property of the current selection.
        Me.SelectedRtf = "{\rtf1\ansi " & text & "\v " & "#" & hyperlink & "\v0}"

        ' Select link text.
        Me.Select(position, text.Length + hyperlink.Length + 1)

        ' Make selection a link.
        Me.SetSelectionLink(True)

        ' Remove selection from link text.
        Me.Select(position + text.Length + hyperlink.Length + 1, 0)
        ModifiedDocument = True
    End Sub
    ''' <summary>
    ''' Asks for a script and attaches it to the selected text as a macro link. The selection is
    ''' cleared, the record text'(macro: script)[start] is added to DocumentMacros, and the text is
    ''' reinserted as a link at that start. With nothing selected it only shows a message.
    ''' </summary>
    Public Sub InsertMSI()
        If SelectedText = Nothing Then
            MsgBox("Please select where the macro is attached to")
            Exit Sub
        End If
        Dim OData As String = SelectedText
        Dim LData As String = SYVERELDisplays.BBTextInputBox("Insert in the box below the syntax of the macro script that will be run", Color.Black, Color.FromKnownColor(KnownColor.Control), "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
        SelectedText = ""
        DocumentMacros += OData + "'(macro: " + LData + ")[" + CStr(Me.SelectionStart) + "]" + vbCrLf
        InsertLink(OData, Me.SelectionStart)
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Same as the prompting version but takes the script directly and does not check the
    ''' selection, so an empty selection records a macro with empty link text.
    ''' </summary>
    Public Sub InsertMSI(ByVal Script As String)
        Dim OData As String = SelectedText
        SelectedText = ""
        DocumentMacros += OData + "'(macro: " + Script + ")[" + CStr(Me.SelectionStart) + "]" + vbCrLf
        InsertLink(OData, Me.SelectionStart)
        ModifiedDocument = True
    End Sub

    ''' <summary>
    ''' Passes the typed name to the linked viewer; no document position is stored by this class.
    ''' </summary>
    Public Sub InsertSectionBookmark()
        If LinkedBookmarkViewer Is Nothing Then Exit Sub
        Dim BookMarkName As String = SYVERELDisplays.BBTextInputBox("Please insert a name for the bookmark", Color.White, Color.FromArgb(255, 51, 51, 51), "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
        Me.LinkedBookmarkViewer.CreateBookmark(BookMarkName)
    End Sub

    Public Sub InsertSectionSubBookmark()
        If LinkedBookmarkViewer Is Nothing Then Exit Sub
        Dim BookMarkName As String = SYVERELDisplays.BBTextInputBox("Please insert a name for the bookmark", Color.White, Color.FromArgb(255, 51, 51, 51), "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
        LinkedBookmarkViewer.CreateSubBookmark(BookMarkName)
    End Sub

    ''' <summary>
    ''' Replaces the bookmark records with the file's content, then relinks each record's text. For
    ''' each line up to "EoF", it reads the position after '[' and the text before "'(", replaces
    ''' that many characters at the position with the text, and marks them as a link. For
    ''' "Intro'(900)[40]" it replaces five characters at 40. A malformed line ends the loop quietly,
    ''' and records already handled stay linked.
    ''' </summary>
    Public Sub ImportDocumentBookmarks(ByVal Filename As String)
        Dim str As String = My.Computer.FileSystem.ReadAllText(Filename)
        If str = Nothing Then Exit Sub
        Me.DocumentBookmarks = str
        Try
            Dim Rea As New StringReader(str)

            Dim line As String = ""
            Dim FinalValue As String

            Dim CharPosition As Integer
            Dim lT As Integer
            Dim BookMark As String

            Do
                line = Rea.ReadLine
                If Not line = "EoF" And Not line Is Nothing Then
                    lT = line.Length - 2
                    FinalValue = Nothing

                    Do While Not line.Chars(lT) = "["
                        FinalValue = CStr(line.Chars(lT)) + FinalValue
                        lT -= 1
                    Loop

                    lT = 0

                    BookMark = Nothing

                    Do While Not (line.Chars(lT) = "'" And line.Chars(lT + 1) = "(")
                        BookMark = BookMark + CStr(line.Chars(lT))
                        lT += 1
                    Loop

                    CharPosition = Val(FinalValue)

                    Me.Select(CharPosition, BookMark.Length)
                    SelectedText = ""

                    InsertLink(BookMark, Me.SelectionStart)
                End If
            Loop Until line = "EoF" Or line Is Nothing
            Rea.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Alternates subscript and superscript character by character on a copy of the selection,
    ''' starting with subscript, then writes the copy back over the selection.
    ''' </summary>
    Public Sub JumbleScript()
        Dim CharIndex As Integer

        Dim Rb As New EVLEDEXCobraRichTextBox

        If Not SelectedText = Nothing Then
            Rb.SelectedRtf = SelectedRtf

            Dim Exp As Boolean = True

            Dim TheEnd As Integer = SelectedText.Length

            For CharIndex = 0 To TheEnd
                Rb.Select(CharIndex, 1)
                If Exp Then
                    Rb.SubScript()
                    Exp = False
                Else
                    Rb.SuperScript()
                    Exp = True
                End If
            Next
        End If

        Rb.SelectAll()
        SelectedRtf = Rb.SelectedRtf
    End Sub

    ''' <summary>
    ''' Flips only the bold bit: each of the 16 style combinations maps to itself with bold toggled,
    ''' so Italic + Underline becomes Bold + Italic + Underline. When the selection mixes fonts,
    ''' SelectionFont is Nothing, the exception is swallowed and the text is unchanged.
    ''' </summary>
    Public Sub MakeBold()
        Try
            Dim sFont As Font = SelectionFont
            Dim MyFS As FontStyle
            Select Case SelectionFont.Style
                Case FontStyle.Regular
                    MyFS = FontStyle.Bold
                Case FontStyle.Bold
                    MyFS = FontStyle.Regular
                Case FontStyle.Italic
                    MyFS = FontStyle.Bold + FontStyle.Italic
                Case FontStyle.Bold + FontStyle.Italic
                    MyFS = FontStyle.Italic
                Case FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Underline
                    MyFS = FontStyle.Underline
                Case FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Strikeout
                    MyFS = FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout

            End Select
            SelectionFont = New Font(sFont.Name, sFont.Size, MyFS)
            ' The buttons are refreshed straight away so they show the new style without waiting
            ' for a selection change.
            UpdateStyleFaceButtons()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips only the italic bit across all 16 combinations, in the same way as MakeBold; for
    ''' example, Bold becomes Bold + Italic.
    ''' </summary>
    Public Sub MakeItalic()
        Try
            Dim sFont As Font = SelectionFont
            Dim MyFS As FontStyle
            Select Case SelectionFont.Style
                Case FontStyle.Regular
                    MyFS = FontStyle.Italic
                Case FontStyle.Bold
                    MyFS = FontStyle.Bold + FontStyle.Italic
                Case FontStyle.Italic
                    MyFS = FontStyle.Regular
                Case FontStyle.Bold + FontStyle.Italic
                    MyFS = FontStyle.Bold
                Case FontStyle.Underline
                    MyFS = FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Underline
                Case FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Strikeout
                Case FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
            End Select
            SelectionFont = New Font(sFont.Name, sFont.Size, MyFS)

            UpdateStyleFaceButtons()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips only the strikeout bit across all 16 combinations; for example, Underline + Strikeout
    ''' becomes Underline.
    ''' </summary>
    Public Sub MakeStrikeout()
        Try
            Dim sFont As Font = SelectionFont
            Dim MyFS As FontStyle
            Select Case SelectionFont.Style
                Case FontStyle.Regular
                    MyFS = FontStyle.Strikeout
                Case FontStyle.Bold
                    MyFS = FontStyle.Bold + FontStyle.Strikeout
                Case FontStyle.Italic
                    MyFS = FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Underline
                    MyFS = FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Strikeout
                    MyFS = FontStyle.Regular
                Case FontStyle.Bold + FontStyle.Strikeout
                    MyFS = FontStyle.Bold
                Case FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Italic
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic
                Case FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Underline
                Case FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
            End Select
            SelectionFont = New Font(sFont.Name, sFont.Size, MyFS)

            UpdateStyleFaceButtons()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips only the underline bit across all 16 combinations; for example, Bold + Strikeout
    ''' becomes Bold + Underline + Strikeout.
    ''' </summary>
    Public Sub MakeUnderline()
        Try
            Dim sFont As Font = SelectionFont
            Dim MyFS As FontStyle
            Select Case SelectionFont.Style
                Case FontStyle.Regular
                    MyFS = FontStyle.Underline
                Case FontStyle.Bold
                    MyFS = FontStyle.Bold + FontStyle.Underline
                Case FontStyle.Italic
                    MyFS = FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Bold + FontStyle.Italic
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                Case FontStyle.Underline
                    MyFS = FontStyle.Regular
                Case FontStyle.Bold + FontStyle.Underline
                    MyFS = FontStyle.Bold
                Case FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Italic
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                    MyFS = FontStyle.Bold + FontStyle.Italic
                Case FontStyle.Strikeout
                    MyFS = FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                Case FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Strikeout
                Case FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Italic + FontStyle.Strikeout
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    MyFS = FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
            End Select
            SelectionFont = New Font(sFont.Name, sFont.Size, MyFS)

            UpdateStyleFaceButtons()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the body, header, footer, QuicWord boxes and bookmark viewer. It clears bookmarks,
    ''' macros, script and path, restores left alignment, a white background and the default type
    ''' string, reapplies AlwaysReadOnly and clears the modified flag. Page stamp, page numbers,
    ''' page settings and the author and summary boxes keep their values. OpenBBFile relies on this
    ''' to start each load from a clean state.
    ''' </summary>
    Public Sub NewFile()

        If LinkedBookmarkViewer Is Nothing Then
        Else
            LinkedBookmarkViewer.Nodes.Clear()
        End If
        If LinkedHeader Is Nothing Then
        Else
            LinkedHeader.Text = Nothing
        End If
        If LinkedFooter Is Nothing Then
        Else
            LinkedFooter.Text = Nothing
        End If
        If LinkedQuicWordBox1 Is Nothing Then
        Else
            LinkedQuicWordBox1.Text = Nothing
        End If
        If LinkedQuicWordBox2 Is Nothing Then
        Else
            LinkedQuicWordBox2.Text = Nothing
        End If
        If LinkedQuicWordBox3 Is Nothing Then
        Else
            LinkedQuicWordBox3.Text = Nothing
        End If
        If LinkedQuicWordBox4 Is Nothing Then
        Else
            LinkedQuicWordBox4.Text = Nothing
        End If
        If LinkedQuicWordBox5 Is Nothing Then
        Else
            LinkedQuicWordBox5.Text = Nothing
        End If
        If LinkedQuicWordBox6 Is Nothing Then
        Else
            LinkedQuicWordBox6.Text = Nothing
        End If
        If LinkedQuicWordBox7 Is Nothing Then
        Else
            LinkedQuicWordBox7.Text = Nothing
        End If
        DocumentMacros = Nothing
        DocumentBookmarks = Nothing
        Me.RalvaTro = Nothing
        mCurrentPath = Nothing
        SelectionAlignment = TextAlign.Left
        Me.ReadOnly = AlwaysReadOnly
        TypeFormatString = "000"
        ' Text is cleared after ReadOnly is reapplied, which works because ReadOnly blocks only
        ' user edits, not code.
        Text = Nothing
        BackColor = Color.White
        If AutomaticallySetWindowName Then
            Try
                ' FindForm returns Nothing when the control is not on a form, and the resulting
                ' exception is swallowed.
                FindForm.Text = "Untitled Document"
            Catch ex As Exception

            End Try
        End If
        ModifiedDocument = False
    End Sub

    ''' <summary>
    ''' Starts a script with a two-line comment header holding the part of My.User.Name before the
    ''' first backslash (the whole name if there is none) and today's date, then moves the caret to
    ''' the end.
    ''' </summary>
    Public Sub NewScriptFile()
        NewFile()
        Dim Iter() As String = Split(My.User.Name, "\")
        Text = "//Copyright " & Iter(0) & "//" & vbCrLf & "//" & Today.Date & "//" & vbCrLf & vbCrLf
        Me.Select(TextLength, 0)
    End Sub

    ''' <summary>
    ''' Sends Ctrl+Shift+L as a keystroke, so the result depends on how the focused control handles
    ''' that shortcut.
    ''' </summary>
    Public Sub NumberedBullet()
        SendKeys.Send("^+L")
    End Sub

    ''' <summary>
    ''' Loads a file and returns its path, or "" when the dialog is cancelled or "paste" is given.
    ''' Nothing or "newopen" shows an open dialog, and "paste" pastes the clipboard into the cleared
    ''' document. The extension picks the reader: WBX and WUX go through their serial classes with
    ''' an optional password, WEE fills header, footer and body, DUX appends each listed file, and
    ''' the other types load as RTF or plain text. Path, read-only state and window title are
    ''' updated afterwards.
    ''' </summary>
    Public Function OpenBBFile(ByVal FilenamePath As String) As String
        Dim Filepath As String = FilenamePath
        ' NewFile runs before the dialog, so a cancelled open still leaves an empty document, and
        ' runs again before loading.
        NewFile()
        If Filepath = Nothing Or Filepath = "newopen" Then
            Dim openDialog As New OpenFileDialog
            openDialog.Filter = "All Supported (*.wux, *.wee, *.wwf, *.rtf, *.html, *.phtml, *.brp, *.whtml, *.wtxt, *.txt, *.wtemp, *.dux, *.wpdf, *.rtl)|*.wux; *.wee; *.wwf; *.rtf; *.html; *.phtml; *.brp; *.whtml; *.dux; *.wtxt; *.txt; *.wtemp; *.wpdf|Wonderword Ultra Extension (*.wux)|*.wux|Wonderword Extreme Ediion (*.wee)|*.wee|Wonderword File Format (*.wwf)|*.wwf|Rich Text Format (*.rtf)|*.rtf|Hyper Text Markup Language (*.html)|*.html|Hacksaw HTML Project (*.phtml)|*.phtml|MelriDex Manipulative Project (*.brp)|*.brp|Wonderword HTML Project (*.whtml)|*.whtml|Wonderword Text Files (*.wtxt)|*.wtxt|Text Files (*.txt)|*.txt|Wonderword PDF files (*.wpdf)|*.wpdf"

            If BBMBBSoftware.CheckWonderwordBlackEditionInstalled() Then
                openDialog.Filter = openDialog.Filter + "|Wonderword 2.0 Black Extension (*.wbx)|*.wbx"
            End If

            If openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Filepath = openDialog.FileName
            Else
                Return ""
            End If
        ElseIf LCase(Filepath) = "paste" Then
            Paste()
            Return ""
        End If
        NewFile()

        Dim pValue As New SYVERELFileInformation
        ' The extension is compared in lower case, so ".WUX" takes the same branch as ".wux".
        Dim subValue As String = pValue.ReturnFileExtensionOnly(Filepath)

        If LCase(subValue) = ".wbx" Then
            Dim file As New ObneTor.BBEWBXSerials
            Dim oString As String = ""
            Dim oHFString As String = Nothing
            Dim oFFString As String = Nothing
            Dim eHFString As String = Nothing
            Dim pRead As Boolean = False
            Dim bcfn1 As String = ""
            Dim bcfn2 As String = ""
            Dim bcfn3 As String = ""
            Dim bcfn4 As String = ""
            Dim bcfn5 As String = ""
            Dim bcfn6 As String = ""
            Dim bcfn7 As String = ""
            Dim diString As String = ""
            Dim seString As String = ""
            Dim aeString As String = ""
            Dim summaryString As String = ""
            Dim swBool As Boolean = False

            ' When a primary password is set, a cancelled dialog or a wrong password skips
            ' OpenWBXFile, and the steps below run on the empty document.
            If file.TestWBXFileForPrimaryPassword(Filepath) Then
                Dim dPasswordBox As New PRILANEXPasswordedDocumentFile
                If dPasswordBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If file.TestWBXPrimaryPassword(Filepath, dPasswordBox.PasswordInput.Text) = True Then
                        Dim BBX As New SYVERELRennerexsBusiness
                        SYVERELRennerexsBusiness.Delay(100)
                        ' The call receives this control's own properties alongside the local
                        ' strings; afterwards the locals are treated as the file's header, footer,
                        ' bookmark tree data, linked box values and sound-book flag.
                        file.OpenWBXFile(Filepath, dPasswordBox.PasswordInput.Text, Nothing, eHFString, oFFString, oString, ZoomFactor, oHFString, diString, seString, aeString, summaryString, BackColor, ShowPageNumbers, bcfn1, bcfn2, bcfn3, bcfn4, bcfn5, bcfn6, bcfn7, TypeFormatString, PageStampType, PageStampText, PageStampImage, mUsesStickyEncrypt, pRead, swBool, DocumentBookmarks, RalvaTro, DocumentMacros, PageSettingsForDocument)
                    End If
                End If
            Else
                SYVERELRennerexsBusiness.Delay(100)
                file.OpenWBXFile(Filepath, Nothing, Nothing, eHFString, oFFString, oString, ZoomFactor, oHFString, diString, seString, aeString, summaryString, BackColor, ShowPageNumbers, bcfn1, bcfn2, bcfn3, bcfn4, bcfn5, bcfn6, bcfn7, TypeFormatString, PageStampType, PageStampText, PageStampImage, mUsesStickyEncrypt, pRead, swBool, DocumentBookmarks, RalvaTro, DocumentMacros, PageSettingsForDocument)
            End If

            ' swBool sits in the argument position that SaveBBFile fills with IsSoundBook. When it
            ' is set, the linked boxes are left alone, the text is read aloud and the document is
            ' then cleared.
            If swBool = True Then
            Else
                If LinkedHeader Is Nothing Then
                Else
                    LinkedHeader.Rtf = eHFString
                    LinkedHeader.BackColor = BackColor
                End If
                If LinkedFooter Is Nothing Then
                Else
                    LinkedFooter.Rtf = oFFString
                    LinkedFooter.BackColor = BackColor
                End If

                If LinkedQuicWordBox1 Is Nothing Then
                Else
                    LinkedQuicWordBox1.Text = bcfn1
                End If

                If LinkedQuicWordBox2 Is Nothing Then
                Else
                    LinkedQuicWordBox2.Text = bcfn2
                End If

                If LinkedQuicWordBox3 Is Nothing Then
                Else
                    LinkedQuicWordBox3.Text = bcfn3
                End If

                If LinkedQuicWordBox4 Is Nothing Then
                Else
                    LinkedQuicWordBox4.Text = bcfn4
                End If

                If LinkedQuicWordBox5 Is Nothing Then
                Else
                    LinkedQuicWordBox5.Text = bcfn5
                End If

                If LinkedQuicWordBox6 Is Nothing Then
                Else
                    LinkedQuicWordBox6.Text = bcfn6
                End If

                If LinkedQuicWordBox7 Is Nothing Then
                Else
                    LinkedQuicWordBox7.Text = bcfn7
                End If

                If LinkedAuthorTextBox Is Nothing Then
                Else
                    LinkedAuthorTextBox.Rtf = aeString
                End If

                If LinkedCopyrightTextBox Is Nothing Then
                Else
                    LinkedCopyrightTextBox.Rtf = seString
                End If

                If LinkedDetailsTextBox Is Nothing Then
                Else
                    LinkedDetailsTextBox.Rtf = diString
                End If

                If LinkedSummaryTextBox Is Nothing Then
                Else
                    LinkedSummaryTextBox.Rtf = summaryString
                End If

                ' One scratch control turns each RTF field into plain text for the labels.
                Dim lastrtb As New RichTextBox

                If LinkedAuthorLabel Is Nothing Then
                Else
                    lastrtb.Rtf = aeString
                    LinkedAuthorLabel.Text = lastrtb.Text
                End If

                If LinkedCopyrightLabel Is Nothing Then
                Else
                    lastrtb.Rtf = seString
                    LinkedCopyrightLabel.Text = lastrtb.Text
                End If

                If LinkedDetailsLabel Is Nothing Then
                Else
                    lastrtb.Rtf = diString
                    LinkedDetailsLabel.Text = lastrtb.Text
                End If

                If LinkedSummaryLabel Is Nothing Then
                Else
                    lastrtb.Rtf = summaryString
                    LinkedSummaryLabel.Text = lastrtb.Text
                End If
            End If

            ' The control is hidden while the RTF is applied and the links rebuilt.
            ' SuperSecretRichTextBox is pointed at Me, so setting its Rtf loads the body into this
            ' control.
            Visible = False
            Dim SuperSecretRichTextBox As New EVLEDEXCobraRichTextBox
            SuperSecretRichTextBox = Me
            SuperSecretRichTextBox.Rtf = oString
            If swBool = True Then
                With SuperSecretRichTextBox
                    SYVERELSpeech.ReadString(.Text, 1, 100)
                End With
                NewFile()
            Else
                ' Reapplies link formatting to bookmark and macro text at the positions stored in
                ' the records just loaded.
                UpdateLinks()
            End If

            Visible = True

            If LinkedBookmarkViewer Is Nothing Then
            Else
                LinkedBookmarkViewer.Nodes.Clear()
                ' In this method oHFString holds the bookmark tree data, in the argument position
                ' where SaveBBFile passes bmString; in SaveBBFile, oHFString is the footer
                ' instead.
                LinkedBookmarkViewer.UpdateWithBookmarks(oHFString)
            End If

            ' AlwaysReadOnly wins over the file's read-only flag, and a read-only file also turns
            ' keyboard shortcuts off.
            If AlwaysReadOnly Then
                Me.ReadOnly = True
                ShortcutsEnabled = False
            Else
                Me.ReadOnly = pRead
                If pRead Then ShortcutsEnabled = False
            End If

            ' A script stored in the file runs at once when warnings are ignored, and otherwise
            ' only after the user agrees; any exception it throws is swallowed.
            Try
                SYVERELRennerexsBusiness.Delay(10)
                If RalvaTro = Nothing Then Exit Try
                If IgnoreRalvaTroWarnings Then
                    RunMacros()
                Else

                    If MessageBox.Show("The file you have opened includes a MelriDex Script. Would you like to run it?", "MelriDex", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        RunMacros()
                    End If
                End If
            Catch ex As Exception

            End Try
            Me.Select(0, 0)
        ElseIf LCase(subValue) = ".wux" Then
            Dim file As New ObneTor.BBEWUXSerials
            Dim oString As String = Nothing
            Dim oHFString As String = Nothing
            Dim oFFString As String = Nothing
            Dim eHFString As String = Nothing
            Dim pRead As Boolean = False
            Dim bcfn1 As String = ""
            Dim bcfn2 As String = ""
            Dim bcfn3 As String = ""
            Dim bcfn4 As String = ""
            Dim bcfn5 As String = ""
            Dim bcfn6 As String = ""
            Dim bcfn7 As String = ""
            Dim diString As String = ""
            Dim seString As String = ""
            Dim aeString As String = ""
            Dim summaryString As String = ""
            Dim swBool As Boolean = False

            If file.TestWUXFileForPassword(Filepath) Then
                Dim dPasswordBox As New PRILANEXPasswordedDocumentFile
                If dPasswordBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If file.TestWUXPassword(Filepath, dPasswordBox.PasswordInput.Text) = True Then
                        file.OpenWUXFile(Filepath, dPasswordBox.PasswordInput.Text, eHFString, oFFString, oString, ZoomFactor, oHFString, diString, seString, aeString, summaryString, BackColor, ShowPageNumbers, bcfn1, bcfn2, bcfn3, bcfn4, bcfn5, bcfn6, bcfn7, TypeFormatString, PageStampType, PageStampText, PageStampImage, mUsesStickyEncrypt, pRead, swBool, DocumentBookmarks, RalvaTro, DocumentMacros, PrintDocument1.DefaultPageSettings)
                    End If
                End If
            Else
                file.OpenWUXFile(Filepath, Nothing, eHFString, oFFString, oString, ZoomFactor, oHFString, diString, seString, aeString, summaryString, BackColor, ShowPageNumbers, bcfn1, bcfn2, bcfn3, bcfn4, bcfn5, bcfn6, bcfn7, TypeFormatString, PageStampType, PageStampText, PageStampImage, mUsesStickyEncrypt, pRead, swBool, DocumentBookmarks, RalvaTro, DocumentMacros, PrintDocument1.DefaultPageSettings)
            End If
            If swBool = True Then
            Else
                If LinkedHeader Is Nothing Then
                Else
                    LinkedHeader.Rtf = eHFString
                    LinkedHeader.BackColor = BackColor
                End If
                If LinkedFooter Is Nothing Then
                Else
                    LinkedFooter.Rtf = oFFString
                    LinkedFooter.BackColor = BackColor
                End If

                If LinkedQuicWordBox1 Is Nothing Then
                Else
                    LinkedQuicWordBox1.Text = bcfn1
                End If

                If LinkedQuicWordBox2 Is Nothing Then
                Else
                    LinkedQuicWordBox2.Text = bcfn2
                End If

                If LinkedQuicWordBox3 Is Nothing Then
                Else
                    LinkedQuicWordBox3.Text = bcfn3
                End If

                If LinkedQuicWordBox4 Is Nothing Then
                Else
                    LinkedQuicWordBox4.Text = bcfn4
                End If

                If LinkedQuicWordBox5 Is Nothing Then
                Else
                    LinkedQuicWordBox5.Text = bcfn5
                End If

                If LinkedQuicWordBox6 Is Nothing Then
                Else
                    LinkedQuicWordBox6.Text = bcfn6
                End If

                If LinkedQuicWordBox7 Is Nothing Then
                Else
                    LinkedQuicWordBox7.Text = bcfn7
                End If

                If LinkedAuthorTextBox Is Nothing Then
                Else
                    LinkedAuthorTextBox.Rtf = aeString
                End If

                If LinkedCopyrightTextBox Is Nothing Then
                Else
                    LinkedCopyrightTextBox.Rtf = seString
                End If

                If LinkedDetailsTextBox Is Nothing Then
                Else
                    LinkedDetailsTextBox.Rtf = diString
                End If

                If LinkedSummaryTextBox Is Nothing Then
                Else
                    LinkedSummaryTextBox.Rtf = summaryString
                End If

                Dim lastrtb As New RichTextBox

                If LinkedAuthorLabel Is Nothing Then
                Else
                    lastrtb.Rtf = aeString
                    LinkedAuthorLabel.Text = lastrtb.Text
                End If

                If LinkedCopyrightLabel Is Nothing Then
                Else
                    lastrtb.Rtf = seString
                    LinkedCopyrightLabel.Text = lastrtb.Text
                End If

                If LinkedDetailsLabel Is Nothing Then
                Else
                    lastrtb.Rtf = diString
                    LinkedDetailsLabel.Text = lastrtb.Text
                End If

                If LinkedSummaryLabel Is Nothing Then
                Else
                    lastrtb.Rtf = summaryString
                    LinkedSummaryLabel.Text = lastrtb.Text
                End If
            End If

            Visible = False
            Dim SuperSecretRichTextBox As New EVLEDEXCobraRichTextBox
            SuperSecretRichTextBox = Me
            SuperSecretRichTextBox.Rtf = oString
            If swBool = True Then
                With SuperSecretRichTextBox
                    SYVERELSpeech.ReadString(.Text, 1, 100)
                End With
                NewFile()
            Else
                UpdateLinks()
            End If

            Visible = True

            If LinkedBookmarkViewer Is Nothing Then
            Else
                LinkedBookmarkViewer.Nodes.Clear()
                LinkedBookmarkViewer.UpdateWithBookmarks(oHFString)
            End If

            If AlwaysReadOnly Then
                Me.ReadOnly = True
                ShortcutsEnabled = False
            Else
                Me.ReadOnly = pRead
                If pRead Then ShortcutsEnabled = False
            End If

            Try
                SYVERELRennerexsBusiness.Delay(10)
                If RalvaTro = Nothing Then Exit Try
                If IgnoreRalvaTroWarnings Then
                    RunMacros()
                Else

                    If MessageBox.Show("The file you have opened includes a MelriDex Script. Would you like to run it?", "MelriDex", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        RunMacros()
                    End If
                End If
            Catch ex As Exception

            End Try
        ElseIf LCase(subValue) = ".wee" Then
            ' The header and footer strings start from the linked boxes' current RTF, which
            ' NewFile has just emptied, and are written back to them after the call. A cancelled
            ' password dialog skips the read but still writes them back.
            Dim file As New ObneTor.BBEWEESerials
            Dim weeHeader As String = If(LinkedHeader Is Nothing, Nothing, LinkedHeader.Rtf)
            Dim weeFooter As String = If(LinkedFooter Is Nothing, Nothing, LinkedFooter.Rtf)
            If file.CheckWEEFileForPassword(Filepath) Then
                Dim dPasswordBox As New PRILANEXPasswordedDocumentFile
                If dPasswordBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    file.OpenWEEFile(Filepath, weeHeader, weeFooter, Me.Rtf, dPasswordBox.PasswordInput.Text)
                End If
            Else
                file.OpenWEEFile(Filepath, weeHeader, weeFooter, Me.Rtf, "")
            End If
            If LinkedHeader IsNot Nothing Then LinkedHeader.Rtf = weeHeader
            If LinkedFooter IsNot Nothing Then LinkedFooter.Rtf = weeFooter
        ElseIf LCase(subValue) = ".wwf" Then
            ' Remaining types use LoadFile: the rich types as RTF, and text, HTML and unrecognised
            ' types as plain text, so HTML appears as markup. WPDF also turns ReadOnly on before
            ' loading.
            LoadFile(Filepath, RichTextBoxStreamType.RichText)
        ElseIf LCase(subValue) = ".wpdf" Then
            Me.ReadOnly = True
            LoadFile(Filepath, RichTextBoxStreamType.RichText)
        ElseIf LCase(subValue) = ".rtl" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".brp" Then
            LoadFile(Filepath, RichTextBoxStreamType.RichText)
        ElseIf LCase(subValue) = ".brs" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".txt" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".html" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".wtxt" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".whtml" Then
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        ElseIf LCase(subValue) = ".wtemp" Then
            LoadFile(Filepath, RichTextBoxStreamType.RichText)
        ElseIf LCase(subValue) = ".dux" Then
            ' Each path listed in the project is opened in a scratch control, copied through the
            ' clipboard, pasted at the caret and followed by a page break. The clipboard ends up
            ' holding the last file's content.
            Dim make As New ObneTor.BBEDataProjectUltraExtension
            Dim fileString As List(Of String) = Nothing
            make.OpenDataProjectFile(Filepath, fileString)
            For Each L As String In fileString
                Dim Rb As New EVLEDEXCobraRichTextBox
                Rb.OpenBBFile(L)
                Rb.SelectAll()
                Rb.Copy()
                Paste()
                CreatePageBreak()
            Next
        ElseIf LCase(subValue) = ".rtf" Then
            LoadFile(Filepath, RichTextBoxStreamType.RichText)
        Else
            LoadFile(Filepath, RichTextBoxStreamType.PlainText)
        End If
        ' The path is recorded for every branch that reaches here, so later saves and
        ' ShortenedFilename use it.
        mCurrentPath = Filepath
        If AlwaysReadOnly Then
            Me.ReadOnly = True
            ShortcutsEnabled = False
        End If
        Dim pInfo As New SYVERELFileInformation
        If AutomaticallySetWindowName Then
            Try
                FindForm.Text = pInfo.ReturnFilenameWithoutExtension(Filepath)
            Catch ex As Exception

            End Try
        End If
        Me.Select(0, 0)
        ModifiedDocument = False
        Return Filepath
    End Function

    ''' <summary>
    ''' Puts the chosen image on the clipboard and pastes it in bitmap format. Unlike PasteImage, it
    ''' does not scale the image or restore the previous clipboard content.
    ''' </summary>
    Public Sub InsertImageFromDialog()
        Dim ImageBox As New Windows.Forms.OpenFileDialog
        ImageBox.Filter = "All supported (*.png, *.jpg, *.bmp, *.gif)|*.png; *.bmp; *.jpg; *.gif"
        If ImageBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim TmpImg As Image = Image.FromFile(ImageBox.FileName)
            Clipboard.SetImage(TmpImg)
            Dim InsertImageFormat As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            Me.Paste(InsertImageFormat)
        End If
    End Sub

    ''' <summary>
    ''' Pastes an image through the clipboard. Each dimension larger than the control is clamped
    ''' separately to the control's size minus 30, so a 1000x200 image in a 600x400 control is
    ''' pasted at 570x200. An Image that is not a Bitmap fails the cast and shows the
    ''' unsupported-type message.
    ''' </summary>
    Public Sub PasteImage(ByVal Image As Image, ByVal ShrinkToFit As Boolean)
        Try
            Dim bmp As Bitmap = Image
            Dim ParseWidth As Integer
            Dim ParseHeight As Integer

            If bmp.Width > Me.Width Then
                ParseWidth = Me.Width - 30
            Else
                ParseWidth = bmp.Width
            End If

            If bmp.Height > Me.Height Then
                ParseHeight = Me.Height - 30
            Else
                ParseHeight = bmp.Height
            End If

            ' The clipboard image is saved first so that it can be put back after the paste.
            Dim cb As Image = Nothing
            Try
                cb = Clipboard.GetImage
            Catch ex As Exception

            End Try
            Dim image_to_paste As Bitmap = New Bitmap(bmp, New Size(ParseWidth, ParseHeight))
            Clipboard.SetImage(image_to_paste)
            Dim ole_format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
            If Me.CanPaste(ole_format) Then
                Me.Paste(ole_format)
                ModifiedDocument = True
            End If
            Try
                ' If the clipboard held no image before, restoring Nothing throws, the exception
                ' is swallowed, and the pasted image stays on the clipboard.
                Clipboard.SetImage(cb)
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox("This image type is not supported by the RTF Specification", MsgBoxStyle.Information, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the interval to TickTime, raised to at least 2000 ms, so 0 gives 2000. A stopped timer
    ''' is started unless TurnOff is true. A running timer keeps running with the new interval and
    ''' stops only when TurnOff is true, so calling twice without TurnOff does not pause it.
    ''' </summary>
    Public Sub PauseOrResumeAutoRead(Optional ByVal TickTime As Integer = 0, Optional ByVal TurnOff As Boolean = False)
        If TickTime <= 2000 Then TickTime = 2000
        AutoScrollReadDocument.Interval = TickTime
        If AutoScrollReadDocument.Enabled Or TurnOff = True Then
            If TurnOff = True Then
                AutoScrollReadDocument.Enabled = False
            End If
        Else
            AutoScrollReadDocument.Enabled = True
        End If
    End Sub

    Public Sub PauseOrResumeTextSpeech()
        SYVERELSpeech.PauseOrResumeSpeech()
    End Sub

    ''' <summary>
    ''' Prints the whole RTF through SYVERELGreenPrint with the header and footer RTF and fonts from
    ''' the linked boxes, falling back to no header or footer and 12-point Arial when they are
    ''' missing. Only PrintDialog1's printer settings are passed, not the shared PrintDocument's
    ''' page settings.
    ''' </summary>
    Public Sub Print()
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim printObj As New SYVERELGreenPrint
            Dim HText As String = Nothing
            Dim FText As String = Nothing
            Dim HFont As New Font("Arial", 12)
            Dim FFont As New Font("Arial", 12)
            Try
                HText = LinkedHeader.Rtf
                HFont = LinkedHeader.Font
            Catch ex As Exception

            End Try
            Try
                FText = LinkedFooter.Rtf
                FFont = LinkedFooter.Font
            Catch ex As Exception

            End Try

            printObj.PrintRTB(Me.Rtf, HText, FText, HFont, FFont, BackColor, True, PageStampType, False, ShowPageNumbers, False, False, PrintDialog1.PrinterSettings, PageStampImage, PageStampText)
        End If
    End Sub

    ''' <summary>
    ''' Gives each character of a copy of the selection a random colour from the table and writes
    ''' the copy back. Random.Next(1, 10) returns 1 to 9, so only entries 1 to 9 of the table are
    ''' ever used.
    ''' </summary>
    Public Sub QuicStyle()
        Dim LoadColor(10) As Color
        LoadColor(1) = Color.Black
        LoadColor(2) = Color.Blue
        LoadColor(3) = Color.Gray
        LoadColor(4) = Color.Lime
        LoadColor(5) = Color.Magenta
        LoadColor(6) = Color.Yellow
        LoadColor(7) = Color.Red
        LoadColor(8) = Color.RoyalBlue
        LoadColor(9) = Color.Orange
        LoadColor(10) = Color.Salmon

        Dim rB As New RichTextBox
        If Not SelectedText = Nothing Then
            rB.SelectedRtf = SelectedRtf
            Dim rn As New Random
            Dim rcolor As Integer
            Dim CharIndex As Integer
            Dim TheEnd As Integer = SelectedText.Length
            For CharIndex = 0 To TheEnd
                rcolor = rn.Next(1, 10)
                rB.Select(CharIndex, 1)
                rB.SelectionColor = LoadColor(rcolor)
            Next
        End If
        rB.SelectAll()
        SelectedRtf = rB.SelectedRtf
    End Sub

    ''' <summary>
    ''' Reads the selection aloud, or the whole text when nothing is selected, at the speed Val
    ''' parses from the selector's item, and relabels PauseBtn "Pause". If Telling differs after the
    ''' call, it is written back over the text or selection it came from.
    ''' </summary>
    Public Sub ReadOut(ByVal PauseBtn As ToolStripMenuItem, ByVal SpeedSelector As System.Windows.Forms.ToolStripComboBox)
        Dim Telling As String
        If SelectedText = Nothing Then
            Telling = Text
            SYVERELSpeech.ReadString(Telling, Val(SpeedSelector.SelectedItem), 100)
            If Not Telling = Text Then Text = Telling
            PauseBtn.Text = "Pause"
        Else
            Telling = SelectedText
            SYVERELSpeech.ReadString(Telling, Val(SpeedSelector.SelectedItem), 100)
            If Not Telling = SelectedText Then SelectedText = Telling
            PauseBtn.Text = "Pause"
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every linked alignment button, then checks the one matching the selection's
    ''' alignment; any other value leaves them all unchecked.
    ''' </summary>
    Public Sub RefreshAlignmentStatus()
        Try
            ResetAllAlignments()
            Select Case SelectionAlignment
                Case TextAlign.Left

                    If LinkedLeftAlignButton Is Nothing Then
                    Else
                        LinkedLeftAlignButton.Checked = True
                    End If

                Case TextAlign.Center

                    If LinkedCenterAlignButton Is Nothing Then
                    Else
                        LinkedCenterAlignButton.Checked = True
                    End If

                Case TextAlign.Right

                    If LinkedRightAlignButton Is Nothing Then
                    Else
                        LinkedRightAlignButton.Checked = True
                    End If

                Case TextAlign.Justify

                    If LinkedJustifyButton Is Nothing Then
                    Else
                        LinkedJustifyButton.Checked = True
                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the records only. Link formatting already in the text stays, but clicks on it no
    ''' longer find any data.
    ''' </summary>
    Public Sub RemoveAllDocumentBookmarks()
        Try
            DocumentBookmarks = Nothing
        Catch ex As Exception
            MsgBox("An error was encountered", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the document script in procedural mode with no output variable and no console.
    ''' </summary>
    Public Sub RunMacros()
        Dim InternalInterpreter As New RalvaTro.RalvaTroInterpreter
        InternalInterpreter.RunMacroInProceduralMode(Me.RalvaTro, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves to FilenameIn, or to a path chosen in a dialog opened at the current file's folder and
    ''' name; cancelling saves nothing. The lower-cased extension picks the writer: text, HTML and
    ''' unknown types save plain text, the RTF-based types save RTF, and WEE, WUX and WBX go through
    ''' their serial classes with header, footer, bookmarks, linked box values, page and stamp
    ''' settings and script. Path, modified flag and window title are updated afterwards.
    ''' </summary>
    Public Sub SaveBBFile(Optional ByVal FilenameIn As String = Nothing, Optional ByVal PasswordType1 As String = Nothing, Optional ByVal UseStickyEncrypt As Boolean = False, Optional ByVal IsSoundBook As Boolean = False, Optional ByVal IsReadOnly As Boolean = False, Optional ByVal PasswordType2 As String = Nothing)
        If FilenameIn = Nothing Then
            Dim SaveDialog As New SaveFileDialog
            Dim TheReg As New SYVERELRegistryActions

            Dim pWonderwordBlackEdition As Boolean = BBMBBSoftware.CheckWonderwordBlackEditionInstalled()

            SaveDialog.Filter = "Wonderword Ultra Extension (*.wux)|*.wux|Wonderword Extreme Edition (*.wee)|*.wee|Wonderword File Format (*.wwf)|*.wwf|Rich Text Format (*.rtf)|*.rtf|Hyper Text Markup Language (*.html)|*.html|Hacksaw HTML Project (*.phtml)|*.phtml|MelriDex Manipulative Project (*.brp)|*.brp|Wonderword HTML Project (*.whtml)|*.whtml|Wonderword Text Files (*.wtxt)|*.wtxt|Text Files (*.txt)|*.txt|Wonderword Templates (*.wtemp)|*.wtemp|QuicCode (*.quiccode)|*.quiccode|QuicWord (*.quicword)|*.quicword"
            If pWonderwordBlackEdition Then
                SaveDialog.Filter += "|Wonderword 2.0 Black Extension (*.wbx)|*.wbx"
            End If

            Dim BFI As New SYVERELFileInformation

            SaveDialog.InitialDirectory = BFI.ReturnDirectoryOfFile(CurrentDocumentFilepath)
            Try
                SaveDialog.FileName = My.Computer.FileSystem.GetFileInfo(CurrentDocumentFilepath).Name
            Catch ex As Exception

            End Try


            If Not SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            FilenameIn = SaveDialog.FileName
        End If
        Dim ehString As String = Nothing
        Dim oHFString As String = Nothing
        Dim BQ1 As String = Nothing
        Dim BQ2 As String = Nothing
        Dim BQ3 As String = Nothing
        Dim BQ4 As String = Nothing
        Dim BQ5 As String = Nothing
        Dim BQ6 As String = Nothing
        Dim BQ7 As String = Nothing
        Dim dString As String = Nothing
        Dim sString As String = Nothing
        Dim eaString As String = Nothing
        Dim swString As String = Nothing
        Dim bmString As String = Nothing

        ' In this method ehString is the header and oHFString the footer, while bmString carries
        ' the bookmark tree data.
        If LinkedHeader Is Nothing Then ehString = Nothing Else ehString = LinkedHeader.Rtf
        If LinkedFooter Is Nothing Then oHFString = Nothing Else oHFString = LinkedFooter.Rtf
        If LinkedBookmarkViewer Is Nothing Then bmString = Nothing Else bmString = LinkedBookmarkViewer.OutputBookmarks

        If LinkedQuicWordBox1 Is Nothing Then
        Else
            BQ1 = LinkedQuicWordBox1.Text
        End If

        If LinkedQuicWordBox2 Is Nothing Then
        Else
            BQ2 = LinkedQuicWordBox2.Text
        End If

        If LinkedQuicWordBox3 Is Nothing Then
        Else
            BQ3 = LinkedQuicWordBox3.Text
        End If

        If LinkedQuicWordBox4 Is Nothing Then
        Else
            BQ4 = LinkedQuicWordBox4.Text
        End If

        If LinkedQuicWordBox5 Is Nothing Then
        Else
            BQ5 = LinkedQuicWordBox5.Text
        End If

        If LinkedQuicWordBox6 Is Nothing Then
        Else
            BQ6 = LinkedQuicWordBox6.Text
        End If

        If LinkedQuicWordBox7 Is Nothing Then
        Else
            BQ7 = LinkedQuicWordBox7.Text
        End If

        If LinkedAuthorTextBox Is Nothing Then
        Else
            eaString = LinkedAuthorTextBox.Rtf
        End If

        If LinkedSummaryTextBox Is Nothing Then
        Else
            swString = LinkedSummaryTextBox.Rtf
        End If

        If LinkedCopyrightTextBox Is Nothing Then
        Else
            sString = LinkedCopyrightTextBox.Rtf
        End If

        If LinkedDetailsTextBox Is Nothing Then
        Else
            dString = LinkedDetailsTextBox.Rtf
        End If

        Dim pInfo As New SYVERELFileInformation
        Dim subValue As String = LCase(pInfo.ReturnFileExtensionOnly(FilenameIn))
        If subValue = ".wtxt" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        ElseIf subValue = ".whtml" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        ElseIf subValue = ".txt" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        ElseIf subValue = ".html" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        ElseIf subValue = ".rtf" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.RichText)
        ElseIf subValue = ".wwf" Then
            ' Saving as WWF first sets the control's font to 10-point Courier New, and the control
            ' keeps that font after the save.
            Dim newFont As New Font("Courier New", 10, FontStyle.Regular)
            Font = newFont
            SaveFile(FilenameIn, RichTextBoxStreamType.RichText)
        ElseIf subValue = ".wee" Then
            Dim file As New ObneTor.BBEWEESerials
            ' WEE stores only header, footer and body, and uses only the first password.
            file.SaveWEEFile(FilenameIn, ehString, oHFString, Me.Rtf, PasswordType1)

        ElseIf subValue = ".wpdf" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.RichText)

        ElseIf subValue = ".wux" Then
            Dim file As New ObneTor.BBEWUXSerials
            ' The preview bitmap is the size of the control. With SaveDocumentPreview on, it is
            ' filled by copying the control's screen area after a repaint and a short pause, so
            ' anything covering the control is captured as well; otherwise Nothing is passed.
            Dim savepic As New System.Drawing.Bitmap(Me.Width, Me.Height)

            Try
                If SaveDocumentPreview Then
                    Me.Update()
                    Using previewGraphics As Graphics = Graphics.FromImage(savepic)
                        SYVERELRennerexsBusiness.Sleep(100)
                        previewGraphics.CopyFromScreen(Me.PointToScreen(Point.Empty), Point.Empty, Me.Size)
                    End Using
                End If
            Catch ex As Exception

            End Try

            If SaveDocumentPreview = False Then savepic = Nothing

            ' Sticky encryption for WUX comes from the flag the last opened file set, not from the
            ' UseStickyEncrypt argument, which only the WBX branch reads.
            Dim passwordSettings As New ObneTor.BBEWUXSerials.StickyEncryptSettings
            passwordSettings.StickyEncryptEnabled = UsesStickyEncrypt

            file.SaveWUXFile(FilenameIn, PasswordType1, 0, ehString, oHFString, Rtf, ZoomFactor, bmString, dString, sString, eaString, swString, BackColor, ShowPageNumbers, BQ1, BQ2, BQ3, BQ4, BQ5, BQ6, BQ7, TypeFormatString, PageStampType, PageStampImage, PageStampText, passwordSettings, IsReadOnly, IsSoundBook, DocumentBookmarks, Me.RalvaTro, DocumentMacros, PageSettingsForDocument, savepic)
        ElseIf subValue = ".brp" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.RichText)
        ElseIf subValue = ".brs" Then
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        ElseIf subValue = ".wbx" Then

            Dim file As New ObneTor.BBEWBXSerials

            ' WBX takes both passwords and UseStickyEncrypt as given, and never receives a preview
            ' image.
            file.SaveWBXFile(FilenameIn, PasswordType1, PasswordType2, 0, ehString, oHFString, Rtf, ZoomFactor, bmString, dString, sString, eaString, swString, BackColor, ShowPageNumbers, BQ1, BQ2, BQ3, BQ4, BQ5, BQ6, BQ7, TypeFormatString, PageStampType, PageStampImage, PageStampText, UseStickyEncrypt, IsReadOnly, IsSoundBook, DocumentBookmarks, Me.RalvaTro, DocumentMacros, PageSettingsForDocument, Nothing, Nothing)
        Else
            SaveFile(FilenameIn, RichTextBoxStreamType.PlainText)
        End If
        mCurrentPath = FilenameIn
        ModifiedDocument = False
        Dim pInfo2 As New SYVERELFileInformation
        If AutomaticallySetWindowName Then
            Try
                FindForm.Text = pInfo2.ReturnFilenameWithoutExtension(FilenameIn)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes formatIn as the mask and CUInt(onOff) as the effect. CUInt(True) has every bit set
    ''' and CUInt(False) none, so within the mask the effect is switched fully on or off. The call
    ''' is skipped when formatIn equals CInt(onOff), which is -1 or 0.
    ''' </summary>
    Public Overloads Sub SetSelectionEmbossed(ByVal formatIn As FormatStyle, ByVal onOff As Boolean)
        If (CInt(onOff) <> formatIn) Then
            SetSelectionStyle(formatIn, CUInt(onOff))
        End If
    End Sub

    ''' <summary>
    ''' Applies the &amp;H20 bit with every effect bit set for True and none for False; the link
    ''' overloads and LinksRestorter call this after selecting the link range.
    ''' </summary>
    Public Overloads Sub SetSelectionLink(ByVal link As Boolean)
        If Not CInt(link) = &H20 Then
            SetSelectionStyle(&H20UI, CUInt(link))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the linked bookmark tree from fonts. For each non-empty line, it selects the first
    ''' three characters and compares "name,size,style" of that selection with each entry in the
    ''' title, subtitle and section font lists. A match, meaning the longer string starts with the
    ''' shorter, adds a bookmark, sub-bookmark or subtitle bookmark named after the line. For
    ''' example, entry "Arial,16" matches any 16-point Arial style. Any failure re-enables the
    ''' control and the viewer.
    ''' </summary>
    Public Sub SmartMark()
        Try
            Dim LoadProgBar As New PRILANEXProgressBar
            Enabled = False
            LinkedBookmarkViewer.Enabled = False
            Dim SmartRTB As EVLEDEXCobraRichTextBox = Me
            Dim SmartBookmarkViewer As EVLEDEXCobraBookmarkViewer = LinkedBookmarkViewer
            Dim l1 As Integer = 0
            SmartBookmarkViewer.Nodes.Clear()
            LoadProgBar.Text = "Progress - SmartMarking"
            LoadProgBar.MainProgressBar.Maximum = SmartRTB.Lines.Count - 1
            LoadProgBar.Show()
            Dim LCount As Integer
            Dim FontEntry As String
            Dim Checker1 As String
            Dim Check1 As String
            Dim Checker2 As String
            Dim Check2 As String
            Dim Checker3 As String
            Dim Check3 As String
            For LCount = 0 To SmartRTB.Lines.Count - 1
                ' The progress maximum is the line count minus one, so the bar fills on the last
                ' line.
                LoadProgBar.MainProgressBar.Value = LCount
                If Not SmartRTB.Lines(LCount).Length <= 0 Then
                    ' l1 tracks where the current line starts: a non-empty line adds its length
                    ' plus one for the newline, and an empty line adds 1.
                    SmartRTB.Select(l1, 3)
                    l1 = l1 + SmartRTB.Lines(LCount).Length + 1
                    For Each FontEntry In LinkedSpecialSetupList.TitleFonts
                        Try
                            Check1 = SmartRTB.SelectionFont.Name + "," + CStr(SmartRTB.SelectionFont.Size) + "," + CStr(SmartRTB.SelectionFont.Style)
                            If FontEntry.Length > Check1.Length Then
                                Checker1 = FontEntry
                                Checker2 = Check1
                            Else
                                Checker1 = Check1
                                Checker2 = FontEntry
                            End If
                            If Checker1.StartsWith(Checker2) Then
                                SmartBookmarkViewer.CreateBookmark(SmartRTB.Lines(LCount))
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    For Each FontEntry In LinkedSpecialSetupList.SubTitleFonts
                        Try
                            Check2 = SmartRTB.SelectionFont.Name + "," + CStr(SmartRTB.SelectionFont.Size) + "," + CStr(SmartRTB.SelectionFont.Style)
                            If FontEntry.Length > Check2.Length Then
                                Checker3 = FontEntry
                                Checker2 = Check2
                            Else
                                Checker3 = Check2
                                Checker2 = FontEntry
                            End If
                            If Checker3.StartsWith(Checker2) Then
                                SmartBookmarkViewer.CreateSubBookmark(SmartRTB.Lines(LCount))
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    For Each FontEntry In LinkedSpecialSetupList.SectionFonts
                        Try
                            Check3 = SmartRTB.SelectionFont.Name + "," + CStr(SmartRTB.SelectionFont.Size) + "," + CStr(SmartRTB.SelectionFont.Style)
                            If FontEntry.Length > Check3.Length Then
                                Checker3 = FontEntry
                                Checker2 = Check3
                            Else
                                Checker3 = Check3
                                Checker2 = FontEntry

                            End If
                            If Checker3.StartsWith(Checker2) Then
                                SmartBookmarkViewer.CreateSubTitleBookmark(SmartRTB.Lines(LCount))
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Else
                    l1 = l1 + 1
                End If
            Next
            LoadProgBar.Close()
            Enabled = True
            LinkedBookmarkViewer.Enabled = True
            ' Finishes with the first character selected and scrolled into view, and the tree
            ' fully expanded.
            Me.Select(0, 1)
            Me.ScrollToCaret()
            LinkedBookmarkViewer.ExpandAll()
        Catch ex As Exception
            Enabled = True
            If LinkedBookmarkViewer IsNot Nothing Then LinkedBookmarkViewer.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the selection's vertical offset. Normal text goes to -10 at half size, superscript
    ''' becomes subscript at the same size, and subscript returns to normal at double size. The
    ''' halved size is rounded to an Integer, so 9 gives 4 and 11 gives 6. Anything below 4 becomes
    ''' 5, so 6-point text gives 3 and then 5.
    ''' </summary>
    Public Sub SubScript()

        Dim MyFont As Font = SelectionFont

        Dim NewFontSize As Integer

        If SelectionCharOffset = -10 Then
            SelectionCharOffset = 0
            NewFontSize = SelectionFont.Size * 2
        ElseIf SelectionCharOffset = 10 Then
            SelectionCharOffset = -10
            NewFontSize = SelectionFont.Size
        Else
            SelectionCharOffset = -10
            NewFontSize = SelectionFont.Size / 2
        End If
        If NewFontSize < 4 Then
            NewFontSize = 5
        End If


        SelectionFont = New Font(MyFont.Name, NewFontSize, SelectionFont.Style)

    End Sub

    ''' <summary>
    ''' Mirror of SubScript with offset 10: normal text goes to 10 at half size, subscript becomes
    ''' superscript at the same size, and superscript returns to normal at double size, with the
    ''' same rounding and minimum of 5.
    ''' </summary>
    Public Sub SuperScript()

        Dim MyFont As Font = SelectionFont
        Dim NewFontSize As Integer
        If SelectionCharOffset = 10 Then
            SelectionCharOffset = 0
            NewFontSize = SelectionFont.Size * 2
        ElseIf SelectionCharOffset = -10 Then
            SelectionCharOffset = 10
            NewFontSize = SelectionFont.Size
        Else
            SelectionCharOffset = 10
            NewFontSize = SelectionFont.Size / 2
        End If
        If NewFontSize < 4 Then
            NewFontSize = 5
        End If

        SelectionFont = New Font(MyFont.Name, NewFontSize, SelectionFont.Style)
    End Sub

    ''' <summary>
    ''' Runs a whole-word, case-insensitive ReplaceAll for each pair at matching indexes, in list
    ''' order; lists of different lengths do nothing.
    ''' </summary>
    Public Overloads Sub ReplaceAll(ByVal ListIn As List(Of String), ByVal CorrectionsIn As List(Of String))
        If ListIn.Count = CorrectionsIn.Count Then
            For Index As Integer = 0 To ListIn.Count - 1
                ReplaceAll(False, True, ListIn.Item(Index), CorrectionsIn.Item(Index))
            Next
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Takes the selection as the text when there is one, else DisplayText, else an input box
    ''' followed by a font dialog whose Cancel ends the method. The font comes from the selection in
    ''' the first two cases. It then asks for an image and pastes what WordArt returns for the text,
    ''' font, image and background colour.
    ''' </summary>
    Public Sub TextArt(Optional ByVal DisplayText As String = Nothing)
        Dim pTextArt As New SYVERELTextFunctions
        Dim ArtFont As Font
        Dim imgIn As Image
        Dim TextIn As String
        If SelectedText = Nothing And DisplayText = Nothing Then
            TextIn = SYVERELDisplays.BBTextInputBox("What would you like displayed on the TextArt?", Color.Black, Color.FromKnownColor(KnownColor.Control), "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
            Dim fontBox As New FontDialog
            If fontBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                ArtFont = fontBox.Font
            Else
                Exit Sub
            End If
        ElseIf (Not DisplayText = Nothing) And SelectedText = Nothing Then
            TextIn = DisplayText
            Try
                ArtFont = SelectionFont
            Catch ex As Exception
                ArtFont = Font
            End Try
        Else
            TextIn = SelectedText
            Try
                ArtFont = SelectionFont
            Catch ex As Exception
                ArtFont = Font
            End Try
        End If

        Dim ImageBox As New Windows.Forms.OpenFileDialog
        ImageBox.Filter = "All supported (*.bmp, *.jpg, *.gif, *.png)|*.bmp; *.jpg; *.png; *.gif"
        If ImageBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            imgIn = Image.FromFile(ImageBox.FileName)
            PasteImage(pTextArt.WordArt(TextIn, ArtFont, imgIn, BackColor), False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds link formatting from the bookmark and macro records after RTF is loaded. For each
    ''' line, it reads the position between '[' and the closing ']' and the text before "'(", then
    ''' writes the text as a link over that many characters at the position. For "Intro'(900)[40]",
    ''' five characters at 40 become a link. A malformed or empty line throws inside the Try and
    ''' ends the pass, and links already made stay.
    ''' </summary>
    Public Sub UpdateLinks()
        With Me
            Try
                ' Bookmarks and macros are read as one stream, so both strings must keep one
                ' record per line ending in vbCrLf.
                Dim BString As New StringReader(DocumentBookmarks + DocumentMacros)

                Dim line As String = ""
                Dim FinalValue As String

                Dim CharPosition As Integer
                Dim lT As Integer
                Dim BookMark As String
                Dim lTotal As Integer
                Do
                    line = BString.ReadLine
                    If Not line Is Nothing Then
                        lT = line.Length - 2
                        FinalValue = Nothing

                        Do While Not line.Chars(lT) = "["
                            FinalValue = CStr(line.Chars(lT)) + FinalValue
                            lT -= 1
                        Loop

                        lT = 0

                        BookMark = Nothing

                        Do While Not (line.Chars(lT) = "'" And line.Chars(lT + 1) = "(")
                            BookMark = BookMark + CStr(line.Chars(lT))
                            lT += 1
                        Loop

                        CharPosition = Val(FinalValue)
                        lTotal = BookMark.Length
                        ' The bookmark's text is selected and replaced by its link in one step.
                        .Select(CharPosition, lTotal)

                        .InsertLink(BookMark, .SelectionStart)
                    End If
                Loop Until line Is Nothing
                BString.Close()
            Catch ex As Exception

            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sets each linked style button according to whether its bit is in the selection font's style.
    ''' All 16 combinations are listed, so the result matches testing each flag separately. A mixed
    ''' selection has no SelectionFont, and the buttons are left as they were.
    ''' </summary>
    Public Sub UpdateStyleFaceButtons()
        Try
            Select Case SelectionFont.Style
                Case FontStyle.Regular
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Bold
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Italic
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Bold + FontStyle.Italic
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Underline
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Bold + FontStyle.Underline
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Italic + FontStyle.Underline

                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = False
                    End If
                Case FontStyle.Strikeout
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Bold + FontStyle.Strikeout
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Italic + FontStyle.Strikeout

                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Strikeout
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = False
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Underline + FontStyle.Strikeout

                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Bold + FontStyle.Underline + FontStyle.Strikeout
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = False
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout

                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = False
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
                Case FontStyle.Bold + FontStyle.Italic + FontStyle.Underline + FontStyle.Strikeout
                    If LinkedBoldButton Is Nothing Then
                    Else
                        LinkedBoldButton.Checked = True
                    End If
                    If LinkedItalicButton Is Nothing Then
                    Else
                        LinkedItalicButton.Checked = True
                    End If
                    If LinkedUnderlineButton Is Nothing Then
                    Else
                        LinkedUnderlineButton.Checked = True
                    End If
                    If LinkedStrikeoutButton Is Nothing Then
                    Else
                        LinkedStrikeoutButton.Checked = True
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inserts Text in Color at the caret, adds Indent to the current paragraph's indent, ends the
    ''' line, and restores the previous colour for later typing. The indent adds to whatever the
    ''' paragraph already has, so it accumulates when the new paragraph keeps the previous indent.
    ''' </summary>
    Public Sub WriteLineWithIndentAndColor(ByVal Text As String, ByVal Indent As Integer, ByVal Color As Color)
        Dim pColor As Color = SelectionColor
        SelectionColor = Color
        SelectedText = Text
        SelectionIndent = SelectionIndent + Indent
        SelectedText = vbCrLf
        SelectionColor = pColor
    End Sub

#End Region

#Region "Events"

    Private Sub AutoScrollReadDocument_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles AutoScrollReadDocument.Tick
        Dim LineCount As Integer = Me.Lines.Length
        If lCountPos + 1 = LineCount Or lCountPos + 1 > LineCount Then
            AutoScrollReadDocument.Enabled = False
            lCountPos = 0
            RaiseEvent AutoReadHasReachedEndOfDocument()
        Else
            lCountPos = GetLineFromCharIndex(Me.SelectionStart) + 1
            Dim l As Integer = Me.GetFirstCharIndexFromLine(lCountPos)
            Me.Select(l, 0)
            Me.ScrollToCaret()
            RaiseEvent AutoReadHasMovedDown()
            AutoScrollReadDocument.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stops the CursorShow timer and marks typing while a key is down; KeyPress and KeyUp restart
    ''' the timer for one second.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CursorShow.Stop()
        CursorShow.Enabled = False
        mTyping = True
    End Sub

    Private Sub EVLEDEXCobraRichTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        CursorShow.Enabled = True
        CursorShow.Interval = 1000
        CursorShow.Start()
    End Sub

    ''' <summary>
    ''' Any key release marks the document modified, including navigation keys that change no text.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ModifiedDocument = True
        CursorShow.Enabled = True
        CursorShow.Interval = 1000
        CursorShow.Start()
    End Sub

    ''' <summary>
    ''' Handles the text that OnLinkClicked passes on, with decorators removed and only the part
    ''' after '#' kept. Web addresses and drive paths open directly or after a prompt. Any other
    ''' text is compared with the link text of every bookmark and macro record, and the data of each
    ''' match goes to LinkInput, so text shared by several records runs all of them.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles Me.LinkClicked
        Dim FValue As String = ""
        Try
            FValue = LCase(e.LinkText).Substring(1, 2)
        Catch ex As Exception
            FValue = ""
        End Try
        Try
            If e.LinkText.StartsWith("http://") Or FValue = ":\" Or e.LinkText.StartsWith("www.") Then
                If IgnoreLinkWarnings = True Then
                    Process.Start(e.LinkText)
                Else
                    If MsgBox("Warning: A link clicked takes you to a location with the address: " + vbCrLf + vbCrLf + e.LinkText + vbCrLf + vbCrLf + "Are you sure you want to proceed to this address?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Process.Start(e.LinkText)
                    End If
                End If
            Else
                Dim BString As New StringReader(DocumentBookmarks + DocumentMacros)

                Dim line As String = ""
                Dim FinalValue As String
                Dim BookMark As String
                Do
                    line = BString.ReadLine
                    If Not line Is Nothing Then
                        BookMark = GetLinkText(line)
                        If BookMark = e.LinkText Then
                            FinalValue = GetLinkData(line)
                            LinkInput(FinalValue)
                        End If
                    End If
                Loop Until line Is Nothing

                BString.Close()
            End If
        Catch ex As Exception
            MsgBox("Error with link, macro or hyperlink. If you are trying to open a program, ensure that the program is installed first.", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl with a double-click resets the zoom to 1, meaning no magnification.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.MouseDoubleClick
        If My.Computer.Keyboard.CtrlKeyDown Then
            ZoomFactor = 1
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the style buttons and switches between the object and standard context menus; an
    ''' unset menu leaves the current one in place.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_SelectionChanged(sender As Object, e As System.EventArgs) Handles Me.SelectionChanged
        UpdateStyleFaceButtons()
        If Me.SelectionType = RichTextBoxSelectionTypes.Object Then
            If ObjectContextMenuStrip Is Nothing Then
            Else
                ContextMenuStrip = ObjectContextMenuStrip
            End If
        Else
            If StandardContextMenuStrip Is Nothing Then
            Else
                ContextMenuStrip = StandardContextMenuStrip
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires one second after the last key press or release, shows the cursor and ends the typing
    ''' state.
    ''' </summary>
    Private Sub CursorShow_Tick() Handles CursorShow.Tick
        CursorShow.Stop()
        CursorShow.Enabled = False
        System.Windows.Forms.Cursor.Show()
        mTyping = False
    End Sub

    ''' <summary>
    ''' Runs on every visibility change, not only the first show, including the hide and show in
    ''' OpenBBFile, so the font list is rebuilt each time.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_Load(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If StandardContextMenuStrip Is Nothing Then
        Else
            ContextMenuStrip = StandardContextMenuStrip
        End If
        If LinkedFontComboBox Is Nothing Then
        Else
            Dim InstalledFonts As New Drawing.Text.InstalledFontCollection
            Dim Families As FontFamily() = InstalledFonts.Families
            LinkedFontComboBox.Items.Clear()
            For Each Family As FontFamily In Families
                LinkedFontComboBox.Items.Add(Family.Name)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns ReadOnly back on whenever something clears it while AlwaysReadOnly is set. The event
    ''' fires only when the value changes, so setting it inside its own handler recurses at most
    ''' once.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_ReadOnlyChanged() Handles Me.ReadOnlyChanged
        If AlwaysReadOnly = True Then
            Me.ReadOnly = True
            Cursor = ReadOnlyCursor
        End If
    End Sub

    ''' <summary>
    ''' Scroll bars are forced on while the mouse is over the control and removed when it leaves.
    ''' </summary>
    Private Sub EVLEDEXCobraRichTextBox_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        If AutoHideScrollbars = True Then
            ScrollBars = RichTextBoxScrollBars.ForcedBoth
        End If
    End Sub

    Private Sub EVLEDEXCobraRichTextBox_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        If AutoHideScrollbars = True Then
            ScrollBars = RichTextBoxScrollBars.None
        End If
    End Sub

#End Region

#Region "Controls"

    ''' <summary>
    ''' Toggles the keyboard form: a visible one is closed; otherwise a new one is created, locked
    ''' with its lock button disabled, bound to this control and shown. If anything in that fails,
    ''' the Catch creates and shows a fresh one.
    ''' </summary>
    Public Sub ShowOnScreenKeyboard()
        Try
            If OSK.Visible Then
                OSK.Close()
            Else
                OSK = New PRILANEXOnScreenKeyboard
                OSK.EvledexOnScreenKeyboard1.cmdLock.Enabled = False
                OSK.EvledexOnScreenKeyboard1.Locked = True
                OSK.EvledexOnScreenKeyboard1.LinkedTextBox = Me
                OSK.Show()
            End If
        Catch ex As Exception
            OSK = New PRILANEXOnScreenKeyboard
            OSK.EvledexOnScreenKeyboard1.cmdLock.Enabled = False
            OSK.EvledexOnScreenKeyboard1.Locked = True
            OSK.EvledexOnScreenKeyboard1.LinkedTextBox = Me
            OSK.Show()
        End Try
    End Sub

#End Region

#Region "Mail Merge"

    ''' <summary>
    ''' Loads a record file, from the argument or a dialog, into cList, lists its column titles in
    ''' the value selector, fills the tree with the records and resets the replacement pairs. A
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Public Sub MailMerge_LinkDatabase(Optional ByVal Filename As String = Nothing)
        If LinkedMailMergeTreeViewer Is Nothing Or LinkedMailMergeValueSelector Is Nothing Then
            MsgBox("There are no linked controls for the mail merge. This has not been created correctly by the developer", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Filename = Nothing Then
            Dim openDialog As New OpenFileDialog
            openDialog.Filter = "Record Checker Ultra Extension (*.rux)|*.rux"
            If openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Filename = openDialog.FileName
            End If
        End If
        If Not Filename = Nothing Then
            replaceWords = New List(Of SYVERELStructures.BBSDualString)
            LinkedMailMergeValueSelector.Items.Clear()
            Dim recordFile As New ObneTor.BBERUXSerial
            cList = recordFile.OpenFile(Filename, "", "")
            For Each column As ObneTor.SYVERELStructures.BBSColumn In cList
                LinkedMailMergeValueSelector.Items.Add(column.Title)
            Next
            recordFile.DatabaseToTreeView(cList, LinkedMailMergeTreeViewer)
            RaiseEvent MailMerge_DatabaseLinked(Filename)
        End If
    End Sub

    ''' <summary>
    ''' Clears the tree, the selector and the replacement pairs. cList is kept, so
    ''' MailMerge_MergeAndMail still offers the old column titles.
    ''' </summary>
    Public Sub MailMerge_UnlinkDatabase()
        If LinkedMailMergeTreeViewer Is Nothing Or LinkedMailMergeValueSelector Is Nothing Then
            MsgBox("There are no linked controls for the mail merge. This has not been created correctly by the developer", MsgBoxStyle.Information)
            Exit Sub
        End If
        LinkedMailMergeTreeViewer.Nodes.Clear()
        LinkedMailMergeValueSelector.Items.Clear()
        replaceWords = New List(Of SYVERELStructures.BBSDualString)
        RaiseEvent MailMerge_DatabaseUnlinked()
    End Sub

    ''' <summary>
    ''' Replaces the selection with the chosen column title in angle brackets, such as &lt;Name&gt;,
    ''' which is the placeholder the merge routines search for. With no item chosen, SelectedItem is
    ''' Nothing and the call throws.
    ''' </summary>
    Public Sub MailMerge_InsertSelectedValue()
        If LinkedMailMergeTreeViewer Is Nothing Or LinkedMailMergeValueSelector Is Nothing Then
            MsgBox("There are no linked controls for the mail merge. This has not been created correctly by the developer", MsgBoxStyle.Information)
            Exit Sub
        End If
        SelectedText = "<" + LinkedMailMergeValueSelector.SelectedItem.ToString + ">"
        RaiseEvent MailMerge_ValueInserted()
    End Sub

    ''' <summary>
    ''' Lets the user edit the replacement pairs in a list dialog; the dialog's result replaces the
    ''' whole list.
    ''' </summary>
    Public Sub MailMerge_ReplaceValuesAutomatically()
        replaceWords = SYVERELDisplays.BBListCreatorDialog(replaceWords)
    End Sub

    ''' <summary>
    ''' Writes one RTF file per top-level tree node into a chosen folder, named 0.rtf, 1.rtf and so
    ''' on. For each record, the n-th child gives the value for the placeholder built from the n-th
    ''' selector item, so child order must match column order. A child whose text a pair's Contains
    ''' accepts is swapped for that pair's String2, and the last matching pair wins.
    ''' </summary>
    Public Sub MailMerge_Merge()
        If LinkedMailMergeTreeViewer Is Nothing Or LinkedMailMergeValueSelector Is Nothing Then
            MsgBox("There are no linked controls for the mail merge. This has not been created correctly by the developer", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim letter As New RichTextBox
        Dim lines As New RichTextBox
        Dim replace As New FolderBrowserDialog
        If replace.ShowDialog = Windows.Forms.DialogResult.OK Then
            letter.Rtf = Me.Rtf
            Dim currentItem As Integer
            For Each main As TreeNode In LinkedMailMergeTreeViewer.Nodes
                lines.Rtf = letter.Rtf
                Dim name As Integer = 0
                For Each sub1 As TreeNode In main.Nodes
                    Dim value As String = LinkedMailMergeValueSelector.Items(name).ToString
                    Dim change As String = sub1.Text
                    For Each thing As SYVERELStructures.BBSDualString In replaceWords
                        If thing.Contains(sub1.Text) = True Then
                            change = thing.String2
                        End If
                    Next
                    ' The replacement runs on the RTF source, so a placeholder matches only where
                    ' the RTF keeps it as one unbroken run of text.
                    lines.Rtf = lines.Rtf.Replace("<" + value + ">", change)
                    name += 1
                Next
                ' currentItem starts at 0 and names the files in tree order, so existing files
                ' with those names in the folder are overwritten.
                lines.SaveFile(replace.SelectedPath + "\" + CStr(currentItem) + ".rtf")
                currentItem += 1
            Next

            RaiseEvent MailMerge_Merged(replace.SelectedPath)
        End If
    End Sub

    ''' <summary>
    ''' Performs the same merge as MailMerge_Merge and also sends each written file with
    ''' BBSendEmail. The address is the record child at the chosen column's index, the account
    ''' details come from BBGetEmailInformation, and the password is typed once before the loop. The
    ''' column index is looked up in cList titles, so it follows the last database linked.
    ''' </summary>
    Public Sub MailMerge_MergeAndMail(ByVal ForeColorForDialog As Color, ByVal BackColourForDialog As Color)
        If LinkedMailMergeTreeViewer Is Nothing Or LinkedMailMergeValueSelector Is Nothing Then
            MsgBox("There are no linked controls for the mail merge. This has not been created correctly by the developer", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim letter As New RichTextBox
        Dim cols As New List(Of String)
        Dim lines As New RichTextBox
        For Each column As ObneTor.SYVERELStructures.BBSColumn In cList
            cols.Add(column.Title)
        Next
        Dim usr As String = Nothing
        Dim mail As String = Nothing
        Dim pwd As String = Nothing
        Dim ser As String = Nothing
        Dim por As String = Nothing
        Dim col As Integer = 0
        Dim replace As New FolderBrowserDialog
        If replace.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim select1 As String = SYVERELDisplays.BBComboInputBox("Please choose which column to send the email to.", ForeColorForDialog, BackColourForDialog, cols, "Input Box", False, False, 0, FormStartPosition.CenterScreen)
            SYVERELDisplays.BBGetEmailInformation(mail, ser, usr, por)

            col = cols.IndexOf(select1)

            letter.Rtf = Me.Rtf
            Dim currentItem As Integer
            pwd = SYVERELDisplays.BBTextInputBox("Please insert your email password in order to send the email", ForeColorForDialog, BackColourForDialog, "Password", True, False, False, FormStartPosition.CenterScreen, "")
            For Each main As TreeNode In LinkedMailMergeTreeViewer.Nodes
                lines.Rtf = letter.Rtf
                Dim name As Integer = 0
                For Each sub1 As TreeNode In main.Nodes
                    Dim value As String = LinkedMailMergeValueSelector.Items(name).ToString
                    Dim change As String = sub1.Text
                    For Each thing As SYVERELStructures.BBSDualString In replaceWords
                        If thing.Contains(sub1.Text) = True Then
                            change = thing.String2
                        End If
                    Next
                    lines.Rtf = lines.Rtf.Replace("<" + value + ">", change)
                    name += 1
                Next
                lines.SaveFile(replace.SelectedPath + "\" + CStr(currentItem) + ".rtf")
                SYVERELCommunication.BBSendEmail(True, mail, pwd, ser, main.Nodes(col).Text, usr, por, replace.SelectedPath + "\" + CStr(currentItem) + ".rtf", MailPriority.Normal)
                currentItem += 1
            Next
            RaiseEvent MailMerge_Mailed()
        End If
    End Sub

#End Region

#Region "Spell Check"

    ''' <summary>
    ''' Starts automatic spell checking on this control; any exception is swallowed.
    ''' </summary>
    Public Sub InitiateAutoSpellCheck()
        Try
            Dim pMarker As New SYVERELSpellingChecker
            pMarker.SpellCheckerAutoCheck(Me)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Link Text"

    'Function to add link to RTB
    Public Sub LinkEinfügen(ByVal pText As String, ByVal pHyperlink As String)
        ' Inserts a decorated link at the caret, in the format that LinksRestorter can find again
        ' in plain text.
        Me.PasteLink(pText, pHyperlink, Me.SelectionStart)
    End Sub

    'Private Sub to add link text and link url to RTB
    Private Sub PasteLink(ByVal pText As String, ByVal pHyperlink As String, ByVal pTextPosition As Integer)

        'CHECK IF PARAMETERS ARE GREATER THAN ZERO AND LESS THAN LENGTH OF RTF
        If (pTextPosition < 0 OrElse pTextPosition > Me.Text.Length) Then
            Throw New ArgumentOutOfRangeException("position")
        End If

        Dim iLinkLength As Integer
        Dim sLink As String

        'SET CURRENT TEXT POINTER/CURSOR
        Me.SelectionStart = pTextPosition
        ' Builds one RTF group containing hidden decorator, visible text, hidden '#' and address,
        ' and hidden decorator, with backslashes doubled so paths survive RTF parsing. The second
        ' space after \ansi becomes a visible character ahead of the decorator, which is why the
        ' link range begins one past the position.
        sLink = String.Format("\rtf1\ansi  \v {0}\v0 {1}\v#{2}\v0 \v {0}\v0 ", mLinkDecorator, pText.Replace("\", "\\"), pHyperlink.Replace("\", "\\"))

        'INSERT LINK
        Me.SelectedRtf = "{" & sLink & "}"

        ' For text "Go", address "x" and the six-character decorator, the length is 6 + 2 + 1 + 1
        ' + 6 = 16.
        iLinkLength = mLinkDecorator.Length + pText.Length + 1 + pHyperlink.Length + mLinkDecorator.Length

        ' SET SELECTION TO NEW LINK TEXT TO END OF LINK
        Me.Select(pTextPosition + 1, iLinkLength)

        'SET TO LINK COLOUR
        Me.SetSelectionLink(True)

        ' CANCEL SELECTION. MOVE POINTER TO END OF CONTROL TEXT
        Me.Select(pTextPosition + iLinkLength + 1, 0)
    End Sub

    'TO BE CALLED AFTER FILE IS LOADED (IF NECESSARY)
    Friend Sub LinksRestorter()
        ' Walks decorator pairs through the plain text and reapplies the link effect from the
        ' first decorator through the end of the second, then searches on from one past the end
        ' found. For decorators at 10 and 30, i2 is 29 and the selection covers 26 characters,
        ' from 10 to 35.
        Dim i1 As Integer
        Dim i2 As Integer

        i1 = 0
        i2 = 0
        Do While (TextSearchForLink(Me.Text, i1, i2) = True)
            Me.Select(i1, i2 - i1 + mLinkDecorator.Length + 1)
            If String.IsNullOrEmpty(Me.SelectedText) Then

            Else
                Me.SetSelectionLink(True)
            End If
            i1 = i2 + 1
        Loop
    End Sub

    'Function to enable restoring of links after DB roundtrip
    Function TextSearchForLink(ByVal pText As String, ByRef pStartIndex As Integer, ByRef pEndIndex As Integer) As Boolean

        ' Finds the next decorator at or after pStartIndex and the next one after it. It returns
        ' True with pEndIndex one before the closing decorator, and False when either is missing.
        pStartIndex = pText.IndexOf(mLinkDecorator, pStartIndex)
        If pStartIndex >= 0 Then
            pEndIndex = pText.IndexOf(mLinkDecorator, pStartIndex + 1)
            If pEndIndex >= 0 Then
                pEndIndex = pEndIndex - 1
                Return True
            Else
                'REMOVE INCOMPLETE LINK
                pText.Remove(pStartIndex, mLinkDecorator.Length)
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Replaces the clicked text with its address part before the base class raises LinkClicked, so
    ''' handlers see only the link with decorators removed.
    ''' </summary>
    Protected Overrides Sub OnLinkClicked(ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        Dim Titel As String = ""

        Dim lcea_Test As New LinkClickedEventArgs(LinkExtrahieren(e.LinkText, Titel))

        MyBase.OnLinkClicked(lcea_Test)

    End Sub

    ''' <summary>
    ''' Strips every decorator first, because the decorator itself contains '#', and then splits on
    ''' '#'. With two or more pieces the first is the title and the second the link, so "Go#x" gives
    ''' link "x" and title "Go". With one piece the whole text is the link and the title is empty.
    ''' Empty input returns "" and leaves pTitel untouched.
    ''' </summary>
    Public Function LinkExtrahieren(ByVal pLinktText As String, ByRef pTitel As String) As String

        Dim sLink As String
        Dim sLinkTexteLinkTitle() As String

        If String.IsNullOrEmpty(pLinktText) Then
            Return ""
        End If

        'REMOVE LINK DECORATOR
        pLinktText = pLinktText.Replace(mLinkDecorator, "")

        'extract link and title
        sLinkTexteLinkTitle = pLinktText.Split(New Char() {"#"c})
        If sLinkTexteLinkTitle.Length > 1 Then
            pTitel = sLinkTexteLinkTitle(0)
            sLink = sLinkTexteLinkTitle(1)
        ElseIf sLinkTexteLinkTitle.Length > 0 Then
            pTitel = ""
            sLink = sLinkTexteLinkTitle(0)
        Else
            pTitel = ""
            sLink = ""
        End If

        Return sLink

    End Function
#End Region

End Class
