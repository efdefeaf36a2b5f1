' A user control that shows saved favourites as one tile per .bbfavourite file in a folder and
' lets the user step through that folder and its immediate subfolders. AddAllFavourites records
' the root and its subfolders in fList and displays the root. TempAddAll rebuilds the tiles and
' the URL list oP for one folder, and the next-folder button cycles through fList using fPos.
' Setting the Friend properties ItemIsMoved and LastClickedURL raises the public events, so code
' holding the panel, such as a tile given it as LinkedFavouritePanel, can report moves and clicks.
Imports ObneTor
Imports System.IO
Imports System.Windows.Forms

<System.ComponentModel.DefaultEvent("ItemIsClicked"), System.ComponentModel.Category("Rennerex's Business")> _
Public Class EVLEDEXFavouritesPanel

    Public Property FavFolder() As String
        Get
            Return mFavFolder
        End Get
        Set(ByVal value As String)
            mFavFolder = value
        End Set
    End Property


    Public Property SelectedFolder As String

    Public Property TileBorderStyle As System.Windows.Forms.BorderStyle

    Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical

    Public Property Sorted As Boolean = False

    Public Event FileIsMovedToFolder(ByVal FilePath As String)

    Public Event ItemIsClicked()

    Public Event AddToFavouriteButtonClicked()

    Public Event OpenFolderInTabsEvent(ByVal URL As String)

    Private mmSelected As EVLEDEXFavouriteTile

    ''' <summary>
    ''' The setter clears the BackgroundImage of the previously selected tile before storing the new
    ''' one. On the first assignment mmSelected is Nothing, and the exception that follows is
    ''' swallowed, so no null check is needed.
    ''' </summary>
    Friend Property mSelected() As EVLEDEXFavouriteTile
        Get
            Return mmSelected
        End Get
        Set(ByVal value As EVLEDEXFavouriteTile)
            Try
                mmSelected.BackgroundImage = Nothing

            Catch ex As Exception

            End Try
            mmSelected = value
        End Set
    End Property

    Public Property MoveToFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

    <System.ComponentModel.Browsable(False)> Public ReadOnly Property UpdatedFavourites As Boolean
        Get
            Return mUpdatedFavourites
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> Friend Property LastClickedTitle As String
        Get
            Return mLastClickedTitle
        End Get
        Set(ByVal value As String)
            mLastClickedTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this raises ItemIsClicked. Title, icon and location must be set before it, or
    ''' handlers reading them through the GetLast properties see the previous click's values.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Friend Property LastClickedURL As String
        Get
            Return mLastClickedURL
        End Get
        Set(ByVal value As String)
            mLastClickedURL = value
            RaiseEvent ItemIsClicked()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> Friend Property LastClickedIcon As System.Drawing.Icon
        Get
            Return mLastClickedIcon
        End Get
        Set(ByVal value As System.Drawing.Icon)
            mLastClickedIcon = value
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> Friend Property LastClickedFavouriteLocation As String
        Get
            Return mLastClickedFavouriteLocation
        End Get
        Set(ByVal value As String)
            mLastClickedFavouriteLocation = value
        End Set
    End Property


    <System.ComponentModel.Browsable(False)> Public ReadOnly Property GetLastIcon As System.Drawing.Icon
        Get
            Return mLastClickedIcon
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> Public ReadOnly Property GetLastTitle As String
        Get
            Return mLastClickedTitle
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> Public ReadOnly Property GetLastURL As String
        Get
            Return mLastClickedURL
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> Public ReadOnly Property GetLastFavLocation As String
        Get
            Return mLastClickedFavouriteLocation
        End Get
    End Property

    Private mLastClickedTitle As String

    Private mLastClickedURL As String
    Private mFavFolder As String
    Private mLastClickedIcon As System.Drawing.Icon

    Private mUpdatedFavourites As Boolean

    Private mLastClickedFavouriteLocation As String

    ''' <summary>
    ''' Stores the path and raises FileIsMovedToFolder with it on every assignment, even when the
    ''' same path is set again.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Friend Property ItemIsMoved As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
            RaiseEvent FileIsMovedToFolder(mPath)
        End Set
    End Property

    Private fList As New List(Of String)
    Private fPos As Integer

    Private mPath As String

    Private oP As New List(Of String)

    ''' <summary>
    ''' Returns the live list, not a copy. The next TempAddAll clears and refills it, so a caller
    ''' holding it sees the newly shown folder's URLs.
    ''' </summary>
    Public Function ReturnFavouritesURLList() As List(Of String)
        Return oP
    End Function

    ''' <summary>
    ''' Example: root R with subfolders A and B gives fList [R, A, B]. With fPos 0 the next-folder
    ''' button shows A, then B, then wraps back to R.
    ''' </summary>
    Public Sub AddAllFavourites(ByVal Folder As String)
        fList.Clear()

        FavFolder = Folder

        'Loop through the sub-folders and add them to the list of folders.

        TempAddAll(Folder)


        ' The root is stored at index 0 so that it matches fPos 0, the folder TempAddAll has just
        ' displayed.
        fList.Add(Folder)

        For Each afolder As String In My.Computer.FileSystem.GetDirectories(Folder)
            fList.Add(afolder)
        Next

        fPos = 0

        mUpdatedFavourites = True
    End Sub
    ''' <summary>
    ''' Clears the tiles and oP, then fills both only from the top-level .bbfavourite files of
    ''' Folder. It also sets SelectedFolder, so the folder link opens whichever folder is on show
    ''' rather than FavFolder.
    ''' </summary>
    Friend Sub TempAddAll(ByVal Folder As String)


        ContainerPanel.Controls.Clear()
        oP.Clear()

        SelectedFolder = Folder

        lnkFolderName.Text = My.Computer.FileSystem.GetDirectoryInfo(Folder).Name

        Dim mPaths As New List(Of String)

        For Each fav As String In My.Computer.FileSystem.GetFiles(Folder, FileIO.SearchOption.SearchTopLevelOnly, "*.bbfavourite")

            ' A VB local declared without an initializer inside a loop keeps its value between
            ' iterations. So tiles get bPos 1, 0, 1, 0 in turn, with the first tile getting 1.
            Dim bPos As Integer

            Dim ftile As New EVLEDEXFavouriteTile

            Dim bto As String = Nothing
            Dim bfn As String = Nothing
            Dim bic As System.Drawing.Image = Nothing
            Dim bfe As New BBEInternetFavouritesExtension

            Dim clr As System.Drawing.Color


            ' The title, URL, image and colour shown on the tile are whatever bto, bfn, bic and
            ' clr hold after this call. The URL also serves as the tile's Name and Tag.
            bfe.OpenFavourite(fav, bto, bfn, bic, clr, Nothing)

            If mPaths.IndexOf(bfn) > -1 Then
                My.Computer.FileSystem.DeleteFile(fav)

            Else


                ftile.Name = bfn
                ftile.picFavicon.Image = bic
                ftile.lblFavName.Text = bto
                ftile.URLLbl.Text = bfn
                ftile.AverageColour = clr

                ftile.FavLocation = fav
                ftile.Dock = DockStyle.Top

                ftile.LinkedFavouritePanel = Me
                ftile.Tag = bfn
                If bPos = 0 Then
                    bPos = 1
                Else
                    bPos = 0
                End If
                ftile.bPos = bPos

                ftile.BorderStyle = Me.TileBorderStyle

                ContainerPanel.Controls.Add(ftile)
                ' oP gets the URLs in the same order the tiles were added to ContainerPanel.
                oP.Add(bfn)
            End If


        Next


    End Sub

    Private Sub cmdNewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewFolder.Click


        ' The new folder is created under the root FavFolder, not SelectedFolder. AddAllFavourites
        ' then reloads from the root, rebuilding fList and resetting fPos to 0, so the view
        ' returns to the root.
        My.Computer.FileSystem.CreateDirectory(FavFolder & "\" & SYVERELDisplays.BBTextInputBox("Please insert a name for the folder", Me.ForeColor, Me.BackColor, "New folder", False, False, False, FormStartPosition.CenterScreen, ""))

        AddAllFavourites(FavFolder)

    End Sub

    Private Sub cmdNextFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextFolder.Click

        ' Wraps from the last index back to 0, making the folders a cycle.
        If fPos = fList.Count - 1 Then
            fPos = 0
        Else
            fPos += 1
        End If
        ' Calls TempAddAll rather than AddAllFavourites, so fList and fPos survive the switch.
        TempAddAll(fList.Item(fPos))

    End Sub

    Private Sub cmdAddToFavourites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToFavourites.Click
        RaiseEvent AddToFavouriteButtonClicked()
    End Sub

    Private Sub ContainerPanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContainerPanel.MouseEnter, Me.MouseEnter
        ' sender is late-bound here, and focus goes to whichever of the two raised MouseEnter: the
        ' inner panel or the control itself.
        sender.Focus()
    End Sub

    Private Sub cmdOpenFolderInTabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFolderInTabs.Click

        Dim openList As New List(Of String)

        ' Every child is cast to EVLEDEXFavouriteTile, so only tiles may be added to ContainerPanel.
        ' One event is raised per tile; opening is left to the handler.
        For Each tOption As EVLEDEXFavouriteTile In ContainerPanel.Controls
            RaiseEvent OpenFolderInTabsEvent(tOption.URLLbl.Text)
        Next

    End Sub

    Private Sub EVLEDEXFavouritesPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new ToolTip is created each time Load runs.
        Dim ToolTip1 As New ToolTip

        ToolTip1.SetToolTip(Me.cmdAddToFavourites, "Add to favourites in this folder")

        ToolTip1.SetToolTip(Me.cmdNewFolder, "Create a new favourites folder")
        ToolTip1.SetToolTip(Me.cmdNextFolder, "Go to the next folder in the favourites folder")
        ToolTip1.SetToolTip(Me.cmdOpenFolderInTabs, "Open all pages")
        ToolTip1.SetToolTip(Me.lnkFolderName, "Open this folder in Windows Explorer.")
    End Sub

    Private Sub lnkFolderName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkFolderName.Click
        ' Passing a folder path to Process.Start opens it through its shell association.
        Process.Start(SelectedFolder)
    End Sub

    Private Sub EvledexSearchBox1_SearchStarted(ByVal SearchTerms As String) Handles EvledexSearchBox1.SearchStarted


        For Each rControl As EVLEDEXFavouriteTile In ContainerPanel.Controls
            ' Matching is case-insensitive because LCase is applied to both sides, and a tile
            ' matches on either its title or its URL. An empty term matches every tile, since
            ' Contains("") is true, so all turn green. Tiles are only recoloured, never hidden.
            If LCase(rControl.lblFavName.Text).Contains(LCase(SearchTerms)) Or LCase(rControl.URLLbl.Text).Contains(LCase(SearchTerms)) Then
                rControl.BackColor = Color.Green
            Else
                rControl.BackColor = Color.Transparent
            End If
        Next

    End Sub
End Class
