' Builds an accordion menu from controls, plus two list views that work with a drawing control.
' The menu tracks its selected entry and raises SelectedItemIsChanged with that entry's bold label
' when the selection is set through lSelectedItem. It clicks the selected entry again on resize so
' the heights are recalculated. EVLEDEXDrawingLayers keeps one list of images in step with its
' items and its preview ImageList, and swaps the drawing control's image when the selection
' changes. EVLEDEXTagListBox stores comma-separated tag lines in item names and outlines the
' chosen rectangle on the linked drawing control.
Imports EvdeNia

<System.ComponentModel.DefaultEvent("SelectedItemIsChanged")> Public Class EVLEDEXPopUpMenu
#Region "Scope"
    Inherits UserControl
#End Region

#Region "Properties"
    Property AspectRatioOnButtons As Double = 1.33
#End Region

#Region "Structures"

    ''' <summary>
    ''' Fires when the selected item is changed.
    ''' </summary>
    ''' <param name="nameString">The text of the bold label in the selected popup item.</param>
    ''' <remarks></remarks>
    Public Event SelectedItemIsChanged(ByVal nameString As String)

#End Region

#Region "Variables"
    ''' <summary>
    ''' Written directly by PerformClicks, which skips the change event.
    ''' </summary>
    Friend mSelectedItem As EVLEDEXPopUpMenuItem
    Property GlowImage As Image
#End Region

#Region "Procedures"
    Friend Property lSelectedItem() As EVLEDEXPopUpMenuItem
        Get
            Return mSelectedItem
        End Get
        Set(ByVal value As EVLEDEXPopUpMenuItem)
            mSelectedItem = value
            ' Assigning Nothing here would throw, because the event reads a label from the new
            ' value.
            RaiseEvent SelectedItemIsChanged(mSelectedItem.EvledexSleekLargeButton1.BoldLabelText)

        End Set
    End Property
#End Region

#Region "Functions"


    <System.ComponentModel.Description("Takes the first control of every tabpage and inserts it into this list")> Public Sub TransferTabControlToEVLEDEXPopUpMenu(ByVal Tabs As TabControl)
        ' Existing entries are removed first, so the menu ends up listing exactly the transferred
        ' tabs.
        ContainerPanel.Controls.Clear()
        For Each Tab As TabPage In Tabs.TabPages
            If Tab.Controls.Count > 0 Then
                ' The tab's Tag is passed as the description. Adding the tab's first control to
                ' the new entry moves it off the tab page, because a WinForms control has one
                ' parent.
                Me.AddItem(Tab.Text, Tab.Tag, Tab.Controls(0))
            Else
                MsgBox("The developer has not created a well formed tab page with at least one control on it.", MsgBoxStyle.Critical)
                ' Stops early: the entries added so far stay, and the tab control is neither
                ' replaced nor disposed.
                Exit Sub
            End If
        Next
        ' The menu takes over the tab control's layout and parent before that control is disposed,
        ' so it appears in the same place.
        Me.Dock = Tabs.Dock
        Me.Size = Tabs.Size
        Me.Location = Tabs.Location
        Me.Anchor = Tabs.Anchor
        Me.Font = Tabs.Font
        Me.Parent = Tabs.Parent
        Tabs.Hide()
        Tabs.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a new item to the EVLEDEXPopUpMenu.
    ''' </summary>
    ''' <param name="ButtonText">The bold label text on the popup item.</param>
    ''' <param name="ButtonDescription">The small description on the popup item.</param>
    ''' <param name="ControlIn">The control to be given to the new popup item.</param>
    ''' <param name="Image"></param>
    ''' <remarks></remarks>
    Public Sub AddItem(ByVal ButtonText As String, ByVal ButtonDescription As String, ByVal ControlIn As Control, Optional ByVal Image As Image = Nothing)
        Dim LeButton As New EVLEDEXPopUpMenuItem
        LeButton.AspectRatioOnButtons = Me.AspectRatioOnButtons
        ' The hosted control sits in the entry's lower panel, and SelectedItem later reads it back
        ' as Controls(0).
        LeButton.ContainerPanel.Controls.Add(ControlIn)

        ControlIn.Dock = DockStyle.Fill
        LeButton.SplitContainer1.Panel2Collapsed = True
        LeButton.EvledexSleekLargeButton1.BoldLabelText = ButtonText
        LeButton.EvledexSleekLargeButton1.StandardLabelText = ButtonDescription
        If Not Me.GlowImage Is Nothing Then LeButton.EvledexSleekLargeButton1.SecondBackgroundImage = Me.GlowImage
        LeButton.EvledexSleekLargeButton1.ButtonImage = Image
        ' Must be set before PerformClicks, which reads the menu's panel and selection.
        LeButton.LinkedPopupMenu = Me
        LeButton.Width = ContainerPanel.Width
        LeButton.Height = 61
        ContainerPanel.Controls.Add(LeButton)
        ' Briefly selects the new entry, then the entry at index 0 is selected instead, which
        ' collapses the new one. When the new entry is the only one, it is the entry at index 0,
        ' so nothing changes.
        LeButton.PerformClicks()

        Dim NewEvledexButton As New EVLEDEXPopUpMenuItem
        NewEvledexButton = Me.ContainerPanel.Controls(0)
        NewEvledexButton.PerformClicks()
    End Sub

    ''' <summary>
    ''' Returns the currently selected popup item as an EVLEDEXPopupItem object. Only the top level of controls can be used to change a label.
    ''' </summary>
    ''' <returns>EVLEDEXPopupItem</returns>
    ''' <remarks></remarks>
    Public Function SelectedItem() As EVLEDEXPopupItem
        ' If nothing is selected, or the selected entry hosts no control, the exception is caught
        ' and Nothing is returned.
        Try
            Dim NewItem As New EVLEDEXPopupItem
            NewItem.Name = lSelectedItem.EvledexSleekLargeButton1.BoldLabelText
            NewItem.Description = lSelectedItem.EvledexSleekLargeButton1.StandardLabelText
            NewItem.Control = lSelectedItem.ContainerPanel.Controls(0)
            Return NewItem
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Selects the popup item as if the button on it was clicked.
    ''' </summary>
    ''' <param name="Index">The index of the item to be selected.</param>
    ''' <remarks></remarks>
    Public Sub SelectItem(ByVal Index As Integer)
        Dim NewEvledexButton As New EVLEDEXPopUpMenuItem
        Try
            ' An index outside the panel's controls, or a control that is not an entry, surfaces
            ' as an ApplicationException.
            NewEvledexButton = ContainerPanel.Controls(Index)
            NewEvledexButton.EvledexSleekLargeButton1.PerformClick()
        Catch ex As Exception
            Throw New ApplicationException("SystemOutOfRange")
        End Try


    End Sub

    Private Sub EVLEDEXPopUpMenu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.VisibleChanged
        Try
            ' Clicking the selected entry again makes it resize to the new panel height. Before
            ' any selection, the call on Nothing is ignored.
            lSelectedItem.EvledexSleekLargeButton1.PerformClick()
        Catch ex As Exception

        End Try

    End Sub
