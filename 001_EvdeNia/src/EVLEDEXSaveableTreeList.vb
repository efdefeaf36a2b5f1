''' <summary>
''' Stores a two-level TreeView as plain lines. SaveTreeViewToText writes each top-level node's
''' Name, with its children's Names beneath it. OpenTreeViewFromText rebuilds nodes from such lines,
''' reading the string argument itself as the text. Name keeps the whole line, while Text is cut
''' from it before the last '(', so each line needs a parenthesised suffix.
''' </summary>
Public Class EVLEDEXSaveableTreeList
    Inherits TreeView
    Public Sub OpenTreeViewFromText(ByVal Filename As String)
        'get a line at a time from filename
        'put that into a node

        'reconstruct the nodes in the treeview
        If Filename = Nothing Then Exit Sub
        ' Counts the top-level nodes added so far. A tab-led line goes under node i - 1, the
        ' latest one, so it must follow an unindented line.
        Dim i As Integer
        Dim sr As New IO.StringReader(Filename)
        Dim strLine As String = ""
        Do
            strLine = sr.ReadLine
            If Not strLine Is Nothing Then

                If strLine.StartsWith(vbTab) Then

                    'get the name for the node
                    Dim sName As String = Nothing
                    Dim n As Integer
                    For n = 0 To strLine.Length - 1
                        If strLine(n) = vbTab Then Continue For
                        sName += strLine(n)
                    Next


                    Dim MyNode As New TreeNode
                    MyNode.Name = sName
                    Dim msg As Integer = sName.Length - 2

                    ' Scans back from the second-to-last character to the last '('. For "Alpha
                    ' (3)", msg stops at 6 and Substring(0, 5) gives "Alpha", dropping the space
                    ' too.
                    Do Until sName(msg) = "("
                        msg -= 1
                    Loop
                    MyNode.Text = sName.Substring(0, msg - 1)
                    Me.Nodes.Item(i - 1).Nodes.Add(MyNode)




                Else
                    Dim MyNode As New TreeNode
                    MyNode.Name = strLine
                    Dim msg As Integer = strLine.Length - 2
                    Do Until strLine(msg) = "("
                        msg -= 1
                    Loop
                    MyNode.Text = strLine.Substring(0, msg - 1)
                    Me.Nodes.Add(MyNode)
                    i += 1

                End If

            End If
        Loop Until strLine Is Nothing
        sr.Close()
    End Sub

    Public Sub SaveTreeViewToText(ByVal Filename As String)
        ' Writes the lines OpenTreeViewFromText reads: each node's Name, its children's indented by a tab.
        Dim sw As New IO.StreamWriter(Filename)
        For Each MyNode As TreeNode In Me.Nodes
            sw.WriteLine(MyNode.Name)
            For Each Child As TreeNode In MyNode.Nodes
                sw.WriteLine(vbTab & Child.Name)
            Next
        Next
        sw.Close()
    End Sub
End Class
