Imports System.IO
Imports System.IO.Packaging

''' <summary>
''' Instances serve two roles: as the service object whose methods are called, and as the payload
''' that SaveBIF serializes and LoadBIF casts back after deserializing.
''' </summary>
<Serializable()> Public Class BBEBIFSerials
    Friend mDrawing As Image
    Friend mPassword As String
    ''' <summary>
    ''' Newline-separated tag lines, which ReturnIfHasTag reads one line at a time.
    ''' </summary>
    Friend mTagList As String
    Friend mImageMacros As String
    Friend mOriginalImage As Image
    ''' <summary>
    ''' SaveBIF fills this with the user name, a newline and today's date, and ReturnBBFileTags
    ''' reads it back.
    ''' </summary>
    Friend mBBFileTags As String
    ''' <summary>
    ''' When this list was saved as Nothing, LoadBIF hands back a one-entry list holding "0 0 0 0"
    ''' instead.
    ''' </summary>
    Friend mColourInformation As List(Of String)
    Friend mReadOnly As Boolean
    ''' <summary>
    ''' Holds the MAC address of the saving machine, which LoadBIF compares with the current
    ''' machine's address to decide read-only status.
    ''' </summary>
    Friend mComputerCode As String
    ''' <summary>
    ''' Path of the archive last opened by LoadArchive; it has no property and is not serialized for
    ''' any use in this class.
    ''' </summary>
    Private mCurrentZip As String

    Friend Property CurrentComputerCode As String
        Get
            Return mComputerCode
        End Get
        Set(ByVal value As String)
            mComputerCode = value
        End Set
    End Property
    Friend Property DocumentReadOnly As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
        End Set
    End Property
    Friend Property BBFileTags As String
        Get
            Return mBBFileTags
        End Get
        Set(ByVal value As String)
            mBBFileTags = value
        End Set
    End Property
    Friend Property Drawing As Image
        Get
            Return mDrawing
        End Get
        Set(ByVal value As Image)
            mDrawing = value
        End Set
    End Property
    Friend Property Password As String
        Get
            Return mPassword
        End Get
        Set(ByVal value As String)
            mPassword = value
        End Set
    End Property
    Friend Property TagList As String
        Get
            Return mTagList
        End Get
        Set(ByVal value As String)
            mTagList = value
        End Set
    End Property
    Friend Property ImageMacros As String
        Get
            Return mImageMacros
        End Get
        Set(ByVal value As String)
            mImageMacros = value
        End Set
    End Property
    Friend Property OriginalImage As Image
        Get
            Return mOriginalImage
        End Get
        Set(ByVal value As Image)
            mOriginalImage = value
        End Set
    End Property
    Friend Property ColourInformation As List(Of String)
        Get
            Return mColourInformation
        End Get
        Set(ByVal value As List(Of String))
            mColourInformation = value
        End Set
    End Property

    ''' <summary>
    ''' Extracts the serialized payload of a saved file to the temp file imgdata.ser.
    ''' FixCorruptedFile runs before the package is opened, and CorruptBBFile runs in the Finally
    ''' block after it closes, so the on-disk alteration is put back even when reading throws.
    ''' </summary>
    Private Sub LoadArchive(ByVal path As String)
        ZenlatorBusiness.FixCorruptedFile(path)
        ZenlatorBusiness.Delay(100)
        mCurrentZip = path
        Dim fi As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(path)

        ' The old extract is removed first, so a file with no .ser part cannot be read through
        ' leftover data from a previously opened file.
        IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "imgdata.ser")
        ' OpenOrCreate means a missing path gives an empty package, which yields no .ser part.
        Dim zipPackage As Package = Package.Open(mCurrentZip, IO.FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Try
            Dim newarc As SYVERELArchiveFile
            For Each part As PackagePart In zipPackage.GetParts
                ' Part URIs start with "/", so "/dimg.ser" becomes "dimg.ser".
                Dim name As String = part.Uri.OriginalString.Substring(1)
                Using stream = part.GetStream

                    ' The whole part is read into memory; CInt throws OverflowException for a part
                    ' longer than Integer.MaxValue bytes.
                    Dim data() As Byte = New IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
                    ' Every .ser part is written to the same temp path, so if there are several,
                    ' the last one enumerated wins.
                    If name.EndsWith(".ser") Then
                        IO.File.WriteAllBytes((My.Computer.FileSystem.SpecialDirectories.Temp & "imgdata.ser"), data)
                    End If
                End Using

                ' Skips the .psmdcp core-properties part and the _rels relationship parts that the
                ' package format adds itself.
                If Not IO.Path.GetExtension(name) = ".psmdcp" AndAlso Not name.IndexOf("_rels") > -1 Then
                    newarc = New SYVERELArchiveFile(name)
                End If
            Next
        Finally
            zipPackage.Close()
            ZenlatorBusiness.CorruptBBFile(path)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh instance from the arguments, serializes it to a temp file, adds that file to
    ''' the archive created for Filename, and then alters the finished file with CorruptBBFile,
    ''' which LoadArchive later undoes. Every exception ends in a message box and is not rethrown,
    ''' so the caller gets no failure signal.
    ''' </summary>
    Public Sub SaveBIF(ByVal ImageIn As Bitmap, ByVal Filename As String, ByVal Password As String, ByVal Tags As String, ByVal MacroString As String, ByVal DocumentReadOnly As Boolean, Optional ByVal OriginalImage As Bitmap = Nothing, Optional ByVal ColourInformation As List(Of String) = Nothing)
        Try
            Compression.NewArchive(Filename)
            Dim BIFimg As New BBEBIFSerials
            ' This check runs after NewArchive has already received Filename, so an empty name
            ' only stops the serialization steps.
            If Filename = "" Then Exit Sub
            BIFimg = New BBEBIFSerials
            BIFimg.Drawing = ImageIn
            BIFimg.Password = Password
            BIFimg.TagList = Tags
            BIFimg.ImageMacros = MacroString
            BIFimg.OriginalImage = OriginalImage
            BIFimg.BBFileTags = My.User.Name & vbNewLine & Today.ToString
            BIFimg.ColourInformation = ColourInformation
            BIFimg.DocumentReadOnly = DocumentReadOnly
            Dim networker As New SYVERELNetworking
            ' Records this machine's MAC address so that LoadBIF can later lift read-only status
            ' on the same machine.
            BIFimg.CurrentComputerCode = networker.MacAddress
            SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\dimg.ser", BIFimg)
            ' The temp file is added at Maximum compression and with an empty string as the second
            ' argument.
            Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\dimg.ser", "", SYVERELCompressions.CompressionType.Maximum)
            ZenlatorBusiness.CorruptBBFile(Filename)
        Catch ex As Exception

            MsgBox("The file cannot be saved to disk", MsgBoxStyle.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' Returns the drawing and fills the ByRef outputs only when access succeeds. An unprotected
    ''' file succeeds at once, a matching Password argument succeeds next, and otherwise a dialog
    ''' asks for the password. A wrong dialog entry returns a 1×1 bitmap, while Cancel or any
    ''' exception returns Nothing, so callers can tell a wrong password apart from a failure.
    ''' </summary>
    Public Function LoadBIF(ByVal Filename As String, ByVal Password As String, ByRef Tags As String, ByRef MacroString As String, ByRef DocumentReadOnly As Boolean, Optional ByRef OriginalImage As Bitmap = Nothing, Optional ByRef ColourInformation As List(Of String) = Nothing) As Bitmap
        Try

            LoadArchive(Filename)
            Dim DeserialiseIMG As New BBEBIFSerials
            DeserialiseIMG = New BBEBIFSerials
            DeserialiseIMG = DirectCast(SYVERELSerialize.Deserialize(My.Computer.FileSystem.SpecialDirectories.Temp & "imgdata.ser"), BBEBIFSerials)
            Dim ImgToPassBack As New PRILANEXPasswordedDocumentFile
            ' VB treats "" = Nothing as True, so a file saved with an empty password counts as
            ' unprotected here.
            If DeserialiseIMG.Password = Nothing Then
                Tags = DeserialiseIMG.TagList
                MacroString = DeserialiseIMG.ImageMacros
                OriginalImage = DeserialiseIMG.OriginalImage
                If DeserialiseIMG.ColourInformation Is Nothing Then
                    Dim newcolor As New List(Of String)
                    newcolor.Add("0 0 0 0")
                    ColourInformation = newcolor
                Else
                    ColourInformation = DeserialiseIMG.ColourInformation
                End If
                Dim networker As New SYVERELNetworking
                ' A read-only file becomes editable only on the machine whose MAC address was
                ' stored at save time; anywhere else it stays read-only.
                If DeserialiseIMG.DocumentReadOnly = True Then

                    If networker.MacAddress = DeserialiseIMG.CurrentComputerCode Then
                        DocumentReadOnly = False

                    Else
                        DocumentReadOnly = DeserialiseIMG.DocumentReadOnly

                    End If

                Else
                    DocumentReadOnly = False

                End If
                Return DeserialiseIMG.Drawing
            End If
            If Password = DeserialiseIMG.Password Then
                Tags = DeserialiseIMG.TagList
                MacroString = DeserialiseIMG.ImageMacros
                OriginalImage = DeserialiseIMG.OriginalImage
                If DeserialiseIMG.ColourInformation Is Nothing Then
                    Dim newcolor As New List(Of String)
                    newcolor.Add("0 0 0 0")
                    ColourInformation = newcolor
                Else
                    ColourInformation = DeserialiseIMG.ColourInformation
                End If
                Dim networker As New SYVERELNetworking
                If DeserialiseIMG.DocumentReadOnly = True Then


                    If networker.MacAddress = DeserialiseIMG.CurrentComputerCode Then
                        DocumentReadOnly = False

                    Else
                        DocumentReadOnly = DeserialiseIMG.DocumentReadOnly

                    End If

                Else
                    DocumentReadOnly = False

                End If
                Return DeserialiseIMG.Drawing
            End If
            ' The password is checked after the dialog closes; a wrong entry gets no retry.
            If ImgToPassBack.ShowDialog = Windows.Forms.DialogResult.OK Then
                If ImgToPassBack.PasswordInput.Text = DeserialiseIMG.Password Then
                    Tags = DeserialiseIMG.TagList
                    MacroString = DeserialiseIMG.ImageMacros
                    OriginalImage = DeserialiseIMG.OriginalImage
                    If DeserialiseIMG.ColourInformation Is Nothing Then
                        Dim newcolor As New List(Of String)
                        newcolor.Add("0 0 0 0")
                        ColourInformation = newcolor
                    Else
                        ColourInformation = DeserialiseIMG.ColourInformation
                    End If
                    Dim networker As New SYVERELNetworking
                    If DeserialiseIMG.DocumentReadOnly = True Then

                        If networker.MacAddress = DeserialiseIMG.CurrentComputerCode Then
                            DocumentReadOnly = False

                        Else
                            DocumentReadOnly = DeserialiseIMG.DocumentReadOnly

                        End If

                    Else
                        DocumentReadOnly = False

                    End If
                    Return DeserialiseIMG.Drawing
                Else
                    Return New Bitmap(1, 1)
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Recursively scans LocationToSearch for *.bif files. Each file goes through LoadArchive and
    ''' so is opened read-write, and no password is checked. An exception from one file is
    ''' swallowed, so that file is left out and the scan continues.
    ''' </summary>
    Public Function GetFilesWithTag(ByVal TagIn As String, ByVal LocationToSearch As String) As List(Of String)
        Dim FilesOut As New List(Of String)
        For Each f As String In My.Computer.FileSystem.GetFiles(LocationToSearch, FileIO.SearchOption.SearchAllSubDirectories, "*.bif")
            Try
                If ReturnIfHasTag(f, TagIn) = True Then
                    FilesOut.Add(f)
                End If
            Catch ex As Exception

            End Try

        Next
        Return FilesOut
    End Function
    ''' <summary>
    ''' Lower-cases the search tag and each tag line, then matches when either one starts with the
    ''' other. For example, the line "sunset beach" matches both "sun" and "sunset beach photos". An
    ''' empty search tag matches any file that has a non-empty tag line.
    ''' </summary>
    Private Function ReturnIfHasTag(ByVal Filename As String, ByVal TagsIn As String) As Boolean
        LoadArchive(Filename)
        Dim DeserialiseIMG As New BBEBIFSerials
        DeserialiseIMG = New BBEBIFSerials
        DeserialiseIMG = DirectCast(SYVERELSerialize.Deserialize(My.Computer.FileSystem.SpecialDirectories.Temp & "imgdata.ser"), BBEBIFSerials)
        TagsIn = LCase(TagsIn)
        Dim TagString As String = DeserialiseIMG.TagList
        Try
            ' A Nothing TagList makes the StringReader constructor throw, and the Catch turns that
            ' into False.
            Dim ss As New StringReader(TagString)
            Dim line As String = ""
            Do

                line = LCase(ss.ReadLine())

                ' Blank lines are skipped so that they cannot match as an empty prefix of every
                ' search tag.
                If Not line Is Nothing AndAlso line <> "" AndAlso (line.StartsWith(TagsIn) Or TagsIn.StartsWith(line)) Then
                    ss.Close()
                    Return True
                End If

            Loop Until line Is Nothing
            ss.Close()
        Catch ex As Exception
            Return False
        End Try

        Return False
    End Function
    ''' <summary>
    ''' Returns the user-and-date stamp written by SaveBIF. The Try guards only the property read,
    ''' so failures in LoadArchive or deserialization propagate to the caller.
    ''' </summary>
    Private Function ReturnBBFileTags(ByVal Filename As String) As String
        LoadArchive(Filename)
        Dim DeserialiseIMG As New BBEBIFSerials
        DeserialiseIMG = New BBEBIFSerials
        DeserialiseIMG = DirectCast(SYVERELSerialize.Deserialize(My.Computer.FileSystem.SpecialDirectories.Temp & "imgdata.ser"), BBEBIFSerials)
        Dim TagString As String
        Try
            TagString = DeserialiseIMG.BBFileTags
        Catch ex As Exception
            Return Nothing

        End Try

        Return TagString
    End Function
End Class
