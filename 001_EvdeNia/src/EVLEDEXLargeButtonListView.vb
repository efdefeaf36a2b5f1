' A WinForms user control that shows a vertical list of tiles, each built from a
' SYVERELStructures.BBSLargeListViewItem and kept in step with it. The data items live in mItems
' and the tiles in ContainerPanel.Controls, and the code keeps the two index-aligned so that one
' index addresses both. Tiles report clicks and key presses back by setting EventHandled and
' selection through mSelected, and the control turns these into its own events or selection moves.
' The nested Items collection adds and removes entries by rebuilding every tile, then raises
' ItemAdded or ItemRemoved through the Revoker property.
Imports System.Drawing.Drawing2D

<System.ComponentModel.DefaultEvent("DoubleClick")> Public Class EVLEDEXLargeButtonListView

    Public Delegate Sub TopButtonClickedEventHandler()
    Public Delegate Sub ClickEventHandler()
    Public Delegate Sub DoubleClickEventHandler()
    Public Delegate Sub MouseClickEventHandler()
    Public Delegate Sub SelectedIndexChangedEventHandler()
    Public Delegate Sub ItemAddedEventHandler(ByVal Item As SYVERELStructures.BBSLargeListViewItem)
    Public Delegate Sub ItemRemovedEventHandler(ByVal Item As SYVERELStructures.BBSLargeListViewItem)

    ''' <summary>
    ''' Last event code a tile wrote through EventHandled.
    ''' </summary>
    Private mEvent As Integer
    ''' <summary>
    ''' Data items in the same order as the tiles in ContainerPanel.Controls. Friend so the nested
    ''' Items collection can reach it.
    ''' </summary>
    Friend mItems As New List(Of SYVERELStructures.BBSLargeListViewItem)
    Private mShowTitleLabel As Boolean = True
    Private mShowTopButton As Boolean = True
    Private mHoveredTile As EVLEDEXLargeButtonListViewItem
    ''' <summary>
    ''' Backing field for mSelected. It is Nothing until the first selection.
    ''' </summary>
    Private mmSelected As EVLEDEXLargeButtonListViewItem
    ''' <summary>
    ''' lRemovedItem and lAddedItem hold the item that Revoker passes to ItemRemoved or ItemAdded.
    ''' They must be set before Revoker is assigned.
    ''' </summary>
    Private lRemovedItem As New SYVERELStructures.BBSLargeListViewItem
    Private lAddedItem As New SYVERELStructures.BBSLargeListViewItem
    ''' <summary>
    ''' Gradient bitmap for the selected tile. It is built on the first selection at the control's
    ''' size at that moment, then reused for every later selection.
    ''' </summary>
    Dim bImage As Image

