''' <summary>
''' Saves and loads a document made of a header, a footer and rich text, with an optional password
''' and a tag string that records the user name and date. Each public method replaces the shared pd
''' field with a new or deserialized instance and works only on that, so pd holds whichever file was
''' touched last. SaveWEEFile writes the text twice, once as RichTextData and once as Checksum.
''' OpenWEEFile releases the text only when the given password matches and those two copies are
''' equal.
''' </summary>
<Serializable()> Public Class BBEWEESerials

    Friend mHeader As String
    Friend mFooter As String
    Friend mChecksum As String
    Friend mRichTextData As String
    Friend mPassword As String
    Friend mBBFileTags As String

    ''' <summary>
    ''' Working instance reused by every public method, and each method reassigns it before reading
    ''' it within the same call.
    ''' </summary>
    Dim pd As BBEWEESerials
    Friend Property BBFileTags() As String
        Get
            Return mBBFileTags
        End Get
        Set(ByVal value As String)
            mBBFileTags = value
        End Set
    End Property


    Friend Property Checksum() As String
        Get
            Return mChecksum
        End Get
        Set(ByVal value As String)
            mChecksum = value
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

    Friend Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

    Public Sub OpenWEEFile(ByVal Filename As String, ByRef Header As String, ByRef Footer As String, ByRef MainDocumentText As String, ByVal PasswordIn As String)
        pd = New BBEWEESerials
        pd = SYVERELSerialize.Deserialize(Filename)


        ' When either the password or the checksum does not match, the header and footer come back
        ' empty and a message is placed in MainDocumentText instead of an error being raised.
        If PasswordIn = pd.Password Then
            If pd.Checksum = pd.RichTextData Then
                Header = pd.Header
                Footer = pd.Footer
                MainDocumentText = pd.RichTextData
            Else
                Header = ""
                Footer = ""
                MainDocumentText = "Checksums do not match"
            End If
        Else
            Header = ""
            Footer = ""
            MainDocumentText = "An incorrect password was provided"
        End If
    End Sub

    Public Function CheckWEEFileForPassword(ByVal Filename As String) As Boolean
        pd = New BBEWEESerials
        pd = SYVERELSerialize.Deserialize(Filename)
        ' Nothing and "" compare equal under VB's = on strings, so a file saved with an empty
        ' password reports False.
        If pd.Password = "" Or pd.Password = Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub SaveWEEFile(ByVal Filename As String, ByVal Header As String, ByVal Footer As String, ByVal MainDocumentText As String, ByVal PasswordIn As String)
        pd = New BBEWEESerials
        pd.Header = Header
        pd.Footer = Footer
        pd.RichTextData = MainDocumentText
        pd.Checksum = MainDocumentText
        pd.Password = PasswordIn
        ' The tag is the current user name and today's date, separated by a newline, and
        ' ReturnBBFileTags hands this string back unchanged.
        pd.BBFileTags = My.User.Name & vbNewLine & Today.ToString
        SYVERELSerialize.Serialize(Filename, pd)
    End Sub

    Public Function ReturnBBFileTags(ByVal Filename As String) As String
        pd = New BBEWEESerials
        pd = SYVERELSerialize.Deserialize(Filename)

        Return pd.BBFileTags

    End Function
End Class
