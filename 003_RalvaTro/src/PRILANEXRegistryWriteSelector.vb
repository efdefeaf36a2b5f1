''' <summary>
''' A registry selector form.
''' </summary>
Class PRILANEXRegistryWriteSelector

    ''' <summary>
    ''' Used to store which registry file was selected.
    ''' </summary>
    Public Property Registry() As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
        ' Registry is read from the combo box only on OK. On Cancel it keeps its earlier value.
        Registry = CStr(cmboxRegistrySelector.SelectedItem)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub PRILANEXRegistryWriteSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first entry. The combo box must hold at least one item, or setting the
        ' index throws.
        cmboxRegistrySelector.SelectedIndex = 0
    End Sub
End Class
