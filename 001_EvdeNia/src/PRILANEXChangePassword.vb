''' <summary>
''' Dialog that asks for a new password twice and copies it to ThePassword only when both entries
''' match, then closes with OK, so callers should read ThePassword only after an OK result.
''' </summary>
Friend Class PRILANEXChangePassword

    Public ThePassword As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtConfirmPassword.Text = txtNewPassword.Text Then
            ThePassword = txtNewPassword.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' On a mismatch both boxes are cleared and focus goes back to the first box, so the
            ' dialog stays open for another try.
            MsgBox("The passwords provided do not match. Please insert them again carefully.", vbInformation)
            txtConfirmPassword.Text = ""
            txtNewPassword.Text = ""
            txtNewPassword.Select()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ChangePassword_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clearing on load means a reused instance always starts with empty boxes.
        txtNewPassword.Text = ""
        txtConfirmPassword.Text = ""
        txtNewPassword.Select()
    End Sub
End Class
