Imports System.IO
Imports System.Security.Permissions
Imports System.Drawing
Imports System
Imports Microsoft.Win32

Public Class SYVERELDisplays
    ''' <summary>Displays the about dialog for an application.</summary>
    ''' <param name="ApplicationTitle">The application title</param>
    ''' <param name="ForeColour">The ForeColor of the dialog</param>
    ''' <param name="BackColour">The BackColor of the dialog</param>
    ''' <param name="Copyright">The copyright information</param>
    ''' <param name="Version">The version of the program</param>
    ''' <param name="IconIn">The Icon. Use BBMIO for retrieving application Icons easily</param>
    ''' <param name="DaysLeft">The days left in the trial.</param>
    ''' <param name="Registered">If the user has registered the program yet. Shows "Registered edition" in the IsTrial label if True.</param>
    ''' <param name="License">The license info, such as GNU or GPL or commerical.</param>
    ''' <param name="StandardsCompliance">The standards compliance text.</param>
    ''' <param name="TopMost">If the winform is displayed on TopMost mode.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>See PRILANEXAbout</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBAboutDialog(ByVal ApplicationTitle As String, ByVal ForeColour As Color, ByVal BackColour As Color, ByVal Copyright As String, ByVal Version As String, ByVal IconIn As Icon, ByVal DaysLeft As String, ByVal Registered As Boolean, ByVal License As String, ByVal StandardsCompliance As String, Optional ByVal TopMost As Boolean = False) As Boolean
        Return BBAboutDialog(ApplicationTitle, ForeColour, BackColour, Copyright, Version, IconIn.ToBitmap, DaysLeft, Registered, License, StandardsCompliance, TopMost)
    End Function

    ''' <summary>Displays the about dialog for an application.</summary>
    ''' <param name="ApplicationTitle">The application title</param>
    ''' <param name="ForeColour">The ForeColor of the dialog</param>
    ''' <param name="BackColour">The BackColor of the dialog</param>
    ''' <param name="Copyright">The copyright information</param>
    ''' <param name="Version">The version of the program</param>
    ''' <param name="IconIn">The Icon. Use BBMIO for retrieving application Icons easily</param>
    ''' <param name="DaysLeft">The days left in the trial.</param>
    ''' <param name="Registered">If the user has registered the program yet. Shows "Registered edition" in the IsTrial label if True.</param>
    ''' <param name="License">The license info, such as GNU or GPL or commerical.</param>
    ''' <param name="StandardsCompliance">The standards compliance text.</param>
    ''' <param name="TopMost">If the winform is displayed on TopMost mode.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>See PRILANEXAbout</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBAboutDialog(ByVal ApplicationTitle As String, ByVal ForeColour As Color, ByVal BackColour As Color, ByVal Copyright As String, ByVal Version As String, ByVal IconIn As Image, ByVal DaysLeft As String, ByVal Registered As Boolean, ByVal License As String, ByVal StandardsCompliance As String, Optional ByVal TopMost As Boolean = False) As Boolean
        Dim About As New PRILANEXAbout
        About.License = License
        About.MainIconImage.Image = IconIn
        About.LabelAboutSoftware.Text = "About " & ApplicationTitle
        About.TopMost = TopMost
        About.BackColor = BackColour
        About.ForeColor = ForeColour
        If Not Registered Then
            About.IsTrial.Text = "Trial: " & DaysLeft & " days left"
        Else
            About.IsTrial.Text = "Registered edition"
        End If
        About.VersionLabel.Text = Version
        About.CopyrightLabel.Text = Copyright
        About.LabelStandardsCompliance.Text = StandardsCompliance
        About.ShowDialog()
        Return True
    End Function
    Public Shared Function BBBasicWebBrowserForm(Optional ByVal PageNavigation As String = Nothing) As Form
        Dim dForm As New PRILANEXBasicWebBrowserForm
        If PageNavigation <> Nothing Then
            dForm.WebBrowser1.URL = New Uri(PageNavigation)
        End If
        Return dForm
    End Function
    Public Shared Function BBBatchImageEditor() As DialogResult
        Dim bfor As New PRILANEXBatchImageEditor
        Return bfor.ShowDialog
    End Function

    ''' <summary>Displays a BlackBook password selector</summary>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXBlackBookMain</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBBlackBookPasswordSelector() As String
        Dim Dialog As New PRILANEXBlackBookMain()
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return Dialog.ReturnPassword
        Else
            Return ""
        End If
    End Function
    Public Shared Function BBColourSelectorDialog(ByVal BaseColour As Color) As Color
        Dim d As New PRILANEXColourPicker
        d.EvledexColourPickerControl1.SelectedColour = BaseColour
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return d.ColourChoice
        End If
        Return Color.Red
    End Function

    ''' <summary>Creates a credits dialog</summary>
    ''' <param name="CreditString">The string to populate the dialog with.</param>
    ''' <param name="BackColour">The background colour of the form</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXCredits</item>
    ''' </list>
    ''' </remarks>
    Public Shared Sub BBCreditsDialog(ByVal BackColour As Color, Optional ByVal CreditString As String = Nothing)
        Dim Dialog As New PRILANEXCredits()
        Dialog.BackColor = BackColour
        If Not CreditString = Nothing Then
            Dialog.textboxCredits.Text = CreditString
        End If
        Dialog.ShowDialog()
    End Sub
    Public Shared Function BBDateSelectorDialog(Optional ByVal DefaultDate As Date = Nothing, Optional ByVal ForeColour As Color = Nothing, Optional ByVal BackColour As Color = Nothing) As Date
        Dim Dialog As New PRILANEXDateSelector
        If DefaultDate <> Nothing Then
            Dialog.DateTimePicker1.Value = DefaultDate
        End If
        If BackColour <> Nothing Then
            Dialog.BackColor = BackColour
        End If
        If ForeColour <> Nothing Then
            Dialog.ForeColor = ForeColour
        End If
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return Dialog.RDate
        Else
            Return Today.Date
        End If
    End Function

    ''' <summary>Creates an EditImageDialog and returns the Image.</summary>
    ''' <param name="ForeColour">The foreground colour of the form</param>
    ''' <param name="BackColour">The background colour of the form</param>
    ''' <param name="ImageIn">The image to change/adjust.</param>
    ''' <returns>Returns the edited image, or the original image if the dialog is cancelled.</returns>
    Public Shared Function BBEditImageDialog(ByVal ForeColour As Color, ByVal BackColour As Color, ByVal ImageIn As Image) As Image
        Dim MD As New PRILANEXEditImage()
        MD.DrawBitmap = ImageIn
        MD.SizeOfContainer = MD.PreviewImage.Size
        MD.BackColor = BackColour
        MD.ForeColor = ForeColour
        Dim img As Image
        If MD.ShowDialog = Windows.Forms.DialogResult.OK Then
            img = MD.ReturnImage
        Else
            img = ImageIn
        End If
        If img Is Nothing Then
            Return ImageIn
        Else
            Return img
        End If
    End Function
    Public Shared Sub BBEditMacrosDialog(ByVal SenderControl As Control)
        Dim PRILANEXEditMacrosForm As New PRILANEXEditMacros
        PRILANEXEditMacrosForm.SenderControl = SenderControl
        PRILANEXEditMacrosForm.ShowDialog()
    End Sub
    ''' <summary>Displays a Facebook Like Button Dialog.</summary>
    ''' <param name="URL">The URL to lnk to</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXFacebookLike</item>
    ''' </list>
    ''' </remarks>
    Public Shared Sub BBFacebookLikeButton(ByVal URL As String)
        Dim prilanex As New PRILANEXFacebookLike
        prilanex.LikePage = URL
        prilanex.ShowDialog()
    End Sub
    ''' <summary>
    ''' Displays a File Browser.
    ''' </summary>
    ''' <param name="InitialDirectory">The initial directory to open the browser to.</param>
    ''' <param name="TopMost">Set the dialog to be always on top</param>
    ''' <param name="FullBrowser">Use a Fully Featured Explorer Browser Control</param>
    ''' <param name="AllowNavigation">Allow the user to navigation through directories</param>
    ''' <param name="Filters">A list of filters for the file selector</param>
    ''' <param name="Location">The location in which to open the dialog (default: CenterScreen)</param>
    ''' <param name="AllowFilterChange">Allows the user to change the filter</param>
    ''' <returns>Returns the file or folder selected</returns>
    ''' <remarks>
    ''' <para>
    ''' Note, <paramref name="Filters"/> is separated by |, and displayed in the filters 
    ''' menu in the order given in the string.</para>
    ''' <list type="bullet">
    '''     <item>see PRILANEXFileBrowser</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBFileSelector(ByVal InitialDirectory As String, Optional ByVal TopMost As Boolean = False, Optional ByVal FullBrowser As Boolean = True, Optional ByVal AllowNavigation As Boolean = True, Optional ByVal Filters As String = "", Optional ByVal Location As FormStartPosition = 1, Optional ByVal AllowFilterChange As Boolean = True) As String
        Dim frmB As New PRILANEXFileBrowser
        frmB.InitialDir = InitialDirectory
        frmB.TopMost = TopMost
        frmB.FullBrowser = FullBrowser
        frmB.AllowNavigation = AllowNavigation
        frmB.StartPosition = Location
        frmB.SetFilterToolStripMenuItem.Enabled = AllowFilterChange
        Dim S As String
        For Each S In Filters.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
            frmB.Filters.Add(S)
        Next
        If frmB.ShowDialog = DialogResult.OK Then
            Return frmB.SelectedFile
        Else
            Return InitialDirectory
        End If
    End Function
    Public Shared Function BBGetContact(ByVal ForeColour As Color, ByVal BackColour As Color) As String
        Dim getContact As New PRILANEXMyContactSelector
        getContact.BackColor = BackColour
        getContact.ForeColor = ForeColour
        If getContact.ShowDialog = DialogResult.OK Then
            Return getContact.CurrentContact
        End If

        Return Nothing
    End Function
    Public Shared Function BBGetTags(ByVal TagName As String) As String
        Dim R As New PRILANEXReturnFilesWithTags()
        Dim S As String
        S = TagName
        R.ListTag = S
        R.TagName = S

        If R.ShowDialog = DialogResult.OK Then
            Return R.ReturnValue
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>Displays a Gradient Selector Dialog</summary>
    ''' <param name="GradientMode">The Gradient Mode to be selected by default.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXGradientMode</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBGradientDialog(Optional ByVal GradientMode As System.Drawing.Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical) As Drawing2D.LinearGradientMode
        Dim dialog As New PRILANEXGradientMode()
        dialog.gMode = GradientMode
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return dialog.gMode
        End If
        Return Drawing2D.LinearGradientMode.Vertical
    End Function
    ''' <summary>Displays a help dialog</summary>
    ''' <param name="HelpLocation">The location of the archive containing the help files and documents.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXHelp</item>
    ''' </list>
    ''' </remarks>
    Public Shared Sub BBHelp(ByVal HelpLocation As String)
        Dim Dialog As New PRILANEXHelp
        Dialog.HelpLocation = HelpLocation
        Dialog.ShowDialog()
    End Sub
    ''' <summary>Displays a line capping dialog</summary>
    ''' <param name="StartLineCapMode">The ByRef dialog should be given the StartLineCapMode to change.</param>
    ''' <param name="EndLineCapMode">The ByRef dialog should be given the EndLineCapMode to change.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXLineCappingMode</item>
    ''' </list>
    ''' </remarks>
    Public Shared Sub BBLineCapDialog(ByRef StartLineCapMode As Drawing2D.LineCap, ByRef EndLineCapMode As Drawing2D.LineCap)
        Dim Dialog As New PRILANEXLineCappingMode()
        Dialog.sMode = StartLineCapMode
        Dialog.eMode = EndLineCapMode
        If Dialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            StartLineCapMode = Dialog.sMode
            EndLineCapMode = Dialog.eMode
        End If
    End Sub
    Public Shared Function BBListCreatorDialog(Optional ByVal InitialItems As List(Of SYVERELStructures.BBSDualString) = Nothing) As List(Of SYVERELStructures.BBSDualString)
        Dim D As New PRILANEXListBoxDialog
        If InitialItems IsNot Nothing Then
            For Each S As SYVERELStructures.BBSDualString In InitialItems
                D.EvledexLargeButtonListView1.AddItem(S.String1, S.String2, Nothing, Nothing, Nothing, Nothing)
            Next
        End If
        Dim Lst As New List(Of SYVERELStructures.BBSDualString)
        If D.ShowDialog = Windows.Forms.DialogResult.OK Then
            For I As Integer = 0 To D.EvledexLargeButtonListView1.GetItemCount - 1
                Dim L As New SYVERELStructures.BBSLargeListViewItem
                L = D.EvledexLargeButtonListView1.GetItem(I)
                Dim Me2 As New SYVERELStructures.BBSDualString
                Me2.String1 = L.Name
                Me2.String2 = L.Description
                Lst.Add(Me2)
            Next
        End If
        Return Lst
    End Function
    Public Shared Function BBOnScreenKeyboard(Optional ByVal WindowToLockTo As String = Nothing) As Form
        Dim k As New PRILANEXOnScreenKeyboard
        If Not WindowToLockTo = Nothing Then
            k.EvledexOnScreenKeyboard1.cmdLock.Enabled = False
            k.EvledexOnScreenKeyboard1.Locked = True
            k.EvledexOnScreenKeyboard1.mWindowTitle = WindowToLockTo
        End If
        Return k
    End Function
    ''' <summary>Displays a quick quiz question</summary>
    ''' <param name="Filename">The XML schema to use</param>
    ''' <param name="QuestionNumber">The question number from the schema to use. 0 for random.</param>
    ''' <param name="ReadQuestion">Read the question from the screen to speech</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXQuickQuizQuestion</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBQuickQuestionFromFile(ByVal Filename As String, ByVal QuestionNumber As Integer, ByVal ReadQuestion As Boolean) As DialogResult
        Dim dialog As New PRILANEXQuickQuizQuestion()
        dialog.QuizFile = Filename
        dialog.QuizQuestion = QuestionNumber
        dialog.ReadQuestionCommand = ReadQuestion
        Return dialog.ShowDialog()
    End Function
    ''' <summary>Displays a quick quiz question</summary>
    ''' <param name="QuestionList">The question to display for multiple choice az selection. Format: Question, Answer#Answer#Answer#correct</param>
    ''' <param name="ReadQuestion">Read the question from the screen to speech</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXQuickQuizQuestion</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBQuickQuestion(ByVal QuestionList As String, ByVal ReadQuestion As Boolean) As DialogResult
        Dim dialog As New PRILANEXQuickQuizQuestion()
        dialog.QuizFile = Nothing
        dialog.ReadQuestionCommand = ReadQuestion
        dialog.QuizQuestionList = QuestionList
        Return dialog.ShowDialog()
    End Function
    ''' <summary>Returns a password for an encrypted file</summary>
    ''' <param name="Message">The message to display.</param>
    ''' <param name="ShowClose">Shows the close button. Used in special cases only.</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXPasswordedDocumentFile</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBPasswordDialog(Optional ByVal Message As String = "Tiered encryption has been found on this file." & vbNewLine & vbNewLine & "The owner of this file passworded it to protect it. You must insert the password to view it, otherwise contact the owner to obtain a password.", Optional ByVal ShowClose As Boolean = False) As String
        Dim pdf As New PRILANEXPasswordedDocumentFile
        pdf.cmdClose.Visible = ShowClose
        pdf.lblInfo.Text = Message
        pdf.ShowDialog()
        Return pdf.PasswordInput.Text
    End Function
    Public Shared Function BBScreenCapture() As Image
        Dim bb As New PRILANEXScreenCapture
        If bb.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return bb.ImageToReturn
        Else
            Return New Bitmap(1, 1)
        End If
    End Function

    ''' <summary>
    ''' Creates a splash screen to show
    ''' </summary>
    ''' <param name="Title">The title to be displayed on the splash screen</param>
    ''' <param name="CopyrightInformation">The copyright information to be displayed on the splash screen</param>
    ''' <param name="ImageIn">The image or icon to be displayed on the splash screen</param>
    ''' <returns>Returns the Form for the user to call Show and Close</returns>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXSplashScreen</item>
    ''' </list>
    ''' </remarks>
    Public Shared Function BBSplashScreen(ByVal Title As String, ByVal CopyrightInformation As String, ByVal ImageIn As Image) As Form
        Dim SplashScreen As New PRILANEXSplashScreen()
        SplashScreen.Title = Title
        SplashScreen.Copyright = CopyrightInformation
        SplashScreen.IconIn = ImageIn
        Return SplashScreen
    End Function

    ''' <summary>Displays the BlackBook theme creator.</summary>
    ''' <param name="ForeColour">The ForeColour of the dialog</param>
    ''' <param name="BackColour">The BackColor of the dialog</param>
    ''' <remarks>
    ''' <list type="bullet">
    '''     <item>see PRILANEXThemeCreatorMain</item>
    ''' </list>
    ''' </remarks>
    Public Shared Sub BBThemeCreator(ByVal ForeColour As Color, ByVal BackColour As Color)
        Dim dialog As New PRILANEXThemeCreatorMain()
        dialog.ForeColor = ForeColour
        dialog.BackColor = BackColour
        dialog.ShowDialog()
    End Sub

    ''' <summary>Creates a custom display message box.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The form ForeColor.</param>
    ''' <param name="BackColour">The form BackColor.</param>
    ''' <param name="title">The message title.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="Button1Text">Button One's Text</param>
    ''' <param name="Button1Result">The dialog result to return if Button One is clicked.</param>
    ''' <param name="ShowButton2">Boolean: show button 2?</param>
    ''' <param name="Button2Text">Button Two's Text</param>
    ''' <param name="Button2Result">The dialog result to return if Button Two is clicked.</param>
    ''' <param name="ShowButton3">Boolean: show button 3?</param>
    ''' <param name="Button3Text">Button Three's Text</param>
    ''' <param name="Button3Result">The dialog result to return if Button Three is clicked</param>
    ''' <param name="i">The message image</param>
    ''' <param name="ShowMessageInPanel">Place the text in a scrollable read-only textbox</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <returns>Returns a dialog result</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXGlassMessageBox.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBCustomMsgBox(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal title As String = "Message", Optional ByVal TopMost As Boolean = False, Optional ByVal Button1Text As String = "OK", Optional ByVal Button1Result As DialogResult = 1, Optional ByVal ShowButton2 As Boolean = False, Optional ByVal Button2Text As String = "", Optional ByVal Button2Result As DialogResult = Windows.Forms.DialogResult.No, Optional ByVal ShowButton3 As Boolean = False, Optional ByVal Button3Text As String = "", Optional ByVal Button3Result As DialogResult = Windows.Forms.DialogResult.Cancel, Optional ByVal i As Image = Nothing, Optional ByVal ShowMessageInPanel As Boolean = False, Optional ByVal Location As FormStartPosition = 1) As DialogResult
        Dim y As New PRILANEXGlassMessageBox
        y.MessageTitleToDisplay = title
        y.MessageToDisplay = s
        y.ImageToDisplay = i
        y.TopMost = TopMost
        y.OK_Button.Text = Button1Text
        y.OK_Button.DialogResult = Button1Result
        y.No_Button.Visible = ShowButton2
        y.No_Button.Text = Button2Text
        y.No_Button.DialogResult = Button2Result
        y.Cancel_Button.Text = Button3Text
        y.Cancel_Button.Visible = ShowButton3
        y.Cancel_Button.DialogResult = Button3Result
        y.MessageInPanel = ShowMessageInPanel
        y.MainPanel.BackColor = BackColour
        y.MainPanel.ForeColor = ForeColour
        y.ForeColor = ForeColour
        y.StartPosition = Location
        Dim e As DialogResult = y.ShowDialog
        Return e
    End Function

    ''' <summary>Creates a custom display message box.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The form ForeColor.</param>
    ''' <param name="BackColour">The form BackColor.</param>
    ''' <param name="title">The message title.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="ShowNo">Boolean: show button 2?</param>
    ''' <param name="ShowCancel">Boolean: show button 3?</param>
    ''' <param name="i">The message image</param>
    ''' <param name="ShowMessageInPanel">Place the text in a scrollable read-only textbox</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <returns>Returns a dialog result</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXGlassMessageBox.
    ''' </para>
    ''' <para>
    ''' The MessageBox creates a modal form with OK, No and Cancel.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBMsgBox(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal title As String = "Message", Optional ByVal TopMost As Boolean = False, Optional ByVal ShowNo As Boolean = False, Optional ByVal ShowCancel As Boolean = False, Optional ByVal i As Image = Nothing, Optional ByVal ShowMessageInPanel As Boolean = False, Optional ByVal Location As FormStartPosition = 1) As DialogResult
        Dim y As New PRILANEXGlassMessageBox
        y.MessageTitleToDisplay = title
        y.MessageToDisplay = s
        y.ImageToDisplay = i
        y.TopMost = TopMost
        y.No_Button.Visible = ShowNo
        y.Cancel_Button.Visible = ShowCancel
        y.MessageInPanel = ShowMessageInPanel
        y.MainPanel.BackColor = BackColour
        y.MainPanel.ForeColor = ForeColour
        y.ForeColor = ForeColour
        y.StartPosition = Location
        y.AcceptButton = y.OK_Button
        Dim e As DialogResult = y.ShowDialog
        Return e
    End Function

    ''' <summary>This is a combo input box using the PRILANEXInputBoxCombo form.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The foreground colour.</param>
    ''' <param name="BackColour">The background colour.</param>
    ''' <param name="Items">A list of items in the combobox.</param>
    ''' <param name="Title">The title of the dialog.</param>
    ''' <param name="AllowEdit">Allow the combobox to be editted.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="SelectedIndex">The index of the item to be selected.</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <returns>Returns a string.</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXInputBoxCombo.
    ''' </para>
    ''' <para>
    ''' The MessageBox creates a modal form containing a combobox.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBComboInputBox(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, ByVal Items As List(Of String), Optional ByVal Title As String = "Input Box", Optional ByVal AllowEdit As Boolean = False, Optional ByVal TopMost As Boolean = False, Optional ByVal SelectedIndex As Integer = 0, Optional ByVal Location As FormStartPosition = 1) As String
        Dim y As New PRILANEXInputBoxCombo
        y.LabelText = s
        y.Text = Title
        y.ForeColor = ForeColour
        y.BackColor = BackColour
        y.StartPosition = Location
        If AllowEdit Then
            y.InsertTextHere.DropDownStyle = ComboBoxStyle.Simple
        Else
            y.InsertTextHere.DropDownStyle = ComboBoxStyle.DropDownList
        End If
        For Each r As String In Items
            y.InsertTextHere.Items.Add(r)
        Next
        If SelectedIndex <= Items.Count - 1 Then
            y.InsertTextHere.SelectedIndex = SelectedIndex
        End If
        y.TopMost = TopMost
        If y.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return y.InsertTextHere.Text
        End If
        Return Nothing
    End Function

    ''' <summary>This function returns a sample picture chosen by the user.</summary>
    ''' <param name="ForeColour">The foreground colour.</param>
    ''' <param name="BackColour">The background colour.</param>
    ''' <param name="ShowOpenButton">Show the open button.</param>
    ''' <returns>Returns an image.</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXSamplePictures.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBSamplePictureSelector(ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal ShowOpenButton As Boolean = True) As Image
        Dim y As New PRILANEXSamplePictures
        y.cmdOpen.Visible = ShowOpenButton
        y.BackColor = BackColour
        y.ForeColor = ForeColour
        If y.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return y.ImagePicked.Image
        End If
        Return New Bitmap(1, 1)
    End Function

    ''' <summary>This creates a dialog using a PRILANEXInputPanel form.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The foreground colour.</param>
    ''' <param name="BackColour">The background colour.</param>
    ''' <param name="Title">The title of the dialog.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="ShowCharacters">Show the characters buttons.</param>
    ''' <param name="ShowNumbers">Show the numbers buttons.</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <returns>Returns a string.</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXInputPanel.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBInputPanel(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal Title As String = "Input Panel", Optional ByVal TopMost As Boolean = False, Optional ByVal ShowCharacters As Boolean = True, Optional ByVal ShowNumbers As Boolean = True, Optional ByVal Location As FormStartPosition = 1) As String
        Dim y As New PRILANEXInputPanel
        y.LabelText.Text = s
        y.Text = Title
        y.TopMost = TopMost
        y.ForeColor = ForeColour
        y.BackColor = BackColour
        y.StartPosition = Location
        y.ShowCharacters = ShowCharacters
        y.ShowNumbers = ShowNumbers
        If y.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return y.TextDisplay.Text
        End If
        Return Nothing
    End Function

    ''' <summary>This function creates a new dialog with a textbox.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The foreground colour.</param>
    ''' <param name="BackColour">The background colour.</param>
    ''' <param name="Title">The title of the dialog.</param>
    ''' <param name="HideChars">Hide the characters typed.</param>
    ''' <param name="IsMultiline">The text can have multiple lines.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <param name="TextBoxValue">The default value for the textbox.</param>
    ''' <returns>Returns a string.</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXInputBoxText and EVLEDEXCrossedTextBox.
    ''' </para>
    ''' <para>
    ''' The MessageBox creates a modal form containing a EVLEDEXCrossedTextBox.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBTextInputBox(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal Title As String = "Input Box", Optional ByVal HideChars As Boolean = False, Optional ByVal IsMultiline As Boolean = False, Optional ByVal TopMost As Boolean = False, Optional ByVal Location As FormStartPosition = 1, Optional ByVal TextBoxValue As String = "") As String
        Dim y As New PRILANEXInputBoxText
        y.LabelText = s
        y.Text = Title
        If IsMultiline Then
            y.InsertTextHere.AcceptsReturn = True
            y.InsertTextHere.AcceptsTab = True
        End If
        y.IsMultiline = IsMultiline
        y.TopMost = TopMost
        y.ForeColor = ForeColour
        y.BackColor = BackColour
        y.StartPosition = Location
        y.InsertTextHere.Text = TextBoxValue
        y.AcceptButton = y.OK_Button
        If HideChars Then
            y.InsertTextHere.PasswordChar = "●"c
            y.InsertTextHere.ShowButton1 = True
            y.InsertTextHere.Size = New Size(382, y.InsertTextHere.Height)
        Else
            y.InsertTextHere.ShowButton1 = False
            y.InsertTextHere.Size = New Size(412, y.InsertTextHere.Height)
        End If
        If y.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return y.InsertTextHere.Text
        End If
        Return Nothing
    End Function

    ''' <summary>Shows a new form with a trackbar.</summary>
    ''' <param name="s">The message text.</param>
    ''' <param name="ForeColour">The foreground colour.</param>
    ''' <param name="BackColour">The background colour.</param>
    ''' <param name="TrackMaximum">The trackbar maximum value.</param>
    ''' <param name="TrackValue">The current value of the trackbar.</param>
    ''' <param name="Title">The title of the dialog.</param>
    ''' <param name="TickFrequency">The tick frequency of the trackbar.</param>
    ''' <param name="TopMost">If the message should show on top.</param>
    ''' <param name="TextForLabel">The text for the LblExtra label.</param>
    ''' <param name="Location">The location of the form when opened</param>
    ''' <returns>Returns an integer.</returns>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXInputBoxTrack.
    ''' </para>
    ''' </remarks>
    Public Shared Function BBTrackInputBox(ByVal s As String, ByVal ForeColour As Color, ByVal BackColour As Color, ByVal TrackMaximum As Integer, Optional ByVal TrackValue As Integer = 0, Optional ByVal Title As String = "Input Box", Optional ByVal TickFrequency As Integer = 10, Optional ByVal TopMost As Boolean = False, Optional ByVal TextForLabel As String = "", Optional ByVal Location As FormStartPosition = 1) As Integer
        Dim y As New PRILANEXInputBoxTrack
        y.LabelText = s
        y.Text = Title
        y.TrackBarMain.Maximum = TrackMaximum
        y.TrackBarMain.Value = TrackValue
        y.TrackBarMain.TickFrequency = TickFrequency
        y.LblExtra = TextForLabel
        y.ForeColor = ForeColour
        y.BackColor = BackColour
        y.StartPosition = Location
        y.TopMost = TopMost
        If y.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return y.TrackBarMain.Value
        End If
        Return Nothing
    End Function

    ''' <summary>Creates a PRILANEXEquations dialog</summary>
    ''' <remarks>
    ''' <para>
    ''' Requires PRILANEXEquations
    ''' </para>
    ''' <para>
    ''' The MessageBox creates a modal form
    ''' </para>
    ''' </remarks>
    Public Shared Function BBEquationsDialog() As String
        Dim dialog As New PRILANEXEquations()
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return dialog.GetEquation
        End If
        Return Nothing
    End Function

    ''' <summary>Collects email information</summary>
    ''' <param name="EmailAddressSelected">The email address selected (ByRef)</param>
    ''' <param name="SMTPClientSelected">The SMTP Client selected (ByRef)</param>
    ''' <param name="SubjectText">The subject text (ByRef)</param>
    ''' <param name="ContentText">The content text (ByRef)</param>
    ''' <returns>Returns True if the user clicks OK</returns>
    ''' <remarks>Uses the PRILANEXSendEmailSelector form</remarks>
    Public Shared Function BBGetEmailInformation(ByRef EmailAddressSelected As String, ByRef SMTPClientSelected As String, ByRef SubjectText As String, ByRef ContentText As String) As Boolean
        Dim e As New PRILANEXSendEmailSelector
        If e.ShowDialog = Windows.Forms.DialogResult.OK Then
            EmailAddressSelected = e.txtFrom.Text
            SMTPClientSelected = e.selectorClient.Text
            SubjectText = e.txtSubject.Text
            ContentText = e.txtContents.Text
            Return True
        Else
            Return False
        End If
    End Function
End Class
