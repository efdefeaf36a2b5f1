' A ListView-based file browser. Each load method (RefreshFiles, RefreshFilesByExt,
' RefreshFilesByChar) first calls Defaults, which records the location, clears items and groups,
' resets the shared ImageList and lists subfolders under a "Directories" group. It then adds one
' item per file, with the file's icon keyed by a running number. Every item keeps its full path in
' Name and "Dir" or "File" in Tag, and OpenSelection reads both on double-click or Enter. Copy
' gathers selected paths into cList, and Paste copies them into CurrentLocation. DirectoryChanged
' is raised by RefreshFiles and by the Alt+Left handler.
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class EVLEDEXFileCollector
    Inherits ListView


    ''' <summary>
    ''' When set, every load method writes the loaded location into its AddressLocation; when
    ''' Nothing, the control simply skips that step.
    ''' </summary>
    Public Property LinkedNavigationTextBox As EVLEDEXAddressBox

    ''' <summary>
    ''' One list is shared as the small, state and large image list; key "0" is the folder icon and
    ''' keys "1", "2" and so on are per-file icons rebuilt on each load.
    ''' </summary>
    Private WithEvents ImageList As New ImageList

    ''' <summary>
    ''' Holds full paths gathered by Copy until Paste; Copy appends without clearing, so repeated
    ''' copies accumulate and may hold duplicates.
    ''' </summary>
    Private cList As New List(Of String)

    Private mHidden As Boolean

    Private mCurrentLocation As String
    ''' <summary>
    ''' Set by Defaults at the start of every load; Refresh, UpDirectory, Paste and the Alt+Left
    ''' handler all work relative to it.
    ''' </summary>
    Private CurrentLocation As String


    ''' <summary>
    ''' A file in the list has been opened.
    ''' </summary>
    Public Event FileSelected(ByRef File As String)
    ''' <summary>
    ''' Raised by Alt+Left with the parent path; the control does not load that path itself, so a
    ''' handler has to navigate there.
    ''' </summary>
    Public Event GoingUp(ByVal UpDirectory As String)
    ''' <summary>
    ''' A directory has been opened while DoNotOpenDirectoriesFromBrowser is set.
    ''' </summary>
    Public Event DirectorySelected(ByRef Directory As String)
    ''' <summary>
    ''' The current directory has changed.
    ''' </summary>
    Public Event DirectoryChanged(ByRef Directory As String)

    ''' <summary>
    ''' Entries are compared exactly with FileInfo.Extension, dot and case included: ".txt" matches
    ''' "a.txt" but not "a.TXT". An empty list shows every file, and only RefreshFiles applies it.
    ''' </summary>
    Public Property Filters As New List(Of String)


    Public Property DoNotOpenDirectoriesFromBrowser As Boolean


    ''' <summary>
    ''' Read only by RefreshFiles; the grouping loaders list hidden files regardless of this
    ''' setting.
    ''' </summary>
    Public Property ShowHiddenFiles As Boolean
        Get
            Return mHidden
        End Get
        Set(value As Boolean)
            mHidden = value
        End Set
    End Property

#Region "Functions"
    ''' <summary>
    ''' Opens the selected items: directories are browsed into (or reported through DirectorySelected), files are reported through FileSelected.
    ''' </summary>
    Public Sub OpenSelection()
        For Each li As ListViewItem In SelectedItems

            ' The loaders set Tag to "Dir" or "File" and Name to the full path, so the events and
            ' RefreshFiles receive full paths.
            If li.Tag = "Dir" Then
                If DoNotOpenDirectoriesFromBrowser Then
                    RaiseEvent DirectorySelected(li.Name)
                Else

                    ' Passes the current Filters, so browsing into a folder keeps the same
                    ' extension filter.
                    RefreshFiles(li.Name, Filters)

                End If

            Else

                RaiseEvent FileSelected(li.Name)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Move the file collector back to the directory above its current location.
    ''' </summary>
    Public Sub UpDirectory()
        ' Reloads through RefreshFiles with the current Filters, so any grouping by extension or
        ' first letter is replaced by the single "Files" group. A drive root has no parent and stays.
        Dim Parent As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(CurrentLocation).Parent
        If Parent IsNot Nothing Then RefreshFiles(Parent.FullName, Filters)
    End Sub

    ''' <summary>
    ''' Must run first in every load, because it records the location, empties Groups and Items and
    ''' leaves the ImageList holding only the folder icon before file icons are added.
    ''' </summary>
    Private Sub Defaults(ByVal Location As String)

        ' Assigned before any listing, so if GetDirectories then throws, the control still points
        ' at the new location.
        CurrentLocation = Location

        Me.Groups.Clear()
        Me.Items.Clear()

        Me.SmallImageList = ImageList
        StateImageList = ImageList
        Me.LargeImageList = ImageList

        ImageList.ColorDepth = ColorDepth.Depth32Bit
        ' The 32x32 size applies to every view mode, since all of them share this one list.
        ImageList.ImageSize = New Size(32, 32)


        ImageList.Images.Clear()
        ImageList.Images.Add("0", My.Resources.Folder)

        Me.ShowGroups = True

        Dim NewGroup As New ListViewGroup
        NewGroup.Name = "Directories"
        NewGroup.Header = "Directories"

        Me.Groups.Add(NewGroup)

        ' Each folder gets the shared "0" icon, its full path as Name and its bare name as text;
        ' for example, "C:\Data\Logs" shows as "Logs".
        For Each dir As String In My.Computer.FileSystem.GetDirectories(Location)
            Dim NewItem As New ListViewItem
            NewItem.Name = dir
            NewItem.Text = My.Computer.FileSystem.GetDirectoryInfo(dir).Name
            NewItem.Tag = "Dir"
            NewItem.ImageKey = "0"
            NewItem.Group = NewGroup
            Items.Add(NewItem)


        Next



    End Sub

#End Region
    ''' <summary>
    ''' Double-click and Enter both open every selected item.
    ''' </summary>
    Private Sub DoubleClicked() Handles Me.MouseDoubleClick
        OpenSelection()
    End Sub

    Private Sub EvledexFileCollector1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.Enter Then
            OpenSelection()
        End If

    End Sub




    ''' <summary>
    ''' Reloads CurrentLocation with the current Filters, which replaces any grouping by extension
    ''' or first letter with the single "Files" group.
    ''' </summary>
    Public Sub Refresh()
        RefreshFiles(CurrentLocation, Filters)

    End Sub

    Public Sub RefreshFiles(ByVal Location As String, ByVal FiltersIn As List(Of String))


        ' The list passed in replaces Filters, so later calls to Refresh and OpenSelection reuse
        ' it.
        Filters = FiltersIn

        Me.Defaults(Location)


        ' Icon keys start at 1 because "0" is taken by the folder icon.
        Dim Index As Integer = 1

        ImageList.Images.Clear()


        ImageList.Images.Add("0", My.Resources.Folder)

        Dim BBClass As New SYVERELSpecialisedFunctions

        Dim NewGroup As New ListViewGroup

        NewGroup.Header = "Files"
        NewGroup.Name = "Files"



        For Each f As String In My.Computer.FileSystem.GetFiles(Location)


            Dim NewItem As New ListViewItem
            ' The Integer Index is converted to a string key; for example, the third file gets
            ' "3". Index advances for every file, even filtered ones, so keys follow file order
            ' rather than the items shown.
            ImageList.Images.Add(Index, SYVERELSpecialisedFunctions.IconFromFilePath(f))
            NewItem.ImageKey = Index

            Dim FI As FileInfo = My.Computer.FileSystem.GetFileInfo(f)
            NewItem.Text = FI.Name
            NewItem.Tag = "File"
            NewItem.Group = NewGroup
            NewItem.Name = f

            ' Hidden files appear only when ShowHiddenFiles is True, and even then they must still
            ' pass the extension filter.
            If (FI.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                If ShowHiddenFiles Then
                    If Filters.Count = 0 Then

                        Me.Items.Add(NewItem)
                    Else

                        If Not (Filters.IndexOf(FI.Extension) = -1) Then
                            Me.Items.Add(NewItem)

                        End If

                    End If
                End If
            Else
                If Filters.Count = 0 Then

                    Me.Items.Add(NewItem)
                Else

                    If Not (Filters.IndexOf(FI.Extension) = -1) Then
                        Me.Items.Add(NewItem)

                    End If

                End If
            End If

            Index += 1
        Next

        Me.Groups.Add(NewGroup)


        If LinkedNavigationTextBox Is Nothing Then

        Else
            LinkedNavigationTextBox.AddressLocation = Location

        End If

        ' Raised only after the items and the linked address box have been updated.
        RaiseEvent DirectoryChanged(Location)

    End Sub

    ''' <summary>
    ''' Groups files by lower-cased extension. It applies no Filters, shows hidden files and does
    ''' not raise DirectoryChanged; any exception is reported in a message box.
    ''' </summary>
    Public Sub RefreshFilesByExt(ByVal Location As String)

        Try
            Me.Defaults(Location)


            Dim exts As New List(Of String)
            Dim files As New List(Of String)

            Dim Index As Integer = 1

            Dim BBClass As New SYVERELSpecialisedFunctions

            For Each f As String In My.Computer.FileSystem.GetFiles(Location)
                files.Add(f)

                Dim FI As FileInfo = My.Computer.FileSystem.GetFileInfo(f)

                ' Lower-casing merges "a.TXT" and "b.txt" into one ".txt" group; files without an
                ' extension share a group whose name is the empty extension.
                If exts.IndexOf(LCase(FI.Extension)) = -1 Then
                    exts.Add(LCase(FI.Extension))
                End If

            Next

            ' All groups are created before the second pass, because that pass looks each group up
            ' by name.
            For Each ext As String In exts
                Dim NewGroup As New ListViewGroup
                NewGroup.Header = ext
                NewGroup.Name = ext

                Me.Groups.Add(NewGroup)

            Next

            For Each file As String In files
                Dim NewItem As New ListViewItem

                ImageList.Images.Add(Index, SYVERELSpecialisedFunctions.IconFromFilePath(file))
                NewItem.ImageKey = Index
                Index += 1



                Dim FI As FileInfo = My.Computer.FileSystem.GetFileInfo(file)

                NewItem.Name = file

                NewItem.Text = FI.Name
                ' Indexes Groups by name, using the same lower-cased key that the group was
                ' created with.
                NewItem.Group = Me.Groups(LCase(FI.Extension))
                NewItem.Tag = "File"
                Me.Items.Add(NewItem)


            Next


            If LinkedNavigationTextBox Is Nothing Then

            Else
                LinkedNavigationTextBox.AddressLocation = Location

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works like RefreshFilesByExt, but groups files by the upper-cased first character of their
    ''' name.
    ''' </summary>
    Public Sub RefreshFilesByChar(ByVal Location As String)

        Try
            Me.Defaults(Location)

            Dim Chars As New List(Of String)
            Dim Files As New List(Of String)

            Dim i As Integer = 1

            Dim BBClass As New SYVERELSpecialisedFunctions

            For Each File As String In My.Computer.FileSystem.GetFiles(Location)
                Dim FI As FileInfo = My.Computer.FileSystem.GetFileInfo(File)

                Files.Add(File)

                ' For example, "apple.doc" and "Alpha.txt" both land in group "A".
                If Chars.IndexOf(UCase(FI.Name(0))) = -1 Then
                    Chars.Add(UCase(FI.Name(0)))
                End If
            Next
            For Each Character As String In Chars
                Dim NewGroup As New ListViewGroup()
                NewGroup.Header = Character

                NewGroup.Name = Character

                Me.Groups.Add(NewGroup)

            Next
            For Each File As String In Files
                Dim NewItem As New ListViewItem

                ImageList.Images.Add(i, SYVERELSpecialisedFunctions.IconFromFilePath(File))
                NewItem.ImageKey = i
                i += 1



                Dim FI As FileInfo = My.Computer.FileSystem.GetFileInfo(File)

                NewItem.Name = File

                NewItem.Text = FI.Name


                ' Uses the same upper-casing as above, so each file finds the group created for
                ' it.
                NewItem.Group = Me.Groups(UCase(FI.Name(0)))
                NewItem.Tag = "File"
                Me.Items.Add(NewItem)


            Next


            If LinkedNavigationTextBox Is Nothing Then

            Else
                LinkedNavigationTextBox.AddressLocation = Location

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Stores paths only; no file is read until Paste.
    ''' </summary>
    Public Sub Copy()
        For Each Li As ListViewItem In SelectedItems
            cList.Add(Li.Name)

        Next
    End Sub
    ''' <summary>
    ''' Copies each collected file or folder into CurrentLocation under the same name. If a copy
    ''' throws, for example because the target already exists, the list is not cleared.
    ''' </summary>
    Public Sub Paste()
        For Each iTem As String In cList
            If My.Computer.FileSystem.DirectoryExists(iTem) Then
                ' The target is CurrentLocation plus the source's own name; for example,
                ' "C:\A\Docs" pasted while in "D:\B" becomes "D:\B\Docs".
                My.Computer.FileSystem.CopyDirectory(iTem, CurrentLocation + "\" + My.Computer.FileSystem.GetDirectoryInfo(iTem).Name)
            Else
                My.Computer.FileSystem.CopyFile(iTem, CurrentLocation + "\" + My.Computer.FileSystem.GetFileInfo(iTem).Name)
            End If
        Next

        cList.Clear()
    End Sub

    ''' <summary>
    ''' Runs on KeyUp alongside the Enter handler and acts only on Alt+Left when the current
    ''' location has a parent. DirectoryChanged carries the unchanged CurrentLocation, since the
    ''' control itself does not move.
    ''' </summary>
    Private Sub MeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Left Then
            If My.Computer.Keyboard.AltKeyDown = True AndAlso My.Computer.FileSystem.GetDirectoryInfo(CurrentLocation).Parent IsNot Nothing Then

                RaiseEvent GoingUp(My.Computer.FileSystem.GetDirectoryInfo(CurrentLocation).Parent.FullName)

                RaiseEvent DirectoryChanged(CurrentLocation)
            End If

        End If
    End Sub

    Private Sub EVLEDEXFileCollector_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter

        ' Taking focus on hover lets the key handlers receive Enter and Alt+Left without a click
        ' first.
        sender.Focus()

    End Sub
End Class
