' Lets the user pick a stored sender and its SMTP server before confirming with OK. On load it
' lists the Username value of each subkey under the program's current-user registry key. Choosing
' a sender copies the SMTP value of the matching subkey into the client selector. The menu
' handlers recolour the File menu while it is open and show the about box.
Imports System.Net, System.Net.Mail
Imports Microsoft.Win32
Imports EvdeNia.SYVERELDisplays
Imports EvdeNia.SYVERELInterfaces
Imports EvdeNia.SYVERELImageFunctions
''' <summary>
''' Wing Mail application component
''' Sender and SMTP selector dialog.
''' </summary>
''' <remarks></remarks>
Friend Class PRILANEXSendEmailSelector

    ''' <summary>
    ''' Confirms the selection and closes the dialog.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSendEmail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSendEmail.Click

        'Close the form
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The caller reads DialogResult after the dialog closes, so it is set to OK first.
        Me.Close()

    End Sub

    Private Sub PRILANEXWingMailApplication_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' This writes a named value, not a subkey, so it does not appear in the sender list below.
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail", "default", "invalid")

        Dim tmp As String
        Dim tmp2 As String

        'Find the previous mailers
        Try
            Using parentKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail")
                ' Each subkey is one stored sender.
                For Each tmp In parentKey.GetSubKeyNames
                    Using subKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & tmp)
                        tmp2 = subKey.GetValue("Username")
                    End Using
                    ' tmp2 is declared outside the loop, so a subkey without a Username value
                    ' reuses the previous value.
                    Me.txtFrom.Items.Add(tmp2)
                Next
            End Using

            'select the first item
            selectorClient.SelectedIndex = 0
            ' This raises SelectedIndexChanged, which fills in the SMTP server. An empty list or a
            ' missing key throws, and the empty Catch leaves the form unfilled.
            txtFrom.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtFrom_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFrom.SelectedIndexChanged
        Dim tmp As String

        'Retrieve the SMTP server associated with the current from name
        Using parentKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail")
            For Each tmp In parentKey.GetSubKeyNames
                Using subKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & tmp)
                    ' Every subkey is checked, so when two share a username the SMTP value of the
                    ' later one wins.
                    If subKey.GetValue("Username") = Me.txtFrom.Text Then
                        selectorClient.Text = subKey.GetValue("SMTP")
                    End If
                End Using
            Next
        End Using

    End Sub

    Private Sub FileToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles FileToolStripMenuItem.DropDownClosed
        'Reset the drop down item
        FileToolStripMenuItem.ForeColor = Me.ForeColor
    End Sub

    Private Sub FileToolStripMenuItem_DropDownOpened(ByVal sender As Object, ByVal e As EventArgs) Handles FileToolStripMenuItem.DropDownOpened
        FileToolStripMenuItem.ForeColor = EvdeNia.SYVERELImageFunctions.InvertColour(FileToolStripMenuItem.ForeColor)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        BBAboutDialog("Wing Mail for applications", Me.ForeColor, Me.BackColor, "Copyright Rennerex's Business 2008 - 2012", "2.0.0.0", My.Resources.MailIcon, "", True, "", "Complies with standards: " & vbCrLf & "BBSA-WUX", False)
    End Sub
End Class
