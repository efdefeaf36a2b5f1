''' <summary>
''' A date selector form.
''' </summary>
Public Class PRILANEXDateSelector

    ''' <summary>
    ''' Used to return the date.
    ''' </summary>
    Public Property RDate() As DateTime

    ''' <summary>
    ''' RDate is set before closing so the caller can read it after an OK result. Cancel leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        RDate = DateTimePicker1.Value
        DialogResult = Windows.Forms.DialogResult.OK

        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
