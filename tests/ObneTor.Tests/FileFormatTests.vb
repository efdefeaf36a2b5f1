Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

' The formats share working files in the temp folder, so their tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FileFormatTests
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ObneTorTests" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Folder)
    End Sub

    Private Function InFolder(name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    Private Shared Function Picture() As Bitmap
        Dim b As New Bitmap(6, 4)
        For x As Integer = 0 To 5
            For y As Integer = 0 To 3
                b.SetPixel(x, y, Color.FromArgb(255, x * 40, y * 60, 200))
            Next
        Next
        Return b
    End Function

    Private Shared Sub SamePixels(expected As Bitmap, actual As Bitmap)
        Assert.Equal(expected.Size, actual.Size)
        For x As Integer = 0 To expected.Width - 1
            For y As Integer = 0 To expected.Height - 1
                Assert.Equal(expected.GetPixel(x, y).ToArgb, actual.GetPixel(x, y).ToArgb)
            Next
        Next
    End Sub

    Private Shared Sub SaveWbx(file As String, password As String, text As String, sticky As Boolean, Optional channels As List(Of UniqueDataChannel) = Nothing)
        Dim wbx As New BBEWBXSerials
        wbx.SaveWBXFile(file, password, Nothing, 0, "head", "foot", text, "1", "bm", "details", "(c)", "author", "summary",
                        Color.Beige, True, "q1", "q2", "q3", "q4", "q5", "q6", "q7", "000", 0, Nothing, "stamp", sticky, False, False,
                        "bookmarks", "ralvatro", "macros", New PageSettings(), Picture(), channels)
    End Sub

    Private Shared Function OpenWbx(file As String, password As String, ByRef pageNumbers As Boolean, Optional ByRef sticky As Boolean = False) As String
        Dim text As String = Nothing, s As String = Nothing, colour As Color, single1 As Single, img As Image = Nothing
        Dim readOnlyDoc, soundBook As Boolean, settings As PageSettings = Nothing
        Dim wbx As New BBEWBXSerials
        wbx.OpenWBXFile(file, password, Nothing, s, s, text, s, s, s, s, s, s, colour, pageNumbers, s, s, s, s, s, s, s, s, single1, s, img,
                        sticky, readOnlyDoc, soundBook, s, s, s, settings)
        Return text
    End Function

    <Fact>
    Public Sub WbxKeepsItsDocumentAndAsksForItsPassword()
        Dim file As String = InFolder("doc.wbx")
        SaveWbx(file, "secret", "{\rtf1 hello}", False)
        Dim wbx As New BBEWBXSerials

        Assert.True(wbx.TestWBXFileForPrimaryPassword(file))
        Assert.False(wbx.TestWBXPrimaryPassword(file, "wrong"))
        Assert.True(wbx.TestWBXPrimaryPassword(file, "secret"))
        Dim pageNumbers As Boolean
        Assert.Equal("", OpenWbx(file, "wrong", pageNumbers))
        Assert.Equal("{\rtf1 hello}", OpenWbx(file, "secret", pageNumbers))
        Assert.True(pageNumbers)
        Assert.Equal(New Size(6, 4), wbx.GetDocumentPreview(file).Size)
        Assert.StartsWith(My.User.Name, wbx.ReturnBBFileTags(file))
    End Sub

    <Fact>
    Public Sub WbxStickyEncryptedToThisComputerOpensHereAndKeepsItsDataChannels()
        Dim file As String = InFolder("sticky.wbx")
        Dim channel As New UniqueDataChannel With {.Name = "note", .Value = "kept", .PinPass = "1234"}
        SaveWbx(file, Nothing, "{\rtf1 mine}", True, New List(Of UniqueDataChannel) From {channel})
        Dim wbx As New BBEWBXSerials

        Assert.False(wbx.TestWBXFileForPrimaryPassword(file))
        Dim sticky As Boolean
        Assert.Equal("{\rtf1 mine}", OpenWbx(file, Nothing, False, sticky))
        Assert.True(sticky)
        Assert.Equal("kept", DirectCast(wbx.OpenUniqueDataChannel(file, "1234", 0), UniqueDataChannel).Value)

        ' A plain wbx says it carries no code, so the next save leaves it unlocked.
        SaveWbx(InFolder("plain.wbx"), Nothing, "{\rtf1 x}", False)
        OpenWbx(InFolder("plain.wbx"), Nothing, False, sticky)
        Assert.False(sticky)
    End Sub

    <Fact>
    Public Sub AHiddenFileIsNoArchiveUntilItIsShownAgain()
        Dim file As String = InFolder("hidden.wbx")
        SaveWbx(file, Nothing, "{\rtf1 x}", False)
        Dim saved As Byte() = IO.File.ReadAllBytes(file)
        Assert.NotEqual(AscW("P"c), CInt(saved(0)))

        RennerexsBusiness.FixCorruptedFile(file)
        Dim shown As Byte() = IO.File.ReadAllBytes(file)
        Assert.Equal("PK", Text.Encoding.ASCII.GetString(shown, 0, 2))
        RennerexsBusiness.FixCorruptedFile(file)
        Assert.Equal(shown, IO.File.ReadAllBytes(file))
        RennerexsBusiness.CorruptBBFile(file)
        Assert.Equal(saved, IO.File.ReadAllBytes(file))
        Assert.Equal("{\rtf1 x}", OpenWbx(file, Nothing, False))
    End Sub

    Private Shared Function OpenWux(file As String, password As String, ByRef pageNumbers As Boolean, Optional ByRef sticky As Boolean = False) As String
        Dim text As String = Nothing, s As String = Nothing, colour As Color, single1 As Single, img As Image = Nothing
        Dim readOnlyDoc, soundBook As Boolean, settings As PageSettings = Nothing
        Dim wux As New BBEWUXSerials
        wux.OpenWUXFile(file, password, s, s, text, s, s, s, s, s, s, colour, pageNumbers, s, s, s, s, s, s, s, s, single1, s, img,
                        sticky, readOnlyDoc, soundBook, s, s, s, settings)
        Return text
    End Function

    <Fact>
    Public Sub WuxKeepsItsDocumentAndAsksForItsPassword()
        Dim file As String = InFolder("doc.wux")
        Dim wux As New BBEWUXSerials
        wux.SaveWUXFile(file, "pw", 1, "h", "f", "{\rtf1 wux}", "1", "bm", "d", "c", "a", "s", Color.White, True,
                        "1", "2", "3", "4", "5", "6", "7", "000", 0, Nothing, "", New BBEWUXSerials.StickyEncryptSettings, False, False,
                        "b", "r", "m", New PageSettings(), Picture())

        Assert.True(wux.TestWUXFileForPassword(file))
        Assert.False(wux.TestWUXPassword(file, "nope"))
        Assert.True(wux.TestWUXPassword(file, "pw"))
        Dim pageNumbers, sticky As Boolean
        Assert.Equal("{\rtf1 wux}", OpenWux(file, "pw", pageNumbers, sticky))
        Assert.True(pageNumbers)
        Assert.False(sticky)
        Assert.Equal(New Size(6, 4), wux.GetDocumentPreview(file).Size)
    End Sub

    <Fact>
    Public Sub WuxStickyEncryptedHereOrForAnotherComputerOpensHereAndSaysSo()
        Dim file As String = InFolder("sticky.wux")
        Dim wux As New BBEWUXSerials
        wux.SaveWUXFile(file, "", 0, "h", "f", "{\rtf1 mine}", "1", "bm", "d", "c", "a", "s", Color.White, False,
                        "1", "2", "3", "4", "5", "6", "7", "000", 0, Nothing, "",
                        New BBEWUXSerials.StickyEncryptSettings With {.StickyEncryptEnabled = True}, False, False, "b", "r", "m", New PageSettings())
        Dim sticky As Boolean
        Assert.Equal("{\rtf1 mine}", OpenWux(file, "", False, sticky))
        Assert.True(sticky)

        ' "mZdp87" stands for the other computer's code "ab"; the file still opens on the computer that wrote it
        file = InFolder("other.wux")
        wux.SaveWUXFileToAnotherComputer(file, "", 0, "h", "f", "{\rtf1 theirs}", "1", "bm", "d", "c", "a", "s", Color.White, False,
                        "1", "2", "3", "4", "5", "6", "7", "000", 0, Nothing, "", "mZdp87", False, False, "b", "r", "m", New PageSettings())
        sticky = False
        Assert.Equal("{\rtf1 theirs}", OpenWux(file, "", False, sticky))
        Assert.True(sticky)
    End Sub

    <Fact>
    Public Sub WeeChecksItsPasswordAndChecksum()
        Dim file As String = InFolder("doc.wee")
        Dim wee As New BBEWEESerials
        wee.SaveWEEFile(file, "h", "f", "body", "pw")
        Dim header As String = Nothing, footer As String = Nothing, body As String = Nothing

        Assert.True(wee.CheckWEEFileForPassword(file))
        wee.OpenWEEFile(file, header, footer, body, "bad")
        Assert.Equal("An incorrect password was provided", body)
        wee.OpenWEEFile(file, header, footer, body, "pw")
        Assert.Equal("body", body)
        Assert.Equal("h", header)
    End Sub

    <Fact>
    Public Sub BifKeepsItsPictureTagsAndPasswordAndIsFoundByTag()
        Dim file As String = InFolder("pic.bif")
        Dim bif As New BBEBIFSerials
        bif.SaveBIF(Picture(), file, "pw", "holiday" & vbNewLine & "beach", "macro", False)
        Dim tags As String = Nothing, macro As String = Nothing, readOnlyImage As Boolean

        SamePixels(Picture(), bif.LoadBIF(file, "pw", tags, macro, readOnlyImage))
        Assert.Equal("holiday" & vbNewLine & "beach", tags)
        Assert.Equal("macro", macro)
        Assert.Equal({file}, bif.GetFilesWithTag("beach", Folder).ToArray)
        Assert.Empty(bif.GetFilesWithTag("mountain", Folder))

        ' A read-only picture stays open to change on the computer that saved it, and a blank tag
        ' line matches no search.
        bif.SaveBIF(Picture(), InFolder("mine.bif"), "", "sea" & vbNewLine & vbNewLine & "sand", "", True)
        bif.LoadBIF(InFolder("mine.bif"), "", tags, macro, readOnlyImage)
        Assert.False(readOnlyImage)
        Assert.Empty(bif.GetFilesWithTag("mountain", Folder))
    End Sub

    <Fact>
    Public Sub BbaKeepsEveryPixel()
        Dim file As String = InFolder("pic.bba")
        Dim picture1 As Bitmap = Picture()
        picture1.SetPixel(1, 0, picture1.GetPixel(0, 0)) ' a repeated pixel
        Dim bba As New BBEBBASerials
        bba.SaveBBAFile(file, picture1)

        SamePixels(picture1, bba.OpenBBAFile(file))
    End Sub

    <Fact>
    Public Sub EvledexOpensAndWritesNothingWithoutItsCode()
        Dim bbc As New BBEBBCSerials
        Dim b As New Bitmap(1, 1)
        b.SetPixel(0, 0, Color.FromArgb(50, 10, 20, 100))
        Assert.Equal(Color.FromArgb(170, 34, 68, 255).ToArgb, bbc.LoadImage(b).GetPixel(0, 0).ToArgb)

        Dim file As String = InFolder("pic.evledex")
        bbc.SaveImage(file, Picture(), "no code")
        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub QuizKeepsItsQuestions()
        Dim file As String = InFolder("quiz.qqz")
        Dim question As New BBSQuizQuestion With {.QuestionString = "2+2?", .OptionsList = New List(Of String) From {"3", "4"}, .Answer = "4"}
        Dim quiz As New BBEQuickQuizUltraExtension
        quiz.SaveStandardQuizFile(file, New List(Of BBSQuizQuestion) From {question}, "Sums")
        Dim title As String = Nothing

        Dim questions As List(Of BBSQuizQuestion) = quiz.OpenStandardQuizFile(file, title)
        Assert.Equal("Sums", title)
        Assert.True(questions.Single.CheckAnswer("4"))
        Assert.False(questions.Single.CheckAnswer("3"))
    End Sub

    <Fact>
    Public Sub RecordDatabaseKeepsAGridsColumnsAndCells()
        Dim file As String = InFolder("records.rux")
        Dim grid As New DataGridView
        Dim form As New Form
        form.Controls.Add(grid)
        grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "Name"})
        grid.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Paid"})
        grid.Rows.Add("Ann", True)
        grid.Rows.Add("Bob", False)
        Dim rux As New BBERUXSerial
        rux.SaveFile(file, grid, "Members", "Me")
        Dim title As String = Nothing, author As String = Nothing

        Dim columns As List(Of SYVERELStructures.BBSColumn) = rux.OpenFile(file, title, author)
        Assert.Equal({"Members", "Me"}, {title, author})
        Assert.Equal({"Name", "Paid"}, columns.Select(Function(c) c.Title).ToArray)
        Assert.Equal(SYVERELStructures.CellType.Checkbox, columns(1).CellType)
        Dim copy As New DataGridView
        form.Controls.Add(copy)
        rux.DatabaseToDataGridView(columns, copy)
        Assert.Equal("Bob", copy.Rows(1).Cells(0).Value)
        Assert.Equal(True, copy.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub SlideTutorialAndSmallFormatsKeepTheirData()
        Dim slide As New BBESlideAwaySlideExtension
        slide.SaveSlide(InFolder("a.slide"), New List(Of Object) From {"title", 3}, Picture())
        Dim items As List(Of Object) = Nothing, background As Image = Nothing
        slide.OpenSlide(InFolder("a.slide"), items, background)
        Assert.Equal({"title", CObj(3)}, items.ToArray)

        Dim tutorial As New BBETutorialMasterSerials
        Try
            tutorial.FlushTutorialWrite()
        Catch ex As IOException
        End Try
        tutorial.SaveFile("{\rtf1 page0}", "rtf")
        tutorial.SaveFile("{\rtf1 page1}", "rtf")
        tutorial.CompileTutorial(InFolder("t.tmx"))
        Dim page As Object = Nothing, kind As String = Nothing
        tutorial.LoadFile(InFolder("t.tmx"), page, 1, kind)
        Assert.Equal({"{\rtf1 page1}", "rtf"}, {CStr(page), kind})

        Dim style As New BBEQuickStyleSerials
        style.SaveStyle(InFolder("s.quickstyle"), Color.Red, New Font("Arial", 12), "Heading")
        Dim colour As Color, font As Font = Nothing
        Assert.Equal("Heading", style.OpenStyle(InFolder("s.quickstyle"), colour, font))
        Assert.Equal(Color.Red.ToArgb, colour.ToArgb)

        Dim equation As New BBEBBEquationExtension
        equation.SaveEquation(InFolder("e.equation"), "{\rtf1 x=1}", "info")
        Dim rtf As String = Nothing, info As String = Nothing
        equation.OpenEquation(InFolder("e.equation"), rtf, info)
        Assert.Equal({"{\rtf1 x=1}", "info"}, {rtf, info})

        Dim art As New BBEQuicArtSerial
        art.SaveQuicArtFile(InFolder("a.qart"), Picture(), "me", "mine")
        SamePixels(Picture(), DirectCast(art.OpenQuicArtFile(InFolder("a.qart")), Bitmap))

        Dim contact As New BBEMyContactsExtension
        contact.SaveMyContact(InFolder("c.bbcontact"), "Ann", "Lee", "Dr", #1/2/1990#, "1 Road", "AB1", "Town",
                              New List(Of String) From {"ann@example.org"}, New List(Of String) From {"123"}, "", Nothing, "", "")
        Dim fore As String = Nothing, sur As String = Nothing, t As String = Nothing, born As Date, s As String = Nothing
        Dim mails As List(Of String) = Nothing, phones As List(Of String) = Nothing, pic As Image = Nothing
        contact.OpenContact(InFolder("c.bbcontact"), fore, sur, t, born, s, s, s, mails, phones, s, pic, s, s)
        Assert.Equal({"Ann", "Lee", "ann@example.org"}, {fore, sur, mails(0)})
        Assert.Equal(#1/2/1990#, born)
    End Sub

    <Fact>
    Public Sub DataProjectPagesAndNotebookKeepTheirPages()
        Dim temp As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "notebook")
        Directory.CreateDirectory(Path.Combine(temp, "DPOut"))
        Directory.CreateDirectory(Path.Combine(temp, "DPImg"))
        Dim page As New BBEDataProjectFileExtension
        page.SaveDataProjectFile(Path.Combine(temp, "DPOut", "2.dpf"), "pw", "{\rtf1 page}", BBEDataProjectFileExtension.DataTypes.RTF, "Page two", Color.Blue, "r", "m", "b")
        Picture().Save(Path.Combine(temp, "DPImg", "photo one.png"))
        Dim notebook As New BBEDataProjectUltraExtension
        Dim file As String = InFolder("notebook.dux")
        notebook.SaveDataProjectUltraFile(file, SYVERELCompressions.CompressionType.Maximum)
        Directory.Delete(temp, True)

        Dim pages As List(Of String) = Nothing
        notebook.OpenDataProjectFile(file, pages)
        Dim pageFile As String = pages.Single
        Assert.True(IO.File.Exists(Path.Combine(temp, "DPImg", "photo one.png")))
        Assert.Equal("Page two", page.ReturnTitle(pageFile))
        Assert.Equal(Color.Blue.ToArgb, page.ReturnColour(pageFile).ToArgb)
        Assert.True(page.CheckIfDPFHasPassword(pageFile))
        Assert.False(page.CheckDPFPassword(pageFile, "bad"))
        Dim rtf As String = Nothing, img As Image = Nothing, title As String = Nothing, colour As Color, s As String = Nothing
        page.OpenDataProjectFile(pageFile, "bad", rtf, img, title, colour, s, s, s)
        Assert.Null(rtf)
        page.OpenDataProjectFile(pageFile, "pw", rtf, img, title, colour, s, s, s)
        Assert.Equal("{\rtf1 page}", rtf)
    End Sub

    Private Shared Function Deserialize(file As String) As Object
        Using stream As FileStream = IO.File.OpenRead(file)
            Return New BinaryFormatter().Deserialize(stream)
        End Using
    End Function

    <Fact>
    Public Sub AppointmentThemeBlackBookAndFavouriteKeepTheirData()
        Dim appointments As New BBEGeneralUsageAppointmentExtension
        appointments.SaveAppointment(InFolder("a.bbappointment"), "code", #3/5/2024#, "Dentist", "Check up")
        Dim appointment = DirectCast(Deserialize(InFolder("a.bbappointment")), BBEGeneralUsageAppointmentExtension)
        Assert.Equal({"code", "Dentist", "Check up"}, {appointment.CodeForStorage, appointment.Title, appointment.Description})

        Dim themes As New BBEThemeFileSerial
        themes.SaveThemeFile(InFolder("t.bbt"), "Dusk", Picture(), Nothing, Color.White, Color.Yellow, Color.Black, ImageLayout.Zoom, Color.Red, Color.Green)
        Dim name As String = Nothing, top As Image = Nothing, bottom As Image = Nothing, fore, hover, back, topColour, bottomColour As Color, layout As ImageLayout
        themes.OpenThemeFile(InFolder("t.bbt"), name, top, bottom, fore, hover, back, layout, topColour, bottomColour)
        Assert.Equal("Dusk", name)
        Assert.Equal(ImageLayout.Zoom, layout)
        Assert.Equal(Color.Green.ToArgb, bottomColour.ToArgb)

        Dim book As New BBEBlackBookExtension
        book.SavePasswordFile(New List(Of SYVERELStructures.BBSBlackBookItem) From {
                              New SYVERELStructures.BBSBlackBookItem With {.AccountName = "mail", .Password = "p4ss", .Username = "ann"}})
        Dim accounts As New List(Of SYVERELStructures.BBSBlackBookItem)
        Assert.True(book.OpenPasswordFile(accounts, ""))
        Assert.Equal("p4ss", accounts.Single.Password)

        Dim favourite As New BBEInternetFavouritesExtension With {.Title = "Home", .Address = "http://127.0.0.1/", .AverageColour = Color.Teal}
        Using stream As FileStream = IO.File.Create(InFolder("f.bbfavourite"))
            Call New BinaryFormatter().Serialize(stream, favourite)
        End Using
        Dim favTitle As String = Nothing, address As String = Nothing, icon As Image = Nothing, average As Color
        favourite.OpenFavourite(InFolder("f.bbfavourite"), favTitle, address, icon, average, Nothing)
        Assert.Equal({"Home", "http://127.0.0.1/"}, {favTitle, address})
    End Sub
End Class
