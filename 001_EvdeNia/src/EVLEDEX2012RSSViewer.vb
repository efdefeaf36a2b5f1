' Shows the items of one or more RSS feeds as a vertical stack of clickable tiles, one tile per
' item, with a favicon from each item's host and a search box that highlights matches.
' RefreshChannel throws away every existing tile and rebuilds the list from the feed addresses in
' ChannelString. It shows a retry button when a feed cannot be read or anything in the rebuild
' throws. Each tile gets a reference back to this viewer and reports clicks through the
' LastClicked properties. Setting LastClickedURL raises ItemIsClicked, and handlers then read the
' GetLast properties.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel


<DefaultEvent("ItemIsClicked")> _
Public Class EVLEDEX2012RSSViewer


    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    ''' <summary>
    ''' Rebuilds the panel from scratch on every call, so calling it twice fetches every feed and
    ''' favicon again; Shadows hides any inherited member of the same name.
    ''' </summary>
    Shadows Sub RefreshChannel()
        Try
            ' Text colour is derived from the background so tile text stays readable against
            ' whatever BackColor the host sets.
            Me.ForeColor = SYVERELImageFunctions.InvertColour(BackColor)

            ' Starts as a blank 1x1 bitmap so that items shown with ShowImage off, or before any
            ' favicon is fetched, still have an image to pass to AverageColours.
            Dim TileIcon As Image = New Bitmap(1, 1)
            ' Starts as Nothing, so the first item with a non-empty host always triggers a favicon
            ' fetch.
            Dim LastHost As String = Nothing
            Dim IsRssCantUpdate As Boolean
            ' Cleared first so UpdatedRSS only reads True after every channel has loaded without
            ' an early exit or exception.
            mUpdatedRSS = False
            ' Walks backwards because disposing a control removes it from ContainerPanel.Controls,
            ' which would shift the indices of a forward loop; the icon is captured before the
            ' tile is disposed and released after it.
            For i As Integer = ContainerPanel.Controls.Count - 1 To 0 Step -1
                Dim oldTile As BBCRSS2012Tile = TryCast(ContainerPanel.Controls(i), BBCRSS2012Tile)
                If oldTile IsNot Nothing Then
                    Dim oldIcon As Image = oldTile.picFavicon.Image
                    oldTile.Dispose()
                    If oldIcon IsNot Nothing Then oldIcon.Dispose()
                End If
            Next
            ' Also detaches the retry button and any other non-tile control, which is why the
            ' error paths add the button back.
            ContainerPanel.Controls.Clear()

            ' With an empty channel list the panel is left empty, UpdatedRSS stays False and the
            ' retry button is hidden.
            If ChannelString.Count > 0 Then

                For Each sChannel As String In ChannelString

                    Dim Channel As New BBMRSSChannel(sChannel)
                    feedItems = Channel.GetChannelItems(IsRssCantUpdate)
                    ' A failing channel stops the whole refresh: tiles already added from earlier
                    ' channels stay, later channels are not read, and UpdatedRSS stays False.
                    If IsRssCantUpdate Then
                        ContainerPanel.Controls.Add(cmdRSSCannotUpdate)
                        cmdRSSCannotUpdate.Visible = True
                        Exit Sub
                    End If


                    For Each Item As BBMRSSItem In feedItems

                        Dim newTile As BBCRSS2012Tile = New BBCRSS2012Tile


                        Dim TileHost As String

                        ' A link that is not an absolute URI throws here, which lands in the outer
                        ' Catch and shows the retry button.
                        Dim tempURI As Uri = New Uri(Item.Link)
                        TileHost = tempURI.Host.ToString


                        'Code that adds an icon...
                        If ShowImage Then
                            ' Only consecutive items are compared, so hosts A, A, B, A fetch three
                            ' favicons, not two.
                            If LastHost <> TileHost Then
                                LastHost = TileHost
                                Dim myURI As String
                                ' Looks for the icon at the root of the item's host over plain
                                ' http; any network or image-decoding failure throws into the
                                ' outer Catch.
                                myURI = "http://" & TileHost & "/favicon.ico"
                                Dim request As Net.WebRequest
                                request = Net.WebRequest.Create(myURI)
                                Dim response As Net.HttpWebResponse
                                response = request.GetResponse()
                                Using response
                                    Using iconImage As Image = Drawing.Image.FromStream(response.GetResponseStream)
                                        ' Copies the decoded image into a new Bitmap so the tile
                                        ' does not depend on the response stream that the Using
                                        ' blocks close.
                                        TileIcon = New Bitmap(iconImage)
                                    End Using
                                End Using
                                newTile.picFavicon.Image = TileIcon

                            Else
                                newTile.picFavicon.Image = TileIcon
                            End If
                            newTile.picFavicon.Visible = True
                        Else
                            newTile.picFavicon.Visible = False
                        End If


                        ' Assigned whatever ShowImage is, so the average colour is always computed
                        ' from the current icon or the blank bitmap.
                        newTile.picFavicon.Image = TileIcon
                        newTile.AverageColour = SYVERELImageFunctions.AverageColours(TileIcon)

                        newTile.lblTitleName.Text = Item.Title

                        newTile.DescriptionLbl.Text = Item.Description
                        newTile.MyURL = Item.Link
                        newTile.BorderStyle = TileBorderStyle
                        newTile.Dock = DockStyle.Top
                        ' Gives the tile a way back to this viewer so it can set mSelected and the
                        ' LastClicked properties.
                        newTile.LinkedRSSPanel = Me
                        ContainerPanel.Controls.Add(newTile)

                    Next


                Next


                mUpdatedRSS = True
            End If
            cmdRSSCannotUpdate.Visible = False
        Catch ex As Exception
            ' Clear detached the button, so it is re-added only when it has no parent, which
            ' avoids adding it twice.
            If cmdRSSCannotUpdate.Parent Is Nothing Then ContainerPanel.Controls.Add(cmdRSSCannotUpdate)
            cmdRSSCannotUpdate.Visible = True
        End Try

    End Sub

    Private Sub cmdRSSCannotUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRSSCannotUpdate.Click
        ' Retrying simply runs the full rebuild again.
        RefreshChannel()
    End Sub

    Private Sub EvledexSearchBox1_SearchStarted(ByVal SearchTerms As String) Handles EvledexSearchBox1.SearchStarted
        ' Case-insensitive substring match on title or description; an empty search term is
        ' contained in every string, so it turns every tile green.
        For Each ctrl As Control In ContainerPanel.Controls
            Dim item As BBCRSS2012Tile = TryCast(ctrl, BBCRSS2012Tile)
            If item Is Nothing Then Continue For
            If LCase(item.lblTitleName.Text).Contains(LCase(SearchTerms)) Or LCase(item.DescriptionLbl.Text).Contains(LCase(SearchTerms)) Then
                item.BackColor = Color.Green
            Else
                item.BackColor = Color.Transparent
            End If
        Next
    End Sub

    Private Sub EvledexSearchBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvledexSearchBox1.Load

    End Sub
