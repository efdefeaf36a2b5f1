Option Explicit On

Imports System.IO.Packaging
Imports System.IO
Imports System.Management
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices

'''<sumary>
''' Used to open the serial.prilanex file contained within all .bbws and bbt files.
'''</summary>
'''<remarks></remarks>
<System.Serializable()> Public Class BBEWBXSerials

#Region "Variables"


    Private mBBFileTags As String

    '''<sumary>
    '''The header of the document
    '''</summary>
    '''<remarks></remarks>
    Private mHeader As String
    '''<sumary>
    '''The footer of the document
    '''</summary>
    '''<remarks></remarks>
    Private mFooter As String
    '''<sumary>
    '''The first password of the document
    '''</summary>
    '''<remarks></remarks>
    Private mPassword1 As String
    '''<sumary>
    '''The second password of the document
    '''</summary>
    '''<remarks></remarks>
    Private mPassword2 As String
    '''<sumary>
    '''The author of the document.
    '''</summary>
    '''<remarks></remarks>
    Private mAuthor As String
    '''<sumary>
    '''The details of the document.
    '''</summary>
    '''<remarks></remarks>
    Private mDetails As String
    '''<sumary>
    '''The copyright statement of the document.
    '''</summary>
    '''<remarks></remarks>
    Private mCopyright As String
    '''<sumary>
    '''The summary of the document.
    '''</summary>
    '''<remarks></remarks>
    Private mSummary As String
    '''<sumary>
    '''The main contents of the document
    '''</summary>
    '''<remarks></remarks>
    Private mRichTextData As String

    Private mStickyEncryptCode As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord1 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord2 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord3 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord4 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord5 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord6 As String
    '''<sumary>
    '''Private holds data of the document that can be use to test if this words are in the document
    '''</summary>
    '''<remarks></remarks>
    Private mQuicWord7 As String


    '''<sumary>
    '''Selects a color for the background of the board.
    '''</summary>
    '''<remarks></remarks>
    Private mBackColour As Color
    '''<sumary>
    '''Checks to see if a document is opened as read only or not
    '''</summary>
    '''<remarks></remarks>
    Private mDocumentReadOnly As Boolean

    Private mCurrentComputerCode As String
    '''<sumary>
    '''Date that this file was last modified
    '''</summary>
    '''<remarks></remarks>
    Private mLastModification As Date
    '''<sumary>
    '''User's name for this file last part of the time stamp
    '''</summary>
    '''<remarks></remarks>
    Private mUsername As String
    '''<sumary>
    '''The current document zoom factor.
    '''</summary>
    '''<remarks></remarks>
    Private mZoomFactor As Single

    Private mSectionBookmarks As String
    '''<sumary>
    '''Checks to see if the document is a sound book
    '''</summary>
    '''<remarks></remarks>
    Private mSpeechBook As Boolean


    Private mDocumentBookmarks As String
    '''<sumary>
    '''text stamp added to the page when it is printed.
    '''</summary>
    '''<remarks></remarks>
    Private mPageStampText As String

    '''<sumary>
    '''Image stamp added to the page when it is printed
    '''</summary>
    '''<remarks></remarks>
    Private mPageStampImage As Image

    '''<sumary>
    '''Checks if the page stamp type is used.
    '''</summary>
    '''<remarks></remarks>
    Private mUsePageNumbers As Boolean

    '''<sumary>
    '''Page stamp type used on the page
    '''</summary>
    '''<remarks></remarks>
    Private mPageStampType As Integer

    '''<sumary>
    '''The type format used to print pages holds values like 001
    '''</summary>
    '''<remarks></remarks>
    Private mTypeFormat As String
