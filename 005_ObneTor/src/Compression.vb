Imports System.IO
Imports System.IO.Packaging

''' <summary>
''' The compression levels a file format can be saved with.
''' </summary>
Public Class SYVERELCompressions
    Public Enum CompressionType
        Normal
        Maximum
        None
    End Enum
End Class

''' <summary>
''' A file added to an archive.
''' </summary>
Public Class SYVERELArchiveFile
    Public Property Path As String
    Public Property Modified As Date
    Public Property Uri As String

    Public Sub New(ByVal FilePath As String)
        Path = FilePath
        Modified = File.GetLastWriteTime(FilePath)
    End Sub
End Class

''' <summary>
''' Writes the package archives (System.IO.Packaging) the file formats are saved in.
''' </summary>
Public Module Compression
    ''' <summary>The archive that AddFileToZip adds to.</summary>
    Public mCurrentZip As String

    ''' <summary>
    ''' Starts a new, empty archive at Filename, deleting the file already there.
    ''' </summary>
    ''' <returns>False where the old file can't be deleted.</returns>
    Public Function NewArchive(ByVal Filename As String) As Boolean
        Try
            If File.Exists(Filename) Then File.Delete(Filename)
            mCurrentZip = Filename
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a file to the current archive as a part named after the file (or partUri).
    ''' </summary>
    Public Function AddFileToZip(ByVal filePath As String, Optional ByVal partUri As String = "",
                                 Optional ByVal compress As SYVERELCompressions.CompressionType = SYVERELCompressions.CompressionType.Normal) As SYVERELArchiveFile
        Dim sFile As New SYVERELArchiveFile(filePath)
        If partUri <> "" Then
            partUri = partUri.Replace("\", "/")
            If Not partUri.StartsWith("/") Then partUri = "/" & partUri
        Else
            partUri = ("/" & IO.Path.GetFileName(filePath.Replace("\"c, "/"c))).Replace(" ", "_")
        End If
        Dim level As CompressionOption
        Select Case compress
            Case SYVERELCompressions.CompressionType.Maximum
                level = CompressionOption.Maximum
            Case SYVERELCompressions.CompressionType.None
                level = CompressionOption.NotCompressed
            Case Else
                level = CompressionOption.Normal
        End Select
        Using pPackage As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)
            Dim pUri As New Uri(partUri, UriKind.Relative)
            If pPackage.PartExists(pUri) Then pPackage.DeletePart(pUri)
            Dim pPart As PackagePart = pPackage.CreatePart(pUri, "application/octet-stream", level)
            Dim bytes() As Byte = File.ReadAllBytes(filePath)
            pPackage.PackageProperties.Modified = sFile.Modified
            Using s As Stream = pPart.GetStream()
                s.Write(bytes, 0, bytes.Length)
            End Using
        End Using
        sFile.Uri = partUri
        Return sFile
    End Function
End Module
