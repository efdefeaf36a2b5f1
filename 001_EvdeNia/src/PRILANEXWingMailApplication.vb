Option Explicit On
Option Infer On

Imports Microsoft.Win32

''' <summary>
''' Dialog that sends mail through the chosen SMTP server. Sender accounts are kept per user as
''' UsernameN subkeys of "Software\Rennerex's Business\Wing Mail", each holding Username and SMTP
''' values.
''' </summary>
Friend Class PRILANEXWingMailApplication

#Region " Constructor "
    ''' <summary>
    ''' Base constructor for PRILANEXWingMailApplication
    ''' </summary>
    ''' <remarks>Creates the classic wing mail look</remarks>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    'The auto-implemented properies are a lazy way of doing it, but it works just as well
    'Plus normal users won't have cause to change these, but I made them public to try to ensure.
    'That there is some way if the need did arise to whip one out quickly
    ''' <summary>
    ''' Attachment : sets the attachment
    ''' <example>attachmentFile.exe, documents:\myfile.txt, etc.</example>
    ''' </summary>
    ''' <remarks>Attachment of File to be attached</remarks>
    Public Property Attachment As String

    ''' <summary>
    ''' Username : Sets the Username (some library classes/functions will call this 'SenderAddress')
    ''' <example>your@email.address</example>
    ''' </summary>
    ''' <remarks>Authentication : Username</remarks>
    Public Property UserName As String
    ''' <summary>
    ''' Password : Sets the Password
    ''' <example>mypassword1</example>
    ''' </summary>
    ''' <remarks>Authentication : Password</remarks>
    Public Property Password As String

    ''' <summary>
    ''' Recipient : The Recipient of the email
    ''' <example>recipient@email.address</example>
    ''' </summary>
    ''' <remarks>Seperate multiple identities with a semicolon</remarks>
    Public Property Recipient As String

    ''' <summary>
    ''' Change/Return client
    ''' <example>smtp.live.com, smtp.btconnect.co.uk</example>
    ''' </summary>
    ''' <remarks>Sets the SMTP Client (usually in the form smtp.blah.com)</remarks>
    Public Property Client As String

    ''' <summary>
    ''' The text to be included in the message content
    ''' </summary>
    ''' <remarks>Text to be included in message content (i.e. the body of the message)</remarks>
    Public Property TextIn As String

