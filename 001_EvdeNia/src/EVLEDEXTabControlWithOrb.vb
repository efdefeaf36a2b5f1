Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' The tab strip every window of the suite is built on. Each tab hosts a Form, shown inside the
''' control as soon as it is added; closing a tab closes its form (which may cancel). The orb at the
''' start of the strip raises OrbClicked and opens the orb menu (open, preferences, the Style menu
''' and the caller's DropDownItemList); the buttons at the end of the strip open a document, show the
''' preferences and add a tab.
''' </summary>
Public Class EVLEDEXTabControlWithOrb

#Region "Types"
    Public Enum TabAlignment
        Top
        Bottom
    End Enum

    ''' <summary>The weight of the line under the tabs.</summary>
    Public Enum Weight
        None = 0
        One = 1
        Two = 2
        Medium = 3
        Heavy = 4
    End Enum

    Public Enum FlowDirection
        LeftToRight
        RightToLeft
    End Enum

    ''' <summary>
    ''' The themes of the Style menu, by the number it stores ("0" to "6"); Current is the theme
    ''' file in ThemeCustomFilename.
    ''' </summary>
    Public Enum ThemeType
        GoingGreenTheme = 0
        BlackStyleTheme = 1
        BlueSweepTheme = 2
        PreciousPurpleTheme = 3
        GlassTheme = 4
        WebsiteTheme = 5
        BBGold = 6
        Current = 7
    End Enum

    ''' <summary>The tabs of the control.</summary>
    Public Class TabPageCollection
        Implements IEnumerable(Of EVLEDEXTabPage)

        Private ReadOnly Owner As EVLEDEXTabControlWithOrb
        Friend ReadOnly Pages As New List(Of EVLEDEXTabPage)

        Friend Sub New(ByVal Owner As EVLEDEXTabControlWithOrb)
            Me.Owner = Owner
        End Sub

        ''' <summary>Adds a tab showing the form and selects it.</summary>
        Public Function Add(ByVal Form As Form) As EVLEDEXTabPage
            Return Add(Form, Color.Empty, Color.Empty, Color.Empty, Color.Empty, False, Color.Empty, Color.Empty, True, 0, Nothing, Nothing)
        End Function

        ''' <summary>Adds a tab showing the form, with its own colours, and selects it.</summary>
        Public Function Add(ByVal Form As Form, ByVal BackHighColor As Color, ByVal BackLowColor As Color, ByVal BackHighColorDisabled As Color,
                            ByVal BackLowColorDisabled As Color, ByVal BoldText As Boolean, ByVal ForeColor As Color, ByVal ForeColorDisabled As Color,
                            ByVal CloseButtonVisible As Boolean, ByVal ImageIndex As Integer, ByVal Icon As Image, ByVal BackgroundImage As Image) As EVLEDEXTabPage
            Dim page As New EVLEDEXTabPage(Owner, Form)
            page.BackHighColor = BackHighColor
            page.BackLowColor = BackLowColor
            page.BackHighColorDisabled = BackHighColorDisabled
            page.BackLowColorDisabled = BackLowColorDisabled
            page.BoldText = BoldText
            page.ForeColor = ForeColor
            page.ForeColorDisabled = ForeColorDisabled
            page.CloseButtonVisible = CloseButtonVisible
            page.ImageIndex = ImageIndex
            page.Icon = Icon
            page.BackgroundImage = BackgroundImage
            Pages.Add(page)
            Owner.HostForm(page)
            page.Select()
            Return page
        End Function

        ''' <summary>Closes every tab's form and removes the tabs.</summary>
        Public Sub Clear()
            For Each page As EVLEDEXTabPage In Pages.ToArray
                Owner.RemovePage(page)
                page.Form.Dispose()
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Pages.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As EVLEDEXTabPage
            Get
                Return Pages(Index)
            End Get
        End Property

        ''' <summary>The tab that shows the form, or Nothing.</summary>
        Default Public ReadOnly Property Item(ByVal Form As Form) As EVLEDEXTabPage
            Get
                Return Pages.FirstOrDefault(Function(p) p.Form Is Form)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of EVLEDEXTabPage) Implements IEnumerable(Of EVLEDEXTabPage).GetEnumerator
            Return Pages.ToList.GetEnumerator
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
#End Region

#Region "Events"
    Public Event OrbClicked(ByVal e As MouseEventArgs)
    Public Event Tabs_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event DocumentRequestingOpenNewTab(ByVal Filename As String)
    Public Event OpenDocumentButtonClicked()
    Public Event PreferrencesButtonClicked()
    Public Event SelectedIndexChanged()
#End Region

#Region "Fields"
    Private ReadOnly mTabPages As TabPageCollection
    Private mSelected As EVLEDEXTabPage
    Private mAlignment As TabAlignment = TabAlignment.Top
    Private mBackHighColor As Color = Color.FromArgb(255, 80, 80, 80)
    Private mBackLowColor As Color = Color.FromArgb(255, 30, 30, 30)
    Private mStyleForm As PRILANEXControlForm
    Private mHot As Object
    Private ReadOnly StripButtons As New List(Of KeyValuePair(Of String, Rectangle))
#End Region

    Public Sub New()
        mTabPages = New TabPageCollection(Me)
        InitializeComponent()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

#Region "Properties"
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property TabPages As TabPageCollection
        Get
            Return mTabPages
        End Get
    End Property

    ''' <summary>The form of the selected tab, or Nothing.</summary>
    <Browsable(False)> Public ReadOnly Property SelectedForm As Form
        Get
            Return If(mSelected Is Nothing, Nothing, mSelected.Form)
        End Get
    End Property

    <Browsable(False)> Public ReadOnly Property SelectedTab As EVLEDEXTabPage
        Get
            Return mSelected
        End Get
    End Property

    Public Property Alignment As TabAlignment
        Get
            Return mAlignment
        End Get
        Set(ByVal value As TabAlignment)
            mAlignment = value
            StripPanel.Dock = If(value = TabAlignment.Bottom, DockStyle.Bottom, DockStyle.Top)
        End Set
    End Property

    ''' <summary>The top colour of the strip's gradient.</summary>
    Public Property BackHighColor As Color
        Get
            Return mBackHighColor
        End Get
        Set(ByVal value As Color)
            mBackHighColor = value
            StripPanel.Invalidate()
        End Set
    End Property

    ''' <summary>The bottom colour of the strip's gradient.</summary>
    Public Property BackLowColor As Color
        Get
            Return mBackLowColor
        End Get
        Set(ByVal value As Color)
            mBackLowColor = value
            StripPanel.Invalidate()
        End Set
    End Property

    ''' <summary>The colour the program is known by; ResetColour goes back to it.</summary>
    Public Property DefaultSoftwareColour As Color = Color.White
    Public Property ForeColorDisabled As Color = Color.Gray
    Public Property TabBackHighColor As Color = Color.FromArgb(255, 120, 120, 120)
    Public Property TabBackLowColor As Color = Color.FromArgb(255, 60, 60, 60)
    Public Property TabBackHighAlpha As Integer = 255
    Public Property TabPingColor As Color = Color.FromArgb(255, 228, 194, 100)
    Public Property PingSpeed As Single = 500
    Public Property TabMinimumWidth As Integer = 120
    Public Property TabOffset As Integer = 1
    Public Property LeftOffset As Integer = 3
    Public Property TabsDirection As FlowDirection = FlowDirection.LeftToRight
    Public Property TabBorderEnhanceWeight As Weight = Weight.One
    Public Property TabSpecification As String = "Document"
    Public Property TabApplicationWebsite As String
    Public Property TabControlIcon As Image
    ''' <summary>The size of a tab's icon; an empty size draws it at 16 x 16.</summary>
    Public Property TabIconSize As Size
    Public Property TabCloseButtonImage As Image
    Public Property TabCloseButtonImageDisabled As Image
    Public Property TabCloseButtonImageHot As Image
    Public Property FontBoldOnSelect As Boolean
    Public Property SmoothingMode As SmoothingMode = SmoothingMode.HighQuality
    Public Property TopSeparator As Boolean
    Public Property DropDownFont As Font
    ''' <summary>Items shown in the orb menu beside the default ones.</summary>
    Public Property DropDownItemList As ContextMenuStrip
    Public Property MenuRenderer As ToolStripRenderer
    Public Property AddDefaultContextItemsBefore As Boolean = True
    Public Property AddDefaultContextItemsAfter As Boolean = True
    Public Property AddRecentAndFavouritesToMenu As Boolean
    Public Property DefaultOrbMenu As Boolean = True
    Public Property OrbImage As Image
    Public Property OrbTooltip As String
    Public Property OrbVisible As Boolean = True
    Public Property OrbWidth As Integer = 28
    Public Property OrbGlowOnHover As Boolean
    Public Property UseCircularOrb As Boolean
    Public Property ShowAddNewBrowserButton As Boolean
    Public Property DelayDrag As Boolean
    Public Property DeleteTabsMode As Boolean
    Public Property UseDragOnBar As Boolean
    ''' <summary>The window whose title follows the selected tab (see SetFormTextAutomatically).</summary>
    Public Property LinkedForm As Form
    Public Property LinkedEVLEDEXTopBar As EVLEDEXTopBar
    Public Property LinkedEVLEDEXBottomBar As EVLEDEXBottomBar
    Public Property LinkedGlassControl1 As Control
    Public Property LinkedTopBar As Control
    Public Property SetFormTextAutomatically As Boolean
    Public Property SetBackLowColorWithTheme As Boolean
    ''' <summary>The registry key (under HKEY_CURRENT_USER) that holds the program's theme and colours.</summary>
    Public Property RegistryLocation As String
    Public Property UseThemes As Boolean
    Public Property Theme As ThemeType = ThemeType.Current
    Public Property ThemeCustomFilename As String
    ''' <summary>Where the website theme (.bbt) is downloaded from.</summary>
    Public Property WebsiteForThemeDownload As String
    ''' <summary>Use the theme shared by all the suite's programs where one is set.</summary>
    Public Property UseGenericBBTheme As Boolean
    Public Property OverrideTheme As Boolean
    Public Property UseCustomColours As Boolean
    Public Property UseInvertColourOnDropDownButtonOnGlassTheme As Boolean
#End Region

#Region "Tabs"
    ''' <summary>Shows a tab's form inside the control at once.</summary>
    Friend Sub HostForm(ByVal Page As EVLEDEXTabPage)
        Dim f As Form = Page.Form
        f.TopLevel = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ContentPanel.Controls.Add(f)
        AddHandler f.FormClosed, AddressOf HostedFormClosed
        AddHandler f.TextChanged, Sub() StripPanel.Invalidate()
        f.Show()
    End Sub

    Private Sub HostedFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Dim page As EVLEDEXTabPage = mTabPages(CType(sender, Form))
        If page IsNot Nothing Then RemovePage(page)
    End Sub

    Friend Sub RemovePage(ByVal Page As EVLEDEXTabPage)
        Dim index As Integer = mTabPages.Pages.IndexOf(Page)
        If index < 0 Then Exit Sub
        RemoveHandler Page.Form.FormClosed, AddressOf HostedFormClosed
        mTabPages.Pages.RemoveAt(index)
        ContentPanel.Controls.Remove(Page.Form)
        If mSelected Is Page Then
            mSelected = Nothing
            If mTabPages.Count > 0 Then mTabPages(Math.Min(index, mTabPages.Count - 1)).Select()
        End If
        StripPanel.Invalidate()
    End Sub

    Friend Sub SelectPage(ByVal Page As EVLEDEXTabPage)
        mSelected = Page
        Page.Form.BringToFront()
        Page.Form.Visible = True
        For Each other As EVLEDEXTabPage In mTabPages.Pages
            If other IsNot Page Then other.Form.Visible = False
        Next
        If SetFormTextAutomatically AndAlso LinkedForm IsNot Nothing Then LinkedForm.Text = Page.Form.Text
        StripPanel.Invalidate()
        RaiseEvent SelectedIndexChanged()
    End Sub

    ''' <summary>Closes a tab by closing its form; the form may refuse.</summary>
    Public Sub CloseTab(ByVal Page As EVLEDEXTabPage)
        Page.Form.Close()
    End Sub

    Friend Sub StartPing(ByVal Page As EVLEDEXTabPage)
        Page.PingUntil = Date.Now.AddMilliseconds(PingSpeed)
        PingTimer.Start()
        StripPanel.Invalidate()
    End Sub

    Private Sub PingTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles PingTimer.Tick
        If Not mTabPages.Pages.Any(Function(p) p.PingUntil > Date.Now) Then PingTimer.Stop()
        StripPanel.Invalidate()
    End Sub
#End Region

#Region "Themes"
    ''' <summary>
    ''' Chooses the theme from what the Style menu stores: a theme number ("0" to "6") or the path of
    ''' a .bbt theme file.
    ''' </summary>
    Public Sub SetThemeProperty(ByVal Value As Object)
        Dim text As String = If(Value Is Nothing, "", CStr(Value))
        Dim number As Integer
        If Integer.TryParse(text, number) AndAlso [Enum].IsDefined(GetType(ThemeType), number) Then
            Theme = CType(number, ThemeType)
        ElseIf text <> "" Then
            ThemeCustomFilename = text
            Theme = ThemeType.Current
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen theme to the strip and the linked bars. A preview (Preview True) changes
    ''' nothing but what is shown.
    ''' </summary>
    Public Sub ReloadTheme(ByVal Preview As Boolean)
        Select Case Theme
            Case ThemeType.GoingGreenTheme : SetColours(Color.FromArgb(255, 144, 238, 144), Color.FromArgb(255, 0, 100, 0))
            Case ThemeType.BlackStyleTheme : SetColours(Color.FromArgb(255, 64, 64, 64), Color.Black)
            Case ThemeType.BlueSweepTheme : SetColours(Color.FromArgb(255, 173, 216, 230), Color.FromArgb(255, 0, 0, 139))
            Case ThemeType.PreciousPurpleTheme : SetColours(Color.FromArgb(255, 216, 191, 216), Color.FromArgb(255, 75, 0, 130))
            Case ThemeType.GlassTheme : SetColours(Color.FromArgb(255, 220, 220, 220), Color.FromArgb(255, 170, 170, 170))
            Case ThemeType.BBGold : SetColours(Color.FromArgb(255, 255, 215, 0), Color.FromArgb(255, 184, 134, 11))
            Case ThemeType.WebsiteTheme
                Try
                    Dim downloaded As String = IO.Path.Combine(IO.Path.GetTempPath, "WebsiteTheme.bbt")
                    Using client As New Net.WebClient
                        client.DownloadFile(WebsiteForThemeDownload, downloaded)
                    End Using
                    ApplyThemeFile(downloaded)
                Catch ex As Exception
                End Try
            Case ThemeType.Current
                If ThemeCustomFilename <> Nothing AndAlso IO.File.Exists(ThemeCustomFilename) Then ApplyThemeFile(ThemeCustomFilename)
        End Select
    End Sub

    Private Sub SetColours(ByVal High As Color, ByVal Low As Color)
        BackHighColor = High
        BackLowColor = Low
    End Sub

    ''' <summary>Applies a .bbt theme: the strip's colours and the linked bars' backgrounds.</summary>
    Private Sub ApplyThemeFile(ByVal Filename As String)
        Dim name As String = Nothing, top As Image = Nothing, bottom As Image = Nothing
        Dim fore, hover, back, topColour, bottomColour As Color, layout As ImageLayout
        Dim file As New BBEThemeFileSerial
        file.OpenThemeFile(Filename, name, top, bottom, fore, hover, back, layout, topColour, bottomColour)
        SetColours(topColour, bottomColour)
        If fore <> Color.Empty Then ForeColor = fore
        If LinkedEVLEDEXTopBar IsNot Nothing AndAlso top IsNot Nothing Then
            LinkedEVLEDEXTopBar.BackgroundImage = top
            LinkedEVLEDEXTopBar.BackgroundImageLayout = layout
        End If
        If LinkedEVLEDEXBottomBar IsNot Nothing AndAlso bottom IsNot Nothing Then
            LinkedEVLEDEXBottomBar.BackgroundImage = bottom
            LinkedEVLEDEXBottomBar.BackgroundImageLayout = layout
        End If
    End Sub

    ''' <summary>Goes back to the program's own colour.</summary>
    Public Sub ResetColour()
        SetColours(DefaultSoftwareColour, DefaultSoftwareColour)
    End Sub

    ''' <summary>The Style menu of the control (001 PRILANEXControlForm), linked to this control.</summary>
    Private Function StyleForm() As PRILANEXControlForm
        If mStyleForm Is Nothing Then
            mStyleForm = New PRILANEXControlForm
            mStyleForm.LinkedBBTabs = Me
            mStyleForm.RegistryLocation = RegistryLocation
            mStyleForm.RegistryType = SYVERELRegistryActions.RegistryType.CurrentUser
        End If
        Return mStyleForm
    End Function

    ''' <summary>Applies the stored theme and colours when the control is first shown.</summary>
    Private Sub EVLEDEXTabControlWithOrb_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If DesignMode OrElse RegistryLocation = Nothing Then Exit Sub
        Dim reg As New SYVERELRegistryActions
        If UseThemes Then
            Dim sharedTheme As Boolean = UseGenericBBTheme AndAlso reg.BooleanReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "useTheme")
            Dim stored As Object = reg.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, If(sharedTheme, "Software\Rennerex's Business", RegistryLocation), "Theme")
            If stored IsNot Nothing Then
                SetThemeProperty(stored)
                ReloadTheme(False)
            End If
        End If
        If UseCustomColours Then
            Dim top As Color = StoredColour(reg, "TopColour"), bottom As Color = StoredColour(reg, "BottomColour")
            If top <> Color.Empty Then BackHighColor = top
            If bottom <> Color.Empty Then BackLowColor = bottom
        End If
    End Sub

    ''' <summary>A colour the Style menu stored as "alpha,R,G,B", or Color.Empty.</summary>
    Private Function StoredColour(ByVal Reg As SYVERELRegistryActions, ByVal Name As String) As Color
        Dim parts As String() = CStr(Reg.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, Name) & "").Split(","c)
        If parts.Length <> 4 Then Return Color.Empty
        Return Color.FromArgb(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)), CInt(parts(3)))
    End Function
