Public Class EVLEDEXMyContactCard

    Public Sub LoadContact(ByVal Filename As String)
        Dim OpenContact As New ObneTor.BBEMyContactsExtension
        Dim FirstName As String = ""
        Dim LastName As String = ""
        Dim Email As New List(Of String)
        Dim PhoneNumber As New List(Of String)
        ' If OpenContact leaves this unset it stays 1.1.1; dates show unpadded, e.g. 5.3.1980.
        Dim DOB As New Date
        Dim Title As String = ""
        ' Label texts and the picture are handed straight to OpenContact; they change only if
        ' those parameters are ByRef, since VB then copies the values back into the properties.
        OpenContact.OpenContact(Filename, FirstName, LastName, Title, DOB, txtAddress.Text, txtPostCode.Text, txtCity.Text, Email, PhoneNumber, txtFax.Text, picImage.Image, txtWeb1.Text, txtWeb2.Text)
        'next we put the data on our Labels etc on our Form
        bxDOB.Text = SYVERELConversion.DayOfWeekToStringName(DOB.DayOfWeek) & ", " & DOB.Day & "." & DOB.Month & "." & DOB.Year
        lblName.Text = Title & " " & FirstName & " " & LastName
        PhoneComboBox.Items.Clear()
        EmailComboBox.Items.Clear()
        ' With no numbers the loop never runs and the box keeps no selection.
        For Each Phone1 As String In PhoneNumber
            PhoneComboBox.Items.Add(Phone1)
            PhoneComboBox.Text = PhoneComboBox.Items.Item(0).ToString()
        Next
        For Each Email1 As String In Email
            EmailComboBox.Items.Add(Email1)
            EmailComboBox.Text = EmailComboBox.Items.Item(0).ToString()
        Next

    End Sub

    Private Sub cmdSkype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSkype.Click
        '############################################################
        'This Sub will call a number with the informations in the 
        'choosen combobox item
        '############################################################
        Dim RegKey As String
        ' A missing registry value and a failed start both end here with one message.
        Try
            'try to read the Registry
            RegKey = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Skype\Phone", "SkypePath"))
            'initalize the process.startinfo class
            Dim StartInfo As New ProcessStartInfo
            'the filename will be the key we have read from the registry
            StartInfo.FileName = RegKey
            'the arguments are the phone number we get from the combobox
            StartInfo.Arguments = " /callto:" & PhoneComboBox.Text
            'and start the process so open skype to set the number
            Process.Start(StartInfo)
        Catch ex As Exception
            'something went wrong so show this message
            MsgBox("Skype is not installed correctly.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Without Skype the phone box takes the email box width, 318 + 21 = 339 px, covering the
    ''' hidden button's place.
    ''' </summary>
    Private Sub EVLEDEXMyContactCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'first check if skype is installed
        If SYVERELCommunication.CheckSkypeIsInstalled() = True Then
            'if it is than we want to show
            cmdSkype.Visible = True
        Else
            'we want to hide
            cmdSkype.Visible = False
            'the combobox phones will be fit to the size of the combobox
            PhoneComboBox.Size = EmailComboBox.Size
        End If
        'set the linkcolor of the weblinks to ForeColor
        txtWeb1.LinkColor = Me.ForeColor
        txtWeb2.LinkColor = Me.ForeColor
    End Sub

    ''' <summary>
    ''' Serves both links; sender is the clicked LinkLabel, and its Text, filled by LoadContact, is
    ''' the address opened.
    ''' </summary>
    Private Sub txtWeb1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles txtWeb1.LinkClicked, txtWeb2.LinkClicked
        'if you click one of the links it will open that link in the basic browser of the
        'class library
        SYVERELDisplays.BBBasicWebBrowserForm(CStr(sender.Text)).Show()
    End Sub
End Class
