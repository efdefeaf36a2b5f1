Friend Class PRILANEXGlassMessageBox

    Dim p As String = Nothing

    Private Declare Sub ReleaseCapture Lib "user32" ()
    Private Declare Sub SendMessage Lib "user32" Alias "SendMessageA" _
       (ByVal hWnd As Integer, _
        ByVal wMsg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As Integer)

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

#Region "Properties"

    Private _MessageToDisplay As String
    Public Property MessageToDisplay() As String

        Get
            Return _MessageToDisplay
        End Get

        Set(ByVal value As String)
            _MessageToDisplay = value
        End Set

    End Property

    Private _MessageTitleToDisplay As String
    Public Property MessageTitleToDisplay() As String

        Get
            Return _MessageTitleToDisplay
        End Get

        Set(ByVal value As String)
            _MessageTitleToDisplay = value
        End Set

    End Property

    Private _ImageToDisplay As Image
    Public Property ImageToDisplay() As Image

        Get
            Return _ImageToDisplay
        End Get

        Set(ByVal value As Image)
            _ImageToDisplay = value
        End Set

    End Property

    Private _MessageInPanel As Boolean
    Public Property MessageInPanel() As Boolean

        Get
            Return _MessageInPanel
        End Get

        Set(ByVal value As Boolean)
            _MessageInPanel = value
        End Set

    End Property

