''' <summary>
''' Lets the user pick a theme and two background colours from menus, stores each choice in the
''' registry and applies it to the tab control in LinkedBBTabs. A theme click writes a "Theme" value
''' (a digit code or a theme file path) under RegistryType and RegistryLocation and, when sharing is
''' switched on, copies it to a shared key under CurrentUser. It then calls UpdateTheme, which loads
''' that value into LinkedBBTabs and caches it in currentTheme, and RecentThemesUpdater, which
''' rebuilds the recent list and check marks from the registry. MouseEnter handlers preview a theme
''' or colour without saving, and MouseLeave handlers undo it from the cache or through ResetColour.
''' RegistryType, RegistryLocation and LinkedBBTabs must be set before the menus are used, because
''' only UpdateTheme checks LinkedBBTabs for Nothing.
''' </summary>
Friend Class PRILANEXControlForm
    Public Property mColour1 As Color = Color.White
    ''' <summary>
    ''' Opaque dark grey: alpha 255 with red, green and blue each 51.
    ''' </summary>
    Public Property mColour2 As Color = Color.FromArgb(255, 51, 51, 51)
    Public Property SelectedDropDownColour As Color = Color.Black
    Public Property DropDownColour As Color = Color.Black
    ''' <summary>
    ''' Subkey, under the hive in RegistryType, that holds this program's own Theme, TopColour,
    ''' BottomColour and recentTheme1 to recentTheme4 values; it is separate from the shared key
    ''' under CurrentUser.
    ''' </summary>
    Public Property RegistryLocation As String
    ''' <summary>
    ''' The tab control that every preview, apply and restore step drives through SetThemeProperty,
    ''' ReloadTheme, BackHighColor, BackLowColor and ResetColour.
    ''' </summary>
    Public Property LinkedBBTabs As EVLEDEXTabControlWithOrb
    Public Property UseCommandLines As Boolean = False
    ''' <summary>
    ''' Hive passed with RegistryLocation to every read and write of this program's own settings.
    ''' </summary>
    Public Property RegistryType As SYVERELRegistryActions.RegistryType
    ''' <summary>
    ''' Last Theme value applied, set by UpdateTheme and by the Style drop-down opening; every theme
    ''' MouseLeave handler restores the tab control from it. Several methods declare a local with
    ''' the same name, so they write this field as Me.currentTheme.
    ''' </summary>
    Private currentTheme As String
    'Theme property handlers
    Private Sub FusionscapesGoingGreentmToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FusionscapesGoingGreentmToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' The handlers here write digit codes 0 to 6, one per built-in menu item; MoreThemes
        ' writes a file path instead, so Theme may hold either form.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "0")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            ' Copies the choice to the shared key and sets useTheme, because RecentThemesUpdater
            ' reads Theme from the shared key whenever useTheme is true. Both values are written
            ' so the shared key and this program's key agree.
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", "0")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        ' UpdateTheme must run before RecentThemesUpdater. It reloads the tab control from the
        ' Theme value just written and refreshes currentTheme, so a later MouseLeave restores this
        ' choice and not the old one. RecentThemesUpdater then moves the check mark.
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub BlackStyleTheme_Click(sender As Object, e As EventArgs) Handles BlackStyleTheme.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 1; the steps after it are the same as for code 0.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "1")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", "1")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub BlueSweepTheme_Click(sender As Object, e As EventArgs) Handles BlueSweepTheme.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 2; the steps after it are the same as for code 0.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "2")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", "2")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub PreciousPurpleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreciousPurpleToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 3; the steps after it are the same as for code 0.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "3")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", "3")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub GlassStyleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GlassStyleToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 4, the glass theme. The Style drop-down hides this item when
        ' IsWindowsAeroEnabled is false.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "4")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
            ' Writes the value name in lower case. Registry value names are case-insensitive, so
            ' this updates the same shared value that the Theme writes elsewhere update.
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "theme", "4")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub UseThemeFromWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseThemeFromWebsiteToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 5; the steps after it are the same as for the glass item, including the
        ' lower-case value name.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "5")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "theme", "5")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub RecentTheme1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentTheme1ToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' recentTheme1 can hold a digit code or a theme file path, and it is copied into Theme
        ' exactly as read.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1")
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", ThemeLocation)
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            Dim newThemeLocation As String = Nothing
            ' Reads back the Theme value just stored instead of reusing ThemeLocation, so the
            ' shared key receives what the registry now holds.
            newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub RecentTheme2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentTheme2ToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Same as the first recent item, but reads the recentTheme2 slot.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2")
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", ThemeLocation)
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            Dim newThemeLocation As String = Nothing
            newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub RecentTheme3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentTheme3ToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Same as the first recent item, but reads the recentTheme3 slot.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3")
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", ThemeLocation)
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            Dim newThemeLocation As String = Nothing
            newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub RecentTheme4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentTheme4ToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Same as the first recent item, but reads the recentTheme4 slot.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4")
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", ThemeLocation)
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            Dim newThemeLocation As String = Nothing
            newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub MoreThemesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoreThemesToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim dlgOpenFile As New OpenFileDialog
        ' Limits the dialog to files with the .bbt extension.
        dlgOpenFile.Filter = "Rennerex's Business Mainstream Themes (*.bbt)|*.bbt"
        Dim colorSelection As Color
        Dim LayerNameSelection As String
        Dim ControlButtonImageSelection As Image
        Dim ImageLayoutMode As ImageLayout
        Dim Theme As BBEThemeFileSerial
        If dlgOpenFile.ShowDialog() = DialogResult.OK Then
            ' Stores the full path of the chosen file as Theme. RecentThemesUpdater matches no
            ' built-in code against a path, so after this no built-in theme item is checked.
            rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", dlgOpenFile.FileName)
            Theme = New BBEThemeFileSerial
            LayerNameSelection = Nothing
            ' Starts the image argument as a 1 by 1 bitmap, which is passed for both image
            ' parameters of OpenThemeFile.
            ControlButtonImageSelection = New Bitmap(1, 1)
            If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
                Dim newThemeLocation As String = Nothing
                newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
                rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
                rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
            End If
            ' Opens the theme file mainly to get its layer name. Of the values it returns, only
            ' LayerNameSelection is used afterwards.
            Theme.OpenThemeFile(dlgOpenFile.FileName, LayerNameSelection, ControlButtonImageSelection, ControlButtonImageSelection, colorSelection, colorSelection, colorSelection, ImageLayoutMode, colorSelection, colorSelection)
            ' Adds the file path and its layer name to the recent-themes values kept under
            ' RegistryLocation, which RecentThemesUpdater then shows in the menu.
            SYVERELSpecialisedFunctions.RefreshRecentThemes(dlgOpenFile.FileName, LayerNameSelection, RegistryType, RegistryLocation)
        End If
        ' Runs even when the dialog is cancelled; in that case it just reapplies the unchanged
        ' Theme value.
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub UseThisThemeOnAllSupportedSoftwareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Takes the current state from the registry useTheme flag, not from the item's Checked
        ' property, so the toggle follows what is stored.
        If rf.BooleanReadRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme") Then
            ' Switching off blanks the shared Theme and clears useTheme; this program's own Theme
            ' is left untouched.
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", "")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "False")
            UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked = False
        Else
            Dim newThemeLocation As String = Nothing
            ' Switching on copies this program's current Theme into the shared key, so the shared
            ' key starts from the theme in use here.
            newThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme", newThemeLocation)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
            UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked = True
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    Private Sub UseThisColourOnAllSupportedSoftwareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Works like the theme toggle, but reads the useColour flag.
        If rf.BooleanReadRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour") Then
            ' Switching off only clears useColour; the shared TopColour and BottomColour values
            ' stay as they were.
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "False")
            UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked = False
        Else
            Dim newThemeColour As String = Nothing
            ' Switching on copies both colour strings, in the "255,R,G,B" form the colour handlers
            ' write, from this program's key into the shared key.
            newThemeColour = rf.ReadRegistry(RegistryType, RegistryLocation, "TopColour")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "TopColour", newThemeColour)
            newThemeColour = rf.ReadRegistry(RegistryType, RegistryLocation, "BottomColour")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "BottomColour", newThemeColour)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
            UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked = True
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    'Theme update procedure
    Private Sub StyleToolStripMenuItem_DropDownOpened(sender As Object, e As EventArgs) Handles StyleToolStripMenuItem.DropDownOpened

        Dim myGC As New SYVERELInterfaces
        ' Hides the glass item when Aero is off. This handler does not make it visible again.
        If Not myGC.IsWindowsAeroEnabled Then
            GlassStyleToolStripMenuItem.Visible = False
        End If
        RecentThemesUpdater()
        Dim rf As New SYVERELRegistryActions
        Dim currentTheme As String
        ' Reads this program's own Theme, even when sharing is on, and caches it in the field for
        ' the MouseLeave handlers.
        currentTheme = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
        Me.currentTheme = currentTheme


        ' With the glass theme active, every colour item and its separators are hidden and a
        ' notice item is shown in their place. The Else branch shows them again and hides the
        ' notice.
        If LinkedBBTabs.Theme = EvdeNia.EVLEDEXTabControlWithOrb.ThemeType.GlassTheme Then
            GreenToolStripMenuItem.Visible = False
            BlueToolStripMenuItem.Visible = False
            MagentaToolStripMenuItem.Visible = False
            MangoToolStripMenuItem.Visible = False
            RedToolStripMenuItem.Visible = False
            UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Visible = False
            DefaultSoftwareColourToolStripMenuItem.Visible = False
            SetTopColourToolStripMenuItem.Visible = False
            SetBottomColourToolStripMenuItem.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator3.Visible = False
            ToolStripSeparator5.Visible = False
            ThemeCannotBeGlassToolStripMenuItem.Visible = True
        Else
            GreenToolStripMenuItem.Visible = True
            BlueToolStripMenuItem.Visible = True
            MagentaToolStripMenuItem.Visible = True
            MangoToolStripMenuItem.Visible = True
            RedToolStripMenuItem.Visible = True
            UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Visible = True
            DefaultSoftwareColourToolStripMenuItem.Visible = True
            SetTopColourToolStripMenuItem.Visible = True
            SetBottomColourToolStripMenuItem.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator3.Visible = True
            ToolStripSeparator5.Visible = True
            ThemeCannotBeGlassToolStripMenuItem.Visible = False
        End If

        ' Colours are compared as ARGB integers because Color equality also compares names, so
        ' Color.Red would not equal Color.FromArgb(255, 255, 0, 0). A preset is checked only when
        ' the top and bottom colours both match it; with a red top and an orange bottom, no preset
        ' is checked.
        If LinkedBBTabs.BackHighColor.ToArgb = Color.Red.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = Color.Red.ToArgb Then
            RedToolStripMenuItem.Checked = True
        Else
            RedToolStripMenuItem.Checked = False
        End If

        If LinkedBBTabs.BackHighColor.ToArgb = Color.Orange.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = Color.Orange.ToArgb Then
            MangoToolStripMenuItem.Checked = True
        Else
            MangoToolStripMenuItem.Checked = False
        End If

        If LinkedBBTabs.BackHighColor.ToArgb = Color.LightBlue.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = Color.LightBlue.ToArgb Then
            BlueToolStripMenuItem.Checked = True
        Else
            BlueToolStripMenuItem.Checked = False
        End If

        If LinkedBBTabs.BackHighColor.ToArgb = Color.Green.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = Color.Green.ToArgb Then
            GreenToolStripMenuItem.Checked = True
        Else
            GreenToolStripMenuItem.Checked = False
        End If

        If LinkedBBTabs.BackHighColor.ToArgb = Color.Magenta.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = Color.Magenta.ToArgb Then
            MagentaToolStripMenuItem.Checked = True
        Else
            MagentaToolStripMenuItem.Checked = False
        End If

        ' This is tested on its own, so if DefaultSoftwareColour has the same ARGB as one of the
        ' presets, both items end up checked.
        If LinkedBBTabs.BackHighColor.ToArgb = LinkedBBTabs.DefaultSoftwareColour.ToArgb And LinkedBBTabs.BackLowColor.ToArgb = LinkedBBTabs.DefaultSoftwareColour.ToArgb Then
            DefaultSoftwareColourToolStripMenuItem.Checked = True
        Else
            DefaultSoftwareColourToolStripMenuItem.Checked = False
        End If
    End Sub

    Sub RecentThemesUpdater()
        ' Fills the four recent-theme items and sets the visibility of ToolStripSeparator53 from
        ' the values stored under RegistryLocation.
        SYVERELSpecialisedFunctions.RecentThemesUpdate(RegistryType, RegistryLocation, RecentTheme1ToolStripMenuItem, RecentTheme2ToolStripMenuItem, RecentTheme3ToolStripMenuItem, RecentTheme4ToolStripMenuItem, ToolStripSeparator53)
        ' The Recent Themes menu is shown exactly when the separator is visible after
        ' RecentThemesUpdate has run.
        RecentThemesToolStripMenuItem.Visible = ToolStripSeparator53.Visible
        Dim rf As New SYVERELRegistryActions
        Dim currentTheme As String = ""
        currentTheme = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
        ' Both sharing check marks are taken from the flags in the shared key, so they match the
        ' registry after every click that calls this method.
        UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked = rf.BooleanReadRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme")
        UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked = rf.BooleanReadRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour")

        ' The theme-sharing item is hidden when the tab control does not use the generic theme.
        ' This method does not show it again.
        If LinkedBBTabs.UseGenericBBTheme = False Then
            UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Visible = False
        End If

        ' The check mark follows the shared Theme when sharing is on, otherwise this program's own
        ' Theme. For example, a shared "2" with a local "0" checks Blue Sweep.
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            currentTheme = rf.ReadRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "Theme")
        Else
            currentTheme = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
        End If

        ' Clears every theme check first, so that exactly one item, or none for a file path or an
        ' unknown value, is checked afterwards.
        FusionscapesGoingGreentmToolStripMenuItem.Checked = False
        BlackStyleTheme.Checked = False
        BlueSweepTheme.Checked = False
        PreciousPurpleToolStripMenuItem.Checked = False
        GlassStyleToolStripMenuItem.Checked = False
        UseThemeFromWebsiteToolStripMenuItem.Checked = False
        NoThemeToolStripMenuItem.Checked = False

        ' Maps each code to its item: "4" glass, "5" website, "6" no theme, and "0" to "3" the
        ' four named themes.
        If currentTheme = "4" Then
            GlassStyleToolStripMenuItem.Checked = True
        ElseIf currentTheme = "5" Then
            UseThemeFromWebsiteToolStripMenuItem.Checked = True
        ElseIf currentTheme = "6" Then
            NoThemeToolStripMenuItem.Checked = True
        Else
            GlassStyleToolStripMenuItem.Checked = False
            UseThemeFromWebsiteToolStripMenuItem.Checked = False
            If currentTheme = "0" Then
                FusionscapesGoingGreentmToolStripMenuItem.Checked = True
            ElseIf currentTheme = "1" Then
                BlackStyleTheme.Checked = True
            ElseIf currentTheme = "2" Then
                BlueSweepTheme.Checked = True
            ElseIf currentTheme = "3" Then
                PreciousPurpleToolStripMenuItem.Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the stored theme to the tab control and refreshes the currentTheme cache. It always
    ''' reads this program's own Theme, not the shared one, even when sharing is on.
    ''' </summary>
    Sub UpdateTheme()

        ' The only method here that checks whether LinkedBBTabs is Nothing; when it is, nothing
        ' happens and the cache is left unchanged.
        If LinkedBBTabs IsNot Nothing Then
            Dim rf As New SYVERELRegistryActions
            Dim currentTheme As String
            currentTheme = rf.ReadRegistry(RegistryType, RegistryLocation, "Theme")
            LinkedBBTabs.SetThemeProperty(currentTheme)
            ' Committed and restored themes reload with False, while hover previews reload with
            ' True.
            LinkedBBTabs.ReloadTheme(False)
            Me.currentTheme = currentTheme
        End If

    End Sub

    'Handlers
    Private Sub FusionscapesGoingGreentmToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles FusionscapesGoingGreentmToolStripMenuItem.MouseEnter
        ' Preview only: nothing is written to the registry, and the matching MouseLeave puts the
        ' cached theme back.
        LinkedBBTabs.SetThemeProperty(0)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub FusionscapesGoingGreentmToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles FusionscapesGoingGreentmToolStripMenuItem.MouseLeave
        ' Restores the value cached by UpdateTheme or by the drop-down opening. If neither has run
        ' yet, the cache is still Nothing.
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    Private Sub BlackStyleTheme_MouseEnter(sender As Object, e As EventArgs) Handles BlackStyleTheme.MouseEnter
        ' Previews code 1 in the same way as the first theme.
        LinkedBBTabs.SetThemeProperty(1)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub BlackStyleTheme_MouseLeave(sender As Object, e As EventArgs) Handles BlackStyleTheme.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    Private Sub BlueSweepTheme_MouseEnter(sender As Object, e As EventArgs) Handles BlueSweepTheme.MouseEnter
        ' Previews code 2 in the same way as the first theme.
        LinkedBBTabs.SetThemeProperty(2)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub BlueSweepTheme_MouseLeave(sender As Object, e As EventArgs) Handles BlueSweepTheme.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    Private Sub PreciousPurpleToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles PreciousPurpleToolStripMenuItem.MouseEnter
        ' Previews code 3 in the same way as the first theme.
        LinkedBBTabs.SetThemeProperty(3)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub PreciousPurpleToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles PreciousPurpleToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    Private Sub GlassStyleToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles GlassStyleToolStripMenuItem.MouseEnter
        ' Previews code 4, the glass theme, in the same way.
        LinkedBBTabs.SetThemeProperty(4)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub GlassStyleToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles GlassStyleToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    Private Sub UseThemeFromWebsiteToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles UseThemeFromWebsiteToolStripMenuItem.MouseEnter
        ' Previews code 5 in the same way.
        LinkedBBTabs.SetThemeProperty(5)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub UseThemeFromWebsiteToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles UseThemeFromWebsiteToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)

    End Sub

    Private Sub RecentTheme1ToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RecentTheme1ToolStripMenuItem.MouseEnter
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Reads the slot at each hover, so the preview follows the current recent list, which may
        ' hold a file path as well as a code.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme1")
        LinkedBBTabs.SetThemeProperty(ThemeLocation)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub RecentTheme2ToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RecentTheme2ToolStripMenuItem.MouseEnter
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Previews slot 2 in the same way as slot 1.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme2")
        LinkedBBTabs.SetThemeProperty(ThemeLocation)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub RecentTheme3ToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RecentTheme3ToolStripMenuItem.MouseEnter
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Previews slot 3 in the same way as slot 1.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme3")
        LinkedBBTabs.SetThemeProperty(ThemeLocation)
        LinkedBBTabs.ReloadTheme(True)
    End Sub
    Private Sub RecentTheme4ToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RecentTheme4ToolStripMenuItem.MouseEnter
        Dim rf As New SYVERELRegistryActions
        Dim ThemeLocation As String = Nothing
        ' Previews slot 4 in the same way as slot 1.
        ThemeLocation = rf.ReadRegistry(RegistryType, RegistryLocation, "recentTheme4")
        LinkedBBTabs.SetThemeProperty(ThemeLocation)
        LinkedBBTabs.ReloadTheme(True)
    End Sub

    Private Sub NoThemeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoThemeToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores code 6. The shared write below uses the lower-case value name, which refers to
        ' the same value as Theme.
        rf.WriteRegistry(RegistryType, RegistryLocation, "Theme", "6")
        If UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme", "True")
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "theme", "6")
        End If
        UpdateTheme()
        RecentThemesUpdater()
    End Sub

    'Handlers
    Private Sub RecentTheme1ToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles RecentTheme1ToolStripMenuItem.MouseLeave
        ' Each recent item restores from the same cache as the built-in themes, because all
        ' previews replace the same tab-control theme.
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub
    Private Sub RecentTheme2ToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles RecentTheme2ToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub
    Private Sub RecentTheme3ToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles RecentTheme3ToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub
    Private Sub RecentTheme4ToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles RecentTheme4ToolStripMenuItem.MouseLeave
        LinkedBBTabs.SetThemeProperty(currentTheme)
        LinkedBBTabs.ReloadTheme(False)
    End Sub

    'Set colour property handlers
    Private Sub SetTopColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetTopColourToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim DialogObject As New ColorDialog

        If DialogObject.ShowDialog() = DialogResult.OK Then
            ' Colours are stored as text with alpha fixed at 255 and the dialog colour's own alpha
            ' dropped. Picking orange, for example, stores "255,255,165,0".
            rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & DialogObject.Color.R & "," & DialogObject.Color.G & "," & DialogObject.Color.B)
            ' The shared colour is updated only while colour sharing is checked, and useColour is
            ' set again at the same time.
            If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
                rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & DialogObject.Color.R & "," & DialogObject.Color.G & "," & DialogObject.Color.B)
                rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
            End If
            ' Only the top colour changes; the bottom colour the control already has is kept. The
            ' colour is set directly, without UpdateTheme.
            LinkedBBTabs.BackHighColor = DialogObject.Color
            ' Re-syncs the check marks so the sharing items still match the registry after this
            ' change.
            RecentThemesUpdater()
        End If


    End Sub
    Private Sub SetBottomColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetBottomColourToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        Dim DialogObject As New ColorDialog

        If DialogObject.ShowDialog() = DialogResult.OK Then
            ' Same as the top colour, but writes BottomColour and changes only BackLowColor.
            rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & DialogObject.Color.R & "," & DialogObject.Color.G & "," & DialogObject.Color.B)
            If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
                rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & DialogObject.Color.R & "," & DialogObject.Color.G & "," & DialogObject.Color.B)
                rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
            End If
            LinkedBBTabs.BackLowColor = DialogObject.Color
            RecentThemesUpdater()
        End If

    End Sub

    'ColourChanging procedures
    Private Sub BlueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlueToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' A preset sets top and bottom to the same colour, so the drop-down check test, which
        ' needs both to match, checks this item next time. Light blue is stored as
        ' "255,173,216,230".
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & Color.LightBlue.R & "," & Color.LightBlue.G & "," & Color.LightBlue.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & Color.LightBlue.R & "," & Color.LightBlue.G & "," & Color.LightBlue.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & Color.LightBlue.R & "," & Color.LightBlue.G & "," & Color.LightBlue.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & Color.LightBlue.R & "," & Color.LightBlue.G & "," & Color.LightBlue.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        ' Applies the colour directly; unlike the theme handlers, this does not call UpdateTheme
        ' or RecentThemesUpdater.
        LinkedBBTabs.BackHighColor = Color.LightBlue
        LinkedBBTabs.BackLowColor = Color.LightBlue
    End Sub

    Private Sub GreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GreenToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Green is stored as "255,0,128,0"; the steps are the same as for light blue.
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & Color.Green.R & "," & Color.Green.G & "," & Color.Green.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & Color.Green.R & "," & Color.Green.G & "," & Color.Green.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & Color.Green.R & "," & Color.Green.G & "," & Color.Green.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & Color.Green.R & "," & Color.Green.G & "," & Color.Green.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        LinkedBBTabs.BackHighColor = Color.Green
        LinkedBBTabs.BackLowColor = Color.Green
    End Sub

    Private Sub MagentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MagentaToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Magenta is stored as "255,255,0,255"; the steps are the same as for light blue.
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & Color.Magenta.R & "," & Color.Magenta.G & "," & Color.Magenta.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & Color.Magenta.R & "," & Color.Magenta.G & "," & Color.Magenta.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & Color.Magenta.R & "," & Color.Magenta.G & "," & Color.Magenta.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & Color.Magenta.R & "," & Color.Magenta.G & "," & Color.Magenta.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        LinkedBBTabs.BackHighColor = Color.Magenta
        LinkedBBTabs.BackLowColor = Color.Magenta
    End Sub

    Private Sub MangoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MangoToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Uses Color.Orange, stored as "255,255,165,0", and matches the orange check test in the
        ' drop-down handler.
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & Color.Orange.R & "," & Color.Orange.G & "," & Color.Orange.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & Color.Orange.R & "," & Color.Orange.G & "," & Color.Orange.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & Color.Orange.R & "," & Color.Orange.G & "," & Color.Orange.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & Color.Orange.R & "," & Color.Orange.G & "," & Color.Orange.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        LinkedBBTabs.BackHighColor = Color.Orange
        LinkedBBTabs.BackLowColor = Color.Orange
    End Sub

    Private Sub RedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Red is stored as "255,255,0,0"; the steps are the same as for light blue.
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & Color.Red.R & "," & Color.Red.G & "," & Color.Red.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & Color.Red.R & "," & Color.Red.G & "," & Color.Red.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & Color.Red.R & "," & Color.Red.G & "," & Color.Red.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & Color.Red.R & "," & Color.Red.G & "," & Color.Red.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        LinkedBBTabs.BackHighColor = Color.Red
        LinkedBBTabs.BackLowColor = Color.Red
    End Sub

    Private Sub BlueToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles BlueToolStripMenuItem.MouseEnter
        ' Preview only: the colour is set on the control without any registry write.
        LinkedBBTabs.BackHighColor = Color.LightBlue
        LinkedBBTabs.BackLowColor = Color.LightBlue
    End Sub
    Private Sub GreenToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles GreenToolStripMenuItem.MouseEnter
        LinkedBBTabs.BackHighColor = Color.Green
        LinkedBBTabs.BackLowColor = Color.Green
    End Sub
    Private Sub MagentaToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles MagentaToolStripMenuItem.MouseEnter
        LinkedBBTabs.BackHighColor = Color.Magenta
        LinkedBBTabs.BackLowColor = Color.Magenta
    End Sub
    Private Sub MangoToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles MangoToolStripMenuItem.MouseEnter
        LinkedBBTabs.BackHighColor = Color.Orange
        LinkedBBTabs.BackLowColor = Color.Orange
    End Sub
    Private Sub RedToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles RedToolStripMenuItem.MouseEnter
        LinkedBBTabs.BackHighColor = Color.Red
        LinkedBBTabs.BackLowColor = Color.Red
    End Sub
    ''' <summary>
    ''' One handler covers all five presets, and it undoes a preview through ResetColour on the
    ''' control instead of a cached value here.
    ''' </summary>
    Private Sub ColoursToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles BlueToolStripMenuItem.MouseLeave, GreenToolStripMenuItem.MouseLeave, MagentaToolStripMenuItem.MouseLeave, MangoToolStripMenuItem.MouseLeave, RedToolStripMenuItem.MouseLeave
        LinkedBBTabs.ResetColour()
    End Sub

    Private Sub DefaultSoftwareColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefaultSoftwareColourToolStripMenuItem.Click
        Dim rf As New SYVERELRegistryActions
        ' Stores the control's own default colour in the same "255,R,G,B" form, so any alpha that
        ' colour has is replaced by 255.
        rf.WriteRegistry(RegistryType, RegistryLocation, "TopColour", "255," & LinkedBBTabs.DefaultSoftwareColour.R & "," & LinkedBBTabs.DefaultSoftwareColour.G & "," & LinkedBBTabs.DefaultSoftwareColour.B)
        rf.WriteRegistry(RegistryType, RegistryLocation, "BottomColour", "255," & LinkedBBTabs.DefaultSoftwareColour.R & "," & LinkedBBTabs.DefaultSoftwareColour.G & "," & LinkedBBTabs.DefaultSoftwareColour.B)
        If UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Checked Then
            rf.WriteRegistry(0, "Software\Rennerex's Business", "TopColour", "255," & LinkedBBTabs.DefaultSoftwareColour.R & "," & LinkedBBTabs.DefaultSoftwareColour.G & "," & LinkedBBTabs.DefaultSoftwareColour.B)
            rf.WriteRegistry(0, "Software\Rennerex's Business", "BottomColour", "255," & LinkedBBTabs.DefaultSoftwareColour.R & "," & LinkedBBTabs.DefaultSoftwareColour.G & "," & LinkedBBTabs.DefaultSoftwareColour.B)
            rf.WriteRegistry(rf.RegistryType.CurrentUser, "Software\Rennerex's Business", "useColour", "True")
        End If
        ' Applies the default colour to both edges, which makes the drop-down check test mark this
        ' item.
        LinkedBBTabs.BackHighColor = LinkedBBTabs.DefaultSoftwareColour
        LinkedBBTabs.BackLowColor = LinkedBBTabs.DefaultSoftwareColour
    End Sub
    Private Sub DefaultSoftwareColourToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles DefaultSoftwareColourToolStripMenuItem.MouseEnter
        ' Preview only, undone by the MouseLeave handler below.
        LinkedBBTabs.BackHighColor = LinkedBBTabs.DefaultSoftwareColour
        LinkedBBTabs.BackLowColor = LinkedBBTabs.DefaultSoftwareColour
    End Sub
    Private Sub DefaultSoftwareColourToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles DefaultSoftwareColourToolStripMenuItem.MouseLeave
        ' Undoes the preview in the same way as the five colour presets.
        LinkedBBTabs.ResetColour()
    End Sub

End Class
