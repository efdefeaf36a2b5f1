Imports System.IO
Imports System.IO.Packaging

''' <summary>
''' A data project notebook (.dux): the archive of the working folders DPOut (pages), DPVid and DPImg
''' that its callers fill under Temp\&lt;file name&gt;\.
''' </summary>
Public Class BBEDataProjectUltraExtension
    Private Shared ReadOnly Folders As String() = {"DPOut", "DPVid", "DPImg"}

    Private Shared Function WorkingFolder(ByVal Filename As String) As String
        Return Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, Path.GetFileNameWithoutExtension(Filename))
    End Function

    ''' <summary>
    ''' Packs the working folders of Filename into Filename.
    ''' </summary>
    Public Sub SaveDataProjectUltraFile(ByVal Filename As String, ByVal CompressionType As SYVERELCompressions.CompressionType)
        If Compression.NewArchive(Filename) = False Then Exit Sub
        For Each folder As String In Folders
            Dim source As String = Path.Combine(WorkingFolder(Filename), folder)
            If Not Directory.Exists(source) Then Continue For
            For Each file As String In Directory.GetFiles(source)
                Compression.AddFileToZip(file, folder & "/" & Uri.EscapeDataString(Path.GetFileName(file)), CompressionType)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Unpacks Filename into its working folders; Files comes back with the pages (DPOut) unpacked.
    ''' </summary>
    Public Sub OpenDataProjectFile(ByVal Filename As String, ByRef Files As List(Of String))
        Files = New List(Of String)
        For Each folder As String In Folders
            Dim target As String = Path.Combine(WorkingFolder(Filename), folder)
            If Directory.Exists(target) Then Directory.Delete(target, True)
            Directory.CreateDirectory(target)
        Next
        Using pkg As Package = Package.Open(Filename, FileMode.Open, FileAccess.Read)
            For Each part As PackagePart In pkg.GetParts
                Dim name As String() = part.Uri.OriginalString.TrimStart("/"c).Split("/"c)
                If name.Length <> 2 OrElse Array.IndexOf(Folders, name(0)) < 0 Then Continue For
                Dim target As String = Path.Combine(WorkingFolder(Filename), name(0), Uri.UnescapeDataString(name(1)))
                Using input As Stream = part.GetStream(), output As FileStream = File.Create(target)
                    input.CopyTo(output)
                End Using
                If name(0) = "DPOut" Then Files.Add(target)
            Next
        End Using
    End Sub
End Class
