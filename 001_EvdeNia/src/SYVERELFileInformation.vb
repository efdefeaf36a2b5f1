Imports System.IO
Imports System.Security.Permissions

''' <summary>
''' Provides information about file paths, filenames, filesizes and directories.
''' </summary>
Public Class SYVERELFileInformation
    ''' <summary>
    ''' Returns the directory of the file name. 
    ''' </summary>
    ''' <param name="Filename">The file going to be shortened</param>
    ''' <returns>Returns a string</returns>
    ''' <example>This example returns the directory.
    ''' <code>
    ''' Dim x As String = New SYVERELFileInformation().ReturnDirectoryOfFile("C:\This\Is\Home\File.txt")
    ''' 'x = "C:\This\Is\Home"
    ''' </code></example>
    Public Function ReturnDirectoryOfFile(ByVal Filename As String) As String
        Try
            Dim lng As Integer = Filename.Length - 1
            Dim DirectoryName As String
            While Filename.Chars(lng) <> "\"
                lng -= 1
            End While
            DirectoryName = Filename.Substring(0, lng)
            Return DirectoryName
        Catch ex As Exception
            Return Filename
        End Try
    End Function

    ''' <summary>
    ''' Returns the file size
    ''' </summary>
    ''' <param name="Filename">The file to measure</param>
    ''' <returns>Returns the size of the file in bytes</returns>
    ''' <example>This example returns the size of C:\File.txt
    ''' <code>
    ''' Dim x As Long = ReturnFileSize("C:\File.txt")
    ''' </code></example>
    Public Function ReturnFileSize(ByVal Filename As String) As Long
        Dim fi As FileInfo
        fi = My.Computer.FileSystem.GetFileInfo(Filename)
        Return fi.Length
    End Function

    ''' <summary>
    ''' Returns the file extension with the . sign, such as .exe but not myfile
    ''' </summary>
    ''' <param name="Filename">The file to be evaluated.</param>
    ''' <returns>Returns the extension, or the filename if it has none</returns>
    ''' <example>The example returns the extension of ImportantFile.accdb
    ''' <code>
    ''' Dim x As String = ReturnFileExtensionOnly("ImportantFile.accdb")
    ''' 'x = ".accdb"
    ''' </code></example>
    ''' <remarks> The example returns the extension of ImportantFile.accdb</remarks>
    Public Function ReturnFileExtensionOnly(ByVal Filename As String) As String
        Try
            Dim lng As Integer = Filename.Length - 1
            Dim FileExtension As String
            While Filename.Chars(lng) <> "." AndAlso Filename.Chars(lng) <> "\"
                lng -= 1
            End While
            If Filename.Chars(lng) = "\" Then Return Filename
            FileExtension = Filename.Substring(lng, Filename.Length - lng)
            Return FileExtension
        Catch ex As Exception
            Return Filename
        End Try
    End Function

    ''' <summary>Returns a description of the drive type.</summary>
    ''' <param name="Drive">The DriveInfo object to determine the type of.</param>
    ''' <returns>Returns a description of the drive type.</returns>
    Public Function ReturnDriveType(ByVal Drive As DriveInfo) As String
        Select Case Drive.DriveType
            Case DriveType.Unknown
                Return "Unknown"
            Case DriveType.NoRootDirectory
                Return "No root directory"
            Case DriveType.Removable
                Return "Removable disk"
            Case DriveType.Fixed
                Return "Solid State or Hard Disk Drive"
            Case DriveType.Network
                Return "Network drive"
            Case DriveType.CDRom
                Return "Optical disk drive"
            Case Else
                Return "Random Access Memory (RAM)"
        End Select
    End Function

    ''' <summary>Returns the filename, but not the path.</summary>
    ''' <param name="Filename">The filepath to the file.</param>
    ''' <returns>Returns either a path or just a filename with extension.</returns>
    Public Function ReturnShortenedFilepath(ByVal Filename As String) As String
        Return Path.GetFileName(Filename)
    End Function

    ''' <summary>Returns the filename only, excluding extension.</summary>
    ''' <param name="Filename">The filepath to the file.</param>
    ''' <returns>Returns a filename only.</returns>
    Public Function ReturnFilenameWithoutExtension(ByVal Filename As String) As String
        Return Path.GetFileNameWithoutExtension(Filename)
    End Function

    ''' <summary>Encrypts a file.</summary>
    ''' <param name="Filename">The file to encrypt.</param>
    Public Sub EncryptFile(ByVal Filename As String)
        Dim FIE As New FileInfo(Filename)
        FIE.Encrypt()
    End Sub
End Class
