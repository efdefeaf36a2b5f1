''' <summary>
''' The black book password store (My Documents\BlackBook\blackbookCodes.bbbb).
''' </summary>
<Serializable()> Public Class BBEBlackBookExtension
    Friend Property Items As List(Of SYVERELStructures.BBSBlackBookItem)

    Private Shared ReadOnly Property DefaultFile As String
        Get
            Return IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "BlackBook", "blackbookCodes.bbbb")
        End Get
    End Property

    ''' <summary>
    ''' Reads the accounts of Path (the black book's own file when Path is empty) into Items.
    ''' </summary>
    ''' <returns>False where there is no file or it can't be read.</returns>
    Public Function OpenPasswordFile(ByRef Items As List(Of SYVERELStructures.BBSBlackBookItem), ByVal Path As String) As Boolean
        If Path = Nothing Then Path = DefaultFile
        If Not IO.File.Exists(Path) Then Return False
        Dim book As BBEBlackBookExtension = TryCast(SYVERELSerialize.Deserialize(Path), BBEBlackBookExtension)
        If book Is Nothing OrElse book.Items Is Nothing Then Return False
        If Items Is Nothing Then Items = New List(Of SYVERELStructures.BBSBlackBookItem)
        Items.AddRange(book.Items)
        Return True
    End Function

    Public Sub SavePasswordFile(ByVal Items As List(Of SYVERELStructures.BBSBlackBookItem))
        Dim book As New BBEBlackBookExtension
        book.Items = Items
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(DefaultFile))
        IO.File.Delete(DefaultFile)
        SYVERELSerialize.Serialize(DefaultFile, book)
    End Sub
End Class
