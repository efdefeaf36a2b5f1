''' <summary>
''' Shows license details: callers set License to RTF text, and one button swaps the enforcement
''' panel for that text and back. Clicking a link in the text opens it and closes the form, and
''' another button shows the assembly list modally.
''' </summary>
Friend Class PRILANEXAbout

    Private _License As String
    Property License() As String
        Get
            Return _License
        End Get
        Set(ByVal value As String)
            _License = value
        End Set
    End Property

    Private Sub cmdViewAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewAgreement.Click
        Try
            ' License is reloaded on each click, so it must be set before the first one; any
            ' exception in this handler is caught and ignored.
            LicenseAgreement.Rtf = License
            If SoftwareEnforcements.Visible = True Then
                SoftwareEnforcements.Visible = False
                LicenseAgreement.Visible = True
                cmdViewAgreement.Text = "Hide full License Agreement"
            Else
                SoftwareEnforcements.Visible = True
                LicenseAgreement.Visible = False
                cmdViewAgreement.Text = "View full License Agreement"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LicenseAgreement_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles LicenseAgreement.LinkClicked
        Process.Start(e.LinkText)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' The Using block disposes the dialog once it closes.
        Using frm As PRILANEXAssemblyInformation = New PRILANEXAssemblyInformation()

            frm.ShowDialog()

        End Using

    End Sub
End Class
