Option Strict On
Option Explicit On
''' <summary>
''' A modal prompt: the caller shows it, checks DialogResult for OK or Cancel, then reads
''' PasswordInput.
''' </summary>
Public Class PRILANEXPasswordedDocumentFile
    ''' <summary>
    ''' Lets the caller hide cmdClose before showing the form.
    ''' </summary>
    Public Property ShowClose() As Boolean
        Get
            Return Me.cmdClose.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.cmdClose.Visible = value
        End Set
    End Property

    Private Sub Passworded_Document_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears and focuses the input on each load, so a reused instance never shows earlier
        ' text.
        Me.PasswordInput.Text = Nothing
        PasswordInput.Focus()
    End Sub
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' Setting DialogResult before Close is what lets a ShowDialog caller tell Submit apart
        ' from Cancel.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
