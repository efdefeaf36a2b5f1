' A tile for the large-button list view that reports what happens to it back to its linked
' container. Clicks, double-clicks, mouse clicks and Up or Down key releases on the tile or any of
' its child controls each set the container's EventHandled code. A click also selects the tile,
' and moving the mouse over an unselected tile marks it as hovered. The delete button removes the
' tile through the container and then tries to select a neighbouring entry. LinkedContainer must
' be assigned before the tile loads, because every handler reads it.
<System.ComponentModel.ToolboxItem(False), System.ComponentModel.DesignTimeVisible(False), System.ComponentModel.Browsable(False)> _
Partial Public Class EVLEDEXLargeButtonListViewItem

    Private bImage As Image
    Private mLinkedContainer As EVLEDEXLargeButtonListView

    ''' <summary>
    ''' Shown on mouse enter for any tile that is not selected; nothing here restores the previous
    ''' background.
    ''' </summary>
    Property HoverBackgroundImage As Image
    Property HiddenStrings As List(Of String)

    ''' <summary>
    ''' The delete handler looks up this value in the container's GetItemList to find which entry to
    ''' select next.
    ''' </summary>
    Property LinkedBBSVersion As SYVERELStructures.BBSLargeListViewItem

    Friend Property LinkedContainer As EVLEDEXLargeButtonListView
        Get
            Return mLinkedContainer
        End Get
        Set(ByVal value As EVLEDEXLargeButtonListView)
            mLinkedContainer = value
        End Set
    End Property


    ''' <summary>
    ''' The same Click events also run Clicked below, so one click both selects the tile and reports
    ''' a click code.
    ''' </summary>
    Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblItemName.Click, picItemPicture.Click, lblItemDescription.Click, MainTableLayoutPanel.Click, LblTableLayoutPanel.Click, Me.Click
        MakeSelected()
    End Sub
    ''' <summary>
    ''' Marks this tile as the container's selection, scrolls it into view and shows the delete
    ''' button only when the container allows it. It then gives focus to the container panel and
    ''' reports the selected code.
    ''' </summary>
    Public Sub MakeSelected()
        LinkedContainer.mSelected = Me
        LinkedContainer.ContainerPanel.ScrollControlIntoView(Me)
        LinkedContainer.Select()
        If LinkedContainer.ShowDeleteButtonOnSelect Then
            cmdDelete.Visible = True
        Else
            cmdDelete.Visible = False
        End If
        LinkedContainer.ContainerPanel.Focus()
        LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.selected
    End Sub
    Private Sub DoubleClicked(ByVal sender As Object, ByVal e As EventArgs) Handles lblItemName.DoubleClick, picItemPicture.DoubleClick, lblItemDescription.DoubleClick, MainTableLayoutPanel.DoubleClick, LblTableLayoutPanel.DoubleClick, Me.DoubleClick

        LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.DoubleClicked

    End Sub

    Private Sub Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles lblItemName.Click, picItemPicture.Click, lblItemDescription.Click, LblTableLayoutPanel.Click, MainTableLayoutPanel.Click, Me.Click
        LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.clicked
    End Sub

    Private Sub MouseClicked(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblItemName.MouseClick, picItemPicture.MouseClick, lblItemDescription.MouseClick, MainTableLayoutPanel.MouseClick, LblTableLayoutPanel.MouseClick, Me.MouseClick
        LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.mouseclicked
    End Sub
    ''' <summary>
    ''' Only Up and Down set a code; any other key leaves EventHandled unchanged.
    ''' </summary>
    Private Sub KeysUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lblItemName.KeyUp, picItemPicture.KeyUp, lblItemDescription.KeyUp, MainTableLayoutPanel.KeyUp, LblTableLayoutPanel.KeyUp, Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.keyup
            Case Keys.Down
                LinkedContainer.EventHandled = EVLEDEXLargeButtonListView.EventHandlerNum.keydown
        End Select
    End Sub

    ''' <summary>
    ''' Removes the tile by its position in the container panel, then selects the entry one before
    ''' this item's entry in the item list. If that throws, for example because the index falls
    ''' below zero, it selects the entry at the item's own index and removes again. If that also
    ''' fails, it only removes.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Try
            LinkedContainer.RemoveItem(LinkedContainer.ContainerPanel.Controls.IndexOf(Me))
            LinkedContainer.SetSelectedItem(LinkedContainer.GetItemList(LinkedContainer.GetItemList.IndexOf(LinkedBBSVersion) - 1))
        Catch ex As Exception
            Try
                LinkedContainer.SetSelectedItem(LinkedContainer.GetItemList(LinkedContainer.GetItemList.IndexOf(LinkedBBSVersion)))
                LinkedContainer.RemoveItem(LinkedContainer.ContainerPanel.Controls.IndexOf(Me))
            Catch exz As Exception
                LinkedContainer.RemoveItem(LinkedContainer.ContainerPanel.Controls.IndexOf(Me))
            End Try
        End Try
    End Sub

    Private Sub EVLEDEXLargeButtonListViewItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only warns; loading continues, and later handlers will fail on the missing container.
        If LinkedContainer Is Nothing Then
            MsgBox("Invalid container panel. This may only be used with LargeButtonListView", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub EVLEDEXLargeButtonListViewItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, lblItemName.MouseEnter, picItemPicture.MouseEnter, lblItemDescription.MouseEnter, MainTableLayoutPanel.MouseEnter, LblTableLayoutPanel.MouseEnter, Panel1.MouseEnter, cmdDelete.MouseEnter
        ' The selected tile keeps its own look and is never marked as hovered.
        If LinkedContainer.mSelected Is Me Then Exit Sub
        LinkedContainer.ContainerPanel.Focus()
        LinkedContainer.HoveredTile = Me
        If HoverBackgroundImage IsNot Nothing Then

            Me.BackgroundImage = HoverBackgroundImage
        End If
    End Sub
End Class
