''' <summary>
''' Lets the user pick a picture (BBSamplePictureSelector): the pictures of My Pictures and the
''' common Sample Pictures folder are offered, or Open picks any file; ImagePicked shows the pick.
''' </summary>
Friend Class PRILANEXSamplePictures
    Private ReadOnly Patterns As String() = {"*.jpg", "*.jpeg", "*.png", "*.bmp", "*.gif"}

    Private Sub PRILANEXSamplePictures_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim folders As String() = {My.Computer.FileSystem.SpecialDirectories.MyPictures,
                                   IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "Sample Pictures")}
        For Each folder As String In folders
            If Not IO.Directory.Exists(folder) Then Continue For
            For Each pattern As String In Patterns
                For Each file As String In IO.Directory.GetFiles(folder, pattern)
                    Try
                        Dim tile As New PictureBox With {.Size = New Size(96, 72), .SizeMode = PictureBoxSizeMode.Zoom, .Cursor = Cursors.Hand, .Tag = file}
                        Using original As Image = Image.FromFile(file)
                            tile.Image = New Bitmap(original, 96, 72)
                        End Using
                        AddHandler tile.Click, AddressOf Tile_Click
                        AddHandler tile.DoubleClick, Sub() DialogResult = DialogResult.OK
                        PictureList.Controls.Add(tile)
                    Catch ex As Exception
                    End Try
                Next
            Next
        Next
    End Sub

    Private Sub Pick(ByVal File As String)
        Using original As Image = Image.FromFile(File)
            ImagePicked.Image = New Bitmap(original)
        End Using
    End Sub

    Private Sub Tile_Click(ByVal sender As Object, ByVal e As EventArgs)
        Pick(CStr(CType(sender, PictureBox).Tag))
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOpen.Click
        Using dialog As New OpenFileDialog With {.Filter = "Pictures (*.jpg, *.png, *.bmp, *.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If dialog.ShowDialog = DialogResult.OK Then Pick(dialog.FileName)
        End Using
    End Sub
End Class