#Region "Public Properties"
    Public Property ChannelString As New List(Of String)
    Public Property TileBorderStyle As BorderStyle

    Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
    Public Property ShowImage As Boolean = True

    Private mmSelected As BBCRSS2012Tile

    ''' <summary>
    ''' Setting a new selection clears the previous tile's background image; the empty Catch absorbs
    ''' the case where nothing was selected yet.
    ''' </summary>
    Friend Property mSelected As BBCRSS2012Tile
        Get
            Return mmSelected
        End Get
        Set(ByVal value As BBCRSS2012Tile)
            Try
                mmSelected.BackgroundImage = Nothing
            Catch ex As Exception

            End Try
            mmSelected = value
        End Set
    End Property

    <Browsable(False)> Public ReadOnly Property UpdatedRSS As Boolean
        Get
            Return mUpdatedRSS
        End Get
    End Property
#End Region

#Region "Private Variables & Properties"
    Private mLastClickedTitle As String
    Private mLastClickedDescription As String
    Private mLastClickedURL As String
    ''' <summary>
    ''' Holds only the items of the channel most recently read, because each channel overwrites it.
    ''' </summary>
    Private feedItems As ArrayList
    Private currentItem As BBMRSSItem
    Private mUpdatedRSS As Boolean


#End Region

#Region "Events"
    Public Event ItemIsClicked()

    <Browsable(False)> Friend Property LastClickedTitle() As String
        Get
            Return mLastClickedTitle
        End Get
        Set(ByVal value As String)
            mLastClickedTitle = value
        End Set
    End Property
    <Browsable(False)> Friend Property LastClickedDescription() As String
        Get
            Return mLastClickedDescription
        End Get
        Set(ByVal value As String)
            mLastClickedDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Raising the event from this setter means a tile must set the title and description before
    ''' the URL, or handlers will read the previous click's values.
    ''' </summary>
    <Browsable(False)> Friend Property LastClickedURL() As String
        Get
            Return mLastClickedURL
        End Get

        Set(ByVal value As String)
            mLastClickedURL = value
            RaiseEvent ItemIsClicked()
        End Set
    End Property
#End Region

   ''' <summary>
   ''' Read-only public views of the last click, meant to be read from an ItemIsClicked handler.
   ''' </summary>
   <Browsable(False)> Public ReadOnly Property GetLastURL() As String
        Get
            Return mLastClickedURL
        End Get
        
    End Property
   <Browsable(False)> Public ReadOnly Property GetLastTitle() As String
        Get
            Return mLastClickedTitle
        End Get
    End Property
   <Browsable(False)> Public ReadOnly Property GetLastDescription() As String
        Get
            Return mLastClickedDescription
        End Get
      
    End Property

End Class
