''' <summary>
''' Lists contact files from a folder under My Documents, previews the selected one in a contact
''' card, and keeps its full path in CurrentContact for the caller. Choosing a list item or saving a
''' new contact sets that path.
''' </summary>
Friend Class PRILANEXMyContactSelector

    Property CurrentContact
    Property Path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & _
                                            "\Rennerex's Business\My Contacts\"
    Private Sub PRILANEXMyContactSelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The folder is made on the first run; the contacts creator saves into it.
        My.Computer.FileSystem.CreateDirectory(Path)
        For Each afile As String In My.Computer.FileSystem.GetFiles(Path, FileIO.SearchOption.SearchTopLevelOnly, "*.bbcontact")
            Dim FileName As String
            FileName = Nothing
            FileName = My.Computer.FileSystem.GetFileInfo(afile).Name
            ' ".bbcontact" is 10 characters, so "Bob.bbcontact" is listed as "Bob"; the selection
            ' handler adds the extension back.
            bxSelectContact.Items.Add(FileName.Substring(0, FileName.Length - 10))
        Next
        Try
            ' With no contacts, index 0 is out of range; the exception is swallowed and nothing is
            ' selected.
            bxSelectContact.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bxSelectContact_SelectedIndexChanged(sender As Object, e As EventArgs) Handles bxSelectContact.SelectedIndexChanged

        EvledexMyContactCard1.LoadContact(Path & bxSelectContact.SelectedItem.ToString & ".bbcontact")
        CurrentContact = Path & bxSelectContact.SelectedItem.ToString & ".bbcontact"

    End Sub

    ''' <summary>
    ''' Neither close button sets DialogResult, so CurrentContact keeps its last value.
    ''' </summary>
    Private Sub cmdUseThisContact_Click(sender As Object, e As EventArgs) Handles cmdUseThisContact.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim BBCCE As New PRILANEXMyBBContactsCreator
        BBCCE.BackColor = Me.BackColor
        BBCCE.ForeColor = Me.ForeColor
        If BBCCE.ShowDialog = DialogResult.OK Then
            ' Only an OK result replaces the path, and the list is not refreshed.
            CurrentContact = BBCCE.SavedContact
        End If

    End Sub
End Class
