Imports ObneTor

''' <summary>
''' Screen for editing one contact. Every save, open and preview goes through
''' BBEMyContactsExtension. The saved file name is built from the forename and surname fields.
''' </summary>
Public Class EVLEDEXMyContactsEditor

    ''' <summary>
    ''' Hidden from the designer property grid. Only btnEmail_Click reads it, and only when
    ''' EmailButtonStartsEmailApp is True.
    ''' </summary>
    Private _EmailUsername As String
    ''' <summary>
    ''' Email address' username 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Property EmailUsername() As String
        Get
            Return _EmailUsername
        End Get
        Set(ByVal value As String)
            _EmailUsername = value
        End Set
    End Property

    Private _EmailPassword As String
    ''' <summary>
    ''' Email address' password
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Property EmailPassword() As String
        Get
            Return _EmailPassword
        End Get
        Set(ByVal value As String)
            _EmailPassword = value
        End Set
    End Property

    Private _EmailClient As String
    ''' <summary>
    ''' Email server with which the user is using
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Property EmailClient() As String
        Get
            Return _EmailClient
        End Get
        Set(ByVal value As String)
            _EmailClient = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so unless the host sets it, the email button only raises
    ''' EmailButtonClicked.
    ''' </summary>
    Private _EmailButtonStartsEmailApp As Boolean
    ''' <summary>
    ''' If set to to true, the email button brings up the BBCL email application. If false, it sends a command back to the main application and awaits its instructions
    ''' </summary>
    ''' <value></value>
    ''' <returns>Returns true or false on whether to open the application</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("If set to to true, the email button brings up the BBCL email application. If false, it sends a command back to the main application and awaits its instructions")> _
    Public Property EmailButtonStartsEmailApp() As Boolean
        Get
            Return _EmailButtonStartsEmailApp
        End Get
        Set(ByVal value As Boolean)
            _EmailButtonStartsEmailApp = value
        End Set
    End Property

    ''' <summary>
    ''' This is read only in the Load handler. Changing it after the control has loaded does not
    ''' enable or disable any field.
    ''' </summary>
    Private _EnableEdit As Boolean = True
    ''' <summary>
    ''' Determines whether the user can edit the file or not
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableEdit() As Boolean
        Get
            Return _EnableEdit
        End Get
        Set(ByVal value As Boolean)
            _EnableEdit = value
        End Set
    End Property

    ''' <summary>
    ''' This event occurs when a user requests an email to be sent and EmailButtonStartsEmailApp is set to false. When this happens, a block of code is fired back to the main application
    ''' and the appropriate action should be taken (i.e. create an email message)
    ''' </summary>
    ''' <remarks></remarks>
    Public Event EmailButtonClicked()

    ''' <summary>
    ''' This event is fired back to the main application when the save button is clicked and a save is initiated.
    ''' </summary>
    ''' <param name="SavedLocation">The file path of the file which is saved</param>
    ''' <remarks></remarks>
    Public Event SaveButtonClicked(ByVal SavedLocation As String)

    ''' <summary>
    ''' The main sub run when the screen is first loaded. The default values are set up here
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EVLEDEXMyContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Creates the default location for the My Contacts file in the user's "My Documents" folder.
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business\My Contacts")

        'Sets the "Gender" combobox to the default
        bxGender.SelectedIndex = 0

        'Checks to see if the editor is allowed to edit or not. If not, set all controls to read only.
        If EnableEdit = False Then
            ' Runs once, when the control first loads. It uses the value EnableEdit had at that
            ' moment.
            txtForename.Enabled = False
            txtSurname.Enabled = False
            bxGender.Enabled = False
            bxDOB.Enabled = False
            txtAddress.Enabled = False
            txtPostCode.Enabled = False
            txtCity.Enabled = False
            EmailCombo.Enabled = False
            PhoneComboBox.Enabled = False
            cmdAddPhone.Enabled = False
            txtFax.Enabled = False
            txtWeb1.Enabled = False
            txtWeb2.Enabled = False
            cmdAddEmail.Enabled = False
            cmdDeletePhone.Enabled = False
            cmdDeleteEmail.Enabled = False
            btnChangePic.Enabled = False
            btnSave.Enabled = False
        Else
            txtForename.Enabled = True
            txtSurname.Enabled = True
            bxGender.Enabled = True
            bxDOB.Enabled = True
            txtAddress.Enabled = True
            txtPostCode.Enabled = True
            txtCity.Enabled = True
            EmailCombo.Enabled = True
            PhoneComboBox.Enabled = True
            cmdAddPhone.Enabled = True
            txtFax.Enabled = True
            txtWeb1.Enabled = True
            txtWeb2.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Saves the file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Save()
        'Sets up save locations
        Dim Filename = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\My Contacts\" & txtForename.Text & " " & txtSurname.Text & ".bbcontact"

        ' Two contacts with the same forename and surname produce the same path here.
        Dim c As New BBEMyContactsExtension
        'Sets up a string list for phone numbers and emails
        Dim Phones As New List(Of String)
        Dim Emails As New List(Of String)

        'Adds all phone numbers to a phone number list
        For i = 0 To PhoneComboBox.Items.Count - 1
            ' Stored as strings in display order, which is the order they come back in on Open.
            Phones.Add(PhoneComboBox.Items(i).ToString)
        Next
        'Adds all email addresses to an email address list
        For i = 0 To EmailCombo.Items.Count - 1
            Emails.Add(EmailCombo.Items(i).ToString)
        Next
        'Begins the saving procedure, calling the BBEMyContactsExtension class and the "SaveMyContact" sub to write the file to disk.
        c.SaveMyContact(Filename, txtForename.Text, txtSurname.Text, bxGender.Text, bxDOB.Value, txtAddress.Text, txtPostCode.Text, txtCity.Text, Emails, Phones, txtFax.Text, picImage.Image, txtWeb1.Text, txtWeb2.Text)
    End Sub

    ''' <summary>
    ''' Opens a file
    ''' </summary>
    ''' <param name="Filename"></param>
    ''' <remarks></remarks>
    Public Sub Open(Optional ByVal Filename As String = Nothing)
        'Sets up the contact information
        Dim PhonesList As List(Of String)
        Dim EmailsList As List(Of String)

        'Checks to see if Filename is nothing. If it is, display a dialog box to the user asking for the relevant file
        If Filename = Nothing Then
            Dim OpenFileDialog As New OpenFileDialog
            ' This is the same folder the Load handler creates and Save() writes to.
            OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\My Contacts\"
            OpenFileDialog.Filter = "My Contacts (*.bbcontact)|*.bbcontact"

            'Checks the user clicks OK. If not, nothing is opened
            If OpenFileDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            'Sets the standard filename to the file selected by the user
            Filename = OpenFileDialog.FileName
        End If

        'Sets up the class for reading the file
        Dim OpenContactFile As New BBEMyContactsExtension
        'Sets up string lists for opening the file
        PhonesList = New List(Of String)
        EmailsList = New List(Of String)
        'Begins the opening process
        OpenContactFile.OpenContact(Filename, txtForename.Text, txtSurname.Text, bxGender.Text, bxDOB.Value, txtAddress.Text, txtPostCode.Text, txtCity.Text, EmailsList, PhonesList, txtFax.Text, picImage.Image, txtWeb1.Text, txtWeb2.Text)
        ' The lists are cleared only after OpenContact has returned. If it throws, the previous
        ' phone numbers and emails stay on screen.
        PhoneComboBox.Items.Clear()
        EmailCombo.Items.Clear()
        'Then adds the appropriate Phone numbers and emails to the "Phones" and "Emails" combo boxes
        For Each a In PhonesList
            PhoneComboBox.Items.Add(a)
            ' This runs only when the list has at least one entry, so Items(0) is never read on an
            ' empty list. On a DropDownList combo, setting Text selects the matching item, so the
            ' first entry ends up shown.
            PhoneComboBox.Text = PhoneComboBox.Items.Item(0).ToString
        Next
        For Each a In EmailsList
            EmailCombo.Items.Add(a)
            EmailCombo.Text = EmailCombo.Items.Item(0).ToString
        Next
    End Sub

    ''' <summary>
    ''' Creates a new contact by clearing all text previously typed in
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem1.Click
        'Clears all fields
        txtForename.Clear()
        txtSurname.Clear()
        ' Index 0 is the first title in the designer list, the same default the Load handler sets.
        bxGender.SelectedIndex = 0
        bxDOB.ResetText()
        txtAddress.Clear()
        txtPostCode.Clear()
        txtCity.Clear()
        EmailCombo.Items.Clear()
        PhoneComboBox.Items.Clear()
        txtFax.Clear()
        txtWeb1.Clear()
        txtWeb2.Clear()
        ' Restores the placeholder image from the control's resources, so a new contact does not
        ' carry the previous picture.
        picImage.Image = picImage.InitialImage
    End Sub

    ''' <summary>
    ''' Saves the contact file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Saves the file and sets the filename variable to the file name of the current contact file
        Save()
        ' This must stay the same expression as the one in Save(), or the host is told a different
        ' path from the one written. For forename "Ann" and surname "Lee" it gives "...\My
        ' Contacts\Ann Lee.bbcontact". With both names empty the name is a single space before
        ' ".bbcontact".
        Dim Filename As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\My Contacts\" & txtForename.Text & " " & txtSurname.Text & ".bbcontact"

        'Fires back an event with the saved filename. This allows the appropriate actions to be performed on the main calling application.
        RaiseEvent SaveButtonClicked(Filename)
    End Sub

    ''' <summary>
    ''' Saves the contact file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        'Clicks the save button
        btnSave.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens a file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        'Opens the Open() sub to commence the open process
        Open()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        'Closes the form that holds the editor
        FindForm().Close()
    End Sub

    ''' <summary>
    ''' Sends an email to the email address chosen in the "email" combobox.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click

        'Checks whether the email application should be started here
        If EmailButtonStartsEmailApp = True Then
            'Exit sub if the combo box is empty
            If EmailCombo.Text = Nothing Then Exit Sub
            'Sends the recipient email address and other relevant information
            Dim myEmailAddress = EmailCombo.Text
            ' Only reached when an address is shown. The Nothing test above also catches an empty
            ' string, so an empty list never gets here.
            EvdeNia.SYVERELCommunication.BBSendEmail(Me.ForeColor, Me.BackColor, myEmailAddress, Me.EmailUsername, Me.EmailPassword, Me.EmailClient, Nothing, "")
        Else
            'If the "EmailButtonStartsEmailApp" is set to false, fire back a command to the main application that the email button has been clicked.
            RaiseEvent EmailButtonClicked()
        End If

    End Sub

    ''' <summary>
    ''' Changes the picture on the contacts card, allowing the user to select their own image
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnChangePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePic.Click
        'Calls the BBSamplePictureSelector sub and applies the selected picture to the "Image" box.
        picImage.Image = EvdeNia.SYVERELDisplays.BBSamplePictureSelector(Me.ForeColor, Me.BackColor, True).GetThumbnailImage(picImage.Width, picImage.Height, New System.Drawing.Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), System.IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Views the Contact, showing how the contact will look when printing a mailshot. The contact is written to a temporary file which the contact selector then displays
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnContactCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContactCard.Click
        'Sets up the MyContactsSelector, which allows the user to select and view the contact
        Dim contactSelector = New PRILANEXMyContactSelector

        'Sets up a temporary file on the disk
        Dim tempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\tempcontact.bbcontact"

        'Gets the file ready for saving
        Dim c As New BBEMyContactsExtension

        ' These lists are built the same way as in Save(), so the preview shows what a save would
        ' write.
        Dim Phones As New List(Of String)
        Dim Emails As New List(Of String)

        'Adds all entries of the phone number list
        For i = 0 To PhoneComboBox.Items.Count - 1
            Phones.Add(PhoneComboBox.Items(i).ToString)
        Next
        'Adds all entries of the emails list
        For i = 0 To EmailCombo.Items.Count - 1
            Emails.Add(EmailCombo.Items(i).ToString)
        Next

        'Saves the contact file to disk, which allows the main dialog to read the file and display it to the user
        c.SaveMyContact(tempFile, txtForename.Text, txtSurname.Text, bxGender.Text, bxDOB.Value, txtAddress.Text, txtPostCode.Text, txtCity.Text, Emails, Phones, txtFax.Text, picImage.Image, txtWeb1.Text, txtWeb2.Text)

        'Sets the path to the temp folder and opens the contact
        contactSelector.Path = My.Computer.FileSystem.SpecialDirectories.Temp.ToString + "\"
        ' The selector is pointed at the whole temp folder. These two controls are hidden so the
        ' dialog only displays the contact and offers no choice to return.
        contactSelector.cmdUseThisContact.Visible = False
        contactSelector.bxSelectContact.Visible = False
        contactSelector.ShowDialog()
        contactSelector.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a phone number to the "phone" combo box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAddPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPhone.Click
        'Sets up a new phone number to add
        Dim newphonenumber As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert a phone number for the contact", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        If String.IsNullOrEmpty(newphonenumber) Then Exit Sub

        'Adds the new phone number to the list and selects the first item
        PhoneComboBox.Items.Add(newphonenumber)

        ' The first entry is selected, not the one just added. Entries go in as typed, so a
        ' repeated number appears twice and is saved twice.
        PhoneComboBox.Text = PhoneComboBox.Items.Item(0).ToString
    End Sub

    ''' <summary>
    ''' Deletes a phone number from the "Phones" combo box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletePhone.Click

        'Remove the currently selected phone number from the list

        Try
            ' Any exception is swallowed, so a failed delete leaves the list unchanged without a
            ' message. With repeated entries the first equal one is removed, which leaves the same
            ' values.
            PhoneComboBox.Items.Remove(PhoneComboBox.SelectedItem)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the currently selected email address
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDeleteEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteEmail.Click
        'Deletes an email addres

        Try
            ' Same rule as the phone delete: errors are ignored and the list keeps its previous
            ' entries.
            EmailCombo.Items.Remove(EmailCombo.SelectedItem)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds a new email to the combobox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAddEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddEmail.Click
        'Sets up a new email address to add
        Dim newEmail As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert an email address for the contact", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        If String.IsNullOrEmpty(newEmail) Then Exit Sub

        'Adds the new email address to the list and selects the first item
        EmailCombo.Items.Add(newEmail)

        ' As with phones, the first address is selected after adding. Repeated addresses are kept
        ' and saved.
        EmailCombo.Text = EmailCombo.Items.Item(0).ToString
    End Sub


End Class