#End Region
End Class

''' <summary>
''' Keeps Layers, LayerPreviews and Items aligned by index; AddLayers and ClearLayers are the only
''' members that change all three.
''' </summary>
Public Class EVLEDEXDrawingLayers
#Region "Scope"
    Inherits EVLEDEXTransparentListView
#End Region

#Region "Properties"

    Property DrawingControl As EVLEDEXDrawingControl
    Property LayerPreviews As ImageList
    Property StretchLayers As Boolean

#End Region

#Region "Variables"
    Private Layers As New List(Of Image)
    Private CurrentLayer As Integer
    Private LayerPosition As Integer
#End Region

#Region "Procedures"
    Private Sub LayersListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SelectedIndexChanged
        If Me.SelectedIndices.Count = 0 Then Exit Sub
        ' Saves the image edited on the previous layer before switching away, and then refreshes
        ' that layer's 64x48 thumbnail.
        Layers(CurrentLayer) = DrawingControl.GetMainImage


        'Draw thumbnail
        Dim NewImage As New Bitmap(64, 48)
        Dim GH As Graphics = Graphics.FromImage(NewImage)
        GH.DrawImage(DrawingControl.GetMainImage, 0, 0, 64, 48)
        GH.Dispose()
        LayerPreviews.Images(CurrentLayer) = NewImage
        DrawingControl.SetMainImage(Layers(Me.SelectedIndices(0)), False)

        ' Composites every layer up to and including the selected one, with later layers drawn
        ' over earlier ones. Selecting index 2 draws layers 0, 1 and 2 as the background.
        CurrentLayer = Me.SelectedIndices(0)

        'Draw Layers
        Dim FinalImage As New Bitmap(DrawingControl.Width, DrawingControl.Height)
        Dim FinalGh As Graphics = Graphics.FromImage(FinalImage)
        For i As Integer = 0 To Me.SelectedIndices(0)
            If StretchLayers Then
                FinalGh.DrawImage(Layers(i), New Rectangle(New Point(0, 0), New Size(DrawingControl.Width, DrawingControl.Height)))

            Else
                FinalGh.DrawImage(Layers(i), New Point(0, 0))

            End If


        Next
        FinalGh.Dispose()
        DrawingControl.SetupBackgroundImage(FinalImage)

    End Sub

    Public Sub AddLayers(ByVal Layer As Image, ByVal Name As String)

        Layers.Add(Layer)

        LayerPreviews.Images.Add(Layer)
        ' LayerPosition is both the image index and the state image index, because each layer adds
        ' exactly one preview image.
        Dim LL As ListViewItem = Me.Items.Add(Name, Me.LayerPosition)
        LL.StateImageIndex = LayerPosition
        LayerPosition += 1

    End Sub
    Public Sub ApplyLayers()

        'raise an image for the current layer
        Layers(CurrentLayer) = DrawingControl.GetMainImage
        Dim BiggestSize As Size = SYVERELImagery.GetLargestImageSize(Layers)
        ' Selecting the first item raises SelectedIndexChanged, which loads layer 0 and redraws
        ' the background before the resize.
        Me.Items(0).Selected = True
        DrawingControl.ResizeImage(BiggestSize, True)

        'Puts the image onto the picturebox
        For i As Integer = 0 To Me.Items.Count - 1
            DrawingControl.DrawImage(Layers(i), BiggestSize.Width, BiggestSize.Height)

        Next
    End Sub

    Public Sub ClearLayers()
        Layers.Clear()
        Me.Items.Clear()
        LayerPreviews.Images.Clear()
        ' Resets the counters as well, so that the next AddLayers starts again at index 0.
        LayerPreviews.ColorDepth = ColorDepth.Depth32Bit
        LayerPosition = 0
        CurrentLayer = 0

    End Sub