#End Region

#Region "Orb menu"
    ''' <summary>The orb menu: the caller's DropDownItemList (or the control's own) with the default items.</summary>
    Private Function OrbMenu() As ContextMenuStrip
        Dim menu As ContextMenuStrip = If(DropDownItemList, OwnMenu)
        If MenuRenderer IsNot Nothing Then menu.Renderer = MenuRenderer
        If DropDownFont IsNot Nothing Then menu.Font = DropDownFont
        If menu.Items.OfType(Of ToolStripItem).Any(Function(i) i.Name = "OrbOpenItem") Then Return menu
        If AddDefaultContextItemsBefore OrElse menu Is OwnMenu Then
            Dim open As New ToolStripMenuItem("Open " & TabSpecification & "...") With {.Name = "OrbOpenItem"}
            AddHandler open.Click, Sub() RaiseEvent OpenDocumentButtonClicked()
            Dim preferences As New ToolStripMenuItem("Preferences") With {.Name = "OrbPreferencesItem"}
            AddHandler preferences.Click, Sub() RaiseEvent PreferrencesButtonClicked()
            menu.Items.Insert(0, open)
            menu.Items.Insert(1, preferences)
        End If
        If (AddDefaultContextItemsAfter OrElse menu Is OwnMenu) AndAlso RegistryLocation <> Nothing Then
            menu.Items.Add(StyleForm().StyleToolStripMenuItem)
        End If
        Return menu
    End Function
#End Region

#Region "Drawing and mouse"
    Private ReadOnly Property OrbBounds As Rectangle
        Get
            If Not OrbVisible Then Return Rectangle.Empty
            Return New Rectangle(LeftOffset, 1, OrbWidth, StripPanel.Height - 2)
        End Get
    End Property

    ''' <summary>Lays out the buttons at the end of the strip and the tabs between.</summary>
    Private Sub LayoutStrip()
        StripButtons.Clear()
        Dim x As Integer = StripPanel.Width - 2
        Dim names As New List(Of String) From {"Open", "Options"}
        If ShowAddNewBrowserButton Then names.Insert(0, "+")
        For Each name As String In names
            Dim w As Integer = If(name = "+", 24, TextRenderer.MeasureText(name, Font).Width + 10)
            x -= w
            StripButtons.Add(New KeyValuePair(Of String, Rectangle)(name, New Rectangle(x, 3, w, StripPanel.Height - 6)))
        Next
        Dim left As Integer = LeftOffset + If(OrbVisible, OrbWidth + 4, 0)
        Dim count As Integer = Math.Max(1, mTabPages.Count)
        Dim width As Integer = Math.Max(60, Math.Min(TabMinimumWidth, (x - left - 4) \ count - TabOffset))
        Dim pages As List(Of EVLEDEXTabPage) = mTabPages.Pages.ToList
        If TabsDirection = FlowDirection.RightToLeft Then pages.Reverse()
        For Each page As EVLEDEXTabPage In pages
            page.Bounds = New Rectangle(left, 3, width, StripPanel.Height - 3)
            page.CloseBounds = If(page.CloseButtonVisible, New Rectangle(page.Bounds.Right - 18, page.Bounds.Top + (page.Bounds.Height - 14) \ 2, 14, 14), Rectangle.Empty)
            left += width + TabOffset
        Next
    End Sub

    Private Sub StripPanel_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles StripPanel.Paint
        LayoutStrip()
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode
        Dim area As Rectangle = StripPanel.ClientRectangle
        If area.Width <= 0 OrElse area.Height <= 0 Then Exit Sub
        Using back As New LinearGradientBrush(area, NotEmpty(BackHighColor, Color.DimGray), NotEmpty(BackLowColor, Color.Black), LinearGradientMode.Vertical)
            g.FillRectangle(back, area)
        End Using
        If OrbVisible Then
            Dim orb As Rectangle = OrbBounds
            If OrbImage IsNot Nothing Then
                g.DrawImage(OrbImage, orb)
            Else
                g.FillEllipse(Brushes.SteelBlue, orb.X + 2, orb.Y + 2, Math.Min(orb.Width, orb.Height) - 4, Math.Min(orb.Width, orb.Height) - 4)
            End If
            If mHot Is "orb" AndAlso OrbGlowOnHover Then g.DrawRectangle(Pens.Gold, orb.X, orb.Y, orb.Width - 1, orb.Height - 1)
        End If
        For Each page As EVLEDEXTabPage In mTabPages.Pages
            DrawTab(g, page)
        Next
        For Each button As KeyValuePair(Of String, Rectangle) In StripButtons
            If mHot Is CObj(button.Key) Then g.FillRectangle(New SolidBrush(Color.FromArgb(60, Color.White)), button.Value)
            TextRenderer.DrawText(g, button.Key, Font, button.Value, NotEmpty(ForeColor, Color.White), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Next
        If TabBorderEnhanceWeight <> Weight.None Then
            Using line As New Pen(TabBackHighColor, CInt(TabBorderEnhanceWeight))
                Dim y As Integer = If(Alignment = TabAlignment.Bottom, 0, area.Bottom - 1)
                g.DrawLine(line, 0, y, area.Right, y)
            End Using
        End If
    End Sub

    Private Shared Function NotEmpty(ByVal Colour As Color, ByVal Fallback As Color) As Color
        Return If(Colour = Color.Empty OrElse Colour.A = 0, Fallback, Colour)
    End Function

    Private Sub DrawTab(ByVal g As Graphics, ByVal page As EVLEDEXTabPage)
        Dim selected As Boolean = page Is mSelected
        Dim high As Color = If(selected, NotEmpty(page.BackHighColor, TabBackHighColor), NotEmpty(page.BackHighColorDisabled, TabBackLowColor))
        Dim low As Color = If(selected, NotEmpty(page.BackLowColor, TabBackLowColor), NotEmpty(page.BackLowColorDisabled, TabBackLowColor))
        If page.PingUntil > Date.Now Then high = TabPingColor : low = TabPingColor
        Dim r As Rectangle = page.Bounds
        Using fill As New LinearGradientBrush(r, Color.FromArgb(If(selected, 255, Math.Max(0, Math.Min(255, TabBackHighAlpha))), high), low, LinearGradientMode.Vertical)
            g.FillRectangle(fill, r)
        End Using
        g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width - 1, r.Height - 1)
        Dim textArea As New Rectangle(r.X + 4, r.Y, r.Width - 8 - If(page.CloseButtonVisible, 18, 0), r.Height)
        If page.Icon IsNot Nothing Then
            Dim iconSize As Size = If(TabIconSize.IsEmpty, New Size(16, 16), TabIconSize)
            g.DrawImage(page.Icon, r.X + 3, r.Y + (r.Height - iconSize.Height) \ 2, iconSize.Width, iconSize.Height)
            textArea = New Rectangle(textArea.X + iconSize.Width + 2, textArea.Y, textArea.Width - iconSize.Width - 2, textArea.Height)
        End If
        Dim fore As Color = If(selected, NotEmpty(page.ForeColor, NotEmpty(ForeColor, Color.White)), NotEmpty(page.ForeColorDisabled, ForeColorDisabled))
        Dim textFont As Font = If((FontBoldOnSelect AndAlso selected) OrElse page.BoldText, New Font(Font, FontStyle.Bold), Font)
        TextRenderer.DrawText(g, page.Form.Text, textFont, textArea, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.Left)
        If page.CloseButtonVisible Then
            Dim closeImage As Image = If(mHot Is page, TabCloseButtonImageHot, If(selected, TabCloseButtonImage, TabCloseButtonImageDisabled))
            If closeImage IsNot Nothing Then
                g.DrawImage(closeImage, page.CloseBounds)
            Else
                TextRenderer.DrawText(g, "x", Font, page.CloseBounds, fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End If
    End Sub

    ''' <summary>What is under a point of the strip: "orb", a button's name, a tab, or Nothing.</summary>
    Private Function HitTest(ByVal p As Point) As Object
        LayoutStrip()
        If OrbBounds.Contains(p) Then Return "orb"
        For Each button As KeyValuePair(Of String, Rectangle) In StripButtons
            If button.Value.Contains(p) Then Return button.Key
        Next
        Return mTabPages.Pages.FirstOrDefault(Function(t) t.Bounds.Contains(p))
    End Function

    Private Sub StripPanel_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles StripPanel.MouseClick
        Dim hit As Object = HitTest(e.Location)
        If TypeOf hit Is EVLEDEXTabPage Then
            Dim page As EVLEDEXTabPage = CType(hit, EVLEDEXTabPage)
            If page.CloseBounds.Contains(e.Location) OrElse e.Button = MouseButtons.Middle Then
                If page.CloseButtonVisible Then CloseTab(page)
            Else
                page.Select()
            End If
            Exit Sub
        End If
        Select Case CStr(hit)
            Case "orb"
                RaiseEvent OrbClicked(e)
                If DefaultOrbMenu Then OrbMenu().Show(StripPanel, New Point(OrbBounds.Left, OrbBounds.Bottom))
            Case "Open"
                RaiseEvent OpenDocumentButtonClicked()
            Case "Options"
                RaiseEvent PreferrencesButtonClicked()
            Case "+"
                RaiseEvent Tabs_DoubleClick(Me, EventArgs.Empty)
        End Select
    End Sub

    Private Sub StripPanel_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles StripPanel.MouseDoubleClick
        If HitTest(e.Location) Is Nothing Then RaiseEvent Tabs_DoubleClick(Me, EventArgs.Empty)
    End Sub

    Private Sub StripPanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles StripPanel.MouseMove
        Dim hit As Object = HitTest(e.Location)
        If hit IsNot mHot Then
            mHot = hit
            ToolTip1.SetToolTip(StripPanel, If(hit Is "orb", OrbTooltip, If(TypeOf hit Is EVLEDEXTabPage, CType(hit, EVLEDEXTabPage).Form.Text, Nothing)))
            StripPanel.Invalidate()
        End If
    End Sub

    Private Sub StripPanel_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles StripPanel.MouseLeave
        mHot = Nothing
        StripPanel.Invalidate()
    End Sub

    Private Sub StripPanel_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles StripPanel.Resize
        StripPanel.Invalidate()
    End Sub

    Private Sub StripPanel_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles StripPanel.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>Files dropped on the strip are handed to the program to open in new tabs.</summary>
    Private Sub StripPanel_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles StripPanel.DragDrop
        For Each file As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
            RaiseEvent DocumentRequestingOpenNewTab(file)
        Next
    End Sub
#End Region
End Class

''' <summary>
''' A tab of EVLEDEXTabControlWithOrb: the form it shows and how the tab is drawn.
''' </summary>
Public Class EVLEDEXTabPage
    Private ReadOnly Owner As EVLEDEXTabControlWithOrb
    Private mCloseButtonVisible As Boolean = True

    Friend Sub New(ByVal Owner As EVLEDEXTabControlWithOrb, ByVal Form As Form)
        Me.Owner = Owner
        Me.Form = Form
    End Sub

    ''' <summary>The form the tab shows.</summary>
    Public ReadOnly Property Form As Form
    Public Property Tag As Object
    Public Property BackHighColor As Color
    Public Property BackLowColor As Color
    Public Property BackHighColorDisabled As Color
    Public Property BackLowColorDisabled As Color
    Public Property ForeColor As Color
    Public Property ForeColorDisabled As Color
    Public Property BoldText As Boolean
    Public Property ImageIndex As Integer
    Public Property Icon As Image
    Public Property BackgroundImage As Image
    Friend Property Bounds As Rectangle
    Friend Property CloseBounds As Rectangle
    Friend Property PingUntil As Date

    Public Property CloseButtonVisible As Boolean
        Get
            Return mCloseButtonVisible
        End Get
        Set(ByVal value As Boolean)
            mCloseButtonVisible = value
            Owner.StripPanel.Invalidate()
        End Set
    End Property

    ''' <summary>Makes this the selected tab, showing its form.</summary>
    Public Sub [Select]()
        Owner.SelectPage(Me)
    End Sub

    ''' <summary>Flashes the tab in the control's TabPingColor to draw the eye to it.</summary>
    Public Sub SendPing()
        Owner.StartPing(Me)
    End Sub
End Class
