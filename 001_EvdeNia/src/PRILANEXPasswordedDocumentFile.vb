''' <summary>
''' Password prompt that closes with OK on submit or Cancel on close, leaving the typed text in
''' PasswordInput unchecked.
''' </summary>
Friend Class PRILANEXPasswordedDocumentFile

    Private Sub Passworded_Document_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PasswordInput.Text = Nothing
        PasswordInput.Focus()
    End Sub

    Private Sub cmdSubmit_Click(sender As Object, e As EventArgs) Handles cmdSubmit.Click

        DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads and writes the close button's visibility directly, letting a caller hide the Cancel
    ''' path.
    ''' </summary>
    Property ShowClose As Boolean
        Get
            Return cmdClose.Visible
        End Get
        Set(value As Boolean)
            cmdClose.Visible = value
        End Set
    End Property
End Class