#End Region

End Class
Public Class EVLEDEXTagListBox
    Inherits EVLEDEXTransparentListView
#Region "Properties"
    Property LinkedDrawingControl As EVLEDEXDrawingControl

#End Region

#Region "Functions"
    Public Sub AddTags(ByVal TagsToAdd As String)
        Try
            ' Each line is expected as name,x,y,w,h. Empty lines still become items with empty
            ' text, and any error stops the loop silently.
            Dim br As New System.IO.StringReader(TagsToAdd)
            Dim st As String = ""
            Do : st = br.ReadLine
                If Not st Is Nothing Then

                    Dim LI As New ListViewItem
                    ' The whole line is kept in Name for TagClicked and ReturnTags, while only the
                    ' part before the first comma is shown.
                    LI.Name = st
                    Dim TSpt() As String = Split(st, ",")
                    LI.Text = TSpt(0)
                    Me.Items.Add(LI)

                End If
            Loop Until st Is Nothing
            br.Close()

        Catch ex As Exception

        End Try


    End Sub

#End Region


    Public Function ReturnTags() As String
        Dim TagContents As String = Nothing
        For i As Integer = 0 To Items.Count - 1
            ' Returns Nothing when there are no items, otherwise each stored line followed by
            ' CrLf.
            TagContents = TagContents & "" & Me.Items(i).Name & ControlChars.CrLf
        Next
        Return TagContents

    End Function
#Region "Procedure"
    Public Sub TagClicked() Handles MyBase.SelectedIndexChanged

        If LinkedDrawingControl Is Nothing Then
        Else
            LinkedDrawingControl.Refresh()
        End If

        If Me.SelectedItems.Count = 0 Then Exit Sub
        Dim TSplt() As String = Split(Me.SelectedItems(0).Name, ",")
        ' Val gives 0 for non-numeric fields. A name with fewer than five comma-separated fields
        ' throws here.
        Dim NewRect As Rectangle = New Rectangle(Val(TSplt(1)), Val(TSplt(2)), Val(TSplt(3)), Val(TSplt(4)))
        Dim NewPen As New Pen(Color.Red)
        NewPen.Width = 5

        If Not LinkedDrawingControl Is Nothing Then

            ' Draws on a copy so the outline replaces the displayed image without drawing on the
            ' bitmap returned by GetMainImage.
            Dim FinalImage As New Bitmap(LinkedDrawingControl.GetMainImage)
            Dim FinalGH As Graphics = Graphics.FromImage(FinalImage)
            FinalGH.DrawRectangle(NewPen, NewRect)
            FinalGH.Dispose()
            LinkedDrawingControl.MainImage.Image = FinalImage
            Dim Spct As Integer
            ' Scrolls proportionally: Y = 150 on a 600-pixel control gives 25, so the vertical
            ' scroll goes to a quarter of its Maximum.
            Spct = (NewRect.Y / LinkedDrawingControl.Height) * 100
            LinkedDrawingControl.LinkedVerticalScroll.Value = LinkedDrawingControl.LinkedVerticalScroll.Maximum * (Spct / 100)
            Spct = (NewRect.X / LinkedDrawingControl.Width) * 100
            LinkedDrawingControl.LinkedHorizontalScroll.Value = LinkedDrawingControl.LinkedHorizontalScroll.Maximum * (Spct / 100)

        End If
        NewPen.Dispose()


    End Sub
#End Region
End Class

''' <summary>
''' A plain holder that SelectedItem fills with the selected entry's labels and hosted control.
''' </summary>
Public Class EVLEDEXPopupItem
    Property Name As String
    Property Description As String
    Property Control As Control


End Class
