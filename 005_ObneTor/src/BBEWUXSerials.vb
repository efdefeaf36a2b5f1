Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing

''' <summary>
''' Holds every setting of one document, and the instance itself is what gets stored. Each save
''' method fills a new instance, writes it to a temporary file and adds that file to a zip package
''' as the part serial.prilanex. Each read method pulls that part back out and deserializes it into
''' pd. &lt;Serializable()&gt; is needed for this, so every field type here, including Image,
''' PageSettings and the nested structure, must stay serializable.
''' </summary>
<Serializable()> Public Class BBEWUXSerials
    ''' <summary>
    ''' Set on save to the current user name, a newline and today's date as text. ReturnBBFileTags
    ''' reads it back without checking any password.
    ''' </summary>
    Private mBBFileTags As String
    Private mHeader As String
    Private mFooter As String
    ''' <summary>
    ''' Compared by plain string equality with the password passed to OpenWUXFile or
    ''' TestWUXPassword. In Visual Basic, Nothing and "" compare equal, so a document saved with
    ''' either has no effective password.
    ''' </summary>
    Private mPassword1 As String
    Private mAuthor As String
    Private mDetails As String
    Private mCopyright As String
    Private mSummary As String
    ''' <summary>
    ''' The document's contents as one string, handed back through the DocumentContents argument of
    ''' OpenWUXFile.
    ''' </summary>
    Private mRichTextData As String
    ''' <summary>
    ''' Machine-lock data. The check in OpenWUXFile shows how its two codes decide whether this
    ''' computer may open the file.
    ''' </summary>
    Private mStickEncryptData As StickyEncryptSettings
    ''' <summary>
    ''' Seven separate quick-word slots, each copied one-to-one on save and on open.
    ''' </summary>
    Private mQuicWord1 As String
    Private mQuicWord2 As String
    Private mQuicWord3 As String
    Private mQuicWord4 As String
    Private mQuicWord5 As String
    Private mQuicWord6 As String
    Private mQuicWord7 As String
    ''' <summary>
    ''' Failed opens report Color.White instead of this value.
    ''' </summary>
    Private mBackColour As Color
    Private mDocumentReadOnly As Boolean
    ''' <summary>
    ''' Set on save from Today(), so it holds a date with no time part.
    ''' </summary>
    Private mLastModification As Date
    Private mUsername As String
    ''' <summary>
    ''' Filled from a String argument on save, so that text must convert to Single.
    ''' </summary>
    Private mZoomFactor As Single
    Private mSectionBookmarks As String
    Private mSpeechBook As Boolean
    Private mDocumentBookmarks As String
    'add 1.6
    Private mPageStampText As String
    ''' <summary>
    ''' Saved and returned as is; failed opens return Nothing in its place.
    ''' </summary>
    Private mPageStampImage As Image
    Private mUsePageNumbers As Boolean
    ''' <summary>
    ''' Stored as Integer but handed back to callers through a Single argument. Failed opens reset
    ''' it to 0.
    ''' </summary>
    Private mPageStampType As Integer

    'add 1.7
    Private mTypeFormat As String

    'add 1.8 
    Private mDisplayPageNumbers As Boolean
    ''' <summary>
    ''' Carried through save and open unchanged; no method in this class reads its contents.
    ''' </summary>
    Private mRalvaTro As String
    Private mDocumentMacros As String
    ''' <summary>
    ''' Optional on save. When the caller leaves it out, the stored preview is Nothing and
    ''' GetDocumentPreview then returns Nothing.
    ''' </summary>
    Private mDocumentPreviewImage As Image

    ''' <summary>
    ''' Printer page setup saved with the document. Failed opens hand back a new default
    ''' PageSettings rather than Nothing.
    ''' </summary>
    Private mDocumentPageSettings As System.Drawing.Printing.PageSettings

    ''' <summary>
    ''' Shared working instance. Every open, test and save method replaces it with the object it has
    ''' just deserialized or built, so after a call it reflects only the last file touched. A read
    ''' method that finds no serial.prilanex part leaves whatever an earlier call stored.
    ''' </summary>
    Private pd As BBEWUXSerials

    ''' <summary>
    ''' These properties are Friend, so only code in the same assembly can set document fields
    ''' directly. Other callers work through the save and open methods.
    ''' </summary>
    Friend Property DocumentPageSettings() As System.Drawing.Printing.PageSettings
        Get
            Return Me.mDocumentPageSettings
        End Get
        Set(ByVal Value As System.Drawing.Printing.PageSettings)
            Me.mDocumentPageSettings = Value
        End Set
    End Property

    ''' <summary>
    ''' Written only by the save methods; ReturnBBFileTags is the one reader outside this class.
    ''' </summary>
    Friend Property BBFileTags() As String
        Get
            Return mBBFileTags
        End Get
        Set(ByVal Value As String)
            mBBFileTags = Value
        End Set
    End Property

    Friend Property DocumentPreviewImage() As Image
        Get
            Return Me.mDocumentPreviewImage
        End Get
        Set(ByVal Value As Image)
            Me.mDocumentPreviewImage = Value
        End Set
    End Property

    Friend Property DocumentMacros() As String
        Get
            Return Me.mDocumentMacros
        End Get
        Set(ByVal Value As String)
            Me.mDocumentMacros = Value
        End Set
    End Property

    Friend Property RalvaTro() As String
        Get
            Return Me.mRalvaTro
        End Get
        Set(ByVal Value As String)
            Me.mRalvaTro = Value
        End Set
    End Property

    ''' <summary>
    ''' StickyEncryptSettings is a structure, so the getter returns a copy, and setting a member on
    ''' that copy leaves this instance unchanged.
    ''' </summary>
    Friend Property StickyEncryptData() As StickyEncryptSettings
        Get
            Return mStickEncryptData
        End Get
        Set(ByVal Value As StickyEncryptSettings)
            mStickEncryptData = Value
        End Set
    End Property

    Friend Property DocumentBookmarks() As String
        Get
            Return Me.mDocumentBookmarks
        End Get
        Set(ByVal Value As String)
            Me.mDocumentBookmarks = Value
        End Set
    End Property

    Friend Property SectionBookmarks() As String
        Get
            Return Me.mSectionBookmarks
        End Get
        Set(ByVal Value As String)
            Me.mSectionBookmarks = Value
        End Set
    End Property

    Friend Property DocumentReadOnly() As Boolean
        Get
            Return Me.mDocumentReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.mDocumentReadOnly = Value
        End Set
    End Property

    Friend Property DisplayPageNumbers() As Boolean
        Get
            Return Me.mDisplayPageNumbers
        End Get
        Set(ByVal Value As Boolean)
            Me.mDisplayPageNumbers = Value
        End Set
    End Property

    Friend Property BackColour() As Color
        Get
            Return Me.mBackColour
        End Get
        Set(ByVal Value As Color)
            Me.mBackColour = Value
        End Set
    End Property

    Friend Property Quicword1() As String
        Get
            Return Me.mQuicWord1
        End Get
        Set(ByVal Value As String)
            mQuicWord1 = Value
        End Set
    End Property

    Friend Property Quicword2() As String
        Get
            Return Me.mQuicWord2
        End Get
        Set(ByVal Value As String)
            mQuicWord2 = Value
        End Set
    End Property

    Friend Property Quicword3() As String
        Get
            Return Me.mQuicWord3
        End Get
        Set(ByVal Value As String)
            mQuicWord3 = Value
        End Set
    End Property

    Friend Property Quicword4() As String
        Get
            Return Me.mQuicWord4
        End Get
        Set(ByVal Value As String)
            mQuicWord4 = Value
        End Set
    End Property

    Friend Property Quicword5() As String
        Get
            Return Me.mQuicWord5
        End Get
        Set(ByVal Value As String)
            mQuicWord5 = Value
        End Set
    End Property

    Friend Property Quicword6() As String
        Get
            Return Me.mQuicWord6
        End Get
        Set(ByVal Value As String)
            mQuicWord6 = Value
        End Set
    End Property

    Friend Property Quicword7() As String
        Get
            Return Me.mQuicWord7
        End Get
        Set(ByVal Value As String)
            Me.mQuicWord7 = Value
        End Set
    End Property

    Friend Property Header() As String
        Get
            Return mHeader
        End Get
        Set(ByVal Value As String)
            mHeader = Value
        End Set
    End Property

    Friend Property Footer() As String
        Get
            Return mFooter
        End Get
        Set(ByVal Value As String)
            mFooter = Value
        End Set
    End Property

    Friend Property RichTextData() As String
        Get
            Return mRichTextData
        End Get
        Set(ByVal Value As String)
            mRichTextData = Value
        End Set
    End Property

    Friend Property Author() As String
        Get
            Return mAuthor
        End Get
        Set(ByVal Value As String)
            mAuthor = Value
        End Set
    End Property

    Friend Property Details() As String
        Get
            Return mDetails
        End Get
        Set(ByVal Value As String)
            mDetails = Value
        End Set
    End Property

    Friend Property Copyright() As String
        Get
            Return mCopyright
        End Get
        Set(ByVal Value As String)
            mCopyright = Value
        End Set
    End Property

    Friend Property Summary() As String
        Get
            Return mSummary
        End Get
        Set(ByVal Value As String)
            mSummary = Value
        End Set
    End Property

    Friend Property Password1() As String
        Get
            Return mPassword1
        End Get
        Set(ByVal Value As String)
            mPassword1 = Value
        End Set
    End Property

    Friend Property LastModification() As Date
        Get
            Return mLastModification
        End Get
        Set(ByVal Value As Date)
            mLastModification = Value
        End Set
    End Property

    Friend Property Username() As String
        Get
            Return mUsername
        End Get
        Set(ByVal Value As String)
            mUsername = Value
        End Set
    End Property

    Friend Property ZoomFactor() As Single
        Get
            Return mZoomFactor
        End Get
        Set(ByVal Value As Single)
            mZoomFactor = Value
        End Set
    End Property

    Friend Property SpeechBook() As Boolean
        Get
            Return Me.mSpeechBook
        End Get
        Set(ByVal Value As Boolean)
            Me.mSpeechBook = Value
        End Set
    End Property

    Friend Property PageStampText() As String
        Get
            Return Me.mPageStampText
        End Get
        Set(ByVal Value As String)
            Me.mPageStampText = Value
        End Set
    End Property

    Friend Property PageStampImage() As Image
        Get
            Return Me.mPageStampImage
        End Get
        Set(ByVal Value As Image)
            Me.mPageStampImage = Value
        End Set
    End Property

    Friend Property UsePageNumbers() As Boolean
        Get
            Return Me.mUsePageNumbers
        End Get
        Set(ByVal Value As Boolean)
            Me.mUsePageNumbers = Value
        End Set
    End Property

    Friend Property PageStampType() As Integer
        Get
            Return Me.mPageStampType
        End Get
        Set(ByVal Value As Integer)
            Me.mPageStampType = Value
        End Set
    End Property

    Friend Property TypeFormat() As String
        Get
            Return Me.mTypeFormat
        End Get
        Set(ByVal Value As String)
            Me.mTypeFormat = Value
        End Set
    End Property

    ''' <summary>
    ''' Six named outcomes, each combining whether a password and a machine lock were involved and
    ''' whether each one matched.
    ''' </summary>
    Public Enum FileOpeningReasons
        FileOpenedFine
        FileOpenedFineWithPasswordNoStickyEncrypt
        IncorrectPasswordProvided
        FileOpenedWithStickyEncryptAndPassword
        StickyEncryptCorrectPasswordIncorrect
        StickyEncryptIncorrect
    End Enum

    ''' <summary>
    ''' Reads only the preview image stored inside a document package. Like the other read methods,
    ''' it calls FixCorruptedFile before opening the package and CorruptBBFile after closing it. Any
    ''' early return added here must still make that second call. Filepath has no declared type, so
    ''' it is an Object and is passed on as given.
    ''' </summary>
    Public Function GetDocumentPreview(ByVal Filepath) As Image
        Dim tmp As String
        Dim tmpP As IO.Packaging.PackagePart
        Dim buffer() As Byte
        Dim UnzippedLocation As String

        FixCorruptedFile(Filepath)
        ' Pauses through Delay between the FixCorruptedFile step and opening the package.
        Delay(100)

        ' Records the path being worked on in Compression.mCurrentZip. The save methods set it the
        ' same way before AddFileToZip.
        Compression.mCurrentZip = Filepath
        ' Opened through System.IO.Packaging. The package holds the file until pkgIn.Close()
        ' further down.
        Dim pkgIn As IO.Packaging.Package = IO.Packaging.Package.Open(Compression.mCurrentZip, IO.FileMode.OpenOrCreate,
    IO.FileAccess.ReadWrite)

        ' Walks every part. Only the part named serial.prilanex is read; everything else falls
        ' through.
        For Each part In pkgIn.GetParts

            ' By using the Uri, we obtain the part's name and filename.
            tmp = part.Uri.OriginalString
            tmpP = part

            ' Part URIs begin with "/", so dropping the first character turns "/serial.prilanex"
            ' into "serial.prilanex" for the Select Case match.
            tmp = tmp.Substring(1)

            Select Case tmp
                Case "serial.prilanex"
                    Dim stream As IO.Stream = tmpP.GetStream()
                    ' Reads the whole part into memory; CInt limits the length to the Integer
                    ' range.
                    buffer = New IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
                    ' The bytes go to a temp file because SYVERELSerialize.Deserialize is given a
                    ' file path. This method uses its own name, sers.temp, while the other read
                    ' and save methods share serial.prilanex in the same folder.
                    IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp + "\sers.temp", buffer)

                    UnzippedLocation = My.Computer.FileSystem.SpecialDirectories.Temp + "\sers.temp"

                    pd = New BBEWUXSerials
                    pd = SYVERELSerialize.Deserialize(UnzippedLocation)
            End Select
            ' Parts ending in .psmdcp and paths containing _rels are the core-properties and
            ' relationship parts that System.IO.Packaging adds to a package. They are skipped
            ' here.
            If System.IO.Path.GetExtension(tmp) = ".psmdcp" OrElse tmp.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next
        pkgIn.Close()

        ' Matches the FixCorruptedFile call above and runs only after pkgIn.Close() has released
        ' the file.
        CorruptBBFile(Filepath)
        ' Reads from pd, so if the file has no serial part this returns the preview from whatever
        ' pd held before.
        Return pd.DocumentPreviewImage
    End Function

    ''' <summary>
    ''' Opens a document and hands each stored field back through the ByRef arguments. There are
    ''' three outcomes. If the machine lock and the password both pass, every field is copied out.
    ''' If the lock passes but the password differs, every argument is reset to an empty default. If
    ''' the lock fails, the arguments are reset the same way and a message box is shown. The two
    ''' reset branches differ in what they return only in StickyEncryptEnabled.
    ''' </summary>
    Public Sub OpenWUXFile(ByVal Path As String, ByVal Password1In As String, ByRef Header As String, ByRef Footer As String, ByRef DocumentContents As String,
                       ByRef DocumentZoomFactor As String, ByRef Bookmark As String, ByRef Details As String, ByRef Copyright As String, ByRef Author As String, ByRef Summary As String,
                       ByRef DocumentBackgroundColour As Color, ByRef UsePageNumbers As Boolean, ByRef QuicWord1 As String, ByRef QuicWord2 As String, ByRef QuicWord3 As String,
                       ByRef QuicWord4 As String, ByRef QuicWord5 As String, ByRef QuicWord6 As String, ByRef QuicWord7 As String, ByRef TypeFormatForPrintingPages As String,
                       ByRef TextOrImageStamp As Single, ByRef PageStampText As String, ByRef PageStampImage As Image, ByRef StickyEncryptEnabled As Boolean,
                       ByRef DocumentReadOnly As Boolean, ByRef IsSoundBook As Boolean, ByRef DocumentBookMarks As String, ByRef RalvaTroString As String,
                           ByRef DocumentMacros As String, ByRef PageSetting As System.Drawing.Printing.PageSettings)

        FixCorruptedFile(Path)
        Delay(100)

        ' Same path bookkeeping as in GetDocumentPreview.
        Compression.mCurrentZip = Path
        Dim pkgIn As IO.Packaging.Package = IO.Packaging.Package.Open(Compression.mCurrentZip, IO.FileMode.OpenOrCreate,
    IO.FileAccess.ReadWrite)

        For Each part In pkgIn.GetParts

            ' By using the Uri, we obtain the part's name and filename.
            Dim tmp As String = part.Uri.OriginalString
            Dim tmpP As IO.Packaging.PackagePart = part

            ' Strips the leading "/" of the part URI so the name can be compared directly.
            tmp = tmp.Substring(1)

            Select Case tmp
                Case "serial.prilanex"
                    Dim stream As IO.Stream = tmpP.GetStream()
                    Dim buffer() As Byte
                    buffer = New IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
                    ' Same temp file name that the save methods write to, so opening overwrites
                    ' any leftover from an earlier save.
                    IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", buffer)

                    Dim UnzippedLocation As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex"

                    pd = New BBEWUXSerials
                    pd = SYVERELSerialize.Deserialize(UnzippedLocation)

                    'Open the file for viewing
                    Dim n As New SYVERELNetworking
                    ' Any one of four conditions lets the file open. These are: the lock was saved
                    ' disabled; the stored code is empty (a string compared with Nothing also
                    ' matches ""); this machine's MacAddress equals StickyEncryptCode; or it
                    ' equals CurrentComputerCode, the address of the saving machine. Or does not
                    ' short-circuit, so all four are evaluated. Example: saved with the lock on
                    ' from machine A, both codes hold A's address, so only A passes.
                    If pd.StickyEncryptData.StickyEncryptEnabled = False Or pd.StickyEncryptData.StickyEncryptCode = Nothing Or n.MacAddress = pd.StickyEncryptData.StickyEncryptCode Or n.MacAddress = pd.StickyEncryptData.CurrentComputerCode Then
                        'Check that the password is correct
                        If pd.Password1 = Password1In Then
                            Header = pd.Header
                            Footer = pd.Footer
                            DocumentContents = pd.RichTextData
                            ' ZoomFactor is Single and DocumentZoomFactor is a String, so the
                            ' value is handed back as its text form; for example, 1.5 becomes
                            ' "1.5" in the current culture's format.
                            DocumentZoomFactor = pd.ZoomFactor
                            Bookmark = pd.SectionBookmarks
                            Details = pd.Details
                            Copyright = pd.Copyright
                            Author = pd.Author
                            Summary = pd.Summary
                            DocumentBackgroundColour = pd.BackColour
                            UsePageNumbers = pd.UsePageNumbers
                            QuicWord1 = pd.Quicword1
                            QuicWord2 = pd.Quicword2
                            QuicWord3 = pd.Quicword3
                            QuicWord4 = pd.Quicword4
                            QuicWord5 = pd.Quicword5
                            QuicWord6 = pd.Quicword6
                            QuicWord7 = pd.Quicword7
                            TypeFormatForPrintingPages = pd.TypeFormat
                            ' PageStampType is Integer and widens to Single for the caller.
                            TextOrImageStamp = pd.PageStampType
                            PageStampText = pd.PageStampText
                            PageStampImage = pd.PageStampImage
                            PageSetting = pd.DocumentPageSettings
                            ' Reports the lock as on only when the flag is set and a code is
                            ' present. A file saved with the flag on but an empty code opens on
                            ' any machine and reports False.
                            If pd.StickyEncryptData.StickyEncryptCode = Nothing Or pd.StickyEncryptData.StickyEncryptCode = "" Or pd.StickyEncryptData.StickyEncryptEnabled = False Then
                                StickyEncryptEnabled = False
                            Else
                                StickyEncryptEnabled = True
                            End If
                            DocumentReadOnly = pd.DocumentReadOnly
                            IsSoundBook = pd.SpeechBook

                            ' Document-level bookmarks, kept separate from the section bookmarks
                            ' returned through Bookmark.
                            DocumentBookMarks = pd.DocumentBookmarks
                            RalvaTroString = pd.RalvaTro
                            DocumentMacros = pd.DocumentMacros
                        Else
                            ' Wrong password: every output is overwritten so none of the file's
                            ' content reaches the caller. The one exception is the preview image,
                            ' copied onto this instance below.
                            Header = ""
                            Footer = ""
                            DocumentContents = ""
                            ZoomFactor = 1
                            Bookmark = ""
                            Details = ""
                            Copyright = ""
                            Author = ""
                            Summary = ""
                            DocumentBackgroundColour = Color.White
                            UsePageNumbers = False
                            QuicWord1 = ""
                            QuicWord2 = ""
                            QuicWord3 = ""
                            QuicWord4 = ""
                            QuicWord5 = ""
                            QuicWord6 = ""
                            QuicWord7 = ""
                            ' Fixed format string returned whenever a file cannot be opened; the
                            ' lock-failure branch uses the same value.
                            TypeFormatForPrintingPages = "000"
                            TextOrImageStamp = 0
                            PageStampText = Nothing
                            PageStampImage = Nothing
                            StickyEncryptEnabled = False
                            DocumentReadOnly = False
                            IsSoundBook = False
                            DocumentBookMarks = ""
                            ' This is this instance's own DocumentPreviewImage property, not a
                            ' ByRef argument, so the preview stays available on the object even
                            ' though the open failed.
                            DocumentPreviewImage = pd.DocumentPreviewImage
                            RalvaTroString = ""
                            DocumentMacros = ""
                            PageSetting = New System.Drawing.Printing.PageSettings
                        End If
                    Else
                        ' Machine lock failed. The outputs get the same defaults as after a wrong
                        ' password, except StickyEncryptEnabled, which is True here.
                        Header = ""
                        Footer = ""
                        DocumentContents = ""
                        ZoomFactor = 1
                        Bookmark = ""
                        Details = ""
                        Copyright = ""
                        Author = ""
                        Summary = ""
                        DocumentBackgroundColour = Color.White
                        UsePageNumbers = False
                        QuicWord1 = ""
                        QuicWord2 = ""
                        QuicWord3 = ""
                        QuicWord4 = ""
                        QuicWord5 = ""
                        QuicWord6 = ""
                        QuicWord7 = ""
                        TypeFormatForPrintingPages = "000"
                        TextOrImageStamp = 0
                        PageStampText = Nothing
                        PageStampImage = Nothing
                        StickyEncryptEnabled = True
                        DocumentReadOnly = False
                        IsSoundBook = False
                        DocumentBookMarks = ""
                        DocumentPreviewImage = pd.DocumentPreviewImage
                        RalvaTroString = ""
                        DocumentMacros = ""
                        PageSetting = New System.Drawing.Printing.PageSettings
                        ' Modal message box. The call blocks until the user dismisses it, then the
                        ' package is closed as usual.
                        MsgBox("This computer has an incorrect authority to open this file. ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
                    End If

            End Select
            If System.IO.Path.GetExtension(tmp) = ".psmdcp" OrElse tmp.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next
        ' Closing releases the package before CorruptBBFile works on the file.
        pkgIn.Close()
        CorruptBBFile(Path)
    End Sub

    ''' <summary>
    ''' Builds a new instance from the arguments and adds lock data, the date and the user name. It
    ''' serializes the instance to a temp file and adds that file to a newly created zip at Path. If
    ''' Compression.NewArchive returns False, the method stops before building or adding anything.
    ''' </summary>
    Public Sub SaveWUXFile(ByVal Path As String, ByVal Password1 As String, ByVal CompressionType As Integer,
                       ByVal Header As String, ByVal Footer As String, ByVal DocumentContent As String,
                       ByVal DocZoomFactor As String, ByVal Bookmark As String, ByVal Details As String,
                       ByVal Copyright As String, ByVal Author As String, ByVal Summary As String,
                       ByVal DocumentBackgroundColour As Color, ByVal UsePageNumbers As Boolean,
                       ByVal QuicWord1 As String, ByVal QuicWord2 As String, ByVal QuicWord3 As String, ByVal QuicWord4 As String, ByVal QuicWord5 As String, ByVal QuicWord6 As String, ByVal QuicWord7 As String,
                       ByVal TypeFormatForPrintingPages As String,
                       ByVal PageStampType As Integer, ByVal PageStampImage As Image, ByVal PageStampText As String,
                       ByVal StickyEncryptSettings As StickyEncryptSettings, ByVal DocumentReadOnly As Boolean,
                       ByVal IsSoundBook As Boolean, ByVal DocumentBookMarks As String,
                       ByVal RalvaTro As String, ByVal DocumentMacros As String,
                       ByVal PageSetting As System.Drawing.Printing.PageSettings,
                       Optional ByVal DocumentPreview As Image = Nothing)

        If Compression.NewArchive(Path) = False Then Exit Sub

        pd = New BBEWUXSerials
        With pd
            .Password1 = Password1
            .Header = Header
            .Footer = Footer
            .RichTextData = DocumentContent
            ' DocZoomFactor is a String converted implicitly to Single. Text that is not a number
            ' throws InvalidCastException before anything is serialized.
            .ZoomFactor = DocZoomFactor
            .SectionBookmarks = Bookmark
            .Details = Details
            .Copyright = Copyright
            .Author = Author
            .Summary = Summary
            .BackColour = DocumentBackgroundColour
            .UsePageNumbers = UsePageNumbers
            .Quicword1 = QuicWord1
            .Quicword2 = QuicWord2
            .Quicword3 = QuicWord3
            .Quicword4 = QuicWord4
            .Quicword5 = QuicWord5
            .Quicword6 = QuicWord6
            .Quicword7 = QuicWord7
            .TypeFormat = TypeFormatForPrintingPages
            .PageStampType = PageStampType
            .PageStampImage = PageStampImage
            .PageStampText = PageStampText
            .RalvaTro = RalvaTro
            .DocumentMacros = DocumentMacros
            .DocumentBookmarks = DocumentBookMarks
            .SpeechBook = IsSoundBook
            ' Tag text: the user name, a newline, then today's date converted with ToString.
            .BBFileTags = My.User.Name + vbNewLine + Today.ToString
            .DocumentPageSettings = PageSetting
            .DocumentPreviewImage = DocumentPreview
        End With

        Dim n As New SYVERELNetworking()
        ' A structure declared without New starts with every member at its default (False or
        ' Nothing), so each member used by the open check is set below.
        Dim tmpSE As BBEWUXSerials.StickyEncryptSettings
        With StickyEncryptSettings
            ' With the lock on, the file is bound to this machine's MacAddress. With it off, the
            ' code stays Nothing, which the open check treats as no lock.
            If .StickyEncryptEnabled = True Then
                tmpSE.StickyEncryptCode = n.MacAddress
            Else
                tmpSE.StickyEncryptCode = Nothing
            End If
            ' Always this machine's address, whether the lock is on or off. The open check accepts
            ' it as a second match.
            tmpSE.CurrentComputerCode = n.MacAddress
            tmpSE.StickyEncryptEnabled = .StickyEncryptEnabled
        End With
        ' Assigning the structure copies it into pd, so later changes to tmpSE would not reach the
        ' saved data.
        pd.StickyEncryptData = tmpSE
        pd.DocumentReadOnly = DocumentReadOnly

        ' Stamped here regardless of the arguments, so a save always records the current date and
        ' user.
        pd.LastModification = Today()

        pd.Username = My.User.Name

        ' Written to the temp folder under the part's name, then added to the archive from there.
        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", pd)

        Compression.mCurrentZip = Path
        ' CompressionType is an Integer compared with string literals. Visual Basic converts the
        ' literals, so 0 selects Normal, 1 selects Maximum and any other value selects None.
        Select Case CompressionType
            Case "0"
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.Normal)
            Case "1"
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.Maximum)
            Case Else
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.None)
        End Select

        ' The same CorruptBBFile step the read methods apply after reading. They call
        ' FixCorruptedFile before opening, so a saved file is expected to be in this state.
        CorruptBBFile(Path)
    End Sub

    ''' <summary>
    ''' Works like SaveWUXFile, except the machine lock is always on and its code comes from
    ''' PassNumber instead of this computer. The file then opens on a machine whose MacAddress
    ''' equals the decoded code, as well as on the saving machine.
    ''' </summary>
    Public Sub SaveWUXFileToAnotherComputer(ByVal Path As String, ByVal Password1 As String, ByVal CompressionType As Integer,
                       ByVal Header As String, ByVal Footer As String, ByVal DocumentContent As String,
                       ByVal DocZoomFactor As String, ByVal Bookmark As String, ByVal Details As String,
                       ByVal Copyright As String, ByVal Author As String, ByVal Summary As String,
                       ByVal DocumentBackgroundColour As Color, ByVal UsePageNumbers As Boolean,
                       ByVal QuicWord1 As String, ByVal QuicWord2 As String, ByVal QuicWord3 As String, ByVal QuicWord4 As String, ByVal QuicWord5 As String, ByVal QuicWord6 As String, ByVal QuicWord7 As String,
                       ByVal TypeFormatForPrintingPages As String,
                       ByVal PageStampType As Integer, ByVal PageStampImage As Image, ByVal PageStampText As String,
                       ByVal PassNumber As String, ByVal DocumentReadOnly As Boolean,
                       ByVal IsSoundBook As Boolean, ByVal DocumentBookMarks As String, ByVal RalvaTro As String,
                       ByVal DocumentMacros As String, ByVal PageSetting As System.Drawing.Printing.PageSettings,
                       Optional ByVal DocumentPreview As Image = Nothing)

        If Compression.NewArchive(Path) = False Then Exit Sub

        pd = New BBEWUXSerials
        With pd
            .Password1 = Password1
            .Header = Header
            .Footer = Footer
            .RichTextData = DocumentContent
            .ZoomFactor = DocZoomFactor
            .SectionBookmarks = Bookmark
            .Details = Details
            .Copyright = Copyright
            .Author = Author
            .Summary = Summary
            .BackColour = DocumentBackgroundColour
            .UsePageNumbers = UsePageNumbers
            .Quicword1 = QuicWord1
            .Quicword2 = QuicWord2
            .Quicword3 = QuicWord3
            .Quicword4 = QuicWord4
            .Quicword5 = QuicWord5
            .Quicword6 = QuicWord6
            .Quicword7 = QuicWord7
            .TypeFormat = TypeFormatForPrintingPages
            .PageStampType = PageStampType
            .PageStampImage = PageStampImage
            .PageStampText = PageStampText
            .RalvaTro = RalvaTro
            .DocumentMacros = DocumentMacros
            .DocumentBookmarks = DocumentBookMarks
            .SpeechBook = IsSoundBook
            .BBFileTags = My.User.Name + vbNewLine + Today.ToString
            .DocumentPageSettings = PageSetting
            .DocumentPreviewImage = DocumentPreview
        End With

        ' Decodes PassNumber into n. Each recognised three-character token becomes one hex digit
        ' (the first six give a to f, the rest give 0 to 9), and any other character is copied as
        ' is. After a match, i += 2 plus the loop's own step moves past the whole token. Example:
        ' "mZdQ34" gives "a1". At i = 0, "mZd" adds "a" and i goes to 2, then 3, where "Q34" adds
        ' "1".
        Dim d As String = PassNumber
        Dim n As String = Nothing
        For i As Integer = 0 To d.Length - 1
            Select Case d.Substring(i, 3)
                Case "mZd"
                    n += "a"
                    i += 2
                Case "p87"
                    n += "b"
                    i += 2
                Case "hf4"
                    n += "c"
                    i += 2
                Case "j09"
                    n += "d"
                    i += 2
                Case "eLu"
                    n += "e"
                    i += 2
                Case "EDl"
                    n += "f"
                    i += 2
                Case "rpA"
                    n += "0"
                    i += 2
                Case "Q34"
                    n += "1"
                    i += 2
                Case "m01"
                    n += "2"
                    i += 2
                Case "p31"
                    n += "3"
                    i += 2
                Case "31f"
                    n += "4"
                    i += 2
                Case "kw2"
                    n += "5"
                    i += 2
                Case "ha2"
                    n += "6"
                    i += 2
                Case "e39"
                    n += "7"
                    i += 2
                Case "mP5"
                    n += "8"
                    i += 2
                Case "bca"
                    n += "9"
                    i += 2
                Case Else
                    ' PassNumber(i) is the single character at position i; appending it to a
                    ' Nothing string yields just that character.
                    n += PassNumber(i)
            End Select
        Next

        ' A separate networking object; here it supplies only the saving machine's address.
        Dim p As New SYVERELNetworking()
        Dim tmpSE As BBEWUXSerials.StickyEncryptSettings
        ' Unlike SaveWUXFile, the code here is the decoded string, not this machine's address. An
        ' empty PassNumber leaves n as Nothing, and the open check treats that as no lock.
        tmpSE.StickyEncryptCode = n
        ' Keeps the saving machine able to open the file through the CurrentComputerCode match.
        tmpSE.CurrentComputerCode = p.MacAddress
        ' Forced on regardless of any argument.
        tmpSE.StickyEncryptEnabled = True
        pd.StickyEncryptData = tmpSE
        pd.DocumentReadOnly = DocumentReadOnly

        pd.LastModification = Today()

        pd.Username = My.User.Name

        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", pd)

        Compression.mCurrentZip = Path
        Select Case CompressionType
            Case "0"
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.Normal)
            Case "1"
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.Maximum)
            Case Else
                Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", "",
                 SYVERELCompressions.CompressionType.None)
        End Select

        CorruptBBFile(Path)
    End Sub

    ''' <summary>
    ''' Returns True when the file has a password: it tries the empty password and inverts the
    ''' result. Example: a file saved with Password1 "" or Nothing matches "", so this returns
    ''' False; a file saved with "abc" fails the match, so this returns True.
    ''' </summary>
    Public Function TestWUXFileForPassword(ByVal Path As String) As Boolean
        If TestWUXPassword(Path, "") = True Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks only the password and never the machine lock. On both outcomes it closes the package
    ''' and runs CorruptBBFile before leaving, since Exit Function skips everything after the loop.
    ''' If the package has no serial part, the loop ends and the function returns the default False.
    ''' </summary>
    Public Function TestWUXPassword(ByVal Path As String, ByVal Password1 As String) As Boolean
        FixCorruptedFile(Path)
        Delay(100)

        Compression.mCurrentZip = Path
        Dim pkgIn As IO.Packaging.Package = IO.Packaging.Package.Open(Compression.mCurrentZip, IO.FileMode.OpenOrCreate,
    IO.FileAccess.ReadWrite)

        For Each part In pkgIn.GetParts

            ' By using the Uri, we obtain the part's name and filename.
            Dim tmp As String = part.Uri.OriginalString
            Dim tmpP As IO.Packaging.PackagePart = part

            tmp = tmp.Substring(1)

            Select Case tmp
                Case "serial.prilanex"
                    Dim stream As IO.Stream = tmpP.GetStream()
                    Dim buffer() As Byte
                    buffer = New IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
                    IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", buffer)

                    Dim UnzippedLocation As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex"

                    pd = New BBEWUXSerials
                    ' The whole document is deserialized just to read Password1.
                    pd = SYVERELSerialize.Deserialize(UnzippedLocation)

                    Dim n As New SYVERELNetworking
                    If pd.Password1 = Password1 Then
                        pkgIn.Close()
                        CorruptBBFile(Path)
                        TestWUXPassword = True
                        Exit Function
                    Else
                        pkgIn.Close()
                        CorruptBBFile(Path)
                        TestWUXPassword = False
                        Exit Function
                    End If
            End Select
            If System.IO.Path.GetExtension(tmp) = ".psmdcp" OrElse tmp.IndexOf("_rels") > -1 Then
                Continue For
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the tag text stored by a save (user name and date) without checking the password or
    ''' the machine lock. It returns at the first serial part, after closing the package and running
    ''' CorruptBBFile in the same order as the other read methods.
    ''' </summary>
    Public Function ReturnBBFileTags(ByVal Path As String) As String
        FixCorruptedFile(Path)
        Delay(100)

        Compression.mCurrentZip = Path
        Dim pkgIn As IO.Packaging.Package = IO.Packaging.Package.Open(Compression.mCurrentZip, IO.FileMode.OpenOrCreate,
    IO.FileAccess.ReadWrite)

        For Each part In pkgIn.GetParts

            ' By using the Uri, we obtain the part's name and filename.
            Dim tmp As String = part.Uri.OriginalString
            Dim tmpP As IO.Packaging.PackagePart = part

            tmp = tmp.Substring(1)

            Select Case tmp
                Case "serial.prilanex"
                    Dim stream As IO.Stream = tmpP.GetStream()
                    Dim buffer() As Byte
                    buffer = New IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
                    IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex", buffer)

                    Dim UnzippedLocation As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\serial.prilanex"

                    pd = New BBEWUXSerials
                    ' The whole document is deserialized just to read BBFileTags.
                    pd = SYVERELSerialize.Deserialize(UnzippedLocation)

                    Dim n As New SYVERELNetworking

                    pkgIn.Close()

                    CorruptBBFile(Path)
                    Return pd.BBFileTags
            End Select
            If System.IO.Path.GetExtension(tmp) = ".psmdcp" OrElse tmp.IndexOf("_rels") > -1 Then
                Continue For
            End If
        Next

    End Function

    ''' <summary>
    ''' Must be serializable because it is stored in a field of the serialized class. It holds the
    ''' lock flag, the code the file is bound to and the address of the machine that saved it.
    ''' </summary>
    <Serializable()> Public Structure StickyEncryptSettings
        Private _StickyEncryptEnabled As Boolean
        Private _ExpireDate As Date
        Private _StickyEncryptCode As String
        Private _CurrentComputerCode As String

        Public Property StickyEncryptEnabled() As Boolean
            Get
                Return Me._StickyEncryptEnabled
            End Get
            Set(ByVal Value As Boolean)
                Me._StickyEncryptEnabled = Value
            End Set
        End Property

        Public Property ExpireDate() As Date
            Get
                Return Me._ExpireDate
            End Get
            Set(ByVal Value As Date)
                Me._ExpireDate = Value
            End Set
        End Property

        ''' <summary>
        ''' The codes are Friend while the flag and date are Public. Code outside the assembly can
        ''' therefore turn the lock on but cannot read or set the codes.
        ''' </summary>
        Friend Property StickyEncryptCode() As String
            Get
                Return Me._StickyEncryptCode
            End Get
            Set(ByVal Value As String)
                Me._StickyEncryptCode = Value
            End Set
        End Property

        Friend Property CurrentComputerCode() As String
            Get
                Return Me._CurrentComputerCode
            End Get
            Set(ByVal Value As String)
                Me._CurrentComputerCode = Value
            End Set
        End Property
    End Structure

End Class
