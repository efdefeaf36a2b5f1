''' <summary>
''' A dialog that asks for a folder as it loads, starting at My Pictures, then lists the files that
''' ObneTor.BBEBIFSerials.GetFilesWithTag returns for ListTag in that folder. The caller must set
''' ListTag and TagName before showing it, because Load reads them. Cancelling the folder picker
''' closes the dialog at once. Clicking Open with an item selected stores that item's text in
''' ReturnValue and ends with DialogResult.OK.
''' </summary>
Class PRILANEXReturnFilesWithTags

#Region " Properties "

    ''' <summary>
    ''' The tag text to return filenames for
    ''' </summary>
    Public Property ListTag As String
        Get
            Return _ListTag
        End Get
        Set(ByVal value As String)
            _ListTag = value
        End Set
    End Property

    ''' <summary>
    ''' String, used to hold a filename related to the tag.
    ''' </summary>
    Public Property ReturnValue As String
        Get
            Return _ReturnValue
        End Get
        Set(ByVal value As String)
            _ReturnValue = value
        End Set
    End Property

    Private _TagName As String
    Public Property TagName As String
        Get
            Return _TagName
        End Get
        Set(ByVal value As String)
            _TagName = value
        End Set
    End Property

#End Region

#Region " Local Variables "

    Dim _ListTag As String
    Dim _ReturnValue As String

#End Region

#Region " Methods "

    Private Sub ReturnFilesWithTags_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Open a folder browser for user to pick directory files will reside in.
        Dim fb As New FolderBrowserDialog
        fb.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyPictures
        If fb.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Me.lstFiles.Items.Clear()
                Dim _load As New ObneTor.BBEBIFSerials
                Dim _BBEBIFSerials = _load.GetFilesWithTag(_ListTag, fb.SelectedPath)
                For Each itm In _BBEBIFSerials
                    lstFiles.Items.Add(itm)
                Next
            Catch ex As Exception
                ' Items added before the failure stay in the list.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Runs even when the search failed.
            lblTagName.Text = LCase(Me.TagName)
        Else
            ' ReturnValue stays unset, so the caller must check the dialog result.
            Me.Close()
        End If

    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' With nothing selected, the click is ignored and the dialog stays open.
        If lstFiles.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected item is used.
        Me.ReturnValue = lstFiles.SelectedItems.Item(0).ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

End Class
