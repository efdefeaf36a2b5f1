Imports System.Net
Imports System.Reflection

' The web, favourites, images, stocks and settings jobs, and the helpers and controls they rest on.
Public Class WebAndHelperTests

    <Fact>
    Public Sub FavouriteFileIsShownAndOpenedFromItsTile()
        Dim folder As String = NewFolder()
        Dim favourite As New BBEInternetFavouritesExtension
        For Each field As String() In {New String() {"Title", "Local news"}, New String() {"Address", "http://127.0.0.1/news"}}
            favourite.GetType.GetProperty(field(0), BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(favourite, field(1))
        Next
        favourite.GetType.GetProperty("Icon", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(favourite, New Bitmap(16, 16))
        Using file As New IO.FileStream(IO.Path.Combine(folder, "news.bbfavourite"), IO.FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(file, favourite)
        End Using

        Using host As New Form
            Dim panel As New EVLEDEXFavouritesPanel With {.Dock = DockStyle.Fill}
            host.Controls.Add(panel)
            host.Show()
            panel.AddAllFavourites(folder)
            Dim tile As EVLEDEXFavouriteTile = panel.ContainerPanel.Controls.OfType(Of EVLEDEXFavouriteTile).Single
            Assert.Equal("Local news", tile.lblFavName.Text)
            Assert.Equal({"http://127.0.0.1/news"}, panel.ReturnFavouritesURLList.ToArray)

            Dim opened As String = Nothing
            AddHandler panel.ItemIsClicked, Sub() opened = panel.LastClickedURL
            Raise(tile.lblFavName, "OnClick", EventArgs.Empty)
            Assert.Equal("http://127.0.0.1/news", opened)
        End Using
    End Sub

    <Fact>
    Public Sub ImageCollectorListsAFoldersBifAndPngPictures()
        Dim folder As String = NewFolder()
        Call New Bitmap(40, 30).Save(IO.Path.Combine(folder, "Beach.png"), Imaging.ImageFormat.Png)
        Call New BBEBIFSerials().SaveBIF(New Bitmap(64, 48), IO.Path.Combine(folder, "Sunset.bif"), "", "", "", False)

        Using host As New Form
            Dim viewer As New EVLEDEXImageCollectorViewer With {.Dock = DockStyle.Fill, .LocationString = folder}
            host.Controls.Add(viewer)
            host.Show()
            For Each extension As String In {"*.bif", "*.png"}
                viewer.Extension = extension
                viewer.RefreshImages()
            Next
            Dim shown As String() = viewer.FlowLayoutPanel1.Controls.OfType(Of EVLEDEXImageCollectorPicture).Select(Function(p) p.TopLabel.Text & " " & p.BottomLabel.Text & " " & (p.ImageDis.Image IsNot Nothing)).ToArray
            Assert.Equal({"sunset 64 x 48 True", "beach 40 x 30 True"}, shown)
        End Using

        ' The size the collector shows in megabytes is also read for files past 2 GB.
        Dim large As String = IO.Path.Combine(NewFolder(), "large.png")
        Using stream As New IO.FileStream(large, IO.FileMode.Create)
            stream.SetLength(3L * 1024 * 1024 * 1024)
        End Using
        Assert.Equal(3L * 1024 * 1024 * 1024, New SYVERELFileInformation().ReturnFileSize(large))
        IO.File.Delete(large)
    End Sub

    <Fact>
    Public Sub StocksBarShowsTheQuotesItsHostsServe()
        ' The quote hosts are pointed at this machine, where a small server answers their paths.
        Dim hosts As String = IO.File.ReadAllText("/etc/hosts")
        IO.File.AppendAllText("/etc/hosts", vbLf & "127.0.0.1 download.finance.yahoo.com quote.yahoo.com" & vbLf)
        Dim asked As New List(Of String)
        Dim server As New HttpListener
        server.Prefixes.Add("http://+:80/")
        server.Start()
        Dim serve As AsyncCallback = Nothing
        serve = Sub(result)
                    Dim context As HttpListenerContext = server.EndGetContext(result)
                    asked.Add(context.Request.Url.Host & context.Request.Url.PathAndQuery)
                    Dim quotes As String = If(context.Request.Url.Host.StartsWith("download"), """BARC.L"",1234.5,""1/2/2026"",""4:00pm"",-2.5", """IBM"",1500.0,""1/2/2026"",""4:00pm"",+3.0")
                    Dim body As Byte() = Text.Encoding.ASCII.GetBytes(quotes & vbLf)
                    context.Response.OutputStream.Write(body, 0, body.Length)
                    context.Response.Close()
                    server.BeginGetContext(serve, Nothing)
                End Sub
        server.BeginGetContext(serve, Nothing)
        Dim cobweb As String = "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser"
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, cobweb, "FTSECompany0", "BARC.L")
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, cobweb, "NYSECompany0", "IBM")
        Try
            Using host As New Form
                Dim bar As New EVLEDEXStocksBar With {.Dock = DockStyle.Top}
                host.Controls.Add(bar)
                host.Show()
                bar.UpdateStocks()
                bar.ShowStockInformation()
                Dim labels = bar.MainToolStrip.Items.OfType(Of ToolStripStatusLabel).ToArray
                Assert.Equal({"""BARC.L"" £123.4500", """IBM"" $1500.0000"}, labels.Select(Function(l) l.Text).ToArray)
                Assert.Equal(bar.ForeColourStocksDown, labels(0).ForeColor)
                Assert.Equal(bar.ForeColourStocksUp, labels(1).ForeColor)
            End Using
        Finally
            server.Stop()
            IO.File.WriteAllText("/etc/hosts", hosts)
        End Try
        Assert.Contains(asked, Function(a) a.StartsWith("quote.yahoo.com/d/quotes.csv?s=IBM"))
    End Sub

    <Fact>
    Public Sub SettingsSavedToABboracleAreLoadedBackAfterBeingDeleted()
        Dim location As String = "Software\Rennerex's Business\EvdeNia Tests\Oracle"
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(location, False)
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, location, "Theme", "3")
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, location, "version", "1.0")
        Dim file As String = IO.Path.Combine(NewFolder(), "mine.bboracle")
        Dim oracle As New SYVERELOracleConfigurations

        Answer("Yes")
        oracle.SaveOracleConfigurationFile(file, location)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(location, False)
        oracle.LoadOracleConfigurationFile(file, location)

        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(location)
        Assert.Equal("3", key.GetValue("Theme"))
        Assert.Null(key.GetValue("version"))
    End Sub

    <Fact>
    Public Sub StringAlgorithmsGiveBackTheTextTheyWereGiven()
        Dim text As String = "The Quick Brown Fox Jumps Over the lazy dog VWXY vwxy 123456789"
        Dim peldeDor As New EVLEDEXPeldeDorAlgorithm
        Dim hidden As String = peldeDor.Encrypt(text)
        Assert.DoesNotContain("Quick", hidden)
        Assert.Equal(text, peldeDor.Decrypt(hidden))

        Dim rennerex As New EVLEDEXRennerex2011ComplexAlgorithm
        Assert.Equal(text, rennerex.DecryptString(System.Text.Encoding.ASCII.GetString(rennerex.EncryptString(text))))
    End Sub

    <Fact>
    Public Sub OnScreenKeyboardTypesIntoItsLinkedTextBox()
        Using host As New Form With {.Size = New Size(900, 400)}
            Dim box As New TextBox With {.Dock = DockStyle.Top}
            Dim keyboard As New EVLEDEXOnScreenKeyboard With {.Dock = DockStyle.Fill, .Locked = True}
            host.Controls.Add(keyboard)
            host.Controls.Add(box)
            keyboard.LinkedTextBox = box
            host.Show()
            For Each key As Button In {keyboard.cmdH, keyboard.cmdI}
                Raise(key, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
            Next
            Assert.Equal("hi", box.Text.ToLower)

            keyboard.Docked = True
            Assert.True(keyboard.Docked)
            keyboard.cmdLock.PerformClick()
            Assert.False(keyboard.Locked)
        End Using
    End Sub

    <Fact>
    Public Sub SaveableTreeIsSavedAndOpenedAgain()
        Dim tree As New EVLEDEXSaveableTreeList
        Dim shirts As TreeNode = tree.Nodes.Add("Shirts (2)", "Shirts")
        shirts.Nodes.Add("Blue (1)", "Blue")
        tree.Nodes.Add("Hats (0)", "Hats")
        Dim file As String = IO.Path.Combine(NewFolder(), "stock.txt")
        tree.SaveTreeViewToText(file)

        Dim opened As New EVLEDEXSaveableTreeList
        opened.OpenTreeViewFromText(IO.File.ReadAllText(file))
        Assert.Equal({"Shirts", "Hats"}, opened.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        Assert.Equal("Blue (1)", opened.Nodes(0).Nodes(0).Name)
    End Sub
End Class
