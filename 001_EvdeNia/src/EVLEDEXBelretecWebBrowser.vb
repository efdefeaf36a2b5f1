''' <summary>
''' A web browser that refuses pages whose address holds a blocked keyword, unless the address holds
''' an exempt one. The lists are the files PRILANEXBelretecSettings writes: Blocked.txt holds
''' "keyword|reason" lines and Exempt.txt one keyword a line, in the common application data folder.
''' </summary>
Public Class EVLEDEXBelretecWebBrowser
    Inherits WebBrowser

    ''' <summary>The blocked keywords, as "keyword|reason".</summary>
    Public Property Blocked As New List(Of String)
    ''' <summary>The keywords that exempt an address from blocking.</summary>
    Public Property Exempt As New List(Of String)

    Private Shared Function ListFile(ByVal Name As String) As String
        Return IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, Name)
    End Function

    Private Shared Function ReadLines(ByVal Name As String) As List(Of String)
        If Not IO.File.Exists(ListFile(Name)) Then Return New List(Of String)
        Return IO.File.ReadAllLines(ListFile(Name)).Where(Function(l) l.Trim <> "").ToList
    End Function

    Public Sub ReadInBlocked()
        Blocked = ReadLines("Blocked.txt").Select(Function(l) If(l.Contains("|"), l, l & "|")).ToList
    End Sub

    Public Sub ReadInExempt()
        Exempt = ReadLines("Exempt.txt")
    End Sub

    ''' <summary>Why an address is blocked, or Nothing where it may be shown.</summary>
    Public Function BlockedReason(ByVal Address As String) As String
        Dim lower As String = Address.ToLowerInvariant
        If Exempt.Any(Function(k) lower.Contains(k.ToLowerInvariant)) Then Return Nothing
        For Each entry As String In Blocked
            Dim parts As String() = entry.Split("|"c)
            If parts(0) <> "" AndAlso lower.Contains(parts(0).ToLowerInvariant) Then Return If(parts(1) = "", "This page has been blocked.", parts(1))
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnNavigating(ByVal e As WebBrowserNavigatingEventArgs)
        Dim reason As String = BlockedReason(e.Url.ToString)
        If reason IsNot Nothing Then
            e.Cancel = True
            DocumentText = "<html><body><h2>Blocked</h2><p>" & Net.WebUtility.HtmlEncode(reason) & "</p></body></html>"
        End If
        MyBase.OnNavigating(e)
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        ReadInBlocked()
        ReadInExempt()
    End Sub
End Class
