Public Class ControlTests

    <Fact>
    Public Sub TabControlHostsFormsSwitchesClosesAndRaisesItsEvents()
        Using host As New Form With {.Size = New Size(800, 500)}
            Dim tabs As New EVLEDEXTabControlWithOrb With {.Dock = DockStyle.Fill}
            host.Controls.Add(tabs)
            host.Show()
            Dim first As New Form With {.Text = "First"}, second As New Form With {.Text = "Second"}
            Dim firstPage As EVLEDEXTabPage = tabs.TabPages.Add(first)
            tabs.TabPages.Add(second)
            Assert.Same(second, tabs.SelectedForm)
            Assert.True(first.IsHandleCreated)

            firstPage.Select()
            Assert.Same(first, tabs.SelectedForm)
            Assert.True(first.Visible)
            Assert.False(second.Visible)
            Assert.Same(firstPage, tabs.TabPages.Item(first))

            Dim doubleClicked, opened, preferences, orb As Boolean
            AddHandler tabs.Tabs_DoubleClick, Sub() doubleClicked = True
            AddHandler tabs.OpenDocumentButtonClicked, Sub() opened = True
            AddHandler tabs.PreferrencesButtonClicked, Sub() preferences = True
            AddHandler tabs.OrbClicked, Sub() orb = True
            tabs.DefaultOrbMenu = False
            Dim strip As Panel = tabs.StripPanel
            Raise(strip, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, strip.Width \ 2, 10, 0))
            Raise(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, tabs.LeftOffset + 5, 10, 0))
            For Each button As String In {"Open", "Options"}
                Dim x As Integer = Enumerable.Range(0, strip.Width).Reverse.First(Function(i) TextRenderer.MeasureText(button, tabs.Font).Width > 0 AndAlso HitButton(tabs, i) = button)
                Raise(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, 10, 0))
            Next
            Assert.True(doubleClicked AndAlso orb AndAlso opened AndAlso preferences)

            Dim closeBox As Rectangle = firstPage.CloseBounds
            Raise(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, closeBox.X + 2, closeBox.Y + 2, 0))
            Assert.Equal(1, tabs.TabPages.Count)
            Assert.Same(second, tabs.SelectedForm)
            Assert.True(first.IsDisposed)
        End Using
    End Sub

    Private Shared Function HitButton(tabs As EVLEDEXTabControlWithOrb, x As Integer) As String
        Dim hit As Object = tabs.GetType.GetMethod("HitTest", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tabs, {New Point(x, 10)})
        Return TryCast(hit, String)
    End Function

    <Fact>
    Public Sub ATabThatRefusesToCloseStays()
        Using host As New Form
            Dim tabs As New EVLEDEXTabControlWithOrb With {.Dock = DockStyle.Fill}
            host.Controls.Add(tabs)
            host.Show()
            Dim stubborn As New Form
            AddHandler stubborn.FormClosing, Sub(s, e) e.Cancel = True
            Dim page As EVLEDEXTabPage = tabs.TabPages.Add(stubborn)
            tabs.CloseTab(page)
            Assert.Equal(1, tabs.TabPages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CrossedTextBoxButtonsRaiseTheirEvents()
        Dim box As New EVLEDEXCrossedTextBox With {.ShowButton1 = True, .ShowButton3 = True}
        Dim clicked As New List(Of Integer)
        AddHandler box.Button1Clicked, Sub() clicked.Add(1)
        AddHandler box.Button3Clicked, Sub() clicked.Add(3)
        Dim changed As Boolean
        AddHandler box.TextChanged, Sub() changed = True
        box.cmdButton3.PerformClick()
        box.cmdButton1.PerformClick()
        box.Text = "typed"
        Assert.Equal({3, 1}, clicked.ToArray)
        Assert.True(changed)
    End Sub

    <Fact>
    Public Sub SearchBoxStartsASearchWithItsTextAndFindsItInTheDocument()
        Using host As New Form
            Dim document As New EVLEDEXCobraRichTextBox With {.Text = "alpha beta gamma"}
            Dim box As New EVLEDEXSearchBox With {.InitialText = "Find", .LinkedDocument = document}
            host.Controls.AddRange({box, document})
            host.Show()
            Dim searched As String = Nothing
            AddHandler box.SearchStarted, Sub(terms) searched = terms
            box.SearchBoxText.Focus()
            box.SearchBoxText.Text = "beta"
            box.cmdSearch.PerformClick()
            Assert.Equal("beta", searched)
            Assert.Equal(6, document.SelectionStart)
        End Using
    End Sub

    <Fact>
    Public Sub PerformanceChartKeepsDrawingWithoutGrowingPastItsHistory()
        Using host As New Form
            Dim chart As New EVLEDEXPerformanceChart With {.AutoRefreshInformation = False}
            host.Controls.Add(chart)
            host.Show()
            For i As Integer = 1 To 700
                chart.RefreshInformation()
            Next
            Assert.InRange(chart.PictureBox1.Image.Width, 500, 3000)
        End Using
    End Sub

    <Fact>
    Public Sub FileCollectorGroupsAgainWithItsOwnIconsAndStopsAtTheTop()
        Dim folder As String = NewFolder()
        For Each name As String In {"a.txt", "b.png"}
            IO.File.WriteAllText(IO.Path.Combine(folder, name), "x")
        Next
        Dim files As New EVLEDEXFileCollector
        files.RefreshFilesByExt(folder)
        files.RefreshFilesByExt(folder)
        Assert.Equal(3, files.LargeImageList.Images.Count)

        ' A copied folder is pasted with its files.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "sub"))
        IO.File.WriteAllText(IO.Path.Combine(folder, "sub", "c.txt"), "x")
        files.CreateControl()
        files.RefreshFiles(folder, New List(Of String))
        For Each item As ListViewItem In files.Items
            item.Selected = True
        Next
        files.Copy()
        Dim target As String = NewFolder()
        files.RefreshFiles(target, New List(Of String))
        files.Paste()
        Assert.True(IO.File.Exists(IO.Path.Combine(target, "sub", "c.txt")) AndAlso IO.File.Exists(IO.Path.Combine(target, "b.png")))

        files.RefreshFiles(IO.Path.GetPathRoot(folder), New List(Of String))
        files.UpDirectory()
        Assert.NotEmpty(files.Items)
    End Sub

    <Fact>
    Public Sub StyleSelectorListsTheFolderAndReportsTheClickedFile()
        Dim folder As String = NewFolder()
        For Each name As String In {"b.jpg", "a.jpg", "c.jpg", "skip.png"}
            Using picture As New Bitmap(10, 10)
                picture.Save(IO.Path.Combine(folder, name), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Dim selector As New EVLEDEXStyleSelector With {.FileLocation = folder, .FileExtension = "*.jpg"}
        selector.InitiateLocator()
        Assert.Equal({"a.jpg", "b.jpg", "c.jpg"}, selector.Files.Select(Function(f) IO.Path.GetFileName(f)).ToArray)

        Dim clicked As String = Nothing
        AddHandler selector.MediumImageRightClicked, Sub(ByRef file As String) clicked = file
        Raise(selector.picMediumRight, "OnClick", EventArgs.Empty)
        Assert.Equal("b.jpg", IO.Path.GetFileName(clicked))
    End Sub
End Class
