''' <summary>
''' A list entry that shows its Text in ListItemName and hands focus to its viewer's ListContainer
''' whenever the pointer moves onto it.
''' </summary>
Friend Class EVLEDEXListQuizItem
    Property LinkedContainer As EVLEDEXListQuizViewer
    Property Text As String
        Get
            Return ListItemName.Text
        End Get
        Set(value As String)
            ListItemName.Text = value
        End Set
    End Property

    ''' <summary>
    ''' LinkedContainer must be set before any hover, or this throws.
    ''' </summary>
    Private Sub EVLEDEXListQuizItem_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, ListItemName.MouseEnter
        LinkedContainer.ListContainer.Focus()
    End Sub
End Class