#Region " Public Methods "
    ''' <summary>
    ''' Sends the email
    ''' </summary>
    Public Sub Send()
        Dim senderID, recoveredUserName, regSubKey As String
        ' Each ';'-separated sender gets its own send attempt; empty pieces, such as the one after
        ' a trailing ';', are skipped by the length check.
        Dim sender() As String = Split(txtFrom.Text, ";") 'How many users on this machine want to send, split em and do em.
        For Each senderID In sender
            Dim NewSaveKey As String
            Dim SaveString As String
            If senderID.Length >= 1 Then
                Dim messagePriority As Net.Mail.MailPriority 'Only work when a username is present
                ' Follows the item order in PriorityComboBox: 0 is High and 2 is Low. Anything
                ' else, including -1 when nothing is picked, sends Normal.
                If Me.PriorityComboBox.SelectedIndex = 0 Then
                    messagePriority = Net.Mail.MailPriority.High
                ElseIf Me.PriorityComboBox.SelectedIndex = 2 Then
                    messagePriority = Net.Mail.MailPriority.Low
                Else
                    messagePriority = Net.Mail.MailPriority.Normal
                End If
                ' Registry updates, list refresh and closing happen only when BBSendEmail returns
                ' True. On failure the form stays open with its contents.
                If SYVERELCommunication.BBSendEmail(True, senderID, txtPassword.Text, selectorClient.Text, txtTo.Text, txtSubject.Text, txtContents.Text, txtAttachment.Text, messagePriority) = True Then
                    SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\", "", "") 'This bit is the same as all PRILANEX's - so "from" recents stored as "regsubkey+value"
                    ' The whole From box is remembered, not just this senderID.
                    SaveString = txtFrom.Text
                    ' A Username1 key is taken to mean at least one sender is already saved.
                    If SYVERELRegistryActions.CheckIfRegistryKeyExists(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & 1) = True Then
                        Dim userFound As Boolean = False
                        ' A sender already saved keeps its subkey and only has its SMTP server
                        ' refreshed.
                        For Each regSubKey In Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail").GetSubKeyNames()
                            recoveredUserName = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & regSubKey).GetValue("Username")
                            If recoveredUserName = SaveString Then
                                SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\" & regSubKey, "Username", SaveString)
                                SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\" & regSubKey, "SMTP", selectorClient.Text)
                                userFound = True
                                Exit For
                            End If
                        Next
                        If Not userFound Then
                            ' Takes the first free number from 1 upward, so a gap is reused. With
                            ' Username1 and Username3 present, the new entry becomes Username2.
                            Dim i As Integer = 1
                            Do Until SYVERELRegistryActions.CheckIfRegistryKeyExists(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & i) = False
                                i += 1
                            Loop
                            SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & i, "Username", SaveString)
                            SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & i, "SMTP", selectorClient.Text)
                        End If
                    Else
                        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & 1, "Username", SaveString)
                        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username" & 1, "SMTP", selectorClient.Text)
                    End If
                    ' After saving, the boxes are reset to the Username1 entry, not to the sender
                    ' just used.
                    txtFrom.Text = SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username1", "Username")
                    selectorClient.Text = SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail\Username1", "SMTP")
                    ' Rebuilt from every subkey, so the list matches the registry after this send.
                    txtFrom.Items.Clear()
                    For Each SaveKey As String In Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail").GetSubKeyNames()
                        NewSaveKey = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & SaveKey).GetValue("Username")
                        txtFrom.Items.Add(NewSaveKey)
                    Next
                    SYVERELSpecialisedFunctions.RefreshRecents(txtTo.Text, "Software\Rennerex's Business\Wing Mail", Me.Recent1ToolStripMenuItem, Me.Recent2ToolStripMenuItem, Me.Recent3ToolStripMenuItem, Me.Recent4ToolStripMenuItem, "Email")
                    Me.DialogResult = DialogResult.OK

                End If
            End If
        Next
    End Sub
#End Region

#Region " Unshared Methods "

    Private Sub cmdSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendEmail.Click
        Send()

    End Sub

    Private Sub RecentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recent1ToolStripMenuItem.Click, Recent2ToolStripMenuItem.Click, Recent3ToolStripMenuItem.Click, Recent4ToolStripMenuItem.Click
        ' A recent item keeps the address it was sent to in ToolTipText.
        txtTo.Text = sender.ToolTipText
    End Sub

    Private Sub PRILANEXWingMailApplication_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The menu text starts in the form colour; DropDownOpened inverts it and DropDownClosed
        ' restores it.
        Me.FileToolStripMenuItem.ForeColor = Me.ForeColor
        ' Written before any OpenSubKey on this key below. OpenSubKey returns Nothing for a
        ' missing key, and the calls below would then fail.
        SYVERELRegistryActions.RegistryWrite(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Wing Mail", "default", "invalid") 'In PRILANEXAddressBook, "from" contacts are saved in registry as subkeys of "Software\Rennerex's Business\Wing Mail"
        Try
            ' Callers must set these properties before the form loads; later changes are not
            ' copied to the controls.
            txtFrom.Text = UserName
            txtPassword.Text = Password
            txtTo.Text = Recipient
            selectorClient.Text = Client
            txtContents.Text = TextIn
            ' Saved senders are offered only when no UserName was passed in.
            If UserName = Nothing Then
                Dim userCheck, recoveredUserName As String 'in this case the userName variable is SaveString in cmdSendEmail
                For Each userCheck In Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail").GetSubKeyNames()
                    recoveredUserName = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & userCheck).GetValue("Username")
                    txtFrom.Items.Add(recoveredUserName)
                Next
            End If
            ' An attachment supplied by the caller cannot be changed or replaced in the dialog.
            If Attachment = Nothing Then
            Else
                txtAttachment.Enabled = False
                btnAttach.Enabled = False
                txtAttachment.Text = Attachment
            End If
            SYVERELSpecialisedFunctions.RecentFilesUpdater("Software\Rennerex's Business\Wing Mail", Recent1ToolStripMenuItem, Recent2ToolStripMenuItem, Recent3ToolStripMenuItem, Recent4ToolStripMenuItem, ToolStripSeparator37, "Email")
            ' The first sorted server is chosen only when no Client was passed in. Setting txtFrom
            ' next raises SelectedIndexChanged, which puts back that sender's saved server. With no
            ' items in txtFrom this throws, and the empty Catch skips the rest of the block.
            If Client = Nothing Then selectorClient.SelectedIndex = 0
            txtFrom.SelectedIndex = 0
        Catch ex As Exception
        End Try
        ' Outside the Try, so the text box is still set up for automatic checking when loading
        ' fails.
        Dim SpellChecker As New SYVERELSpellingChecker
        SpellChecker.SpellCheckerAutoCheck(Me.txtContents)
    End Sub

    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click
        Dim objFileDialog As New OpenFileDialog()
        With objFileDialog
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtAttachment.Text = .FileName
            End If
        End With
    End Sub

    Private Sub SendToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendToolStripMenuItem.Click
        ' Goes through the button so both ways of sending share one path.
        Me.cmdSendEmail.PerformClick()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Me.txtSubject.Clear()
        Me.txtContents.Clear()
    End Sub

    Private Sub cmdAddEmailAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Every saved sender whose Username matches is applied, so with duplicates the last one wins.
    ''' </summary>
    Private Sub txtFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFrom.SelectedIndexChanged
        Dim userCheck As String
        For Each userCheck In Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail").GetSubKeyNames()
            If Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & userCheck).GetValue("Username") = txtFrom.Text Then
                selectorClient.Text = Registry.CurrentUser.OpenSubKey("Software\Rennerex's Business\Wing Mail\" & userCheck).GetValue("SMTP")
            End If
        Next
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim Selector As New PRILANEXMyContactSelector
        Selector.BackColor = Me.BackColor
        Selector.ForeColor = Me.ForeColor
        If Selector.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Replaces the To box rather than adding to it, and ends it with ';' so more addresses
            ' can be typed after it. Errors reading the contact card are swallowed, leaving the
            ' box unchanged.
            Try
                Me.txtTo.Text = Selector.EvledexMyContactCard1.EmailComboBox.SelectedItem & ";"
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub FileToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.DropDownClosed
        Me.FileToolStripMenuItem.ForeColor = Me.ForeColor
    End Sub

    Private Sub FileToolStripMenuItem_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.DropDownOpened
        Me.FileToolStripMenuItem.ForeColor = SYVERELImageFunctions.InvertColour(Me.FileToolStripMenuItem.ForeColor)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        SYVERELDisplays.BBAboutDialog("Wing Mail for applications", Me.ForeColor, BackColor, "Copyright Rennerex's Business 2008 - 2012", "2.0.0.0", My.Resources.Resources.MailIcon, "", True, "", "Complies with standards: " & vbCrLf & "BBSA-WUX", False)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub SpellingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpellingToolStripMenuItem.Click
        Dim SpellChecker As New SYVERELSpellingChecker
        SpellChecker.SpellCheckerWithDialog(Me.txtContents)

    End Sub

#End Region

End Class
