' Builds a list of .rtf or .wux files and saves them together as one output. Add stores each
' chosen file's full path as the first hidden string of a list item, and Remove drops the selected
' item. Save first clears old .serials files from a temp working folder, then asks for a target.
' For .wuxx it sets mCurrentZip through NewArchive and adds each listed file as a package part
' through AddFileToZip. For .tmx it passes each .rtf file's text to a serials object and then
' calls CompileTutorial with the chosen path. NewArchive must run before AddFileToZip, because
' AddFileToZip opens whatever path mCurrentZip holds.
Imports System.IO
Imports System.IO.Packaging

Public Class PRILANEXCombineFiles

    Private pageNumber As Integer
    Private Filename As String

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim Dialog = New OpenFileDialog
        Dialog.Multiselect = False
        Dialog.Filter = "Rich text format (*.rtf)|*.rtf|Wonderword Ultra Extension (*.wux)|*.wux"
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim item As New SYVERELStructures.BBSLargeListViewItem
            ' The Save handler reads each source file from index 0, so the path has to be the
            ' first hidden string.
            item.HiddenStrings.Add(Dialog.FileName)
            item.Name = My.Computer.FileSystem.GetFileInfo(Dialog.FileName).Name
            item.Description = Dialog.FileName
            item.Image = SYVERELSpecialisedFunctions.GetIcon(Dialog.FileName).ToBitmap
            fileList.Items.Add(item)
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        fileList.Items.Remove(fileList.SelectedItem)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write")
        ' Only top-level *.serials files are deleted; subfolders of the working folder are left
        ' alone.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write", FileIO.SearchOption.SearchTopLevelOnly, "*.serials")
            My.Computer.FileSystem.DeleteFile(foundFile)
        Next
        Dim Dialog = New SaveFileDialog
        Dialog.Filter = "Rennerex's Business Tutorial Master Extension (*.tmx)|*.tmx|Wonderword Ultra Extension Extended (*.wuxx)|*.wuxx"
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' EndsWith is case-sensitive here, so a name ending in ".WUXX" or any other extension
            ' matches neither branch and nothing is written.
            If Dialog.FileName.EndsWith(".wuxx") Then
                NewArchive(Dialog.FileName)
                Dim i As Integer
                Do Until i = fileList.Items.Count
                    ' An empty uri makes AddFileToZip build the part name from the file name. A
                    ' failed add returns Nothing and the loop goes on to the next file.
                    AddFileToZip(fileList.GetItem(i).HiddenStrings(0), "", True)
                    i += 1
                Loop
            ElseIf Dialog.FileName.EndsWith(".tmx") Then
                Dim i As Integer
                Do Until i = fileList.Items.Count
                    ' Only .rtf entries are used for the tutorial; .wux entries are skipped.
                    If fileList.GetItem(i).HiddenStrings(0).EndsWith(".rtf") Then
                        Dim serial As ObneTor.BBETutorialMasterSerials = New ObneTor.BBETutorialMasterSerials
                        NewArchive(Dialog.FileName)
                        serial.SaveFile(My.Computer.FileSystem.ReadAllText(fileList.GetItem(i).HiddenStrings(0)), "/rtf")
                    End If
                    i += 1
                Loop
                Dim save As ObneTor.BBETutorialMasterSerials = New ObneTor.BBETutorialMasterSerials
                save.CompileTutorial(Dialog.FileName)
            End If
        End If
    End Sub

    Friend Sub NewArchive(ByVal filename As String)
        ' The old file is removed so that AddFileToZip's OpenOrCreate starts an empty package
        ' instead of adding to existing parts.
        If My.Computer.FileSystem.FileExists(filename) Then 'If this file exists then delete it
            My.Computer.FileSystem.DeleteFile(filename)
        End If

        mCurrentZip = filename
    End Sub

    ''' <summary>
    ''' Target package path for AddFileToZip; only NewArchive sets it.
    ''' </summary>
    Private mCurrentZip As String

    Friend Function AddFileToZip(ByVal filePath As String, Optional ByVal uri As String = "", Optional ByVal compress As Boolean = True) As SYVERELArchiveFile
        Dim archiveFile As SYVERELArchiveFile
        Dim pkg As Package = Nothing
        Try
            'Add file to zip
            archiveFile = New SYVERELArchiveFile(filePath)
            ' The package is opened and closed once per file, so each call adds one part and saves
            ' it.
            pkg = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)
            If Not uri = "" Then
                uri = uri.Replace("\", "/")
            Else
                ' For example, "C:\Docs\My File.rtf" becomes "/My_File.rtf". Two list entries with
                ' the same file name give the same part URI, so CreatePart throws.
                uri = "/" & System.IO.Path.GetFileName(filePath)
                uri = uri.Replace(" ", "_")
            End If
            Dim sourceUri As System.Uri = New System.Uri(uri, UriKind.Relative)
            ' Every part is tagged application/rtf, whatever the source file's extension.
            Dim contentType As String = "application/rtf"
            Dim Afile As PackagePart
            If compress Then
                Afile = pkg.CreatePart(sourceUri, contentType, CompressionOption.Maximum)
            Else
                Afile = pkg.CreatePart(sourceUri, contentType, CompressionOption.NotCompressed)
            End If
            Dim data As Byte() = IO.File.ReadAllBytes(filePath)

            ' This sets the package-wide Modified property, so the value from the last file added
            ' is the one that remains.
            Afile.Package.PackageProperties.Modified = archiveFile.Modified
            Afile.GetStream().Write(data, 0, data.Length)

            archiveFile.Uri = uri

            pkg.Close()

            Return archiveFile
        Catch ex As Exception
            ' On any failure, the package is closed if it was opened and the function returns
            ' Nothing instead of raising the error.
            If pkg IsNot Nothing Then pkg.Close()
            Return Nothing
        End Try
    End Function

    Private Sub Combine_Files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fileList.Items.Clear()
    End Sub
End Class
