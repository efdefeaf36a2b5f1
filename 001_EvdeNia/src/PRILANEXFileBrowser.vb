''' <summary>
''' Runs a file-browsing form in which EvledexFileCollector1 lists a folder and NavBox shows and
''' takes the current address. Callers set the public options before the form loads, because the
''' Load handler reads them once to lock features and to list InitialDir with Filters. Collector
''' events feed the current directory back into NavBox, and a picked file is kept in SelectedFile
''' with an OK dialog result. Copy places the selected paths as items in
''' EvledexLargeButtonListView1, which serves as a holding list; Paste copies each held path into
''' NavBox.AddressLocation and then empties that list.
''' </summary>
Friend Class PRILANEXFileBrowser
    'Options
    Public Property SelectedFile As String
    ''' <summary>
    ''' Read only in the Load handler, so changing it after the form has loaded does not move the
    ''' listing.
    ''' </summary>
    Public Property InitialDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    Public Property FullBrowser As Boolean = True
    Public Property AllowNavigation As Boolean = True
    ''' <summary>
    ''' Passed to most listing calls; the Set Filter prompt only appends to it, so entries from
    ''' earlier prompts remain.
    ''' </summary>
    Public Property Filters As New List(Of String)


    Private Sub FileBrowserMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Registry As New SYVERELRegistryActions
        NavBox.AddressLocation = InitialDir
        ' FullBrowser set to False only disables Open; delete, copy and paste stay available.
        If Not FullBrowser Then OpenToolStripMenuItem.Enabled = False
        ' With AllowNavigation set to False, the Go To menu and its separator are hidden, and Up,
        ' NavBox and Set Filter are disabled, so these controls cannot move the listing away from
        ' InitialDir.
        If Not AllowNavigation Then GoToToolStripMenuItem.Visible = False
        If Not AllowNavigation Then ToolStripSeparator4.Visible = False
        If Not AllowNavigation Then cmdUpFolder.Enabled = False
        If Not AllowNavigation Then UpFolderToolStripMenuItem.Enabled = False
        If Not AllowNavigation Then NavBox.Enabled = False
        If Not AllowNavigation Then SetFilterToolStripMenuItem.Enabled = False
        ' The first listing uses InitialDir together with whatever Filters the caller supplied.
        EvledexFileCollector1.RefreshFiles(InitialDir, Filters)
        Me.Select()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub UpFolderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpFolderToolStripMenuItem.Click
        EvledexFileCollector1.UpDirectory()
    End Sub

    Private Sub ShowHiddenFilesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowHiddenFilesToolStripMenuItem.Click
        ' The checked state is copied before Refresh so that the re-listing honours the new
        ' setting.
        EvledexFileCollector1.ShowHiddenFiles = ShowHiddenFilesToolStripMenuItem.Checked
        EvledexFileCollector1.Refresh()
    End Sub

    Private Sub cmdUpFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpFolder.Click
        EvledexFileCollector1.UpDirectory()
    End Sub

    Private Sub EvledexFileCollector1_DirectoryChanged(ByRef Directory As String) Handles EvledexFileCollector1.DirectoryChanged
        ' DirectoryChanged and DirectorySelected both write into AddressChanger, keeping NavBox in
        ' step with the folder the collector shows.
        NavBox.AddressChanger = Directory
    End Sub

    Private Sub EvledexFileCollector1_DirectorySelected(ByRef Directory As String) Handles EvledexFileCollector1.DirectorySelected
        NavBox.AddressChanger = Directory
    End Sub

    Private Sub EvledexFileCollector1_FileSelected(ByRef File As String) Handles EvledexFileCollector1.FileSelected
        ' Setting DialogResult on a modally shown form closes it after this handler returns, so
        ' SelectedFile is still assigned in time for the caller to read.
        Me.DialogResult = DialogResult.OK
        SelectedFile = File
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        SYVERELDisplays.BBAboutDialog("Basic BB File Browser", Me.ForeColor, Me.BackColor, "Sam R Porter", "2.0", Me.Icon, Nothing, True, "The standard license for open GNU coding has been applied to this browser", "Uses a simple BR2011 (v1) coding. Must be fully compliant with this.", Me.TopMost)
    End Sub

    Private Sub DeleteFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteFileToolStripMenuItem.Click
        ' Guards against a collector that reports no selection collection at all.
        If EvledexFileCollector1.SelectedItems Is Nothing Then Exit Sub

        ' Answering No skips deletion, but the listing is still refreshed afterwards.
        If MsgBox("Are you sure you want to delete " & EvledexFileCollector1.SelectedItems.Count & " items?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For Each Item As ListViewItem In EvledexFileCollector1.SelectedItems
                ' A Tag of "Dir" marks a folder, and Name holds the full path that is handed to
                ' the delete calls; a folder is removed along with everything inside it.
                If Item.Tag = "Dir" Then
                    My.Computer.FileSystem.DeleteDirectory(Item.Name, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Else
                    My.Computer.FileSystem.DeleteFile(Item.Name)
                End If
            Next
        End If
        EvledexFileCollector1.Refresh()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If EvledexFileCollector1.SelectedItems Is Nothing Then Exit Sub
        For Each Item As ListViewItem In EvledexFileCollector1.SelectedItems
            ' Folders re-list the browser, and files are started by path through their associated
            ' program; with two folders selected, the second RefreshFiles replaces the first, so
            ' the last one wins.
            If Item.Tag = "Dir" Then EvledexFileCollector1.RefreshFiles(Item.Name, Filters) Else System.Diagnostics.Process.Start(Item.Name)
        Next
    End Sub

    Private Sub DesktopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesktopToolStripMenuItem.Click
        ' Each shortcut keeps the current Filters when it jumps to its special folder.
        EvledexFileCollector1.RefreshFiles(My.Computer.FileSystem.SpecialDirectories.Desktop, Filters)

    End Sub

    Private Sub DocumentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DocumentsToolStripMenuItem.Click
        EvledexFileCollector1.RefreshFiles(My.Computer.FileSystem.SpecialDirectories.MyDocuments, Filters)
    End Sub

    Private Sub MusicToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MusicToolStripMenuItem.Click
        EvledexFileCollector1.RefreshFiles(My.Computer.FileSystem.SpecialDirectories.MyMusic, Filters)
    End Sub

    Private Sub PicturesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PicturesToolStripMenuItem.Click
        EvledexFileCollector1.RefreshFiles(My.Computer.FileSystem.SpecialDirectories.MyPictures, Filters)
    End Sub

    Private Sub ProgramFilesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProgramFilesToolStripMenuItem.Click
        EvledexFileCollector1.RefreshFiles(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, Filters)
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        EvledexFileCollector1.Refresh()
    End Sub

    Private Sub SetFilterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetFilterToolStripMenuItem.Click
        ' The answer is split on "|": ".txt|.wux" adds ".txt" and ".wux", while an empty answer
        ' adds a single empty string.
        For Each Item As String In Split(SYVERELDisplays.BBTextInputBox("Please input the filter to use. They should be seperated using a vertical bar (|) and should be in the format .txt|.wux|.wee", Me.ForeColor, Me.BackColor, "Filters", False, False, False, FormStartPosition.CenterScreen, ""), "|")
            Filters.Add(Item)
        Next
        ' The listing is redone at the address NavBox currently holds, using the enlarged filter
        ' list.
        EvledexFileCollector1.RefreshFiles(NavBox.AddressLocation, Filters)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' Each selected entry is mirrored into the holding list, with the item text as its name,
        ' the full path in Description and an icon taken from that path.
        EvledexFileCollector1.Copy()
        For Each Item As ListViewItem In EvledexFileCollector1.SelectedItems
            Dim NewItem As New SYVERELStructures.BBSLargeListViewItem
            NewItem.Name = Item.Text
            NewItem.Description = Item.Name
            NewItem.Image = SYVERELSpecialisedFunctions.IconFromFilePath(Item.Name).ToBitmap
            EvledexLargeButtonListView1.Items.Add(NewItem)
        Next
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        ' Description holds the source path, and a directory check picks folder or file copy; for
        ' example, C:\A\B is copied to the current address plus "\B". Passing False means an
        ' existing target is not overwritten.
        For Each Item As SYVERELStructures.BBSLargeListViewItem In EvledexLargeButtonListView1.Items
            If My.Computer.FileSystem.DirectoryExists(Item.Description) Then
                My.Computer.FileSystem.CopyDirectory(Item.Description, NavBox.AddressLocation & "\" & My.Computer.FileSystem.GetDirectoryInfo(Item.Description).Name, False)
            Else
                My.Computer.FileSystem.CopyFile(Item.Description, NavBox.AddressLocation & "\" & My.Computer.FileSystem.GetFileInfo(Item.Description).Name, False)
            End If
        Next
        ' Held paths are dropped after the copy, so a second Paste does nothing until Copy is used
        ' again.
        EvledexLargeButtonListView1.Items.Clear()
        EvledexFileCollector1.RefreshFiles(NavBox.AddressLocation, Filters)

    End Sub

    ''' <summary>
    ''' The list's top button discards the held paths without copying them.
    ''' </summary>
    Private Sub EvledexLargeButtonListView1_CloseButtonClicked() Handles EvledexLargeButtonListView1.TopButtonClicked
        EvledexLargeButtonListView1.Items.Clear()
    End Sub

    Private Sub EvledexLargeButtonListView1_ItemAdded() Handles EvledexLargeButtonListView1.ItemAdded
        ' The holding list is shown only while it has items, and the same check runs after each
        ' removal.
        If EvledexLargeButtonListView1.Items.Count = 0 Then
            EvledexLargeButtonListView1.Visible = False
        Else
            EvledexLargeButtonListView1.Visible = True
        End If
    End Sub

    Private Sub EvledexLargeButtonListView1_ItemRemoved() Handles EvledexLargeButtonListView1.ItemRemoved
        If EvledexLargeButtonListView1.Items.Count = 0 Then
            EvledexLargeButtonListView1.Visible = False
        Else
            EvledexLargeButtonListView1.Visible = True
        End If
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        ' The second Copy and Paste entries delegate through PerformClick, so both menus share the
        ' same code.
        CopyToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        PasteToolStripMenuItem.PerformClick()
    End Sub

    Private Sub EvledexFileCollector1_GoingUp(UpDirectory As String) Handles EvledexFileCollector1.GoingUp
        ' The collector moves up first, and then NavBox is set to the directory that the event
        ' reported.
        EvledexFileCollector1.UpDirectory()
        NavBox.AddressLocation = UpDirectory
    End Sub

    Private Sub NavBox_SubButtonClicked() Handles NavBox.SubButtonClicked
        ' The NavBox button re-lists whatever address has been typed into it, with the current
        ' Filters.
        EvledexFileCollector1.RefreshFiles(NavBox.AddressLocation, Filters)

    End Sub

    Private Sub GroupByExtensionToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles GroupByExtensionToolStripMenuItem.Click
        ' The grouping views receive only the address, so the stored Filters do not take part in
        ' them.
        EvledexFileCollector1.RefreshFilesByExt(NavBox.AddressLocation)
    End Sub

    Private Sub GroupByCharacterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupByCharacterToolStripMenuItem.Click
        EvledexFileCollector1.RefreshFilesByChar(NavBox.AddressLocation)
    End Sub

    Private Sub NoneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        ' A fresh empty list is passed here and the Filters field is left unchanged, so later
        ' refreshes through the other handlers use the stored filters again.
        EvledexFileCollector1.RefreshFiles(NavBox.AddressLocation, New List(Of String))
    End Sub

    Private Sub FileToolStripMenuItem_DropDownOpened(sender As Object, e As System.EventArgs) Handles ToolsToolStripMenuItem.DropDownOpened, ViewToolStripMenuItem.DropDownOpened, EditToolStripMenuItem.DropDownOpened, FileToolStripMenuItem.DropDownOpened
        ' The header text turns black while its drop-down is open and back to white when it
        ' closes; sender is late-bound and serves all four menus.
        sender.ForeColor = Color.Black
    End Sub
    Private Sub FileToolStripMenuItem_DropDownClosed(sender As Object, e As System.EventArgs) Handles ToolsToolStripMenuItem.DropDownClosed, ViewToolStripMenuItem.DropDownClosed, EditToolStripMenuItem.DropDownClosed, FileToolStripMenuItem.DropDownClosed
        sender.ForeColor = Color.White
    End Sub

    Private Sub TitleLabel_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub EvledexFileCollector1_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub NavBox_Load(sender As System.Object, e As System.EventArgs) Handles NavBox.Load

    End Sub
End Class
