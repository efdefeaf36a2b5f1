''' <summary>
''' Hosts a tabbed image editor in which each opened or new image becomes a tab on
''' MainMDITabControl, created by NewChild and optionally filled from a file. On load the form
''' records version details in the registry, runs the shared opening routine, then opens either a
''' welcome tab, a blank image or whatever the command-line arguments ask for, and saves the
''' settings last. Tab-control events, menu items and sidebar buttons route into NewChild,
''' ShowOptions or shared helper routines. Register compares the stored settings with a registry
''' value and prompts for a key only when they disagree.
''' </summary>
Public Class PainterProUltraMain

    'Variables
    Private mColour1 As Color = Color.White
    ''' <summary>
    ''' Paired with mColour1 as the colours for the registration input box and the theme creator;
    ''' alpha 255 makes it an opaque dark grey.
    ''' </summary>
    Private mColour2 As Color = Color.FromArgb(255, 51, 51, 51)


    ''' <summary>
    ''' With no filename the result is an empty untitled image; otherwise the same new tab is then
    ''' filled by OpenFile.
    ''' </summary>
    Public Sub NewChild(Optional ByVal Filename As String = Nothing)
        'when a child is added
        'Make a new child 
        Dim newchild_tmp As New PainterProUltraImage
        'Finally show the child.......
        newchild_tmp.Text = "Untitled Image"
        ' The tab page returned by Add is kept on the child so the child can reach its own tab
        ' later.
        newchild_tmp.MyTabPage = Me.MainMDITabControl.TabPages.Add(newchild_tmp)

        ' A VB string comparison treats Nothing and "" as equal, so either one stops here before
        ' OpenFile is reached.
        If Filename Is Nothing Or Filename = "" Then
            Exit Sub
        Else
            newchild_tmp.OpenFile(False, Filename)
        End If
    End Sub

    ''' <summary>
    ''' Returns Yes when the copy was already registered or the typed key matched, and No otherwise.
    ''' </summary>
    Public Function Register() As DialogResult
        Dim SYVERELRegistryObject As New EvdeNia.SYVERELRegistryActions
        Dim OracleKey As String = Nothing

        OracleKey = SYVERELRegistryObject.ReadRegistry(EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Cobra\CurrentSystem\Add-on", "ppkey")


        ' The prompt is skipped only when the Registered setting is True and the registry value
        ' equals the stored key; if either check fails, the user is asked again.
        If My.Settings.Registered = False Or Not OracleKey = My.Settings.RegistrationKey Then

            Dim UserKey As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please input the registration key", mColour1, mColour2)

            If UserKey = My.Settings.RegistrationKey Then
                'The input was correct, so register the software.
                My.Settings.Registered = True

                ' The key is copied to the registry so that the registry check at the top passes
                ' on later calls.
                SYVERELRegistryObject.WriteRegistry(EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Cobra\CurrentSystem\Add-on", "ppkey", My.Settings.RegistrationKey)

                Return System.Windows.Forms.DialogResult.Yes
            Else
                'The input was not correct. So return no as the registration value.....

                Return System.Windows.Forms.DialogResult.No
            End If
        Else
            'The software is already registered....
            'Return yes so it has been registered
            MsgBox("This copy is already registered", MsgBoxStyle.Information)
            Return System.Windows.Forms.DialogResult.Yes
        End If
    End Function

    ''' <summary>
    ''' The ClickOnce version of the program. Throws when it is not ClickOnce deployed, or where
    ''' ClickOnce is absent (a missing type then fails this call, not the caller's whole method).
    ''' </summary>
    Friend Shared Function DeployedVersion() As Version
        Return System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion
    End Function

    Private Sub PainterProUltraMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'When the form loads....

        Dim TabControlObject As New VallaTor.EVLEDEXPopUpMenu

        TabControlObject.TransferTabControlToEVLEDEXPopUpMenu(Me.TabControl1)

        ' Builds the nested Resources folder under My Documents; an existing folder is left as it
        ' is.
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business\Painter Pro Ultra Edition\Resources")

        Dim SYVERELRegistryActions As New EvdeNia.SYVERELRegistryActions

        ' If DeployedVersion throws because the program was not deployed with ClickOnce, the
        ' "version" value has already been written and only "exe version" is skipped, with the
        ' error swallowed.
        Try
            SYVERELRegistryActions.WriteRegistry(EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition\", "version", Application.ProductVersion)
            SYVERELRegistryActions.WriteRegistry(EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition\", "exe version", DeployedVersion().Revision)
        Catch MySimpleException As Exception

        End Try

        ' Nothing assigned to an Integer gives 0, so Version stays 0 when the Try below fails.
        Dim Version As Integer = Nothing

        Try
            Version = DeployedVersion().Revision
        Catch MySimpleException As Exception

        End Try

        ' Receives the revision found above, or 0 when the deployment version could not be read.
        EvdeNia.SYVERELRennerexsBusiness.OpeningCommands(Me, EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", Version)

        'Check if any command line arguments were used.....


        If My.Application.CommandLineArgs.Count = 0 Then
            'No command line args
            'Open a new window (as if no document was specified...

            If SYVERELRegistryActions.ReadRegistry(EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "showStartup") = "False" Then
                ' A blank image opens only when the registry returns exactly "False"; any other
                ' returned value falls through to the welcome tab.
                Call NewChild()
            Else

                Dim DefaultWelcomePage As New PainterProUltraWelcomePage()
                DefaultWelcomePage.Text = "Welcome to Painter Pro"

                Dim ThisTabPage As EvdeNia.EVLEDEXTabPage = Me.MainMDITabControl.TabPages.Add(DefaultWelcomePage)
                ' Hiding the close button keeps the welcome tab from being closed from its tab.
                ThisTabPage.CloseButtonVisible = False

            End If

        Else
            'Command line args were used...
            'Check which they are..
            Try
                ' Arguments run in order; if one throws, the rest are skipped, but the settings
                ' are still saved below.
                For Each Arg As String In My.Application.CommandLineArgs
                    Call SendArguementData(Arg)
                Next Arg
            Catch MySimpleException As Exception

            End Try

        End If

        ' Setting and saving here comes after all startup tabs are opened, unless "-silent" ended
        ' the program first.
        My.Settings.UsedSoftware = True

        My.Settings.Save()

    End Sub

    Private Sub SendArguementData(ByVal ArgumentIn As String)

        ' LCase makes the switches case-insensitive, so "-SILENT" also matches.
        Select Case LCase(ArgumentIn)

            ' Passes the literal text "newopen" to NewChild, so OpenFile receives it as its
            ' filename argument, the same as the open-document button.
            Case "-newopen"
                'A new child window

                NewChild("newopen")


            ' End stops the program at once, so later arguments and the settings save in Load
            ' never run.
            Case "-silent"
                'Not shown....

                End

            Case "-forced"
                'A forced new window

                NewChild()

            Case Else

                ' Encoded spaces are restored before opening, e.g. "My%20Pic.png" becomes "My
                ' Pic.png".
                Dim FileiNFO As String = ArgumentIn.Replace("%20", " ")

                NewChild(FileiNFO)


        End Select
    End Sub


    ''' <summary>
    ''' A request for a document from the tab control opens it in a new tab.
    ''' </summary>
    Private Sub MainMDITabControl_FavouriteDocumentClicked(ByVal Filename As String) Handles MainMDITabControl.DocumentRequestingOpenNewTab
        NewChild(Filename)

    End Sub

    Private Sub MainMDITabControl_OpenDocumentButtonClicked() Handles MainMDITabControl.OpenDocumentButtonClicked
        NewChild("newopen")

    End Sub


    Private Sub MainMDITabControl_PreferrencesButtonClicked() Handles MainMDITabControl.PreferrencesButtonClicked
        Me.ShowOptions()

    End Sub

    ''' <summary>
    ''' Double-clicking the tab strip adds a blank untitled image.
    ''' </summary>
    Private Sub mainMDITabControl_Tabs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMDITabControl.Tabs_DoubleClick
        'When the tabcontrol is double clicked, usually when the backing area is double clicked...
        'Make a new child window....

        NewChild()

    End Sub

    ''' <summary>
    ''' Each call passes the sidebar's current visibility to InvertBoolean and assigns the result
    ''' back; the preferences button calls this.
    ''' </summary>
    Public Sub ShowOptions()

        'This sub shows the options bar....

        Me.SidebarWithGlassPanel.Visible = EvdeNia.SYVERELSpecialisedFunctions.InvertBoolean(Me.SidebarWithGlassPanel.Visible)

    End Sub

    ''' <summary>
    ''' The closing event arguments and the tab control go to the shared closing routine together,
    ''' so it sees both the close request and the open tabs.
    ''' </summary>
    Private Sub PainterProUltraMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'When the form closes...
        EvdeNia.SYVERELRennerexsBusiness.ClosingFormCommands(Me, EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", e, Me.MainMDITabControl)

    End Sub

    Private Sub cmdObtainStickyEncryptID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObtainStickyEncryptID.Click
        EvdeNia.SYVERELRennerexsBusiness.GetStickyEncryptID()

    End Sub

    ''' <summary>
    ''' Asks for the custom name first and the ID code second, using the form's own fore and back
    ''' colours.
    ''' </summary>
    Private Sub cmdInsertAnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsertAnID.Click
        Dim NetworkingObject As New ObneTor.SYVERELNetworking
        Dim CustomName As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert a custom name for Painter Pro to show", Me.ForeColor, Me.BackColor)
        Dim CustomID As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Now Please insert the custom ID code", Me.ForeColor, Me.BackColor)
    End Sub

    Private Sub cmdCreateInstallationFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateInstallationFile.Click

        Dim OracleConfigurationsForSoftware As New EvdeNia.SYVERELOracleConfigurations()

        ' The configuration file is keyed by the tab control's RegistryLocation, the same value
        ' the delete button uses.
        OracleConfigurationsForSoftware.SaveGenericOracleConfigurationFile(Me.MainMDITabControl.RegistryLocation)

    End Sub

    Private Sub cmdDeleteOracleFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteOracleFile.Click

        Dim OracleConfigurationsForSoftware As New EvdeNia.SYVERELOracleConfigurations()

        OracleConfigurationsForSoftware.DeleteGenericOracleConfigurationFile(Me.MainMDITabControl.RegistryLocation)

    End Sub

    Private Sub cmdAssociateFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssociateFiles.Click
        EvdeNia.SYVERELRennerexsBusiness.FileAssociation()

    End Sub

    Private Sub BatchImageEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchImageEditorToolStripMenuItem.Click
        EvdeNia.SYVERELDisplays.BBBatchImageEditor()

    End Sub

    Private Sub ThemeCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeCreatorToolStripMenuItem.Click
        ' Opens the theme creator with the same two colours as the registration prompt.
        EvdeNia.SYVERELDisplays.BBThemeCreator(mColour1, mColour2)

    End Sub
End Class
