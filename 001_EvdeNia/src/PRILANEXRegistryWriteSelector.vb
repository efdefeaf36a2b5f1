''' <summary>
''' Dialog that lets the user pick an entry from cmboxRegistrySelector and exposes it through
''' Registry when OK is pressed; Cancel leaves Registry unset.
''' </summary>
Friend Class PRILANEXRegistryWriteSelector

    Public Property Registry As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Registry = cmboxRegistrySelector.SelectedItem
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXRegistryWriteSelector_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first entry, so OK always yields a value.
        cmboxRegistrySelector.SelectedIndex = 0
    End Sub
End Class