#End Region

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Me.DialogResult = OK_Button.DialogResult
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Cancel_Button.DialogResult
        Me.Close()

    End Sub

    Private Sub No_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles No_Button.Click

        Me.DialogResult = No_Button.DialogResult
        Me.Close()

    End Sub

    Private Sub PRILANEXGlassMessageBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = MessageTitleToDisplay

        'Set up the glass effect for Windows Vista and Windows 7 if the user hasn't disabled it
        Dim AeroInt As New SYVERELInterfaces
        If AeroInt.IsWindowsAeroEnabled = True Then
            If MessageInPanel = True Then
                Dim glassInt As New SYVERELInterfaces

                ' In panel mode only the thin tLabel strip at the top is glass, and the title sits
                ' on the white TopPanel.
                glassInt.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, tLabel.Height, BottomPanel.Height)

            Else
                Dim glassInt As New SYVERELInterfaces

                ' Otherwise the whole title area is glass, so the top margin is 52 + 10 = 62
                ' pixels with the designer sizes.
                glassInt.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanel.Height + tLabel.Height, BottomPanel.Height)

            End If
        Else
            ' Without glass the black form background would show through the transparent frame
            ' strips, so it is set to the normal control colour.
            Me.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If


        If MessageInPanel = True Then
            lblDesc.Text = LCase(MessageTitleToDisplay)

            TopPanel.BackColor = Color.White

        End If


        ' The read-only rich text box takes the panel colours so it reads as a plain label.
        lblContentText.BackColor = MainPanel.BackColor
        lblContentText.ForeColor = MainPanel.ForeColor

        ImageDisplayPictureBox.Image = ImageToDisplay


        lblContentText.Text = MessageToDisplay


        ' Without an image the text takes the full width. With one, it starts at x = 124, right of
        ' the 72-pixel picture at x = 24.
        If ImageToDisplay Is Nothing Then
            lblContentText.Size = New Size(398, 133)
            lblContentText.Location = New Point(21, 12)
            ImageDisplayPictureBox.Visible = False
        Else
            lblContentText.Size = New Size(310, 133)
            lblContentText.Location = New Point(124, 12)
            ImageDisplayPictureBox.Visible = True
        End If

        Dim balfrAct As New SYVERELRegistryActions

        ' Speech runs only when the per-user option is on, and it starts before the form is shown.
        If balfrAct.BooleanReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "readoutBBMsgBox") = False Then
            chkReadBBMsgBox.Checked = False
        Else
            chkReadBBMsgBox.Checked = True

            SYVERELSpeech.ReadString(lblContentText.Text, 1, 100)
        End If


        ' The saved word-wrap choice overrides the designer default of checked.
        If balfrAct.BooleanReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "wordwrapBBMsgBox") = False Then
            EnableWordwrapToolStripMenuItem.Checked = False

            lblContentText.WordWrap = False
        Else
            EnableWordwrapToolStripMenuItem.Checked = True

            lblContentText.WordWrap = True
        End If

        Me.Select()

    End Sub

    Private Sub PRILANEXGlassMessageBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            ' Releasing mouse capture and posting WM_NCLBUTTONDOWN with HTCAPTION (2) makes
            ' Windows treat a left press anywhere on the form as a press on the title bar. This
            ' lets the user drag the window by its glass frame. Without ReleaseCapture the form
            ' keeps the mouse and the move never starts.
            SendMessage(Me.Handle.ToInt32(), WM_NCLBUTTONDOWN, 2, 0)
        End If

    End Sub

    ''' <summary>
    ''' Each paint reapplies the glass and redraws the title. On XP the frame strips are hidden and
    ''' the title falls back to the plain label instead.
    ''' </summary>
    Private Sub TopPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint

        'I need to check the OS that the program is currently running in
        If My.Computer.Info.OSFullName.StartsWith("Microsoft Windows XP") Then
            TopPanel.Visible = False
            LeftPanel.Visible = False
            RightPanel.Visible = False
            BottomPanel.Visible = False
            tLabel.Visible = False
            lblDesc.Text = LCase(Me.Text)
        Else


            If MessageInPanel = True Then
                Dim Aero As New SYVERELInterfaces

                Dim TopPanelSize As New Size(Me.TopPanel.Size.Width, tLabel.Height)
                ' An empty or missing title falls back to the product name, so the glass always
                ' has text to draw.
                If Me.Text = Nothing Then
                    Me.Text = My.Application.Info.ProductName
                End If
                Aero.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanelSize.Height, BottomPanel.Height)
            End If

            If Not MessageInPanel = True Then
                Dim AeroInt As New SYVERELInterfaces


                Dim TopPanelSize As New Size(Me.TopPanel.Size.Width, Me.TopPanel.Size.Height + tLabel.Height)
                If Me.Text = Nothing Then
                    Me.Text = My.Application.Info.ProductName
                End If

                'We want to make some glass
                AeroInt.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanelSize.Height, BottomPanel.Height)

                'Because the biggest title length is the title length of this message box, I will use the width of the title for this message box's title.
                'I will return the size of this title.
                Using measureFont As New Font("Arial", 26.0F), drawFont As New Font("Arial", 26.0F, FontStyle.Regular)
                    Dim sizeOfTitle As Size = SYVERELConversion.ReturnSizeOfString(LCase(Text), measureFont)

                    ' The label is hidden so it does not paint over the title drawn on the glass.
                    lblDesc.Visible = False


                    'Time to draw some text. This starts off by clearing the glass and drawing at the position of the top panel.
                    'I draw this text by the width of it minus the width of the label of the text. I give the 'width' as the width of the top panel.
                    AeroInt.DrawTextOnGlass(TopPanel.Handle, LCase(Text), drawFont, New Rectangle(lblDesc.Size.Width - sizeOfTitle.Width, 0, TopPanel.Width, TopPanel.Height), 50)
                End Using
            End If
        End If


    End Sub

    ''' <summary>
    ''' This repeats the glass drawing from TopPanel_Paint for the non-panel layout. It can only run
    ''' while lblDesc is still visible, and the drawing itself hides it.
    ''' </summary>
    Private Sub lblDesc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblDesc.Paint

        If Not My.Computer.Info.OSFullName.StartsWith("Microsoft Windows XP") Then
            If MessageInPanel = False Then


                Dim AeroInt As New SYVERELInterfaces


                Dim TopPanelSize As New Size(Me.TopPanel.Size.Width, Me.TopPanel.Size.Height + tLabel.Height)
                If Me.Text = Nothing Then
                    Me.Text = My.Application.Info.ProductName
                End If

                'We want to make some glass
                AeroInt.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanelSize.Height, BottomPanel.Height)

                'Because the biggest title length is the title length of this message box, I will use the width of the title for this message box's title.
                'I will return the size of this title.
                Using measureFont As New Font("Arial", 26.0F), drawFont As New Font("Arial", 26.0F, FontStyle.Regular)
                    Dim sizeOfTitle As Size = SYVERELConversion.ReturnSizeOfString(LCase(Text), measureFont)

                    lblDesc.Visible = False


                    'Time to draw some text. This starts off by clearing the glass and drawing at the position of the top panel.
                    'I draw this text by the width of it minus the width of the label of the text. I give the 'width' as the width of the top panel.
                    AeroInt.DrawTextOnGlass(TopPanel.Handle, LCase(Text), drawFont, New Rectangle(lblDesc.Size.Width - sizeOfTitle.Width, 0, TopPanel.Width, TopPanel.Height), 50)
                End Using
            End If
        End If


    End Sub

    Private Sub cmdOptionsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOptionsMenu.Click

        OptionsContextMenuStrip.Show(cmdOptionsMenu, 0, 0 + cmdOptionsMenu.Height)

    End Sub

    ''' <summary>
    ''' CheckOnClick has already toggled the item before Click fires, so Checked holds the new value
    ''' being saved.
    ''' </summary>
    Private Sub chkReadBBMsgBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReadBBMsgBox.Click

        Dim balfrAct As New SYVERELRegistryActions

        balfrAct.BooleanWriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "readoutBBMsgBox", chkReadBBMsgBox.Checked)

    End Sub

    Private Sub OptionsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OptionsContextMenuStrip.Opening

        Dim balfrAct As New SYVERELRegistryActions

        ' The option is reloaded on every opening so a change saved by another message box shows
        ' here.
        chkReadBBMsgBox.Checked = balfrAct.BooleanReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "readoutBBMsgBox")

    End Sub

    Private Sub ReadAgainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadAgainToolStripMenuItem.Click

        SYVERELSpeech.ReadString(lblContentText.Text, 1, 100)

    End Sub

    Private Sub lblContentText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContentText.Click

        ' Moving focus off the read-only text keeps a caret from appearing in it.
        MainPanel.Focus()

    End Sub

    Private Sub EnableWordwrapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableWordwrapToolStripMenuItem.Click

        Dim balfrAct As New SYVERELRegistryActions

        balfrAct.BooleanWriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "wordwrapBBMsgBox", EnableWordwrapToolStripMenuItem.Checked)

        lblContentText.WordWrap = EnableWordwrapToolStripMenuItem.Checked

    End Sub
End Class
