' A tree control lists bookmarks into a linked rich-text box. Each node's Name holds a title plus
' its character offset in brackets, such as "Intro (120)", and its Text holds only the title. The
' create methods stamp the box's SelectionStart into new names, and selecting a node parses the
' offset back out and moves the caret there. OutputBookmarks writes the tree as lines indented one
' tab per level, which is the format UpdateWithBookmarks reads back. The AddingBookmark flag is
' shared by the create, load and selection code so that a selection made by code does not move the
' caret.
Option Explicit On
Option Strict On
Imports System.Windows.Forms
Imports System.IO


Public Class EVLEDEXCobraBookmarkViewer
    Inherits TreeView
    ''' <summary>
    ''' Counts the lines read by UpdateWithBookmarks; nothing resets it, so it keeps growing across
    ''' loads.
    ''' </summary>
    Dim positioninarray As Integer
    ''' <summary>
    ''' Set just before code selects a node. AfterSelect then skips its caret jump once and clears
    ''' the flag, so while it is True the next selection, from code or user, leaves the caret alone.
    ''' </summary>
    Dim AddingBookmark As Boolean
    ''' <summary>
    ''' The rich-text box the offsets point into; the create, move and remove methods show a message
    ''' and stop when it is unset.
    ''' </summary>
    Dim _LinkedDocument As EVLEDEXCobraRichTextBox
    ''' <summary>
    ''' When True, UpdateWithBookmarks hides the control for input shorter than five characters.
    ''' </summary>
    Dim _HideIfNoBookmarks As Boolean = False

    Public Property LinkedDocument() As EVLEDEXCobraRichTextBox
        Get
            Return _LinkedDocument
        End Get
        Set(ByVal value As EVLEDEXCobraRichTextBox)
            _LinkedDocument = value
        End Set
    End Property

    Public Property HideIfNoBookmarks() As Boolean
        Get
            Return _HideIfNoBookmarks
        End Get
        Set(ByVal value As Boolean)
            _HideIfNoBookmarks = value
        End Set
    End Property

    ''' <summary>
    ''' Set by UpdateWithBookmarks to the last child or grandchild it added.
    ''' </summary>
    Private LastNode As TreeNode

    ''' <summary>
    ''' Each node's position is compared with the positions of the other top-level nodes, and the
    ''' Text and Name values are exchanged together, so each title keeps its position.
    ''' </summary>
    Public Sub MaximaOfBookmarks()
        Dim i As Integer
        Dim n As TreeNode
        Dim charpos As Integer
        Dim sOne As String
        For Each n In Nodes
            charpos = 0 : sOne = Nothing
            ' Starts on the character before the closing bracket and prepends characters leftward
            ' until the opening bracket, so "Intro (120)" gives sOne "120". A name with no "("
            ' drives the index below zero and throws.
            charpos = n.Name.Length - 2
            While CStr(n.Name(charpos)) <> "("
                'replaces test with the next letter
                sOne = CStr(n.Name(charpos)) & sOne
                charpos = charpos - 1
            End While
            ' i is declared outside the For Each, so it carries over from one node to the next
            ' rather than restarting.
            If i + 1 <> Nodes.Count Then
                Dim z As Integer : z = 0
                While z <> Nodes.Count
                    'checks current position to next position
                    i = i + 1
                    Dim sTwo As String : sTwo = Nothing
                    charpos = Nodes(i).Name.Length - 2
                    While CStr(Nodes(i).Name(charpos)) <> "("
                        'replaces test with the next letter
                        sTwo = CStr(Nodes(i).Name(charpos)) & sTwo
                        charpos = charpos - 1
                    End While
                    ' Val reads the leading number, so "120" against "45" compares 120 > 45 and
                    ' exchanges Text and Name between n and Nodes(z); z advances only after such
                    ' an exchange.
                    If Val(sOne) > Val(sTwo) Then
                        Dim NHolder As String = Nodes(z).Text
                        Nodes(z).Text = n.Text
                        n.Text = NHolder
                        NHolder = Nodes(z).Name
                        Nodes(z).Name = n.Name
                        n.Name = NHolder
                        z = z + 1
                    End If
                End While

            End If
        Next

    End Sub


    Private Sub BookmarkViewer_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Me.AfterSelect
        ' Without a linked document there is nothing to scroll, so the handler stops before
        ' reading the selection.
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified. This is an issue with the development of this software rather than the libraries.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If SelectedNode Is Nothing Then Exit Sub
        ' A set flag means code just selected a new node; clearing it here skips exactly that one
        ' selection.
        If AddingBookmark = False Then
            ' A name with no bracket, or a failing Select, lands in the catch and shows the
            ' unavailable message.
            Try
                Dim iOne As Integer
                Dim StringFour As String = Nothing
                ' Same right-to-left parse as elsewhere: "Intro (120)" yields 120, and the caret
                ' goes to offset 120 with nothing highlighted.
                iOne = SelectedNode.Name.Length - 2
                While CStr(SelectedNode.Name(iOne)) <> "("
                    'replaces test with the next letter
                    StringFour = CStr(SelectedNode.Name(iOne)) & StringFour
                    iOne = iOne - 1
                End While
                Dim i2 As Integer = CInt(Val(StringFour))
                LinkedDocument.Select(i2, 0)
                LinkedDocument.ScrollToCaret()
            Catch ex As Exception
                MsgBox("Selected Bookmark is unavailable!", MsgBoxStyle.Information)
            End Try
        Else
            AddingBookmark = False
        End If

    End Sub

    Public Sub CreateBookmark(ByVal BookmarkName As String)
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            'create a temporary node to add to
            'the current treeview control
            LinkedDocument.ModifiedDocument = True
            Dim objNew As New TreeNode
            With objNew
                'set the name of the bookmark
                .Name = BookmarkName & " (" & (LinkedDocument.SelectionStart) & ")"
                .Text = BookmarkName
                Nodes.Add(objNew)
                ' Raised before SelectedNode changes, so the AfterSelect this triggers clears the
                ' flag instead of jumping to the offset just recorded.
                AddingBookmark = True
                SelectedNode = objNew
            End With
            ' Runs inside the Try, so any failure here is swallowed.
            MaximaOfBookmarks()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub CreateSubBookmark(ByVal BookmarkName As String)
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            ' Inside the outer Try, an empty selection simply returns with nothing added.
            If SelectedNode Is Nothing Then Exit Sub
            Try
                'attempt to do this first
                'if fails then do the alternative code
                LinkedDocument.ModifiedDocument = True
                Dim objNew As New TreeNode
                objNew.Text = BookmarkName
                objNew.Name = BookmarkName & " (" & (LinkedDocument.SelectionStart) & ")"
                ' For a top-level selection Parent is Nothing, so this throws and the catch adds
                ' the bookmark as a child of the selection; otherwise it becomes a sibling of the
                ' selection.
                SelectedNode.Parent.Nodes.Add(objNew)
                AddingBookmark = True
                SelectedNode = objNew
            Catch
                'alternative code
                LinkedDocument.ModifiedDocument = True
                Dim objNew As New TreeNode
                objNew.Text = BookmarkName
                objNew.Name = BookmarkName & " (" & (LinkedDocument.SelectionStart) & ")"
                SelectedNode.Nodes.Add(objNew)
                AddingBookmark = True
                SelectedNode = objNew
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CreateSubTitleBookmark(ByVal BookmarkName As String)
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            ' With the default separator a top-level selection's FullPath has no backslash, so
            ' nothing is added. The segment count gives depth, so "Intro\Setup" counts 2, and a
            ' null selection throws into the outer catch.
            If SelectedNode.FullPath.Contains("\") Then
                Dim number As Integer = SelectedNode.FullPath.Split(CChar("\")).Count
                Try
                    ' Two segments means the selection is a child of a heading, so the new
                    ' bookmark goes beneath it as a grandchild.
                    If number = 2 Then
                        LinkedDocument.ModifiedDocument = True
                        Dim objNew As New TreeNode
                        objNew.Text = BookmarkName
                        objNew.Name = BookmarkName & " (" & (LinkedDocument.SelectionStart) & ")"
                        SelectedNode.Nodes.Add(objNew)
                        ' Selection stays on the new node's parent, the node already selected, so no
                        ' selection event follows and the flag stays clear.
                        SelectedNode = objNew.Parent
                        AddingBookmark = False
                        Exit Sub
                    Else
                        LinkedDocument.ModifiedDocument = True
                        Dim objNew As New TreeNode
                        objNew.Text = BookmarkName
                        objNew.Name = BookmarkName & " (" & (LinkedDocument.SelectionStart) & ")"
                        SelectedNode.Parent.Nodes.Add(objNew)
                        AddingBookmark = True
                        SelectedNode = objNew.Parent
                    End If
                Catch
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When UseGreaterThan is True, positions at or after the point grow by the value. When it is
    ''' False, positions at or before the point shrink. Top-level nodes, their children and their
    ''' grandchildren are visited. For example, "A (50)" with point 40, value 5 and True becomes "A
    ''' (55)".
    ''' </summary>
    Public Sub IncrementAllBookmarksAfterPointByValue(ByVal CharacterPosition As Integer, ByVal ValueToIncrement As Integer, ByVal UseGreaterThan As Boolean)
        For i As Integer = 0 To Nodes.Count - 1
            Dim iOne As Integer
            Dim StringOne As String = Nothing

            Dim Position As Integer = 0
            iOne = Nodes(i).Name.Length - 2
            While CStr(Nodes(i).Name(iOne)) <> "("
                'replaces test with the next letter
                StringOne = CStr(Nodes(i).Name(iOne)) & StringOne
                iOne = iOne - 1
            End While
            Position = CInt(Val(StringOne))
            If Position >= CharacterPosition And UseGreaterThan = True Then
                ' Substring(0, iOne) keeps everything before the bracket, space included, and &
                ' binds looser than +, so the sum is worked out before joining. Shrinking "B (30)"
                ' with point 40, value 5 and False gives "B (25)".
                Dim NewName As String = Nodes(i).Name.Substring(0, iOne) & "(" & CDbl(StringOne) + ValueToIncrement & ")"
                Nodes(i).Name = NewName
            ElseIf Position <= CharacterPosition And UseGreaterThan = False Then
                Dim NewName As String = Nodes(i).Name.Substring(0, iOne) & "(" & CDbl(StringOne) - ValueToIncrement & ")"
                Nodes(i).Name = NewName
            End If
            ' Children are tested by the same rule on their own offsets, whether or not their
            ' heading changed.
            For j As Integer = 0 To Nodes(i).Nodes.Count - 1
                Dim iOne2 As Integer
                Dim StringOne2 As String = Nothing
                Dim Position2 As Integer = 0

                iOne2 = Nodes(i).Nodes(j).Name.Length - 2
                While CStr(Nodes(i).Nodes(j).Name(iOne2)) <> "("
                    'replaces test with the next letter
                    StringOne2 = CStr(Nodes(i).Nodes(j).Name(iOne2)) & StringOne2
                    iOne2 = iOne2 - 1
                End While
                Position2 = CInt(Val(StringOne2))
                If Position2 >= CharacterPosition And UseGreaterThan = True Then
                    Dim NewName As String = Nodes(i).Nodes(j).Name.Substring(0, iOne2) & "(" & CDbl(StringOne2) + ValueToIncrement & ")"
                    Nodes(i).Nodes(j).Name = NewName
                ElseIf Position2 <= CharacterPosition And UseGreaterThan = False Then
                    Dim NewName As String = Nodes(i).Nodes(j).Name.Substring(0, iOne2) & "(" & CDbl(StringOne2) - ValueToIncrement & ")"
                    Nodes(i).Nodes(j).Name = NewName
                End If
                ' Grandchildren get the same parse and update; nodes below this level are not
                ' visited.
                For k As Integer = 0 To Nodes(i).Nodes(j).Nodes.Count - 1
                    Dim Grandchild As TreeNode = Nodes(i).Nodes(j).Nodes(k)
                    Dim iOne3 As Integer = Grandchild.Name.Length - 2
                    Dim StringOne3 As String = Nothing
                    While CStr(Grandchild.Name(iOne3)) <> "("
                        StringOne3 = CStr(Grandchild.Name(iOne3)) & StringOne3
                        iOne3 = iOne3 - 1
                    End While
                    Dim Position3 As Integer = CInt(Val(StringOne3))
                    If Position3 >= CharacterPosition And UseGreaterThan = True Then
                        Grandchild.Name = Grandchild.Name.Substring(0, iOne3) & "(" & CDbl(StringOne3) + ValueToIncrement & ")"
                    ElseIf Position3 <= CharacterPosition And UseGreaterThan = False Then
                        Grandchild.Name = Grandchild.Name.Substring(0, iOne3) & "(" & CDbl(StringOne3) - ValueToIncrement & ")"
                    End If
                Next

            Next
        Next
    End Sub

    Public Sub MoveBookmarkDown()
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            ' Flagged before the move is tried, so a move that fails still marks the document
            ' modified.
            LinkedDocument.ModifiedDocument = True
            Dim Parent As TreeNode = SelectedNode
            ' Works within the bookmark's own level. On its last bookmark the index is out of range
            ' and the message below is shown. A removed node keeps no index, so Position is kept.
            Dim Siblings As TreeNodeCollection = If(Parent.Parent Is Nothing, Nodes, Parent.Parent.Nodes)
            Dim Position As Integer = Parent.Index
            ' With siblings A, B, C and A selected, Position is 0 and down is B. After both
            ' removals only C remains, B goes in at 0 and A at 1, giving B, A, C.
            Dim down As TreeNode = Siblings(Position + 1)
            down.Remove()
            Parent.Remove()
            Siblings.Insert(Position, down)
            Siblings.Insert(Position + 1, Parent)
            ' AddingBookmark is not raised here, so any AfterSelect this causes moves the caret to
            ' the bookmark's offset.
            SelectedNode = Parent
        Catch ex As Exception
            MsgBox("This cannot be completed with this bookmark")
        End Try
    End Sub

    Public Sub MoveBookmarkUp()
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            LinkedDocument.ModifiedDocument = True
            Dim up As TreeNode
            Dim Child As TreeNode = SelectedNode
            ' Works within the bookmark's own level. On its first bookmark Position is -1, which
            ' throws and shows the message. A removed node keeps no index, so Position is kept.
            Dim Siblings As TreeNodeCollection = If(Child.Parent Is Nothing, Nodes, Child.Parent.Nodes)
            Dim Position As Integer = Child.Index - 1
            ' With A, B, C and C selected, Position is 1 and up is B. After both removals A
            ' remains, B goes in at 1, then C at 1 in front of it, giving A, C, B.
            up = Siblings(Position)
            up.Remove()
            Child.Remove()
            Siblings.Insert(Position, up)
            Siblings.Insert(Position, Child)
            SelectedNode = Child
        Catch ex As Exception
            MsgBox("This cannot be completed with this bookmark")
        End Try
    End Sub

    ''' <summary>
    ''' Names rather than titles are written, so offsets survive a round trip through
    ''' UpdateWithBookmarks. Each heading takes a line, children follow after one tab and
    ''' grandchildren after two, each line ending in CR LF. Deeper nodes are not written, and an
    ''' empty tree returns Nothing.
    ''' </summary>
    Public Function OutputBookmarks() As String
        Dim sReturns As String = Nothing
        Dim i As Integer
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Return Nothing
        End If
        While i <> Nodes.Count
            sReturns = sReturns & Nodes(i).Name & vbCrLf
            For Each sChild As TreeNode In Nodes(i).Nodes
                sReturns = sReturns & Chr(9) & sChild.Name.ToString & vbCrLf
                For Each sGrandchild As TreeNode In sChild.Nodes
                    sReturns = sReturns & Chr(9) & Chr(9) & sGrandchild.Name.ToString & vbCrLf
                Next
            Next
            i = i + 1
        End While
        Return sReturns
    End Function

    Public Sub RemoveAllBookmarks()
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            ' Clears every level at once; the document is flagged only after the clear succeeds.
            Nodes.Clear()
            LinkedDocument.ModifiedDocument = True
        Catch ex As Exception
            MsgBox("An error was encountered", MsgBoxStyle.Information)
        End Try
    End Sub

    Public Sub RemoveBookmark()
        If LinkedDocument Is Nothing Then
            MsgBox("There is no Link Document specified.")
            Exit Sub
        End If
        Try
            ' Flagged before removal, so the document is marked modified even when removal then
            ' fails.
            LinkedDocument.ModifiedDocument = True
            Nodes.Remove(SelectedNode)
        Catch ex As Exception
            MsgBox("An error was encountered", MsgBoxStyle.Information)
        End Try
    End Sub

    Public Sub UpdateWithBookmarks(ByVal BookmarkCollection As String)

        ' Raised for the whole load so that selection changes while nodes are added do not move
        ' the caret; both the normal end and the catch clear it.
        AddingBookmark = True
        Dim x As Integer
        Try
            Dim _StringRead As String = BookmarkCollection
            ' Fewer than five characters cannot hold the shortest entry, "A (1)", so this counts
            ' as no bookmarks. The tree is not cleared anywhere here, so a load appends to the
            ' nodes already present.
            If _StringRead.Length < 5 Then
                If HideIfNoBookmarks Then Me.Hide()
            Else
                Me.Show()
                Dim TextReader As New IO.StringReader(_StringRead)
                Dim TextLine As String = ""
                Do
                    TextLine = TextReader.ReadLine
                    ' At the end of input ReadLine returns Nothing, and Continue Do jumps to the
                    ' loop test, which then ends the loop.
                    If TextLine Is Nothing Then Continue Do
                    'if there is text evaluate
                    'else exit there is nothing to do 

                    If TextLine.StartsWith(CStr(Chr(9)) & CStr(Chr(9))) Then
                        'if this is a mothers parent do the child code

                        Dim test As String = Nothing
                        Dim charpos As Integer
                        ' Every tab is dropped, leaving the stored name such as "Step (200)" for
                        ' the node's Name.
                        For charpos = 0 To TextLine.Length - 1
                            If CStr(TextLine(charpos)) <> CStr(Chr(9)) Then
                                test = test & TextLine(charpos)
                            End If
                        Next
                        Dim sub1 As New TreeNode
                        sub1.Name = test
                        charpos = TextLine.Length - 2
                        While CStr(TextLine(charpos)) <> "("
                            charpos = charpos - 1
                        End While
                        sub1.Text = test.Substring(0, charpos - 2)
                        ' A grandchild goes under the latest child of the latest heading.
                        Nodes(x - 1).LastNode.Nodes.Add(sub1)
                        LastNode = sub1
                    ElseIf TextLine.StartsWith(CStr(Chr(9))) Then

                        'add Child Node in Here


                        Dim test2 As String = Nothing
                        Dim charpos As Integer
                        For charpos = 0 To TextLine.Length - 1
                            If CStr(TextLine(charpos)) <> CStr(Chr(9)) Then
                                test2 = test2 & TextLine(charpos)
                            End If
                        Next
                        Dim sub1 As New TreeNode
                        sub1.Name = test2
                        charpos = TextLine.Length - 2
                        While CStr(TextLine(charpos)) <> "("
                            charpos = charpos - 1
                        End While
                        sub1.Text = test2.Substring(0, charpos - 1)
                        ' x counts headings added by this call and indexes from the start of the
                        ' tree. A child line before any heading therefore hits Nodes(-1), throws,
                        ' and the catch ends the load with the flag cleared.
                        Nodes(x - 1).Nodes.Add(sub1)
                        LastNode = sub1
                    Else
                        'add a Heading in Here.
                        Dim sub1 As New TreeNode
                        sub1.Name = TextLine
                        'get the positing of the start character

                        Dim charpos As Integer = TextLine.Length - 2
                        ' For "Intro (120)" the bracket is found at index 6, so Substring(0, 5)
                        ' gives Text "Intro", dropping the space.
                        While CStr(TextLine(charpos)) <> "("
                            charpos = charpos - 1
                        End While
                        sub1.Text = TextLine.Substring(0, charpos - 1)
                        Nodes.Add(sub1)
                        x = x + 1

                    End If
                    'increment the array count
                    positioninarray = positioninarray + 1
                Loop While TextLine Is Nothing = False

                TextReader.Close()
            End If
            ' Parks the caret at the document start. With no LinkedDocument this throws, and the
            ' catch still clears the flag.
            LinkedDocument.Select(0, 0)
            AddingBookmark = False
        Catch
            AddingBookmark = False
        End Try
    End Sub


End Class
