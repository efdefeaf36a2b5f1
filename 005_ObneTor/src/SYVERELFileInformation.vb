Option Strict On
Option Explicit On
Imports IO = System.IO
''' <summary>
''' The <c>SYVERELFileInformation</c> class contains several functions that help get file related information.
''' </summary>
Friend Class SYVERELFileInformation

    ''' <summary>
    ''' The <c>ReturnDirectoryOfFile</c> function removes the filename from the full filepath of the chosen file.
    ''' </summary>
    ''' <param name="Filename">Parameter taken within this subroutine, which is the Filename.</param>
    ''' <returns>Returns just the directory of the filename, just as the name implies.</returns>
    ''' <example>This example demonstrates how to call both the ReturnDirectory subroutine.
    ''' <para>
    ''' <code>
    ''' MessageBox.Show(ReturnDirectoryOfFile(OpenFileDialog.FileName))
    ''' </code>
    ''' </para></example>
    Public Function ReturnDirectoryOfFile(Filename As String) As String

        Try
            Dim position = Filename.Length - 1 'Place position at the length of the filename path, and subtract by 1 because of Arrays.

            While Filename(position) <> "\" 'While position doesn't equal a backslash, subtract again.
                position = position - 1
            End While

            Return Filename.Substring(0, position) ' Return directory of the filepath of file.
        Catch ex As Exception
            Return Filename
        End Try

    End Function

    ''' <summary>
    ''' The <c>ReturnFileSize</c> function returns the file size of a file in bytes.
    ''' </summary>
    ''' <param name="Filename">Parameter taken within this subroutine, which is the Filename.</param>
    ''' <returns>Returns the file length of the chosen file.</returns>
    ''' <example>This example demonstrates how to call both the ReturnFileSize subroutine.
    ''' <para>
    ''' <code>
    ''' MessageBox.Show(ReturnFileSize(OpenFileDialog.FileName))
    ''' </code>
    ''' </para></example>
    Public Function ReturnFileSize(Filename As String) As Long
        Dim fileInfo = My.Computer.FileSystem.GetFileInfo(Filename) 'Place fileInfo to the file in the specified directory.

        Return fileInfo.Length 'Label the file length of the specific file.
    End Function

    ''' <summary>
    ''' The <c>ReturnFileExtensionOnly</c> function returns the Fileextension type of the chosen file.
    ''' </summary>
    ''' <param name="Filename">Parameter taken within this subroutine, which is the Filename.</param>
    ''' <returns>Returns the file extension.</returns>
    ''' <example>This example demonstrates how to call both the ReturnFileExtensionOnly subroutine.
    ''' <para>
    ''' <code>
    ''' MessageBox.Show(ReturnFileExtensionOnly(OpenFileDialog.FileName))
    ''' </code>
    ''' </para></example>
    Public Function ReturnFileExtensionOnly(Filename As String) As String

        Try
            Dim position = Filename.Length - 1 'Place position at the length of the filename path, and subtract by 1 because of Arrays.

            While position >= 0 AndAlso Filename(position) <> "." AndAlso Filename(position) <> "\" AndAlso Filename(position) <> "/" 'While position isn't a period, keep subtracting by 1 to get the filetype.
                position = position - 1
            End While

            If position < 0 OrElse Filename(position) <> "." Then Return String.Empty

            Return Filename.Substring(position, Filename.Length - position) ' Return the file extension of the file.
        Catch ex As Exception
            Return Filename
        End Try

    End Function

    Public Function ReturnDriveType(Drive As IO.DriveInfo) As String
        Select Case Drive.DriveType
            Case IO.DriveType.Unknown
                Return "Unknown"
            Case IO.DriveType.NoRootDirectory
                Return "No root directory"
            Case IO.DriveType.Removable
                Return "Removable disk"
            Case IO.DriveType.Fixed
                Return "Solid State or Hard Disk Drive"
            Case IO.DriveType.Network
                Return "Network drive"
            Case IO.DriveType.CDRom
                Return "Optical disk drive"
            Case Else
                Return "Random Access Memory (RAM)"
        End Select
    End Function

    ''' <summary>
    ''' The <c>ReturnShortenedFilepath</c> function returns the shortened filepath of the chosen file, for example:
    ''' <para>
    ''' <example>File.ext</example></para>
    ''' <para>
    ''' Not</para>
    ''' <para>
    ''' <example>C:/Documents/File.ext</example></para>
    ''' </summary>
    ''' <param name="Filename">Parameter taken within this subroutine, which is the Filename.</param>
    ''' <returns>Returns the name of the file, rather than the entire filepath.</returns>
    ''' <example>This example demonstrates how to call both the ReturnShortenedFilepath subroutine.
    ''' <para>
    ''' <code>
    ''' MessageBox.Show(ReturnShortenedFilepath(OpenFileDialog.FileName))
    ''' </code>
    ''' </para></example>
    Public Function ReturnShortenedFilepath(Filename As String) As String
        Return IO.Path.GetFileName(Filename)
    End Function

    ''' <summary>
    ''' The <c>ReturnFilenameWithoutExtension</c> function returns the file name without the file extension.
    ''' <example>Filename would be returned as "screenshot" if the File was "screenshot.png".</example>
    ''' </summary>
    ''' <param name="Filename">Parameter taken within this subroutine, which is the Filename.</param>
    ''' <returns>Returns the file without the file extension.</returns>
    ''' <example>This example demonstrates how to call both the ReturnFilenameWithoutExtension subroutine.
    ''' <para>
    ''' <code>
    ''' MessageBox.Show(ReturnFilenameWithoutExtension(OpenFileDialog.FileName))
    ''' </code>
    ''' </para></example>
    Public Function ReturnFilenameWithoutExtension(Filename As String) As String
        Return IO.Path.GetFileNameWithoutExtension(Filename)
    End Function

    Public Sub EncryptFile(Filename As String)
        Dim file As New IO.FileInfo(Filename)
        file.Encrypt()
    End Sub
End Class
