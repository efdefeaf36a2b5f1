Imports System.IO.Packaging

' The document editor, the notebook of pages, equations, text styles and combined files.
Public Class DocumentTests

    Private Shared Function Placed(Of T As Control)(control As T) As T
        Dim host As New Form With {.Size = New Size(700, 500)}
        control.Dock = DockStyle.Fill
        host.Controls.Add(control)
        host.Show()
        Return control
    End Function

    Private Shared Sub AnswerPassword(password As String)
        WhenShown(Of ObneTor.PRILANEXPasswordedDocumentFile)(Sub(box)
                                                                box.Controls.Find("PasswordInput", True)(0).Text = password
                                                                CType(box.Controls.Find("cmdSubmit", True)(0), Button).PerformClick()
                                                            End Sub)
    End Sub

    <Fact>
    Public Sub ADocumentKeepsItsTextAndBookmarksInEachFormat()
        Dim folder As String = NewFolder()
        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.Text = "Chapter one begins here"
        doc.Select(12, 6)
        doc.SelectionFont = New Font(doc.Font, FontStyle.Bold)
        doc.Select(0, 7)
        doc.CreateDocumentBookmark(1)
        Dim bookmarks As String = doc.DocumentBookmarks

        For Each name As String In {"plain.wux", "plain.wbx", "plain.rtf"}
            Dim file As String = IO.Path.Combine(folder, name)
            doc.SaveBBFile(file)
            Dim opened As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
            opened.OpenBBFile(file)
            Assert.StartsWith("Chapter one begins here", opened.Text)
            opened.Select(14, 0)
            Assert.True(opened.SelectionFont.Bold, name)
            If Not name.EndsWith(".rtf") Then Assert.Equal(bookmarks, opened.DocumentBookmarks)
        Next

        Dim locked As String = IO.Path.Combine(folder, "locked.wbx")
        doc.SaveBBFile(locked, "opensesame")
        Dim refused As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        AnswerPassword("wrong")
        refused.OpenBBFile(locked)
        Assert.DoesNotContain("Chapter", refused.Text)
        Dim unlocked As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        AnswerPassword("opensesame")
        unlocked.OpenBBFile(locked)
        Assert.StartsWith("Chapter one begins here", unlocked.Text)
    End Sub

    <Fact>
    Public Sub BookmarksKeepTheirPlaceAndTheNextChoiceJumpsToIt()
        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.Text = New String("x"c, 40)
        Dim viewer As New EVLEDEXCobraBookmarkViewer With {.LinkedDocument = doc}
        doc.Parent.Controls.Add(viewer)
        doc.Select(5, 0)
        viewer.CreateBookmark("Intro")
        doc.Select(12, 0)
        viewer.CreateSubBookmark("Detail")
        viewer.SelectedNode = viewer.Nodes(0)
        Assert.Equal(5, doc.SelectionStart)

        ' Ordering the bookmarks by place keeps each title with its place.
        Dim numbered As New EVLEDEXCobraBookmarkViewer With {.LinkedDocument = doc}
        doc.Parent.Controls.Add(numbered)
        For Each place As Integer In {30, 20, 10}
            doc.Select(place, 0)
            numbered.CreateBookmark(CStr(place))
        Next
        Assert.All(numbered.Nodes.Cast(Of TreeNode), Sub(n) Assert.StartsWith(n.Text & " (", n.Name))

        ' A sub-title under a child leaves the next choice free to jump, and text added before
        ' it moves it on.
        viewer.SelectedNode = viewer.Nodes(0).Nodes(0)
        doc.Select(20, 0)
        viewer.CreateSubTitleBookmark("Deeper")
        viewer.SelectedNode = viewer.Nodes(0)
        Assert.Equal(5, doc.SelectionStart)
        viewer.IncrementAllBookmarksAfterPointByValue(15, 3, True)
        Assert.Equal("Deeper (23)", viewer.Nodes(0).Nodes(0).Nodes(0).Name)

        ' Moving a bookmark up or down swaps it with its neighbour at its own level.
        Dim moving As New EVLEDEXCobraBookmarkViewer With {.LinkedDocument = doc}
        doc.Parent.Controls.Add(moving)
        For Each title As String In {"A", "B", "C", "D"}
            doc.Select(Asc(title), 0)
            moving.CreateBookmark(title)
        Next
        moving.SelectedNode = moving.Nodes(2)
        moving.MoveBookmarkUp()
        moving.CreateSubBookmark("c1")
        moving.CreateSubBookmark("c2")
        moving.SelectedNode = moving.Nodes(1).Nodes(0)
        moving.MoveBookmarkDown()
        Assert.Equal("A C B D", String.Join(" ", moving.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)))
        Assert.Equal("c2 c1", String.Join(" ", moving.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)))
    End Sub

    <Fact>
    Public Sub ReplaceAllChangesEveryMatch()
        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.Text = "Add [1, 2];Add [3, 4]"
        doc.ReplaceAll(False, False, "Add", "Sub")
        Assert.Equal("Sub [1, 2];Sub [3, 4]", doc.Text.TrimEnd)
    End Sub

    <Fact>
    Public Sub AMacroLinkRunsItsMacroThroughTheInterpreter()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\EvdeNiaTests", False)
        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.Text = "Greet"
        doc.DocumentMacros = "Greet'(macro: Write Registry [HKCU, ""Software\EvdeNiaTests"", ""link"", ""ran""])'" & vbCrLf
        Answer("Yes")
        Raise(doc, "OnLinkClicked", New LinkClickedEventArgs("Greet"))
        Assert.Equal("ran", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EvdeNiaTests").GetValue("link"))
    End Sub

    <Fact>
    Public Sub MailMergeWritesOneDocumentPerRecord()
        Dim records As String = IO.Path.Combine(NewFolder(), "people.rux")
        Dim grid As DataGridView = Placed(New DataGridView With {.AllowUserToAddRows = False})
        grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "Name"})
        grid.Rows.Add("Ann")
        grid.Rows.Add("Bob")
        Call New BBERUXSerial().SaveFile(records, grid, "People", "Me")

        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.LinkedMailMergeTreeViewer = New TreeView
        doc.LinkedMailMergeValueSelector = New ComboBox
        doc.MailMerge_LinkDatabase(records)
        doc.Text = "Dear "
        doc.Select(5, 0)
        doc.LinkedMailMergeValueSelector.SelectedIndex = 0
        doc.MailMerge_InsertSelectedValue()
        Dim merged As String = Nothing
        AddHandler doc.MailMerge_Merged, Sub(folder) merged = folder
        Dim ok As New Timer With {.Interval = 600}
        AddHandler ok.Tick, Sub()
                                Dim browser As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Browse For Folder")
                                If browser Is Nothing Then Exit Sub
                                ok.Stop()
                                AllControls(browser).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                            End Sub
        ok.Start()
        doc.MailMerge_Merge()

        Dim letters As New List(Of String)
        For Each n As Integer In {0, 1}
            Dim letter As New RichTextBox
            ' Read from where the merge wrote, the folder chosen in the dialog.
            letter.LoadFile(merged & "\" & n & ".rtf")
            letters.Add(letter.Text.Trim)
            IO.File.Delete(merged & "\" & n & ".rtf")
        Next
        Assert.Equal({"Dear Ann", "Dear Bob"}, letters.ToArray)
    End Sub

    <Fact>
    Public Sub ANotebookKeepsItsTextAndImagePagesAndItsPagePasswords()
        Dim folder As String = NewFolder()
        Dim picture As String = IO.Path.Combine(folder, "Harbour.png")
        Using harbour As New Bitmap(30, 20)
            Call Graphics.FromImage(harbour).Clear(Color.Navy)
            harbour.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim notebook As EVLEDEXNorthumberlandProjectControl = Placed(New EVLEDEXNorthumberlandProjectControl)
        notebook.NewPageIntoNotebook()
        Dim page As PRILANEXDataProjectPage = CType(notebook.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
        page.Document.Text = "Minutes of the meeting"
        notebook.NewPageIntoNotebook()
        Dim secret As PRILANEXDataProjectPage = CType(notebook.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
        secret.Document.Text = "Salaries"
        secret.Password = "hush"
        notebook.NewImageIntoNotebook(picture)
        Dim file As String = IO.Path.Combine(folder, "club.dux")
        notebook.SaveFile(file)

        Dim reopened As EVLEDEXNorthumberlandProjectControl = Placed(New EVLEDEXNorthumberlandProjectControl)
        reopened.OpenFile(file)
        Dim forms As Form() = reopened.MainMDITabControl.TabPages.Select(Function(p) p.Form).ToArray
        Dim pages As PRILANEXDataProjectPage() = forms.OfType(Of PRILANEXDataProjectPage).ToArray
        For Each p As PRILANEXDataProjectPage In pages
            reopened.MainMDITabControl.TabPages.Item(p).Select()
        Next
        Assert.Contains(pages, Function(p) p.Document.Text.StartsWith("Minutes of the meeting"))
        Dim image As PRILANEXNewImagePage = forms.OfType(Of PRILANEXNewImagePage).Single
        Assert.Equal("Harbour", image.Text)
        Assert.Equal(Color.Navy.ToArgb, CType(image.BackgroundImage, Bitmap).GetPixel(5, 5).ToArgb)

        Dim locked As PRILANEXDataProjectPage = pages.Single(Function(p) Not p.Document.Text.StartsWith("Minutes"))
        Assert.DoesNotContain("Salaries", locked.Document.Text)
        AnswerPassword("guess")
        Raise(locked.Document, "OnDoubleClick", EventArgs.Empty)
        Assert.DoesNotContain("Salaries", locked.Document.Text)
        AnswerPassword("hush")
        Raise(locked.Document, "OnDoubleClick", EventArgs.Empty)
        Assert.StartsWith("Salaries", locked.Document.Text)
    End Sub

    <Fact>
    Public Sub AnEquationSavedByTheCreatorIsOfferedByThePicker()
        Dim name As String = "energy" & Guid.NewGuid.ToString("N").Substring(0, 6)
        WhenShown(Of PRILANEXEquationCreator)(Sub(creator)
                                                 creator.Document.Text = "E = mc²"
                                                 Answer(name)
                                                 creator.SaveToolStripButton.PerformClick()
                                             End Sub)
        Call New PRILANEXEquationCreator().ShowDialog()

        WhenShown(Of PRILANEXEquations)(Sub(picker)
                                           Dim tile As EVLEDEXSpecialEquation = picker.FlowLayoutPanel1.Controls.OfType(Of EVLEDEXSpecialEquation).First(Function(t) t.Filename = name & ".equation")
                                           tile.Clicked()
                                       End Sub)
        Dim chosen As String = SYVERELDisplays.BBEquationsDialog()
        IO.File.Delete(IO.Path.Combine(PRILANEXEquations.EquationFolder, name & ".equation"))
        Dim shown As New RichTextBox With {.Rtf = chosen}
        Assert.Equal("E = mc²", shown.Text.Trim)
    End Sub

    <Fact>
    Public Sub AQuickStyleSavedThroughObneTorIsListedAndApplied()
        Dim folder As String = NewFolder()
        Dim big As New Font(FontFamily.GenericSerif, 20, FontStyle.Bold)
        Call New BBEQuickStyleSerials().SaveStyle(IO.Path.Combine(folder, "heading.quickstyle"), Color.DarkRed, big, "Title Big")
        Dim doc As EVLEDEXCobraRichTextBox = Placed(New EVLEDEXCobraRichTextBox)
        doc.Text = "Annual report"
        Dim styles As EVLEDEXSpecialSetupList = Placed(New EVLEDEXSpecialSetupList With {.LocationOfFiles = folder})
        styles.Document = doc
        styles.RefreshStyles()
        Dim style As EVLEDEXSpecialSetupFont = styles.ContainerPanel.Controls.OfType(Of EVLEDEXSpecialSetupFont).Single
        Assert.Equal("Title Big", style.Text)

        doc.SelectAll()
        style.FontStyleClicked()
        doc.Select(2, 0)
        Assert.Equal(20.0F, doc.SelectionFont.Size)
        Assert.Equal(Color.DarkRed.ToArgb, doc.SelectionColor.ToArgb)
    End Sub

    <Fact>
    Public Sub TwoFilesCombinedIntoAWuxxOpenAgain()
        Dim folder As String = NewFolder()
        Dim files As New List(Of String)
        For Each text As String In {"first", "second"}
            Dim rtf As New RichTextBox With {.Text = text & " part"}
            files.Add(IO.Path.Combine(folder, text & ".rtf"))
            rtf.SaveFile(files.Last)
        Next
        Dim combined As String = IO.Path.Combine(folder, "both.wuxx")
        WhenShown(Of PRILANEXCombineFiles)(Sub(combine)
                                              For Each file As String In files
                                                  Answer(file)
                                                  combine.cmdAdd.PerformClick()
                                              Next
                                              Answer(combined)
                                              combine.cmdSave.PerformClick()
                                              combine.Close()
                                          End Sub)
        Call New PRILANEXCombineFiles().ShowDialog()

        Using package As Package = Package.Open(combined, IO.FileMode.Open, IO.FileAccess.Read)
            Dim parts As String() = package.GetParts.Where(Function(p) p.ContentType = "application/rtf").Select(Function(p)
                                                                 Dim rtf As New RichTextBox
                                                                 rtf.LoadFile(p.GetStream, RichTextBoxStreamType.RichText)
                                                                 Return rtf.Text.Trim
                                                             End Function).OrderBy(Function(t) t).ToArray
            Assert.Equal({"first part", "second part"}, parts)
        End Using
    End Sub
End Class