#Region "Properties"
    Dim mBasePanel As Panel = Nothing
    Property BasePanel As Panel
    Property TopButtonImage As Image
        Get
            Return cmdTopButton.Image
        End Get
        Set(value As Image)
            cmdTopButton.Image = value
        End Set
    End Property

    Friend Property HoveredTile() As EVLEDEXLargeButtonListViewItem
        Get
            Return mHoveredTile
        End Get
        Set(ByVal value As EVLEDEXLargeButtonListViewItem)
            ' Clears the hover background of the previously hovered tile, but not when that tile
            ' is the selected one, so the selection gradient stays. When no tile was hovered yet,
            ' the Nothing reference throws and the Catch skips the clearing.
            Try
                If mHoveredTile Is mSelected Then
                Else
                    mHoveredTile.BackgroundImage = Nothing
                End If
            Catch ex As Exception

            End Try
            mHoveredTile = value
        End Set
    End Property

    Friend Property mSelected() As EVLEDEXLargeButtonListViewItem
        Get
            Return mmSelected
        End Get
        Set(ByVal value As EVLEDEXLargeButtonListViewItem)
            ' Removes the gradient and hides the delete button on the outgoing tile. On the first
            ' selection mmSelected is Nothing and the Catch swallows the error.
            Try
                mmSelected.BackgroundImage = Nothing
                mmSelected.cmdDelete.Visible = False
            Catch ex As Exception

            End Try

            mmSelected = value

            ' The bitmap is only created when none exists, so later changes to SelectionColour1,
            ' SelectionColour2 or the control's size do not change it.
            If bImage Is Nothing Then
                bImage = New Bitmap(Me.Width, Me.Height)
                Dim g As Graphics = Graphics.FromImage(bImage)
                Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
                Using brush As New LinearGradientBrush(rect, SelectionColour1, SelectionColour2, LinearGradientMode.Horizontal)
                    g.FillRectangle(brush, rect)
                End Using
            End If

            value.BackgroundImage = bImage

        End Set
    End Property

    ''' <summary>
    ''' What a tile reports through EventHandled.
    ''' </summary>
    Public Enum EventHandlerNum
        DoubleClicked = 0
        clicked = 1
        selected = 2
        mouseclicked = 3
        keyup = 4
        keydown = 5
    End Enum

    ''' <summary>
    ''' Tiles set this to an EventHandlerNum value. Codes 0 to 3 raise the matching event, 4 and 5
    ''' move the selection, and any other value is stored with no effect.
    ''' </summary>
    Friend Property EventHandled() As Integer
        Get
            Return mEvent
        End Get
        Set(ByVal value As Integer)
            mEvent = value

            Select Case mEvent
                Case 0
                    RaiseEvent DoubleClick()
                Case 1
                    RaiseEvent Click()
                Case 2
                    RaiseEvent SelectedIndexChanged()
                Case 3
                    RaiseEvent MouseClick()
                Case 4
                    MoveUp()
                Case 5
                    MoveDown()
            End Select

        End Set
    End Property

    Property ImageSize As New Size(52, 44)

    <System.ComponentModel.Description("The text in the title label of the control. ")> _
    Property TitleLabelText() As String
        Get
            Return TitleLabel.Text
        End Get
        Set(ByVal value As String)
            TitleLabel.Text = value
        End Set
    End Property

    <System.ComponentModel.Description("Gets or sets the visibility of the title label")> _
    Property ShowTitleLabel As Boolean
        Get
            Return mShowTitleLabel
        End Get
        Set(value As Boolean)
            mShowTitleLabel = value
        End Set
    End Property

    <System.ComponentModel.Description("Gets or sets the title label font")> _
    Property TitleLabelFont As Font
        Get
            Return TitleLabel.Font
        End Get
        Set(value As Font)
            TitleLabel.Font = value
        End Set
    End Property

    Property ShowTopButton As Boolean
        Get
            Return mShowTopButton
        End Get
        Set(value As Boolean)
            mShowTopButton = value
        End Set
    End Property

    Property ItemBack As Color = Color.White
    Property ItemSizeMode As PictureBoxSizeMode
    ''' <summary>
    ''' SelectionColour1 and SelectionColour2 are the left and right ends of the horizontal
    ''' selection gradient. Both default to MenuHighlight, which gives a solid fill.
    ''' </summary>
    Property SelectionColour1 As Color = Color.FromKnownColor(KnownColor.MenuHighlight)
    Property SelectionColour2 As Color = Color.FromKnownColor(KnownColor.MenuHighlight)
    Property FontDescription As Font

    Property ShowDeleteButtonOnSelect As Boolean
    ''' <summary>
    ''' When True, new items go to the end of mItems and the back of the control order. When False,
    ''' both go to index 0.
    ''' </summary>
    Property UseInverseAdding As Boolean = False

    ''' <summary>
    ''' Add, Remove and Clear on this collection rebuild every tile through RefreshItems.
    ''' </summary>
    Property Items As New EVLEDEXLargeButtonListViewItems(Me)

    ''' <summary>
    ''' The getter always returns 1. Assigning 1 raises ItemAdded with lAddedItem, assigning 2
    ''' raises ItemRemoved with lRemovedItem, and other values do nothing.
    ''' </summary>
    Friend Property Revoker As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case 1
                    RaiseEvent ItemAdded(lAddedItem)
                Case 2
                    RaiseEvent ItemRemoved(lRemovedItem)
            End Select
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> Private Property AutoScroll As Boolean
    ''' <summary>
    ''' With inverse adding the control index is mirrored. For example, with 5 tiles and the
    ''' selection at control index 1, the result is 5 - 1 - 1 = 3. With no selection IndexOf gives
    ''' -1, so the result is -1, or Count when inverse adding is on.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> ReadOnly Property SelectedIndex As Integer
        Get
            If UseInverseAdding = True Then
                Return ContainerPanel.Controls.Count - 1 - ContainerPanel.Controls.IndexOf(mSelected)
            Else
                Return ContainerPanel.Controls.IndexOf(mSelected)
            End If
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Names are sorted ascending, then reversed and re-added in that order. Each name is matched
    ''' to the first item that carries it. Example: names B, A, C become C, B, A; without inverse
    ''' adding each is inserted at index 0, leaving mItems as A, B, C. With duplicate names, every
    ''' occurrence matches the same first item, so that item is added twice and the other is
    ''' dropped. Every re-add selects its tile and raises ItemAdded.
    ''' </summary>
    Sub Sort()
        Dim names As New List(Of String)
        Dim itemies As New List(Of SYVERELStructures.BBSLargeListViewItem)
        For Each item As SYVERELStructures.BBSLargeListViewItem In mItems
            itemies.Add(item)
        Next
        For Each item As SYVERELStructures.BBSLargeListViewItem In mItems
            names.Add(item.Name)
        Next
        mItems.Clear()
        names.Sort()
        names.Reverse()
        ContainerPanel.Controls.Clear()
        For Each sname In names
            For Each sitem As SYVERELStructures.BBSLargeListViewItem In itemies
                If sitem.Name = sname Then
                    AddItem(sitem)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds mItems and every tile from the Items collection. AddItem raises ItemAdded once per
    ''' entry.
    ''' </summary>
    Private Sub RefreshItems()
        ContainerPanel.Controls.Clear()
        mItems.Clear()
        For Each citem As SYVERELStructures.BBSLargeListViewItem In Items
            Dim item As SYVERELStructures.BBSLargeListViewItem = CType(citem, SYVERELStructures.BBSLargeListViewItem)
            AddItem(item)
        Next
    End Sub

    ''' <summary>
    ''' Builds the tile, links the item and tile both ways, and inserts both at the same end so that
    ''' mItems and Controls indices match. It then selects the new tile, which this overload does
    ''' and the text overload does not.
    ''' </summary>
    Sub AddItem(ByVal Item As SYVERELStructures.BBSLargeListViewItem)
        Dim lLink As New EVLEDEXLargeButtonListViewItem
        lLink = BBSToEVLEDEX(Item)
        Dim i As Integer
        If UseInverseAdding = True Then
            i = mItems.Count
        Else
            i = 0
        End If
        Item.LinkedEVLEDEXLargeButton = lLink
        mItems.Insert(i, Item)
        ' Controls.Add appends at the end. BringToFront then moves the tile to index 0 to match
        ' the mItems insert, while SendToBack keeps it last.
        ContainerPanel.Controls.Add(lLink)
        If UseInverseAdding = True Then
            lLink.SendToBack()
        Else
            lLink.BringToFront()
        End If
        lLink.MakeSelected()
        RaiseEvent ItemAdded(Item)
    End Sub
    Sub AddItem(ByVal ItemText As String, ByVal ItemDescription As String, Optional ByVal ItemImage As Image = Nothing, Optional ByVal Name As String = Nothing, Optional ByVal HiddenStrings As List(Of String) = Nothing, Optional ByVal HoverBackImage As Image = Nothing)
        Dim lLink As New EVLEDEXLargeButtonListViewItem
        ' In Visual Basic a Nothing comparison is also true for an empty string. Such tiles are
        ' named after the current tile count, so with three tiles present the name is "3".
        If Name = Nothing Then
            lLink.Name = CStr(ContainerPanel.Controls.Count)
        Else
            lLink.Name = Name
        End If
        lLink.BackColor = ItemBack
        lLink.lblItemName.Text = ItemText
        lLink.lblItemDescription.Text = ItemDescription
        lLink.picItemPicture.Image = ItemImage
        lLink.HiddenStrings = HiddenStrings
        lLink.picItemPicture.SizeMode = ItemSizeMode
        lLink.HoverBackgroundImage = HoverBackImage
        lLink.Dock = DockStyle.Top
        lLink.LinkedContainer = Me
        ' The name label font is set here and then replaced by TitleLabelFont a few lines below.
        lLink.lblItemName.Font = Me.Font
        lLink.lblItemDescription.Font = Me.FontDescription
        ' ImageSize is applied only by this overload. Tiles built through BBSToEVLEDEX keep their
        ' default panel size.
        lLink.Panel1.Size = Me.ImageSize
        lLink.lblItemName.Font = Me.TitleLabelFont
        ' Without an image the picture panel is taken out of the tile's layout.
        If lLink.picItemPicture.Image Is Nothing Then
            lLink.MainTableLayoutPanel.Controls.Remove(lLink.Panel1)
        End If
        Dim lNewITem As SYVERELStructures.BBSLargeListViewItem
        lNewITem = New SYVERELStructures.BBSLargeListViewItem
        ' The new data item takes the display text as its Name, not the tile's control name.
        lNewITem.Name = lLink.lblItemName.Text
        lNewITem.Description = lLink.lblItemDescription.Text
        lNewITem.Image = lLink.picItemPicture.Image
        lNewITem.HiddenStrings = lLink.HiddenStrings
        lLink.LinkedBBSVersion = lNewITem

        Dim i As Integer
        If UseInverseAdding = True Then
            i = mItems.Count
        Else
            i = 0
        End If
        lNewITem.LinkedEVLEDEXLargeButton = lLink
        mItems.Insert(i, lNewITem)
        ContainerPanel.Controls.Add(lLink)
        If UseInverseAdding = True Then
            lLink.SendToBack()
        Else
            lLink.BringToFront()
        End If
        RaiseEvent ItemAdded(lNewITem)
    End Sub

    Sub TestData()
        ' Two entries share the text "String", which Sort treats as duplicate names.
        AddItem("About", "This is simply used as test data.", Nothing, Nothing, Nothing, Nothing)
        AddItem("Image", "Folder tester", My.Resources.DeleteFolderHS, Nothing, Nothing, Nothing)
        AddItem("Some numbers", "41", Nothing, Nothing, Nothing, Nothing)
        AddItem("String", "Hello there world!", Nothing, Nothing, Nothing, Nothing)
        AddItem("String", "Cool software", Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Moves the selection to the next higher control index and does nothing at the last tile. With
    ''' no selection IndexOf gives -1, so the first tile is chosen. An empty list gives 0 = Count,
    ''' and the method exits.
    ''' </summary>
    Sub MoveUp()
        Dim intMoveAmount As Integer
        intMoveAmount = ContainerPanel.Controls.IndexOf(mSelected) + 1
        If intMoveAmount = ContainerPanel.Controls.Count Then
            Exit Sub
        End If
        Dim ctlMove As EVLEDEXLargeButtonListViewItem
        ctlMove = CType(ContainerPanel.Controls(intMoveAmount), EVLEDEXLargeButtonListViewItem)
        ctlMove.MakeSelected()
    End Sub

    ''' <summary>
    ''' Moves the selection to the next lower control index. With no selection the index becomes -2
    ''' and the method exits.
    ''' </summary>
    Sub MoveDown()
        Dim intMoveAmount As Integer
        intMoveAmount = ContainerPanel.Controls.IndexOf(mSelected) - 1
        If intMoveAmount < 0 Then
            Exit Sub
        End If
        Dim ctlMove As EVLEDEXLargeButtonListViewItem
        ctlMove = CType(ContainerPanel.Controls(intMoveAmount), EVLEDEXLargeButtonListViewItem)
        ctlMove.MakeSelected()
    End Sub

    Sub SetSelectedItem(ByVal Item As SYVERELStructures.BBSLargeListViewItem)
        Dim lItem As Control
        Dim litemies As List(Of SYVERELStructures.BBSLargeListViewItem) = mItems
        If UseInverseAdding = True Then
        Else
            litemies.Reverse()
        End If
        lItem = ContainerPanel.Controls(litemies.IndexOf(Item))
        Dim stest As EVLEDEXLargeButtonListViewItem
        stest = CType(lItem, EVLEDEXLargeButtonListViewItem)
        stest.MakeSelected()
    End Sub

    ''' <summary>
    ''' Index is a control index. It is not mirrored for UseInverseAdding the way SelectedIndex is.
    ''' </summary>
    Sub SetSelectedItem(ByVal Index As Integer)
        Dim lItem As Control = ContainerPanel.Controls(Index)
        Dim stest As EVLEDEXLargeButtonListViewItem
        stest = CType(lItem, EVLEDEXLargeButtonListViewItem)
        stest.MakeSelected()
    End Sub

#Region "Editing"

    ''' <summary>
    ''' Builds a new item from the selected tile's labels and picture instead of returning the
    ''' linked item, so changes to the result do not reach the list. With no selection the access
    ''' throws, and an empty item with a 1x1 bitmap is returned.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Function SelectedItem() As SYVERELStructures.BBSLargeListViewItem

        Dim lItem As SYVERELStructures.BBSLargeListViewItem

        Try
            lItem = New SYVERELStructures.BBSLargeListViewItem With {.Description = mSelected.lblItemDescription.Text, .Name = mSelected.lblItemName.Text, .Image = mSelected.picItemPicture.Image, .HiddenStrings = mSelected.HiddenStrings}
        Catch ex As Exception
            lItem = New SYVERELStructures.BBSLargeListViewItem With {.Description = "", .Name = "", .Image = New Bitmap(1, 1), .HiddenStrings = New List(Of String)}
        End Try

        Return lItem

    End Function
    Sub ChangeText(ByVal Index As Integer, ByVal Name As String)
        SetSelectedItem(Index)
        ChangeSelectedText(Name)
    End Sub

    Sub ChangeSelectedText(ByVal Text As String)

        Dim lListItem As New EVLEDEXLargeButtonListViewItem
        ' Updates the label and the linked data item, then puts that item back at the tile's
        ' control index. This relies on mItems and Controls sharing indices.
        mSelected.lblItemName.Text = Text
        Dim iIndex As Integer = ContainerPanel.Controls.IndexOf(mSelected)
        Dim lItem As SYVERELStructures.BBSLargeListViewItem
        lItem = mSelected.LinkedBBSVersion
        lItem.Name = Text
        mItems.RemoveAt(iIndex)
        mItems.Insert(iIndex, lItem)

    End Sub

    Sub ChangeSelectedDescription(ByVal Description As String)

        Dim lListItem As New EVLEDEXLargeButtonListViewItem
        ' Same pattern as ChangeSelectedText, applied to the description.
        mSelected.lblItemDescription.Text = Description
        Dim iIndex As Integer = ContainerPanel.Controls.IndexOf(mSelected)
        Dim lItem As SYVERELStructures.BBSLargeListViewItem
        lItem = mSelected.LinkedBBSVersion
        lItem.Description = Description
        mItems.RemoveAt(iIndex)
        mItems.Insert(iIndex, lItem)

    End Sub

    Sub ChangeSelectedImage(ByVal Image As Image)

        Dim lListItem As New EVLEDEXLargeButtonListViewItem
        ' Same pattern as ChangeSelectedText, applied to the picture.
        mSelected.picItemPicture.Image = Image
        Dim iIndex As Integer = ContainerPanel.Controls.IndexOf(mSelected)
        Dim lItem As SYVERELStructures.BBSLargeListViewItem
        lItem = mSelected.LinkedBBSVersion
        lItem.Image = Image
        mItems.RemoveAt(iIndex)
        mItems.Insert(iIndex, lItem)

    End Sub

    Sub RemoveItem(ByVal ItemIndex As Integer)

        Dim lItem As SYVERELStructures.BBSLargeListViewItem

        ' Removes the entry at the same index from mItems and from the tiles. An out-of-range
        ' index throws inside the Try, and then nothing is raised.
        Try
            Dim iIndex As Integer = ItemIndex
            lItem = mItems(iIndex)
            mItems.RemoveAt(iIndex)
            ContainerPanel.Controls.Remove(ContainerPanel.Controls.Item(iIndex))
            RaiseEvent ItemRemoved(lItem)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses the item's mItems index as the tile index. An item not in the list gives -1, and the
    ''' resulting error is swallowed, so nothing is selected.
    ''' </summary>
    Sub FindItemSelect(ByVal Item As SYVERELStructures.BBSLargeListViewItem)
        Try
            Dim lLink As EVLEDEXLargeButtonListViewItem
            lLink = CType(ContainerPanel.Controls(mItems.IndexOf(Item)), EVLEDEXLargeButtonListViewItem)
            lLink.MakeSelected()
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Public Class EVLEDEXLargeButtonListViewItems
        Inherits CollectionBase

        Private ListBoxIn As EVLEDEXLargeButtonListView

        Friend Sub New(ByVal Owner As EVLEDEXLargeButtonListView)
            ListBoxIn = Owner
        End Sub

        ''' <summary>
        ''' The item is stored in the collection's own list, which RefreshItems then uses to rebuild
        ''' mItems. Each Add therefore raises ItemAdded for every existing entry during the rebuild
        ''' and once more through Revoker.
        ''' </summary>
        Public Function Add(ByVal Item As SYVERELStructures.BBSLargeListViewItem) As SYVERELStructures.BBSLargeListViewItem
            List.Add(Item)
            ListBoxIn.mItems.Add(Item)
            ListBoxIn.RefreshItems()
            ListBoxIn.lAddedItem = Item
            ListBoxIn.Revoker = 1
            Return Item
        End Function

        Public Sub Remove(ByVal Item As SYVERELStructures.BBSLargeListViewItem)
            List.Remove(Item)
            ListBoxIn.mItems.Remove(Item)
            ListBoxIn.RefreshItems()
            ListBoxIn.lRemovedItem = Item
            ListBoxIn.Revoker = 2
        End Sub

        ''' <summary>
        ''' ItemRemoved is raised with whatever lRemovedItem last held, not with the cleared
        ''' entries.
        ''' </summary>
        Public Sub Clear()
            List.Clear()
            ListBoxIn.mItems.Clear()
            ListBoxIn.RefreshItems()
            ListBoxIn.Revoker = 2
        End Sub

    End Class

    Private Sub EVLEDEXLargeButtonListView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Focus()
    End Sub

    ''' <summary>
    ''' The Up key selects the next higher control index and the Down key the next lower one, as
    ''' EventHandled codes 4 and 5 do.
    ''' </summary>
    Private Sub KeysUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Up Then
            MoveUp()
        ElseIf e.KeyCode = Keys.Down Then
            MoveDown()
        End If
    End Sub

    Private Sub EVLEDEXLargeButtonListView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ' Gives the tile panel focus on mouse entry so it receives input without a click.
        ContainerPanel.Focus()
    End Sub

    Private Sub EVLEDEXLargeButtonListView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TitleLabel.Visible = ShowTitleLabel
        cmdTopButton.Visible = ShowTopButton
        ' mBasePanel records that BasePanel was already added, so a later Load does not add it
        ' again. BringToFront on ContainerPanel changes its place in the docking order relative to
        ' the bottom-docked panel.
        If (Not BasePanel Is Nothing) And mBasePanel Is Nothing Then
            Me.Controls.Add(BasePanel)
            BasePanel.Dock = DockStyle.Bottom
            ContainerPanel.BringToFront()
            mBasePanel = BasePanel
        End If
    End Sub

    ''' <summary>
    ''' ShowTitleLabel and ShowTopButton only store values. They take effect here and in Load.
    ''' </summary>
    Private Sub EVLEDEXLargeButtonListView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        TitleLabel.Visible = ShowTitleLabel
        cmdTopButton.Visible = ShowTopButton
    End Sub

    ''' <summary>
    ''' Returns control indices of tiles whose name or description contains the term.
    ''' String.Contains is case-sensitive, so "Hello" matches "Hello there world!" but "hello" does
    ''' not. Each control is cast to the tile type, so any other control in the panel throws.
    ''' </summary>
    Public Function FindInItems(ByVal SearchTerm As String) As List(Of Integer)

        Dim lList As New List(Of Integer)
        Dim iCount As Integer = 0
        Dim ctlSearch As EVLEDEXLargeButtonListViewItem
        For Each ctlSearch In ContainerPanel.Controls
            If ctlSearch.lblItemName.Text.Contains(SearchTerm) = True Or ctlSearch.lblItemDescription.Text.Contains(SearchTerm) = True Then
                lList.Add(iCount)
            End If
            iCount += 1
        Next

        Return lList

    End Function

    Private Sub cmdTopButton_Click(sender As Object, e As EventArgs) Handles cmdTopButton.Click
        RaiseEvent TopButtonClicked()
    End Sub

    Private Sub cmdTopButton_MouseEnter(sender As Object, e As EventArgs) Handles cmdTopButton.MouseEnter
        ' Setting HoveredTile to Nothing clears the last tile's hover background when the pointer
        ' reaches the top button.
        HoveredTile = Nothing
    End Sub

#Region "Conversion"

    ''' <summary>
    ''' The tile keeps a reference to the passed item rather than a copy, so the ChangeSelected
    ''' methods change the caller's object.
    ''' </summary>
    Private Function BBSToEVLEDEX(ByVal Item As SYVERELStructures.BBSLargeListViewItem) As EVLEDEXLargeButtonListViewItem

        Dim lItem As New EVLEDEXLargeButtonListViewItem
        lItem.BackColor = ItemBack
        lItem.lblItemName.Text = Item.Name
        lItem.lblItemDescription.Text = Item.Description
        lItem.picItemPicture.Image = Item.Image
        lItem.picItemPicture.SizeMode = Me.ItemSizeMode
        lItem.Dock = DockStyle.Top
        lItem.LinkedContainer = Me
        lItem.lblItemName.Font = Me.Font
        lItem.lblItemDescription.Font = Me.FontDescription
        lItem.HiddenStrings = Item.HiddenStrings
        lItem.HoverBackgroundImage = Item.HoverBackgroundImage
        If lItem.picItemPicture.Image Is Nothing Then
            lItem.MainTableLayoutPanel.Controls.Remove(lItem.Panel1)
        End If
        lItem.LinkedBBSVersion = Item

        Return lItem

    End Function

    ''' <summary>
    ''' An out-of-range index returns a new item with empty name and description instead of
    ''' throwing.
    ''' </summary>
    Function GetItem(ByVal Index As Integer) As SYVERELStructures.BBSLargeListViewItem

        Dim lItem As SYVERELStructures.BBSLargeListViewItem

        Try
            lItem = mItems(Index)
        Catch ex As Exception
            lItem = New SYVERELStructures.BBSLargeListViewItem
            lItem.Description = ""
            lItem.Name = ""
        End Try

        Return lItem

    End Function

    Function GetItemCount() As Integer

        Return mItems.Count

    End Function

    ''' <summary>
    ''' Returns the live internal list, so a caller that changes it breaks the alignment with the
    ''' tiles.
    ''' </summary>
    Function GetItemList() As List(Of SYVERELStructures.BBSLargeListViewItem)

        Return mItems

    End Function

    Function FindItemIndex(ByVal Item As SYVERELStructures.BBSLargeListViewItem) As Integer

        Return mItems.IndexOf(Item)

    End Function

#End Region

    ''' <summary>
    ''' These events carry no sender or arguments. Click, DoubleClick, MouseClick and
    ''' SelectedIndexChanged come from tiles through EventHandled, and ItemAdded and ItemRemoved
    ''' come from AddItem, RemoveItem or Revoker.
    ''' </summary>
    Public Event Click As ClickEventHandler
    Public Event DoubleClick As DoubleClickEventHandler
    Public Event MouseClick As MouseClickEventHandler
    Public Event SelectedIndexChanged As SelectedIndexChangedEventHandler
    Public Event ItemAdded As ItemAddedEventHandler
    Public Event ItemRemoved As ItemRemovedEventHandler
    Public Event TopButtonClicked As TopButtonClickedEventHandler

End Class
