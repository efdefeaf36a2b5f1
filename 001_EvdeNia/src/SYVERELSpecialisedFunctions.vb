' Keeps per-user lists of recent files, recent themes and favourites in the registry and mirrors
' them onto WinForms menu items, with a few shell and screen helpers beside them. Each list is
' stored as numbered values under one registry location and accessed through
' SYVERELRegistryActions. The "Refresh"/"Add" methods push a new path onto the top of a list, and
' the "Updater"/"Update"/"RefreshFavourites" methods read it back to set menu text, tooltips,
' icons and visibility, so a caller writes first and then redraws. Menu icons come from GetIcon.
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Public Class SYVERELSpecialisedFunctions

    ''' <summary>
    ''' Returns True only when the reported OS name begins with the XP prefix; any edition label
    ''' after that prefix still counts as a match.
    ''' </summary>
    Public Shared Function CheckIfRunningAnObseleteOS() As Boolean
        If My.Computer.Info.OSFullName.StartsWith("Microsoft Windows XP") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Pushes Filename onto the top of a four-slot recent list stored as values
    ''' "recent"+Specification+"1" to "4", and shows or hides the four supplied items by which slots
    ''' hold text. Specification lets several lists share one registry location; slot 2 of spec
    ''' "Img" is "recentImg2". Nothing is written when the file already appears.
    ''' </summary>
    Public Shared Sub RefreshRecents(ByVal Filename As String, ByVal RegistryLocation As String, Recent1ToolstripMenuItem As ToolStripMenuItem, Recent2ToolstripMenuItem As ToolStripMenuItem, Recent3ToolstripMenuItem As ToolStripMenuItem, Recent4ToolstripMenuItem As ToolStripMenuItem, ByVal Specification As String)
        Dim MelriDexIO As New SYVERELRegistryActions

        'Retrieve the recently viewed files list.
        Dim recent1 As String = Nothing
        Dim recent2 As String = Nothing
        Dim recent3 As String = Nothing
        Dim recent4 As String = Nothing

        recent1 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "1")
        recent2 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "2")
        recent3 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "3")
        recent4 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "4")

        'Dont add "empty" values to the recent files menu.
        If recent1 = "" Then
            ' A blank slot becomes a single space so the prefix test below cannot match it:
            ' Filename.StartsWith("") is True for any file, which would make every new file look
            ' like a duplicate.
            recent1 = " "
            Recent1ToolstripMenuItem.Visible = False
        Else
            Recent1ToolstripMenuItem.Visible = True
        End If

        If recent2 = "" Then
            recent2 = " "
            Recent2ToolstripMenuItem.Visible = False
        Else
            Recent2ToolstripMenuItem.Visible = True
        End If

        If recent3 = "" Then
            recent3 = " "
            Recent3ToolstripMenuItem.Visible = False
        Else
            Recent3ToolstripMenuItem.Visible = True
        End If

        If recent4 = "" Then
            recent4 = " "
            Recent4ToolstripMenuItem.Visible = False
        Else
            Recent4ToolstripMenuItem.Visible = True
        End If

        ' The duplicate test runs both ways, so a stored path that is a prefix of Filename, or the
        ' reverse, counts as already listed; "C:\a\doc" and "C:\a\doc.wbx" match each other. The
        ' empty Then branch leaves the registry untouched.
        If recent1.StartsWith(Filename) = True Or Filename.StartsWith(recent1) = True Or _
            recent2.StartsWith(Filename) = True Or Filename.StartsWith(recent2) = True Or _
            recent3.StartsWith(Filename) = True Or Filename.StartsWith(recent3) = True Or _
            recent4.StartsWith(Filename) = True Or Filename.StartsWith(recent4) = True Then

        Else

            'Shift the values in the recent files list down one.
            recent4 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "3")
            recent3 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "2")
            recent2 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "1")

            'Add the new entry to the top of the list.
            recent1 = Filename

            ' All four slots are written, unchanged ones included, so the registry holds the whole
            ' shifted list after an insert. Visibility set above reflects the list before this
            ' insert; RecentFilesUpdater redraws it afterwards.
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "1", recent1)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "2", recent2)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "3", recent3)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "4", recent4)

        End If
    End Sub

    ''' <summary>
    ''' General form of the recent list for any number of menu items, using zero-based keys
    ''' "recent"+Specification+"0" upward, one per item. Each item's Tag is expected to hold the
    ''' path it shows, and the call exits early if any Tag already contains Filename. It expects at
    ''' least one item and a non-null Tag on every item.
    ''' </summary>
    Public Shared Sub RefreshRecents(ByVal Filename As String, ByVal RegistryLocation As String, ByVal Specification As String, ByVal ParamArray ItemList() As System.Windows.Forms.ToolStripMenuItem)
        ' Starts at the highest slot index; with four items this is 3, and the loop copies key 2
        ' to 3, 1 to 2, 0 to 1, then writes Filename to key 0.
        Dim NumOfItems As Integer = ItemList.Count - 1
        Dim MelriDexIO As New SYVERELRegistryActions

        'Run Through The List To Ensure That Nome Should get dupplicated.
        For Each RecentItem As ToolStripMenuItem In ItemList
            ' A substring test, so "report" would match a Tag of "C:\docs\report.wbx" and stop the
            ' insert.
            If RecentItem.Tag.ToString.Contains(Filename) = True Then
                Exit Sub
            End If
        Next

        'incriment the generic recents list.
        Do Until NumOfItems = 0
            Dim ValueRead As String = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + (NumOfItems - 1).ToString)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + NumOfItems.ToString, ValueRead)
            ' The new file goes into key 0 only on the last pass, after key 0's old value has
            ' already been copied to key 1.
            If NumOfItems = 1 Then
                MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "0", Filename)
            End If

            Dim ItemToModify As ToolStripMenuItem = ItemList(NumOfItems)

            ' An item is hidden when its slot reads back empty. The loop stops before index 0, so
            ' ItemList(0) keeps its current visibility, and no item is made visible here.
            If MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + NumOfItems.ToString) = "" Then
                ItemToModify.Visible = False
            End If

            NumOfItems -= 1
        Loop
    End Sub

    ''' <summary>
    ''' Reads the four "recent"+Specification slots and redraws the matching items: tooltip gets the
    ''' full path, text a shortened form, image the file-type icon. The separator is shown or hidden
    ''' with slot 1 only.
    ''' </summary>
    Public Shared Sub RecentFilesUpdater(ByVal RegistryLocation As String, Recent1ToolstripMenuItem As ToolStripMenuItem, Recent2ToolstripMenuItem As ToolStripMenuItem, Recent3ToolstripMenuItem As ToolStripMenuItem, Recent4ToolstripMenuItem As ToolStripMenuItem, Separator As ToolStripSeparator, ByVal Specification As String)
        'Incorperate the changes to the recent files list.

        Dim MelriDexIO As New SYVERELRegistryActions

        'Retrieve the recently viewed files list.
        Dim recent1 As String = Nothing
        Dim recent2 As String = Nothing
        Dim recent3 As String = Nothing
        Dim recent4 As String = Nothing

        recent1 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "1")
        recent2 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "2")
        recent3 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "3")
        recent4 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "recent" + Specification + "4")

        'Update Tooltip Info
        Recent1ToolstripMenuItem.ToolTipText = recent1
        Recent2ToolstripMenuItem.ToolTipText = recent2
        Recent3ToolstripMenuItem.ToolTipText = recent3
        Recent4ToolstripMenuItem.ToolTipText = recent4

        'Dont add "empty" values to the recent files menu.
        If recent1 = Nothing Then
            Recent1ToolstripMenuItem.Visible = False
            Separator.Visible = False
        Else
            Recent1ToolstripMenuItem.Visible = True
            Separator.Visible = True

            Dim Name As String = Nothing

            Dim index As Integer = 0
            ' The loop walks back from the last character to the last directory separator and
            ' builds the bare file name. The stored path must contain one or the index runs below
            ' zero.
            index = recent1.Length - 1

            'Retrieve Image File Name And Icon
            Do Until recent1(index) = IO.Path.DirectorySeparatorChar
                Name = recent1(index) + Name
                index -= 1
            Loop
            ' Display text is the path's first three characters, normally a drive root such as
            ' "C:\", then "..." and the bare file name. "C:\Users\Docs\report.wbx" gives
            ' "C:\...report.wbx", 16 characters, which is kept; a 30-character result is cut to 24
            ' characters plus "...", 27 in all. The path must be at least three characters long
            ' for Substring(0, 3).
            Dim ShortendName As String = recent1.Substring(0, 3) + "..." + Name
            If ShortendName.Length > 25 Then
                ShortendName = ShortendName.Substring(0, 24) + "..."
            End If

            Recent1ToolstripMenuItem.Text = ShortendName
            ' The icon is found from the file name alone; GetIcon uses only its extension, so the
            ' file need not exist.
            Recent1ToolstripMenuItem.Image = GetIcon(Name).ToBitmap

        End If

        ' Slots 2 to 4 repeat slot 1's handling but leave the separator alone.
        If recent2 = Nothing Then
            Recent2ToolstripMenuItem.Visible = False
        Else
            Recent2ToolstripMenuItem.Visible = True

            Dim Name As String = Nothing

            Dim index As Integer = 0
            index = recent2.Length - 1

            'Retrieve Image File Name And Icon
            Do Until recent2(index) = IO.Path.DirectorySeparatorChar
                Name = recent2(index) + Name
                index -= 1
            Loop

            Dim ShortendName As String = recent2.Substring(0, 3) + "..." + Name
            If ShortendName.Length > 25 Then
                ShortendName = ShortendName.Substring(0, 24) + "..."
            End If

            Recent2ToolstripMenuItem.Text = ShortendName
            Recent2ToolstripMenuItem.Image = GetIcon(Name).ToBitmap
        End If

        If recent3 = Nothing Then
            Recent3ToolstripMenuItem.Visible = False
        Else
            Recent3ToolstripMenuItem.Visible = True

            Dim Name As String = Nothing

            Dim index As Integer = 0
            index = recent3.Length - 1

            'Retrieve Image File Name And Icon
            Do Until recent3(index) = IO.Path.DirectorySeparatorChar
                Name = recent3(index) + Name
                index -= 1
            Loop

            Dim ShortendName As String = recent3.Substring(0, 3) + "..." + Name
            If ShortendName.Length > 25 Then
                ShortendName = ShortendName.Substring(0, 24) + "..."
            End If

            Recent3ToolstripMenuItem.Text = ShortendName
            Recent3ToolstripMenuItem.Image = GetIcon(Name).ToBitmap
        End If

        If recent4 = Nothing Then
            Recent4ToolstripMenuItem.Visible = False
        Else
            Recent4ToolstripMenuItem.Visible = True

            Dim Name As String = Nothing

            Dim index As Integer = 0
            index = recent4.Length - 1

            'Retrieve Image File Name And Icon
            Do Until recent4(index) = IO.Path.DirectorySeparatorChar
                Name = recent4(index) + Name
                index -= 1
            Loop
            Dim ShortendName As String = recent4.Substring(0, 3) + "..." + Name
            If ShortendName.Length > 25 Then
                ShortendName = ShortendName.Substring(0, 24) + "..."
            End If

            Recent4ToolstripMenuItem.Text = ShortendName

            Dim dummyvariabletoavoinfladstone As New SYVERELSpecialisedFunctions

            Recent4ToolstripMenuItem.Image = GetIcon(Name).ToBitmap

        End If
    End Sub

    ''' <summary>
    ''' Pushes a theme file path and its display name onto two parallel four-slot lists,
    ''' "recentThemeN" and "recentThemeNName", in the hive chosen by RegistryType. Both lists shift
    ''' together so slot N's name stays paired with slot N's path. Any exception inside is caught
    ''' and discarded, so the caller gets no signal when a read or write fails.
    ''' </summary>
    Public Shared Sub RefreshRecentThemes(ByVal Filename As String, ByVal Name As String, ByVal RegistryType As SYVERELRegistryActions.RegistryType, ByVal RegistryLocation As String)
        Try

        
        Dim MelriDexIO As New SYVERELRegistryActions

        'Retrieve the recently viewed files list.
        Dim recent1 As String = ""
        Dim recent2 As String = ""
        Dim recent3 As String = ""
        Dim recent4 As String = ""

        Dim recent1name As String = ""
        Dim recent2name As String = ""
        Dim recent3name As String = ""
        Dim recent4name As String = ""

        recent1 = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1")
        recent2 = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2")
        recent3 = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3")
        recent4 = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4")

        'Dont add "empty" values to the recent files menu.
        If recent1 = Nothing Then
            recent1 = ""
        End If

        If recent2 = Nothing Then
            recent2 = ""
        End If

        If recent3 = Nothing Then
            recent3 = ""
        End If

        If recent4 = Nothing Then
            recent4 = ""
        End If

        ' The duplicate check is exact string equality, unlike the prefix test in RefreshRecents.
        ' When Filename is already listed, neither paths nor names change, even if Name differs
        ' from the stored name.
        If recent1 = Filename Or recent2 = Filename Or recent3 = Filename Or recent4 = Filename Then

        Else

            'Shift the values in the recent files list down one.
            recent4 = recent3
            recent3 = recent2
            recent2 = recent1

            'Add the new entry to the top of the list.
            recent1 = Filename

            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme1", recent1)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme2", recent2)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme3", recent3)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme4", recent4)

            'Retrieve the recently viewed files list.
            recent1name = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1Name")
            recent2name = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2Name")
            recent3name = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3Name")
            recent4name = MelriDexIO.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4Name")

            'Shift the values in the recent files list down one.
            recent4name = recent3name
            recent3name = recent2name
            recent2name = recent1name

            'Add the new entry to the top of the list.
            recent1name = Name

            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme1Name", recent1name)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme2Name", recent2name)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme3Name", recent3name)
            MelriDexIO.WriteRegistry(RegistryType, RegistryLocation, "recentTheme4Name", recent4name)

        End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Redraws four theme menu items from the values RefreshRecentThemes writes: visibility comes
    ''' from the path values, text from the name values. The separator follows slot 1 only. Any
    ''' exception is swallowed, leaving later items as they were.
    ''' </summary>
    Public Shared Sub RecentThemesUpdate(ByVal RegistryType As SYVERELRegistryActions.RegistryType, ByVal RegistryLocation As String, RecentTheme1ToolStripMenuItem As ToolStripMenuItem, RecentTheme2ToolStripMenuItem As ToolStripMenuItem, RecentTheme3ToolStripMenuItem As ToolStripMenuItem, RecentTheme4ToolStripMenuItem As ToolStripMenuItem, ObjectToHideOrShow As ToolStripSeparator)
        Try


            Dim recentItem1 As String = Nothing

        Dim recentItem2 As String = Nothing

        Dim recentItem3 As String = Nothing

        Dim recentItem4 As String = Nothing

        Dim MelriDex As New SYVERELRegistryActions

        recentItem1 = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1")
        recentItem2 = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2")
        recentItem3 = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3")
        recentItem4 = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4")

        'Dont add "empty" values to the recent files menu.
        If recentItem1 = Nothing Then
            RecentTheme1ToolStripMenuItem.Visible = False
            ObjectToHideOrShow.Visible = False
        Else
            RecentTheme1ToolStripMenuItem.Visible = True
            ObjectToHideOrShow.Visible = True
        End If

        If recentItem2 = Nothing Then
            RecentTheme2ToolStripMenuItem.Visible = False
        Else
            RecentTheme2ToolStripMenuItem.Visible = True
        End If

        If recentItem3 = Nothing Then
            RecentTheme3ToolStripMenuItem.Visible = False
        Else
            RecentTheme3ToolStripMenuItem.Visible = True
        End If

        If recentItem4 = Nothing Then
            RecentTheme4ToolStripMenuItem.Visible = False
        Else
            RecentTheme4ToolStripMenuItem.Visible = True
        End If

        'Update The Names Of The Items.
        Dim Item1Name As String = Nothing
        Dim Item2Name As String = Nothing
        Dim Item3Name As String = Nothing
        Dim Item4Name As String = Nothing

        Item1Name = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1Name")
        Item2Name = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2Name")
        Item3Name = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3Name")
        Item4Name = MelriDex.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4Name")


        ' Text is assigned even to hidden items; an item whose path slot is filled but whose name
        ' slot is empty gets no caption.
        RecentTheme1ToolStripMenuItem.Text = Item1Name
        RecentTheme2ToolStripMenuItem.Text = Item2Name
        RecentTheme3ToolStripMenuItem.Text = Item3Name
        RecentTheme4ToolStripMenuItem.Text = Item4Name

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds Filename to the top of a ten-slot favourites list stored as "FavDocument1" to
    ''' "FavDocument10" for the current user. An exact match in any slot leaves the list unchanged;
    ''' otherwise each slot moves down one and the tenth entry is dropped. Adding "C:\a.wbx" to a
    ''' full list puts it in slot 1, moves old slot 1 to slot 2, and discards old slot 10.
    ''' </summary>
    Public Shared Sub AddToFavourites(ByVal Filename As String, ByVal RegistryLocation As String)
        Dim MelriDexIO As New SYVERELRegistryActions
        Dim FavDocument10 As String = Nothing

        Dim FavDocument1 As String = Nothing
        Dim FavDocument2 As String = Nothing
        Dim FavDocument3 As String = Nothing
        Dim FavDocument4 As String = Nothing
        Dim FavDocument5 As String = Nothing
        Dim FavDocument6 As String = Nothing
        Dim FavDocument7 As String = Nothing
        Dim FavDocument8 As String = Nothing
        Dim FavDocument9 As String = Nothing

        FavDocument1 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument1")
        FavDocument2 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument2")
        FavDocument3 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument3")
        FavDocument4 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument4")
        FavDocument5 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument5")
        FavDocument6 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument6")
        FavDocument7 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument7")
        FavDocument8 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument8")
        FavDocument9 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument9")
        FavDocument10 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument10")

        'Dont add "empty" values to the recent files menu.
        If FavDocument1 = Filename Or FavDocument2 = Filename Or FavDocument3 = Filename Or FavDocument4 = Filename Or FavDocument5 = Filename Or FavDocument6 = Filename Or FavDocument7 = Filename Or FavDocument8 = Filename Or FavDocument9 = Filename Or FavDocument10 = Filename Then

        Else

            'Shift the values in the recent files list down one.
            FavDocument10 = FavDocument9
            FavDocument9 = FavDocument8
            FavDocument8 = FavDocument7
            FavDocument7 = FavDocument6
            FavDocument6 = FavDocument5
            FavDocument5 = FavDocument4
            FavDocument4 = FavDocument3
            FavDocument3 = FavDocument2
            FavDocument2 = FavDocument1

            'Add the new entry to the top of the list.
            FavDocument1 = Filename

            ' All ten values are rewritten, empty ones included, so the registry mirrors the
            ' shifted locals exactly.
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument1", FavDocument1)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument2", FavDocument2)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument3", FavDocument3)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument4", FavDocument4)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument5", FavDocument5)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument6", FavDocument6)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument7", FavDocument7)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument8", FavDocument8)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument9", FavDocument9)
            MelriDexIO.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument10", FavDocument10)

        End If
    End Sub

    ''' <summary>
    ''' Redraws ten favourite items from "FavDocument1" to "FavDocument10": tooltip is the full
    ''' path, text is the first three characters plus "..." plus the file name, image is the type
    ''' icon. The container item is shown or hidden with slot 1 only. Unlike RecentFilesUpdater,
    ''' text is not cut to 25 characters and the file name is found by scanning back to a literal
    ''' backslash.
    ''' </summary>
    Public Shared Sub RefreshFavourites(ByVal RegistryLocation As String, Favourite1 As ToolStripMenuItem, Favourite2 As ToolStripMenuItem, Favourite3 As ToolStripMenuItem, Favourite4 As ToolStripMenuItem, Favourite5 As ToolStripMenuItem, Favourite6 As ToolStripMenuItem, Favourite7 As ToolStripMenuItem, Favourite8 As ToolStripMenuItem, Favourite9 As ToolStripMenuItem, Favourite10 As ToolStripMenuItem, FavouritesContainerToolstripMenuItem As ToolStripMenuItem)
        Try


            Dim MelriDexIO As New SYVERELRegistryActions

        'Retrieve the recently viewed files list.
        Dim recent10 As String = Nothing

            Dim recent1 As String = Nothing
            Dim recent2 As String = Nothing
            Dim recent3 As String = Nothing
            Dim recent4 As String = Nothing
            Dim recent5 As String = Nothing
            Dim recent6 As String = Nothing
            Dim recent7 As String = Nothing
            Dim recent8 As String = Nothing
            Dim recent9 As String = Nothing

        recent1 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument1")
            recent2 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument2")
            recent3 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument3")
            recent4 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument4")
            recent5 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument5")
            recent6 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument6")
            recent7 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument7")
            recent8 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument8")
            recent9 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument9")

            recent10 = MelriDexIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "FavDocument10")

        'Dont add "empty" values to the recent files menu.

            Favourite1.ToolTipText = recent1
            Favourite2.ToolTipText = recent2
            Favourite3.ToolTipText = recent3
            Favourite4.ToolTipText = recent4
            Favourite5.ToolTipText = recent5
            Favourite6.ToolTipText = recent6
            Favourite7.ToolTipText = recent7
            Favourite8.ToolTipText = recent8
            Favourite9.ToolTipText = recent9
            Favourite10.ToolTipText = recent10


            If recent1 = Nothing Then
                Favourite1.Visible = False
                FavouritesContainerToolstripMenuItem.Visible = False
            Else
                Favourite1.Visible = True
                FavouritesContainerToolstripMenuItem.Visible = True


                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent1.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent1(index) = "\"
                    Name = recent1(index) + Name
                    index -= 1
                Loop
                Favourite1.Text = recent1.Substring(0, 3) + "..." + Name
                Favourite1.Image = GetIcon(Name).ToBitmap

            End If

            If recent2 = Nothing Then
                Favourite2.Visible = False
            Else
                Favourite2.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent2.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent2(index) = "\"
                    Name = recent2(index) + Name
                    index -= 1
                Loop
                Favourite2.Text = recent2.Substring(0, 3) + "..." + Name
                Favourite2.Image = GetIcon(Name).ToBitmap
            End If

            If recent3 = Nothing Then
                Favourite3.Visible = False
            Else
                Favourite3.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent3.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent3(index) = "\"
                    Name = recent3(index) + Name
                    index -= 1
                Loop
                Favourite3.Text = recent3.Substring(0, 3) + "..." + Name
                Favourite3.Image = GetIcon(Name).ToBitmap
            End If

            If recent4 = Nothing Then
                Favourite4.Visible = False
            Else
                Favourite4.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent4.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent4(index) = "\"
                    Name = recent4(index) + Name
                    index -= 1
                Loop
                Favourite4.Text = recent4.Substring(0, 3) + "..." + Name
                Favourite4.Image = GetIcon(Name).ToBitmap

            End If

            If recent5 = Nothing Then
                Favourite5.Visible = False
            Else
                Favourite5.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent5.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent5(index) = "\"
                    Name = recent5(index) + Name
                    index -= 1
                Loop
                Favourite5.Text = recent5.Substring(0, 3) + "..." + Name
                Favourite5.Image = GetIcon(Name).ToBitmap

            End If

            If recent6 = Nothing Then
                Favourite6.Visible = False
            Else
                Favourite6.Visible = True


                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent6.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent6(index) = "\"
                    Name = recent6(index) + Name
                    index -= 1
                Loop
                Favourite6.Text = recent6.Substring(0, 3) + "..." + Name
                Favourite6.Image = GetIcon(Name).ToBitmap

            End If

            If recent7 = Nothing Then
                Favourite7.Visible = False
            Else
                Favourite7.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent7.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent7(index) = "\"
                    Name = recent7(index) + Name
                    index -= 1
                Loop
                Favourite7.Text = recent7.Substring(0, 3) + "..." + Name
                Favourite7.Image = GetIcon(Name).ToBitmap

            End If

            If recent8 = Nothing Then
                Favourite8.Visible = False
            Else
                Favourite8.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent8.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent8(index) = "\"
                    Name = recent8(index) + Name
                    index -= 1
                Loop
                Favourite8.Text = recent8.Substring(0, 3) + "..." + Name
                Favourite8.Image = GetIcon(Name).ToBitmap

            End If

            If recent9 = Nothing Then
                Favourite9.Visible = False
            Else
                Favourite9.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent9.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent9(index) = "\"
                    Name = recent9(index) + Name
                    index -= 1
                Loop
                Favourite9.Text = recent9.Substring(0, 3) + "..." + Name
                Favourite9.Image = GetIcon(Name).ToBitmap

            End If

            If recent10 = Nothing Then
                Favourite10.Visible = False
            Else

                Favourite10.Visible = True

                Dim Name As String = Nothing

                Dim index As Integer = 0
                index = recent10.Length - 1

                'Retrieve Image File Name And Icon
                Do Until recent10(index) = "\"
                    Name = recent10(index) + Name
                    index -= 1
                Loop
                Favourite10.Text = recent10.Substring(0, 3) + "..." + Name
                Favourite10.Image = GetIcon(Name).ToBitmap

        End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the check on every drop-down item of List and then checks sender, giving radio-button
    ''' behaviour when sender is one of those items. Each entry in DropDownItems must be a
    ''' ToolStripMenuItem, since the For Each casts every one and a separator or other item type
    ''' would throw.
    ''' </summary>
    Public Shared Sub UnCheckAllItemsInListExceptSender(ByVal List As ToolStripMenuItem, ByVal sender As ToolStripMenuItem)

        'Loop Throught the DropDownItems Collection of the Farices Menu..
        For Each TheFacevariantBuillder As ToolStripMenuItem In List.DropDownItems
            TheFacevariantBuillder.Checked = False
        Next

        'By elimination
        sender.Checked = True

    End Sub

    ''' <summary>
    ''' Returns a small icon for a path by its extension alone: the program's own extensions map to
    ''' embedded resources, and any other extension is asked of the Windows shell. The file is not
    ''' opened and need not exist.
    ''' </summary>
    Public Shared Function GetIcon(ByVal filePath As String) As Icon
        Dim getFileType = System.IO.Path.GetExtension(filePath)

        ' GetExtension keeps the leading dot, so "C:\x\plan.wbx" gives ".wbx", and a name with no
        ' extension gives an empty string.
        Select Case getFileType
            Case ".wbx"
                Return My.Resources.WBX
            Case ".wux"
                Return My.Resources.WUX
            Case ".wee"
                Return My.Resources.WEE
            Case ".wwf"
                Return My.Resources.WWF
            Case ".brp"
                Return My.Resources.BRP
            Case ".brs"
                Return My.Resources.BRS
            Case ".dux"
                Return My.Resources.DUX
            Case ".bif"
                Return My.Resources.BIF


            Case Else

                ' The flags add up to &H111: icon, small size, and use the passed attributes
                ' instead of reading the file, which lets the shell answer for a bare extension.
                Const SHGFI_ICON As Short = &H100
                Const SHGFI_SMALLICON As Integer = &H1 ' Get small icon.
                Const SHGFI_USEFILEATTRIBUTES As Integer = &H10
                Const FILE_ATTRIBUTE_NORMAL As Short = &H80

                Dim fi As New SHFILEINFO()
                SHGetFileInfo(getFileType, FILE_ATTRIBUTE_NORMAL, fi, Convert.ToUInt32(Marshal.SizeOf(fi)), Convert.ToUInt32(SHGFI_ICON + SHGFI_SMALLICON + SHGFI_USEFILEATTRIBUTES))
                Dim ico As Icon
                ' Icon.FromHandle does not own the native handle, so the icon is cloned into a
                ' managed copy before DestroyIcon releases the shell's handle; returning the
                ' FromHandle icon itself would leave it pointing at a destroyed handle.
                ico = CType(Icon.FromHandle(fi.hIcon).Clone(), Icon)
                DestroyIcon(fi.hIcon)
                Return ico
        End Select


    End Function

    ''' <summary>
    ''' Managed mirror of the shell's file-info structure. Field order and the fixed string sizes
    ''' must match the native layout, since SHGetFileInfo fills it by the size passed in; 260 is the
    ''' Windows maximum path length used for the display name, 80 the type-name buffer.
    ''' </summary>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr ' : icon
        Public iIcon As Integer ' : iconIndex
        Public dwAttributes As UInteger ' : SFGAO_ flags
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public szTypeName As String
    End Structure

    ''' <summary>
    ''' No CharSet is given, so strings, including the ByValTStr fields of SHFILEINFO, marshal with
    ''' the default ANSI setting.
    ''' </summary>
    <DllImport("Shell32.dll")> _
    Private Shared Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As UInteger, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As UInteger, ByVal uFlags As UInteger) As IntPtr
    End Function

    ''' <summary>
    ''' Frees the icon handle that SHGetFileInfo allocates when asked for an icon; GetIcon calls it
    ''' once per shell lookup, after cloning.
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns the icon Windows associates with an existing file, or Nothing when extraction throws
    ''' for any reason, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function IconFromFilePath(ByVal filePath As String) As Icon
        Dim result As Icon = Nothing
        Try
            result = Icon.ExtractAssociatedIcon(filePath)
        Catch
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Captures the primary screen into a new Bitmap while FormParent is fully transparent, so the
    ''' calling form does not appear in the image. The caller owns the returned image. Opacity is
    ''' set back to 1 afterwards whatever it was before.
    ''' </summary>
    Public Shared Function CaptureWholeScreen(FormParent As Form) As Image
        Try
            FormParent.Opacity = 0
        Catch ex As Exception

        End Try
        ' The pause with argument 100 gives the now-transparent form time to be redrawn before
        ' pixels are copied.
        SYVERELZenlatorBusiness.Sleep(100)
        Dim screenShot As System.Drawing.Image = Nothing
        Dim graph As Graphics
        Dim bmp As Bitmap
        Dim fullSize As New Rectangle
        fullSize = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        ' The bitmap is sized to the primary screen's bounds; other monitors are not included.
        bmp = New Bitmap(fullSize.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
        graph = Graphics.FromImage(bmp)
        ' The primary screen's top-left sits at (0,0) in screen coordinates, so copying from there
        ' with the bitmap's size captures exactly that screen.
        graph.CopyFromScreen(0, 0, 0, 0, bmp.Size)
        graph.Dispose()
        screenShot = bmp

        Try
            FormParent.Opacity = 1
        Catch ex As Exception

        End Try

        Return screenShot
    End Function

    ''' <summary>
    ''' Equivalent to Not PassVal: True gives False and False gives True.
    ''' </summary>
    Public Shared Function InvertBoolean(ByVal PassVal As Boolean) As Boolean
        If PassVal = True Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
