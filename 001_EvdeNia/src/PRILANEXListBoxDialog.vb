''' <summary>
''' Makes a list of pairs of words (BBListCreatorDialog): Add asks for both, Remove takes off the
''' selected one.
''' </summary>
Friend Class PRILANEXListBoxDialog
    Private Sub cmdAdd_Click() Handles cmdAdd.Click, EvledexLargeButtonListView1.TopButtonClicked
        Dim first As String = SYVERELDisplays.BBTextInputBox("Please insert the first value", ForeColor, BackColor, "List")
        If first = Nothing Then Exit Sub
        Dim second As String = SYVERELDisplays.BBTextInputBox("Now insert the value that goes with " & first, ForeColor, BackColor, "List")
        EvledexLargeButtonListView1.AddItem(first, second, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemove.Click
        Dim index As Integer = EvledexLargeButtonListView1.FindItemIndex(EvledexLargeButtonListView1.SelectedItem)
        If index >= 0 Then EvledexLargeButtonListView1.RemoveItem(index)
    End Sub
End Class