#End Region

    Private mDisplayPageNumbers As Boolean
    Private mRalvaTro As String
    Private mDocumentMacros As String

    Private mDocumentPreviewImage As Image

    Private mDocumentPageSettings As PageSettings

    Private mUniqueDataChannels As List(Of UniqueDataChannel)

    Private pd As BBEWBXSerials

    Friend Property DocumentPageSetting() As PageSettings
        Get
            Return mDocumentPageSettings
        End Get
        Set(value As PageSettings)
            mDocumentPageSettings = value
        End Set
    End Property

    Friend Property BBFileTags() As String
        Get
            Return mBBFileTags
        End Get
        Set(value As String)
            mBBFileTags = value
        End Set
    End Property

    Friend Property UniqueDataChannels() As List(Of UniqueDataChannel)
        Get
            Return mUniqueDataChannels
        End Get
        Set(value As List(Of UniqueDataChannel))
            mUniqueDataChannels = value
        End Set
    End Property
    Friend Property DocumentPreviewImage() As Image
        Get
            Return mDocumentPreviewImage
        End Get
        Set(value As Image)
            mDocumentPreviewImage = value
        End Set
    End Property

    Friend Property DocumentMacros() As String
        Get
            Return mDocumentMacros
        End Get
        Set(value As String)
            mDocumentMacros = value
        End Set
    End Property

    Friend Property RalvaTro() As String
        Get
            Return mRalvaTro
        End Get
        Set(value As String)
            mRalvaTro = value
        End Set
    End Property

    Friend Property StickyEncryptCode() As String
        Get
            Return mStickyEncryptCode
        End Get
        Set(value As String)
            mStickyEncryptCode = value
        End Set
    End Property

    Friend Property DocumentBookmarks() As String
        Get
            Return mDocumentBookmarks
        End Get
        Set(value As String)
            mDocumentBookmarks = value
        End Set
    End Property

    Friend Property CurrentComputerCode() As String
        Get
            Return mCurrentComputerCode
        End Get
        Set(value As String)
            mCurrentComputerCode = value
        End Set
    End Property

    Friend Property SectionBookmarks() As String
        Get
            Return mSectionBookmarks
        End Get
        Set(value As String)
            mSectionBookmarks = value
        End Set
    End Property


    Friend Property DocumentReadOnly() As Boolean
        Get
            Return mDocumentReadOnly
        End Get
        Set(value As Boolean)
            mDocumentReadOnly = value
        End Set
    End Property


    Friend Property DisplayPageNumbers() As Boolean
        Get
            Return mDisplayPageNumbers
        End Get
        Set(value As Boolean)
            mDisplayPageNumbers = value
        End Set
    End Property

    Friend Property BackColour() As Color
        Get
            Return mBackColour
        End Get
        Set(value As Color)
            mBackColour = value
        End Set
    End Property


    Friend Property Quicword1() As String
        Get
            Return mQuicWord1
        End Get
        Set(value As String)
            mQuicWord1 = value
        End Set
    End Property


    Friend Property Quicword2() As String
        Get
            Return mQuicWord2
        End Get
        Set(value As String)
            mQuicWord2 = value
        End Set
    End Property


    Friend Property Quicword3() As String
        Get
            Return mQuicWord3
        End Get
        Set(value As String)
            mQuicWord3 = value
        End Set
    End Property


    Friend Property Quicword4() As String
        Get
            Return mQuicWord4
        End Get
        Set(value As String)
            mQuicWord4 = value
        End Set
    End Property


    Friend Property Quicword5() As String
        Get
            Return mQuicWord5
        End Get
        Set(value As String)
            mQuicWord5 = value
        End Set
    End Property


    Friend Property Quicword6() As String
        Get
            Return mQuicWord6
        End Get
        Set(value As String)
            mQuicWord6 = value
        End Set
    End Property


    Friend Property Quicword7() As String
        Get
            Return mQuicWord7
        End Get
        Set(value As String)
            mQuicWord7 = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The header of the document
    '''</summary>
    '''<remarks></remarks>
    Friend Property Header() As String
        Get
            Return mHeader
        End Get
        Set(value As String)
            mHeader = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The footer of the document
    '''</summary>
    '''<remarks></remarks>
    Friend Property Footer() As String
        Get
            Return mFooter
        End Get
        Set(value As String)
            mFooter = value
        End Set
    End Property

    Friend Property RichTextData() As String
        Get
            Return mRichTextData
        End Get
        Set(value As String)
            mRichTextData = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The author of the document.
    '''</summary>
    '''<remarks></remarks>
    Friend Property Author() As String
        Get
            Return mAuthor
        End Get
        Set(value As String)
            mAuthor = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The details of the document.
    '''</summary>
    '''<remarks></remarks>
    Friend Property Details() As String
        Get
            Return mDetails
        End Get
        Set(value As String)
            mDetails = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores the copyright statement of the document.
    '''</summary>
    '''<remarks></remarks>
    Friend Property Copyright() As String
        Get
            Return mCopyright
        End Get
        Set(value As String)
            mCopyright = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The summary of the document.
    '''</summary>
    '''<remarks></remarks>
    Friend Property Summary() As String
        Get
            Return mSummary
        End Get
        Set(value As String)
            mSummary = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The first password of the document
    '''</summary>
    '''<remarks></remarks>
    Friend Property Password1() As String
        Get
            Return mPassword1
        End Get
        Set(value As String)
            mPassword1 = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The second password of the document
    '''</summary>
    '''<remarks></remarks>
    Friend Property Password2() As String
        Get
            Return mPassword2
        End Get
        Set(value As String)
            mPassword2 = value
        End Set
    End Property

    '''<sumary>
    ''' Public Property stores the Date that this file was last modified
    '''</summary>
    '''<remarks></remarks>
    Friend Property LastModification() As Date
        Get
            Return mLastModification
        End Get
        Set(value As Date)
            mLastModification = value
        End Set
    End Property

    '''<sumary>
    ''' Public Property stores the User's name for this file last part of the time stamp
    '''</summary>
    '''<remarks></remarks>
    Friend Property Username() As String
        Get
            Return mUsername
        End Get
        Set(value As String)
            mUsername = value
        End Set
    End Property

    '''<sumary>
    ''' Public Property stores the current document zoom factor.
    '''</summary>
    '''<remarks></remarks>
    Friend Property ZoomFactor() As Single
        Get
            Return mZoomFactor
        End Get
        Set(value As Single)
            mZoomFactor = value
        End Set
    End Property

    '''<sumary>
    ''' Public Property stores the Checks to see if the document is a sound book
    '''</summary>
    '''<remarks></remarks>
    Friend Property SpeechBook() As Boolean
        Get
            Return mSpeechBook
        End Get
        Set(value As Boolean)
            mSpeechBook = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores The text stamp added to the page when it is printed.
    '''</summary>
    '''<remarks></remarks>
    Friend Property PageStampText() As String
        Get
            Return mPageStampText
        End Get
        Set(value As String)
            mPageStampText = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores Image stamp added to the page when it is printed
    '''</summary>
    '''<remarks></remarks>
    Friend Property PageStampImage() As Image
        Get
            Return mPageStampImage
        End Get
        Set(value As Image)
            mPageStampImage = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores a boolean value of whether page numbers are printed
    '''</summary>
    '''<remarks></remarks>
    Friend Property UsePageNumbers() As Boolean
        Get
            Return mUsePageNumbers
        End Get
        Set(value As Boolean)
            mUsePageNumbers = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores the Page stamp type used on the page
    '''</summary>
    '''<remarks></remarks>
    Friend Property PageStampType() As Integer
        Get
            Return mPageStampType
        End Get
        Set(value As Integer)
            mPageStampType = value
        End Set
    End Property

    '''<sumary>
    ''' Public property stores the string that stores the option chosen for the size of font on the stamp page
    '''</summary>
    '''<remarks></remarks>
    Friend Property TypeFormat() As String
        Get
            Return mTypeFormat
        End Get
        Set(value As String)
            mTypeFormat = value
        End Set
    End Property

    '''<sumary>
    ''' Returns the Image from the Serial.prilanex file.
    '''</summary>
    '''<param name="Filepath">The file path to the serial.prilanex file.</param>
    '''<remarks></remarks>
    Public Function GetDocumentPreview(Filepath As Object) As Image

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(CStr(Filepath))

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = CStr(Filepath)

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim Path As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts
            'put all the data that is in the bbws file to the temp directory
            Path = part.Uri.OriginalString.Substring(1)

            Select Case Path
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\sers.temp", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\sers.temp"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)
            End Select

            If System.IO.Path.GetExtension(Path) = ".psmdcp" OrElse Path.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        FileStream.Close()


        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.CorruptBBFile(CStr(Filepath))

        Return pd.DocumentPreviewImage

    End Function


    '''<sumary>
    ''' This code opens the BBFS file.
    ''' Opens the BBFS file and returns the contents of the file.
    '''</summary>
    '''<param name="Path">The file Path to the bbfs file.</param>
    '''<param name="PageSetting">The document file page settings.</param>
    '''<remarks></remarks>
    Public Sub OpenWBXFile(ByVal Path As String,
                           ByVal Password1In As String,
                           ByVal Password2In As String,
                           ByRef Header As String,
                           ByRef Footer As String,
                           ByRef DocumentContents As String,
                           ByRef DocumentZoomFactor As String,
                           ByRef Bookmark As String,
                           ByRef Details As String,
                           ByRef Copyright As String,
                           ByRef Author As String,
                           ByRef Summary As String,
                           ByRef DocumentBackgroundColour As Color,
                           ByRef UsePageNumbers As Boolean,
                           ByRef QuicWord1 As String,
                           ByRef QuicWord2 As String,
                           ByRef QuicWord3 As String,
                           ByRef QuicWord4 As String,
                           ByRef QuicWord5 As String,
                           ByRef QuicWord6 As String,
                           ByRef QuicWord7 As String,
                           ByRef TypeFormatForPrintingPages As String,
                           ByRef TextOrImageStamp As Single,
                           ByRef PageStampText As String,
                           ByRef PageStampImage As Image,
                           ByRef StickyEncryptEnabled As Boolean,
                           ByRef DocumentReadOnly As Boolean,
                           ByRef IsSoundBook As Boolean,
                           ByRef DocumentBookMarks As String,
                           ByRef RalvaTroString As String,
                           ByRef DocumentMacros As String,
                           ByRef PageSetting As PageSettings
          )

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"


                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking


                    If pd.StickyEncryptCode = Nothing Or network.MacAddress = pd.StickyEncryptCode Or network.MacAddress = pd.CurrentComputerCode Then

                        'check for a password
                        If pd.Password1 = Password1In And pd.Password2 = Password2In = True Then

                            Header = pd.Header
                            Footer = pd.Footer
                            DocumentContents = pd.RichTextData
                            DocumentZoomFactor = CStr(pd.ZoomFactor)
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
                            TextOrImageStamp = pd.PageStampType
                            PageStampText = pd.PageStampText
                            PageStampImage = pd.PageStampImage

                            If pd.StickyEncryptCode = Nothing Or pd.StickyEncryptCode = "" = True Then
                                StickyEncryptEnabled = False
                            Else
                                StickyEncryptEnabled = True
                            End If

                            DocumentReadOnly = pd.DocumentReadOnly
                            IsSoundBook = pd.SpeechBook
                            DocumentBookMarks = pd.DocumentBookmarks
                            RalvaTroString = pd.RalvaTro
                            DocumentMacros = pd.DocumentMacros
                            PageSetting = pd.DocumentPageSetting

                        Else

                            'Dont open the file, or run any code because the primary password is wrong
                            Header = ""
                            Footer = ""
                            DocumentContents = ""
                            ZoomFactor = 1.0F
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
                            StickyEncryptEnabled = False
                            DocumentReadOnly = False
                            IsSoundBook = False
                            DocumentBookMarks = ""
                            DocumentPreviewImage = pd.DocumentPreviewImage
                            RalvaTroString = ""
                            DocumentMacros = ""
                            PageSetting = New PageSettings()

                        End If


                    Else
                        'Dont open the file or run any code since this computer is not allowed to access this file, it is not encrypted with the correct software
                        Header = ""
                        Footer = ""
                        DocumentContents = ""
                        ZoomFactor = 1.0F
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
                        PageSetting = New PageSettings()

                        MsgBox("This computer has not got the correct authority to open this file. ", vbOKOnly + vbExclamation)
                    End If

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        'close the file
        FileStream.Close()

        Call ZenlatorBusiness.CorruptBBFile(Path)

    End Sub

    Public Function OpenUniqueDataChannel(ByVal Path As String, ByVal UniqueDataChannelPin As String, ByVal UniqueDataChannelNumber As Integer) As Object

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)


        Dim ReturnedObject As Object = Nothing

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"

                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)


                    'close the file
                    FileStream.Close()

                    'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                    Call ZenlatorBusiness.CorruptBBFile(Path)

                    ReturnedObject = ReturnUDCContents(UniqueDataChannelNumber, UniqueDataChannelPin)

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        Return ReturnedObject

    End Function

    Private Function ReturnUDCContents(ByVal NumberToOpen As Integer, Optional ByVal Password1 As String = Nothing) As Object
        Dim network As New SYVERELNetworking

        If pd.StickyEncryptCode = Nothing Or network.MacAddress = pd.StickyEncryptCode Or network.MacAddress = pd.CurrentComputerCode Then
            'check for a password
            If pd.UniqueDataChannels(NumberToOpen).PinPass = Password1 = True Then

                Return pd.UniqueDataChannels(NumberToOpen)
            Else
                MsgBox("The password provided was incorrect", vbInformation + vbOKOnly)
                'Dont open the file, or run any code because the primary password is wrong
                Return New Object
            End If

        Else
            'Dont open the file or run any code since this computer is not allowed to access this file, it is not encrypted with the correct software
            MsgBox("The file did not open because this computer is not the computer this file was designed to be opened by.", vbOKOnly + vbExclamation)
            Return New Object

        End If
    End Function

    '''<sumary>
    ''' This code saves the .bbws file.
    ''' Saves the .bbws file.
    '''</summary>
    '''<param name="Path">The file Path to the bbws file.</param>
    '''<param name="Password1">password1 for the file.</param>
    '''<param name="Password2">Password2 for the file.</param>
    '''<param name="CompressionType">the Compression type for the file</param>
    '''<param name="mHeader">The header of the document</param>
    '''<param name="mFooter">The Footer of the document</param>
    '''<param name="mAuthor">The author of the document.</param>
    '''<param name="mDetails">The details of the document.</param>
    '''<param name="mCopyright">The copyright statement of the document.</param>
    '''<param name="mSummary">The summary of the document.</param>
    '''<param name="mQuicWord1">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord2">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord3">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord4">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord5">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord6">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord7">a quick word used to find this document when searching for it</param>
    '''<param name="mTypeFormat">The size of the text displayed when a page is stamped</param>
    '''<param name="mPageStampType">The type of page stamping used</param>
    '''<param name="mPageStampImage">The Image stamp used.</param>
    '''<param name="mPageStampText">The text stamp entered as part of a text message</param>
    '''<remarks></remarks>
    Public Sub SaveWBXFile(ByVal Path As String,
        ByVal Password1 As String,
        ByVal Password2 As String,
        ByVal CompressionType As Integer,
        ByVal Header As String,
        ByVal Footer As String,
        ByVal DocumentContent As String,
        ByVal DocZoomFactor As String,
        ByVal Bookmark As String,
        ByVal Details As String,
        ByVal Copyright As String,
        ByVal Author As String,
        ByVal Summary As String,
        ByVal DocumentBackgroundColour As Color,
        ByVal UsePageNumbers As Boolean,
        ByVal QuicWord1 As String,
        ByVal QuicWord2 As String,
        ByVal QuicWord3 As String,
        ByVal QuicWord4 As String,
        ByVal QuicWord5 As String,
        ByVal QuicWord6 As String,
        ByVal QuicWord7 As String,
        ByVal TypeFormatForPrintingPages As String,
        ByVal PageStampType As Integer,
        ByVal PageStampImage As Image,
        ByVal PageStampText As String,
        ByVal StickyEncryptEnabled As Boolean,
        ByVal DocumentReadOnly As Boolean,
        ByVal IsSoundBook As Boolean,
        ByVal DocumentBookMarks As String,
        ByVal RalvaTro As String,
        ByVal DocumentMacros As String,
        ByVal PageSetting As PageSettings,
        Optional ByVal DocumentPreview As Image = Nothing,
        Optional ByVal UDCList As List(Of UniqueDataChannel) = Nothing
        )

        If NewArchive(Path) = False Then
            Exit Sub
        End If

        pd = New BBEWBXSerials
        pd.Password1 = Password1
        pd.Password2 = Password2
        pd.Header = Header
        pd.Footer = Footer
        pd.RichTextData = DocumentContent
        pd.ZoomFactor = CSng(DocZoomFactor)
        pd.SectionBookmarks = Bookmark
        pd.Details = Details
        pd.Copyright = Copyright
        pd.Author = Author
        pd.Summary = Summary
        pd.BackColour = DocumentBackgroundColour
        pd.UsePageNumbers = UsePageNumbers
        pd.Quicword1 = QuicWord1
        pd.Quicword2 = QuicWord2
        pd.Quicword3 = QuicWord3
        pd.Quicword4 = QuicWord4
        pd.Quicword5 = QuicWord5
        pd.Quicword6 = QuicWord6
        pd.Quicword7 = QuicWord7
        pd.TypeFormat = TypeFormatForPrintingPages
        pd.PageStampType = PageStampType
        pd.PageStampImage = PageStampImage
        pd.PageStampText = PageStampText
        pd.RalvaTro = RalvaTro
        pd.DocumentMacros = DocumentMacros
        pd.DocumentBookmarks = DocumentBookMarks
        pd.SpeechBook = IsSoundBook
        pd.BBFileTags = My.User.Name & vbNewLine & Today.ToString
        pd.DocumentPageSetting = PageSetting
        pd.UniqueDataChannels = UDCList
        pd.DocumentPreviewImage = DocumentPreview
        Dim Network As New SYVERELNetworking
        If StickyEncryptEnabled = True Then
            pd.StickyEncryptCode = Network.MacAddress
        Else
            pd.StickyEncryptCode = Nothing
        End If
        pd.CurrentComputerCode = Network.MacAddress
        pd.DocumentReadOnly = DocumentReadOnly
        pd.LastModification = Today()
        pd.Username = My.User.Name

        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", pd)

        mCurrentZip = Path
        Dim TestThis = CompressionType
        Select Case TestThis
            Case "0"
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.Normal)
            Case "1"
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.Maximum)
            Case Else
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.None)
        End Select


        Call ZenlatorBusiness.CorruptBBFile(Path)

    End Sub

    '''<sumary>
    ''' This code saves the .bbws file.
    ''' Saves the .bbws file.
    '''</summary>
    '''<param name="Path">The file Path to the bbws file.</param>
    '''<param name="Password1">password1 for the file.</param>
    '''<param name="Password2">Password2 for the file.</param>
    '''<param name="CompressionType">the Compression type for the file</param>
    '''<param name="mHeader">The header of the document</param>
    '''<param name="mFooter">The Footer of the document</param>
    '''<param name="mAuthor">The author of the document.</param>
    '''<param name="mDetails">The details of the document.</param>
    '''<param name="mCopyright">The copyright statement of the document.</param>
    '''<param name="mSummary">The summary of the document.</param>
    '''<param name="mQuicWord1">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord2">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord3">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord4">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord5">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord6">a quick word used to find this document when searching for it</param>
    '''<param name="mQuicWord7">a quick word used to find this document when searching for it</param>
    '''<param name="mTypeFormat">The size of the text displayed when a page is stamped</param>
    '''<param name="mPageStampType">The type of page stamping used</param>
    '''<param name="mPageStampImage">The Image stamp used.</param>
    '''<param name="mPageStampText">The text stamp entered as part of a text message</param>
    '''<param name="ComputerCode">Causes the Stamp to be unique to the current computer</param>
    '''<remarks></remarks>
    Public Sub SaveWBXFileToAnotherComputer(ByVal Path As String,
        ByVal Password1 As String,
        ByVal Password2 As String,
        ByVal CompressionType As Integer,
        ByVal Header As String,
        ByVal Footer As String,
        ByVal DocumentContent As String,
        ByVal DocZoomFactor As String,
        ByVal Bookmark As String,
        ByVal Details As String,
        ByVal Copyright As String,
        ByVal Author As String,
        ByVal Summary As String,
        ByVal DocumentBackgroundColour As Color,
        ByVal UsePageNumbers As Boolean,
        ByVal QuicWord1 As String,
        ByVal QuicWord2 As String,
        ByVal QuicWord3 As String,
        ByVal QuicWord4 As String,
        ByVal QuicWord5 As String,
        ByVal QuicWord6 As String,
        ByVal QuicWord7 As String,
        ByVal TypeFormatForPrintingPages As String,
        ByVal PageStampType As Integer,
        ByVal PageStampImage As Image,
        ByVal PageStampText As String,
        ByVal ComputerCode As String,
        ByVal DocumentReadOnly As Boolean,
        ByVal IsSoundBook As Boolean,
        ByVal DocumentBookMarks As String,
        ByVal RalvaTro As String,
        ByVal DocumentMacros As String,
        ByVal PageSetting As PageSettings,
        Optional ByVal DocumentPreview As Image = Nothing,
        Optional ByVal UDCList As List(Of UniqueDataChannel) = Nothing
        )

        If NewArchive(Path) = False Then
            Exit Sub
        End If

        pd = New BBEWBXSerials
        pd.Password1 = Password1
        pd.Password2 = Password2
        pd.Header = Header
        pd.Footer = Footer
        pd.RichTextData = DocumentContent
        pd.ZoomFactor = CSng(DocZoomFactor)
        pd.SectionBookmarks = Bookmark
        pd.Details = Details
        pd.Copyright = Copyright
        pd.Author = Author
        pd.Summary = Summary
        pd.BackColour = DocumentBackgroundColour
        pd.UsePageNumbers = UsePageNumbers
        pd.Quicword1 = QuicWord1
        pd.Quicword2 = QuicWord2
        pd.Quicword3 = QuicWord3
        pd.Quicword4 = QuicWord4
        pd.Quicword5 = QuicWord5
        pd.Quicword6 = QuicWord6
        pd.Quicword7 = QuicWord7
        pd.TypeFormat = TypeFormatForPrintingPages
        pd.PageStampType = PageStampType
        pd.PageStampImage = PageStampImage
        pd.PageStampText = PageStampText
        pd.RalvaTro = RalvaTro
        pd.DocumentMacros = DocumentMacros
        pd.BBFileTags = My.User.Name & vbNewLine & Today.ToString
        pd.DocumentPageSetting = PageSetting
        pd.UniqueDataChannels = UDCList
        pd.DocumentPreviewImage = DocumentPreview


        'encrypt the code

        'take out all letters and work each number as a letter (so 0=a 1=b 2=c and so on). This will encrypt the code that is very simple. Also take out the characters in-between the letters so it is only working with a normal
        'string of letters and numbers.

        'all numbers will be turned to words and remebmeer to take away letters such as m so no letters are part of the code so no words form then format it a-z only then make each letter work as a number then encrypt the code
        Dim originalcode As String, codestring As String
        originalcode = ComputerCode
        codestring = Nothing

        Dim counter As Integer
        Dim tempstring As String


        For counter = 0 To (originalcode.Length - 1)

            tempstring = originalcode.Substring(counter, 3)

            Select Case tempstring
                Case "mZd"
                    codestring = codestring & "a"
                    counter += 2
                Case "p87"
                    codestring = codestring & "b"
                    counter += 2
                Case "hf4"
                    codestring = codestring & "c"
                    counter += 2
                Case "j09"
                    codestring = codestring & "d"
                    counter += 2
                Case "eLu"
                    codestring = codestring & "e"
                    counter += 2
                Case "EDl"
                    codestring = codestring & "f"
                    counter += 2
                Case "rpA"
                    codestring = codestring & "0"
                    counter += 2
                Case "Q34"
                    codestring = codestring & "1"
                    counter += 2
                Case "m01"
                    codestring = codestring & "2"
                    counter += 2
                Case "p31"
                    codestring = codestring & "3"
                    counter += 2
                Case "31f"
                    codestring = codestring & "4"
                    counter += 2
                Case "kw2"
                    codestring = codestring & "5"
                    counter += 2
                Case "ha2"
                    codestring = codestring & "6"
                    counter += 2
                Case "e39"
                    codestring = codestring & "7"
                    counter += 2
                Case "mP5"
                    codestring = codestring & "8"
                    counter += 2
                Case "bca"
                    codestring = codestring & "9"
                    counter += 2
                Case Else
                    codestring = codestring & originalcode(counter)

            End Select
        Next

        Dim Network As New SYVERELNetworking

        pd.StickyEncryptCode = codestring
        pd.CurrentComputerCode = Network.MacAddress
        pd.DocumentReadOnly = DocumentReadOnly
        pd.LastModification = Today()
        pd.Username = My.User.Name

        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", pd)

        mCurrentZip = Path
        Dim TestThis = CompressionType
        Select Case TestThis
            Case "0"
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.Normal)
            Case "1"
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.Maximum)
            Case Else
                Call AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", "", SYVERELCompressions.CompressionType.None)
        End Select


        Call ZenlatorBusiness.CorruptBBFile(Path)

    End Sub

    '''<sumary>
    ''' This code tests which file the password is contained in.
    ''' Tests Which file the password is contained in.
    '''</summary>
    '''<param name="Path">The file Path to the BBFS file.</param>
    '''<remarks></remarks>
    Public Function TestWBXFileForPrimaryPassword(ByVal Path As String) As Boolean

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking

                    If pd.Password1 = Nothing Then

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)

                        Return False

                    Else

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)


                        Return True
                    End If

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.CorruptBBFile(Path)


        'close the update should never happen as it should return true or false when run
        Return Nothing

    End Function

    '''<sumary>
    ''' This code tests which file the password is contained in.
    ''' Tests Which file the password is contained in.
    '''</summary>
    '''<param name="Path">The file Path to the BBFS file.</param>
    '''<remarks></remarks>
    Public Function TestWBXFileForSecondaryPassword(ByVal Path As String) As Boolean

        Dim mZenlatorCall As New ZenlatorBusiness

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package
        FileStream = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking

                    If pd.Password2 = Nothing Then

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)

                        Return False

                    Else

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)


                        Return True
                    End If

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        'close the update should never happen as it should return true or false when run
        Return Nothing

    End Function

    '''<sumary>
    ''' This code Tests if password 1 is correct.
    ''' tests if password 1 is correct by deserilizing the serial.prilanex file and testing if the password1 properties match with the one provided version 1.3.
    '''</summary>
    '''<param name="Path">The file Path to the bbfs file.</param>
    '''<param name="Password1">The password to test.</param>
    '''<remarks></remarks>
    Public Function TestWBXPrimaryPassword(ByVal Path As String, ByVal Password1 As String) As Boolean

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking

                    If pd.Password1 = Password1 = True Then

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)

                        Return True
                    Else

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)


                        Return False
                    End If

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        'close the update should never happen as it should return true or false when run
        Return Nothing
    End Function

    '''<sumary>
    ''' This code Tests if password 2 is correct.
    ''' tests if password 2 is correct by deserilizing the serial.prilanex file and testing if the password2 properties match with the one provided version 1.3.
    '''</summary>
    '''<param name="Path">The file Path to the bbfs file.</param>
    '''<param name="Password2">The password to test.</param>
    '''<remarks></remarks>
    Public Function TestWBXSecondaryPassword(ByVal Path As String, ByVal Password2 As String) As Boolean

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking

                    If pd.Password2 = Password2 = True Then

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)

                        Return True
                    Else

                        'close the file
                        FileStream.Close()

                        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                        Call ZenlatorBusiness.CorruptBBFile(Path)

                        Return False
                    End If

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        'close the update should never happen as it should return true or false when run
        Return Nothing
    End Function


    '''<sumary>
    ''' Returns the BBFileTags property for a file.
    ''' </summary>
    ''' <param name="Path">The file path to the file</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReturnBBFileTags(ByVal Path As String) As String

        'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
        Call ZenlatorBusiness.FixCorruptedFile(Path)

        Call ZenlatorBusiness.Delay(100)

        'make a copy of the file to an archive so it can be used as it needs to be
        mCurrentZip = Path

        'open the zipped up file
        Dim FileStream As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        Dim path2 As String
        Dim part As PackagePart

        Dim barr() As Byte
        Dim outPath As String
        Dim outStream As Stream

        For Each part In FileStream.GetParts

            'put all the data that is in the bbws file to the temp directory
            path2 = part.Uri.OriginalString.Substring(1)

            Select Case path2
                Case "serial.prilanex"
                    outStream = part.GetStream()
                    barr = New BinaryReader(outStream).ReadBytes(CInt(outStream.Length))
                    File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex", barr)
                    outPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\serial.prilanex"

                    'deserialize the serial.prilanex file
                    pd = New BBEWBXSerials
                    pd = CType(SYVERELSerialize.Deserialize(outPath), BBEWBXSerials)

                    Dim network As New SYVERELNetworking

                    'close the file
                    FileStream.Close()

                    'Corrupt the file hopefully to prevent other programs from being able to view it and this then takes out of the corruption so it can be opened by zenlator business
                    Call ZenlatorBusiness.CorruptBBFile(Path)

                    Return pd.BBFileTags

            End Select

            If System.IO.Path.GetExtension(path2) = ".psmdcp" OrElse path2.IndexOf("_rels") > -1 Then
                Continue For
            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Different reasons why open file is used
    ''' </summary>
    Public Enum FileOpeningReasons
        ''' <summary>
        ''' File was opened within these parameters.
        ''' </summary>
        FileOpenedFine
        ''' <summary>
        ''' File was opened with out sticky encrypt within these parameters.
        ''' </summary>
        FileOpenedFineWithPasswordNoStickyEncrypt
        ''' <summary>
        ''' Incorrect Password provided
        ''' </summary>
        IncorrectPasswordProvided
        ''' <summary>
        ''' File was opened with sticky encrypt and a password
        ''' </summary>
        FileOpenedWithStickyEncryptAndPassword
        ''' <summary>
        ''' Password was ok but file was encrypted to the wrong computer
        ''' </summary>
        StickyEncryptCorrectPasswordIncorrect
        ''' <summary>
        ''' Computer sent to open the file is incorrect
        ''' </summary>
        StickyEncryptIncorrect

    End Enum

End Class
