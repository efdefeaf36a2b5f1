''' <summary>
''' Browses the files of FileExtension in FileLocation as pictures: the current one large in the
''' middle, its neighbours medium and small to either side, with back and next buttons. Clicking a
''' picture raises the event of its place with its file name. InitiateLocator reads the folder.
''' </summary>
Public Class EVLEDEXStyleSelector

    Public Event LargeImageClicked(ByRef FileName As String)
    Public Event MediumImageLeftClicked(ByRef FileName As String)
    Public Event MediumImageRightClicked(ByRef FileName As String)
    Public Event SmallImageLeftClicked(ByRef FileName As String)
    Public Event SmallImageRightClicked(ByRef FileName As String)

    Private mFiles As New List(Of String)
    Private mPosition As Integer

    Public Property FileLocation As String
    ''' <summary>The pattern of the files shown, such as "*.jpg".</summary>
    Public Property FileExtension As String = "*.jpg"
    ''' <summary>A picture box that shows the current picture, where ShowPreview is set.</summary>
    Public Property LinkedPictureBox As PictureBox
    Public Property ShowPreview As Boolean
    Public Property PreviewHeight As Integer
    Public Property PreviewWidth As Integer
    Public Property UseReflection As Boolean
    Public Property ReflectionPercentage As Integer = 100
    Public Property RoundedCorners As Boolean

    Public Property ShowBackButton As Boolean
        Get
            Return cmdBack.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdBack.Visible = value
        End Set
    End Property

    Public Property ShowNextButton As Boolean
        Get
            Return cmdNext.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdNext.Visible = value
        End Set
    End Property

    ''' <summary>The files found by the last InitiateLocator, in name order.</summary>
    Public ReadOnly Property Files As List(Of String)
        Get
            Return mFiles
        End Get
    End Property

    ''' <summary>Reads the files of FileExtension in FileLocation and shows the first.</summary>
    Public Sub InitiateLocator()
        mFiles = New List(Of String)
        If FileLocation <> Nothing AndAlso IO.Directory.Exists(FileLocation) Then
            mFiles.AddRange(IO.Directory.GetFiles(FileLocation, If(FileExtension, "*.*")).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase))
        End If
        mPosition = 0
        ShowPictures()
    End Sub

    Private Function FileAt(ByVal Offset As Integer) As String
        Dim index As Integer = mPosition + Offset
        If index < 0 OrElse index >= mFiles.Count Then Return Nothing
        Return mFiles(index)
    End Function

    Private Sub ShowPictures()
        Dim places As PictureBox() = {picSmallLeft, picMediumLeft, picLarge, picMediumRight, picSmallRight}
        For i As Integer = 0 To places.Length - 1
            Dim file As String = FileAt(i - 2)
            places(i).Tag = file
            If places(i).Image IsNot Nothing Then places(i).Image.Dispose()
            places(i).Image = If(file Is Nothing, Nothing, Picture(file))
            places(i).Cursor = If(file Is Nothing, Cursors.Default, Cursors.Hand)
        Next
        If ShowPreview AndAlso LinkedPictureBox IsNot Nothing Then
            LinkedPictureBox.Image = picLarge.Image
            If PreviewWidth > 0 AndAlso PreviewHeight > 0 Then LinkedPictureBox.Size = New Size(PreviewWidth, PreviewHeight)
        End If
        cmdBack.Enabled = mPosition > 0
        cmdNext.Enabled = mPosition < mFiles.Count - 1
    End Sub

    ''' <summary>A tile of a file: a thumbnail, rounded and reflected as set.</summary>
    Private Function Picture(ByVal File As String) As Image
        Try
            Dim tile As Bitmap
            Using original As Image = Image.FromFile(File)
                Dim scale As Double = Math.Min(1, 256 / Math.Max(original.Width, original.Height))
                tile = New Bitmap(original, Math.Max(1, CInt(original.Width * scale)), Math.Max(1, CInt(original.Height * scale)))
            End Using
            If RoundedCorners Then tile = New Bitmap(SYVERELImageFunctions.RoundCorners(tile))
            If UseReflection Then tile = New Bitmap(SYVERELImageEffects.ImageReflect(tile, ReflectionPercentage))
            Return tile
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Lays the pictures out across the control: small, medium, large, medium, small.</summary>
    Private Sub EVLEDEXStyleSelector_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize, Me.Load
        Dim w As Integer = ClientSize.Width, h As Integer = ClientSize.Height - 40
        If w <= 0 OrElse h <= 0 Then Exit Sub
        Dim large As Integer = Math.Min(h, w * 3 \ 9), medium As Integer = large * 2 \ 3, small As Integer = large \ 2
        Dim sizes As Integer() = {small, medium, large, medium, small}
        Dim places As PictureBox() = {picSmallLeft, picMediumLeft, picLarge, picMediumRight, picSmallRight}
        Dim x As Integer = Math.Max(0, (w - sizes.Sum - 16) \ 2)
        For i As Integer = 0 To places.Length - 1
            places(i).SetBounds(x, (h - sizes(i)) \ 2, sizes(i), sizes(i))
            x += sizes(i) + 4
        Next
        cmdBack.Location = New Point(w \ 2 - 40, h + 5)
        cmdNext.Location = New Point(w \ 2 + 10, h + 5)
    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBack.Click
        If mPosition > 0 Then mPosition -= 1
        ShowPictures()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        If mPosition < mFiles.Count - 1 Then mPosition += 1
        ShowPictures()
    End Sub

    Private Sub Picture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSmallLeft.Click, picMediumLeft.Click, picLarge.Click, picMediumRight.Click, picSmallRight.Click
        Dim file As String = CStr(CType(sender, PictureBox).Tag)
        If file Is Nothing Then Exit Sub
        If sender Is picLarge Then RaiseEvent LargeImageClicked(file)
        If sender Is picMediumLeft Then RaiseEvent MediumImageLeftClicked(file)
        If sender Is picMediumRight Then RaiseEvent MediumImageRightClicked(file)
        If sender Is picSmallLeft Then RaiseEvent SmallImageLeftClicked(file)
        If sender Is picSmallRight Then RaiseEvent SmallImageRightClicked(file)
    End Sub
End Class
