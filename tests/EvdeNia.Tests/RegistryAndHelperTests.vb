Imports System.Net
Imports System.Text
Imports Microsoft.Win32

Public Class RegistryAndHelperTests
    Private Const Location As String = "Software\Rennerex's Business\EvdeNia Tests"

    Private Shared Function Value(name As String) As Object
        Return Registry.CurrentUser.OpenSubKey(Location)?.GetValue(name)
    End Function

    <Fact>
    Public Sub RecentFilesAndFavouritesAreKeptNewestFirstWithoutRepeats()
        Registry.CurrentUser.DeleteSubKeyTree(Location, False)
        Dim items As ToolStripMenuItem() = Enumerable.Range(1, 4).Select(Function(i) New ToolStripMenuItem).ToArray

        SYVERELSpecialisedFunctions.RefreshRecents("/pics/a.bif", Location, items(0), items(1), items(2), items(3), "Img")
        SYVERELSpecialisedFunctions.RefreshRecents("/pics/b.bif", Location, items(0), items(1), items(2), items(3), "Img")
        SYVERELSpecialisedFunctions.RefreshRecents("/pics/a.bif", Location, items(0), items(1), items(2), items(3), "Img")
        Assert.Equal({"/pics/b.bif", "/pics/a.bif"}, {Value("recentImg1"), Value("recentImg2")})
        Assert.Null(Value("recentImg3"))

        SYVERELSpecialisedFunctions.AddToFavourites("/pics/a.bif", Location)
        SYVERELSpecialisedFunctions.AddToFavourites("/pics/c.bif", Location)
        SYVERELSpecialisedFunctions.AddToFavourites("/pics/a.bif", Location)
        Assert.Equal({"/pics/c.bif", "/pics/a.bif"}, {Value("FavDocument1"), Value("FavDocument2")})
    End Sub

    <Fact>
    Public Sub RegistryCheckBoxKeepsItsState()
        Registry.CurrentUser.DeleteSubKeyTree(Location, False)
        Using host As New Form
            Dim box As New EVLEDEXRevolutionaryCheckbox With {.RegistryKeyToWriteValue = SYVERELRegistryActions.RegistryType.SystemDefault,
                .RegistryLocationToWritePath = Location, .RegistryLocationToWriteValue = "showRulers"}
            host.Controls.Add(box)
            host.Show()
            box.Checked = True
        End Using
        Assert.Equal("True", Value("showRulers"))

        Using host As New Form
            Dim again As New EVLEDEXRevolutionaryCheckbox With {.RegistryKeyToWriteValue = SYVERELRegistryActions.RegistryType.SystemDefault,
                .RegistryLocationToWritePath = Location, .RegistryLocationToWriteValue = "showRulers"}
            host.Controls.Add(again)
            host.Show()
            Assert.True(again.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SpellCheckOffersTheDictionaryWordForAMisspeltOne()
        Dim document As New RichTextBox With {.Text = "The hosue is big"}
        Dim offered As String = Nothing
        WhenShown(Of i00SpellCheck.SpellCheckDialog)(Sub(dialog)
                                                        offered = dialog.WordLabel.Text
                                                        dialog.ChangeToBox.Text = "house"
                                                        dialog.ChangeButton.PerformClick()
                                                    End Sub)
        Call New SYVERELSpellingChecker().SpellCheckerWithDialog(document)

        Assert.EndsWith("hosue", offered)
        Assert.Equal("The house is big", document.Text)
    End Sub

    <Fact>
    Public Sub RssViewerListsTheItemsOfALocalFeed()
        Dim port As Integer = 18000 + New Random().Next(1000)
        Using server As New HttpListener
            server.Prefixes.Add("http://127.0.0.1:" & port & "/")
            server.Start()
            server.BeginGetContext(Sub(result)
                                       Dim context As HttpListenerContext = server.EndGetContext(result)
                                       Dim feed As Byte() = Encoding.UTF8.GetBytes(
                                           "<rss version=""2.0""><channel><title>Local</title>" &
                                           "<item><title>First news</title><link>http://127.0.0.1/first</link><description>One</description></item>" &
                                           "<item><title>Second news</title><link>http://127.0.0.1/second</link><description>Two</description></item>" &
                                           "</channel></rss>")
                                       context.Response.OutputStream.Write(feed, 0, feed.Length)
                                       context.Response.Close()
                                   End Sub, Nothing)
            Using host As New Form
                Dim viewer As New EVLEDEX2012RSSViewer
                host.Controls.Add(viewer)
                host.Show()
                viewer.ShowImage = False
                viewer.ChannelString.Add("http://127.0.0.1:" & port & "/feed.xml")
                viewer.RefreshChannel()

                Dim titles As String() = viewer.ContainerPanel.Controls.OfType(Of BBCRSS2012Tile).Select(Function(t) t.lblTitleName.Text).ToArray
                Assert.Equal({"First news", "Second news"}, titles.OrderBy(Function(t) t).ToArray)
                Assert.True(viewer.UpdatedRSS)
            End Using
        End Using
    End Sub

    ''' <summary>A JPEG carrying an EXIF camera model, date and GPS position (51 30 0 N, 0 7 30 W).</summary>
    Private Shared Function JpegWithExif(model As String, taken As String) As Byte()
        Dim jpeg As Byte()
        Using picture As New Bitmap(8, 8), stream As New IO.MemoryStream
            picture.Save(stream, Imaging.ImageFormat.Jpeg)
            jpeg = stream.ToArray
        End Using
        Dim modelBytes As Byte() = Encoding.ASCII.GetBytes(model & ChrW(0))
        Dim dateBytes As Byte() = Encoding.ASCII.GetBytes(taken & ChrW(0))
        Dim tiff As New List(Of Byte)
        tiff.AddRange({&H49, &H49, &H2A, 0, 8, 0, 0, 0}) ' little-endian header, IFD at 8
        tiff.AddRange(BitConverter.GetBytes(CUShort(3)))
        Dim dataOffset As Integer = 8 + 2 + 3 * 12 + 4
        Dim gpsOffset As Integer = dataOffset + modelBytes.Length + dateBytes.Length
        tiff.AddRange(BitConverter.GetBytes(CUShort(&H110))) : tiff.AddRange(BitConverter.GetBytes(CUShort(2)))
        tiff.AddRange(BitConverter.GetBytes(modelBytes.Length)) : tiff.AddRange(BitConverter.GetBytes(dataOffset))
        tiff.AddRange(BitConverter.GetBytes(CUShort(&H132))) : tiff.AddRange(BitConverter.GetBytes(CUShort(2)))
        tiff.AddRange(BitConverter.GetBytes(dateBytes.Length)) : tiff.AddRange(BitConverter.GetBytes(dataOffset + modelBytes.Length))
        tiff.AddRange(BitConverter.GetBytes(CUShort(&H8825))) : tiff.AddRange(BitConverter.GetBytes(CUShort(4)))
        tiff.AddRange(BitConverter.GetBytes(1)) : tiff.AddRange(BitConverter.GetBytes(gpsOffset))
        tiff.AddRange(BitConverter.GetBytes(0))
        tiff.AddRange(modelBytes)
        tiff.AddRange(dateBytes)
        ' The GPS directory: latitude (tag 2) and longitude (tag 4), three rationals each.
        tiff.AddRange(BitConverter.GetBytes(CUShort(2)))
        For Each tag As Integer In {2, 4}
            tiff.AddRange(BitConverter.GetBytes(CUShort(tag))) : tiff.AddRange(BitConverter.GetBytes(CUShort(5)))
            tiff.AddRange(BitConverter.GetBytes(3)) : tiff.AddRange(BitConverter.GetBytes(gpsOffset + 30 + (tag - 2) * 12))
        Next
        tiff.AddRange(BitConverter.GetBytes(0))
        For Each number As Integer In {51, 30, 0, 0, 7, 30}
            tiff.AddRange(BitConverter.GetBytes(number)) : tiff.AddRange(BitConverter.GetBytes(1))
        Next
        Dim app1 As New List(Of Byte)(Encoding.ASCII.GetBytes("Exif" & ChrW(0) & ChrW(0)))
        app1.AddRange(tiff)
        Dim result As New List(Of Byte)({jpeg(0), jpeg(1), &HFF, &HE1, CByte((app1.Count + 2) >> 8), CByte((app1.Count + 2) And &HFF)})
        result.AddRange(app1)
        result.AddRange(jpeg.Skip(2))
        Return result.ToArray
    End Function

    <Fact>
    Public Sub PhotoMetadataIsReadFromExifTags()
        Dim file As String = IO.Path.Combine(NewFolder(), "photo.jpg")
        IO.File.WriteAllBytes(file, JpegWithExif("TestCam 1", "2024:03:05 10:11:12"))

        Assert.Equal("TestCam 1", SYVERELImageFunctions.GetCameraModel(file))
        Assert.Equal("2024:03:05 10:11:12", SYVERELImageFunctions.GetImageTakenDate(file))
        Assert.Equal("51/1,30/1,0/1 0/1,7/1,30/1", SYVERELImageFunctions.GetImageTakenLocation(file))
    End Sub
End Class
