Imports System.Net
Imports System.Xml

''' <summary>
''' An RSS 2.0 feed: reads the items of its channel.
''' </summary>
Public Class BBMRSSChannel
    Private ReadOnly mUrl As String

    Public Sub New(ByVal Url As String)
        mUrl = Url
    End Sub

    ''' <summary>
    ''' Downloads the feed and returns its items (BBMRSSItem); Failed comes back True, with no
    ''' items, where the feed can't be read.
    ''' </summary>
    Public Function GetChannelItems(ByRef Failed As Boolean) As ArrayList
        Dim items As New ArrayList
        Try
            Dim feed As New XmlDocument
            Using client As New WebClient
                feed.LoadXml(client.DownloadString(mUrl))
            End Using
            For Each node As XmlNode In feed.SelectNodes("/rss/channel/item")
                items.Add(New BBMRSSItem With {
                    .Title = node.SelectSingleNode("title")?.InnerText,
                    .Link = node.SelectSingleNode("link")?.InnerText,
                    .Description = node.SelectSingleNode("description")?.InnerText})
            Next
            Failed = False
        Catch ex As Exception
            Failed = True
            items.Clear()
        End Try
        Return items
    End Function
End Class

''' <summary>
''' An item of an RSS feed.
''' </summary>
Public Class BBMRSSItem
    Public Property Title As String
    Public Property Link As String
    Public Property Description As String
End Class
