''' <summary>
''' On the editor's save event, stores the reported location in SavedContact and closes with an OK
''' result.
''' </summary>
Friend Class PRILANEXMyBBContactsCreator
    Public SavedContact As String = Nothing
    Private Sub EvledexMyContactsEditor1_SaveButtonClicked(ByVal SavedLocation As String) Handles EvledexMyContactsEditor1.SaveButtonClicked
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SavedContact = SavedLocation
        Me.Close()
    End Sub
End Class
