<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXWingMailApplication
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXWingMailApplication))
        Me.cmdSendEmail = New System.Windows.Forms.Button
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtContents = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblText = New System.Windows.Forms.Label
        Me.selectorClient = New System.Windows.Forms.ComboBox
        Me.lblSMTPClient = New System.Windows.Forms.Label
        Me.lblAttach = New System.Windows.Forms.Label
        Me.txtAttachment = New System.Windows.Forms.TextBox
        Me.DocumentMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Recent1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAttach = New System.Windows.Forms.Button
        Me.txtFrom = New System.Windows.Forms.ComboBox
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.EvledexTopBar2 = New EvdeNia.EVLEDEXTopBar
        Me.PriorityComboBox = New System.Windows.Forms.ComboBox
        Me.SpellingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DocumentMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSendEmail
        '
        Me.cmdSendEmail.ForeColor = System.Drawing.Color.Black
        Me.cmdSendEmail.Location = New System.Drawing.Point(529, 492)
        Me.cmdSendEmail.Name = "cmdSendEmail"
        Me.cmdSendEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdSendEmail.TabIndex = 10
        Me.cmdSendEmail.Text = "Send"
        Me.cmdSendEmail.UseVisualStyleBackColor = True
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(81, 105)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(442, 20)
        Me.txtTo.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(50, 108)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(23, 13)
        Me.lblTo.TabIndex = 12
        Me.lblTo.Text = "To:"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(40, 135)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 13)
        Me.lblFrom.TabIndex = 13
        Me.lblFrom.Text = "From:"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(19, 189)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 15
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(81, 186)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(523, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtContents
        '
        Me.txtContents.AcceptsReturn = True
        Me.txtContents.AcceptsTab = True
        Me.txtContents.Location = New System.Drawing.Point(81, 238)
        Me.txtContents.Multiline = True
        Me.txtContents.Name = "txtContents"
        Me.txtContents.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtContents.Size = New System.Drawing.Size(523, 217)
        Me.txtContents.TabIndex = 7
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(27, 215)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(46, 13)
        Me.lblSubject.TabIndex = 16
        Me.lblSubject.Text = "Subject:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(81, 212)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(523, 20)
        Me.txtSubject.TabIndex = 6
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(44, 241)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(31, 13)
        Me.lblText.TabIndex = 17
        Me.lblText.Text = "Text:"
        '
        'selectorClient
        '
        Me.selectorClient.FormattingEnabled = True
        Me.selectorClient.Items.AddRange(New Object() {"mail.btclick.com", "mail.btinternet.com", "mail.btopenworld.com ", "mailhost.netscapeonline.co.uk", "plus.smtp.mail.yahoo", "smtp.blueyonder.co.uk", "smtp.btconnect.com", "smtp.freeserve.co.uk", "smtp.gmail.com", "smtp.live.com", "smtp.orangehome.co.uk", "smtp.tesco.net", "smtp.virgin.net", "smtpmail.waitrose.com"})
        Me.selectorClient.Location = New System.Drawing.Point(81, 159)
        Me.selectorClient.Name = "selectorClient"
        Me.selectorClient.Size = New System.Drawing.Size(523, 21)
        Me.selectorClient.Sorted = True
        Me.selectorClient.TabIndex = 4
        '
        'lblSMTPClient
        '
        Me.lblSMTPClient.AutoSize = True
        Me.lblSMTPClient.Location = New System.Drawing.Point(6, 162)
        Me.lblSMTPClient.Name = "lblSMTPClient"
        Me.lblSMTPClient.Size = New System.Drawing.Size(69, 13)
        Me.lblSMTPClient.TabIndex = 14
        Me.lblSMTPClient.Text = "SMTP Client:"
        '
        'lblAttach
        '
        Me.lblAttach.AutoSize = True
        Me.lblAttach.Location = New System.Drawing.Point(22, 467)
        Me.lblAttach.Name = "lblAttach"
        Me.lblAttach.Size = New System.Drawing.Size(53, 13)
        Me.lblAttach.TabIndex = 18
        Me.lblAttach.Text = "Attached:"
        '
        'txtAttachment
        '
        Me.txtAttachment.Location = New System.Drawing.Point(81, 464)
        Me.txtAttachment.Name = "txtAttachment"
        Me.txtAttachment.Size = New System.Drawing.Size(442, 20)
        Me.txtAttachment.TabIndex = 8
        '
        'DocumentMenuStrip
        '
        Me.DocumentMenuStrip.BackColor = System.Drawing.Color.Transparent
        Me.DocumentMenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DocumentMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.DocumentMenuStrip.Location = New System.Drawing.Point(0, 65)
        Me.DocumentMenuStrip.Name = "DocumentMenuStrip"
        Me.DocumentMenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.DocumentMenuStrip.Size = New System.Drawing.Size(622, 24)
        Me.DocumentMenuStrip.TabIndex = 11
        Me.DocumentMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.SpellingToolStripMenuItem, Me.ToolStripSeparator15, Me.AboutToolStripMenuItem, Me.ToolStripSeparator1, Me.SendToolStripMenuItem, Me.ToolStripSeparator2, Me.Recent1ToolStripMenuItem, Me.Recent2ToolStripMenuItem, Me.Recent3ToolStripMenuItem, Me.Recent4ToolStripMenuItem, Me.ToolStripSeparator37, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        Me.NewToolStripMenuItem.ToolTipText = "Create a fresh new document in this tab"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(149, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'SendToolStripMenuItem
        '
        Me.SendToolStripMenuItem.Image = CType(resources.GetObject("SendToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendToolStripMenuItem.Name = "SendToolStripMenuItem"
        Me.SendToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SendToolStripMenuItem.Text = "Send"
        Me.SendToolStripMenuItem.ToolTipText = "Send the email"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'Recent1ToolStripMenuItem
        '
        Me.Recent1ToolStripMenuItem.Image = CType(resources.GetObject("Recent1ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Recent1ToolStripMenuItem.Name = "Recent1ToolStripMenuItem"
        Me.Recent1ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.Recent1ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Recent1ToolStripMenuItem.Text = "C:\"
        Me.Recent1ToolStripMenuItem.Visible = False
        '
        'Recent2ToolStripMenuItem
        '
        Me.Recent2ToolStripMenuItem.Image = CType(resources.GetObject("Recent2ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Recent2ToolStripMenuItem.Name = "Recent2ToolStripMenuItem"
        Me.Recent2ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.Recent2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Recent2ToolStripMenuItem.Text = "C:\"
        Me.Recent2ToolStripMenuItem.Visible = False
        '
        'Recent3ToolStripMenuItem
        '
        Me.Recent3ToolStripMenuItem.Image = CType(resources.GetObject("Recent3ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Recent3ToolStripMenuItem.Name = "Recent3ToolStripMenuItem"
        Me.Recent3ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.Recent3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Recent3ToolStripMenuItem.Text = "C:\"
        Me.Recent3ToolStripMenuItem.Visible = False
        '
        'Recent4ToolStripMenuItem
        '
        Me.Recent4ToolStripMenuItem.Image = CType(resources.GetObject("Recent4ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Recent4ToolStripMenuItem.Name = "Recent4ToolStripMenuItem"
        Me.Recent4ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.Recent4ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Recent4ToolStripMenuItem.Text = "C:\"
        Me.Recent4ToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(149, 6)
        Me.ToolStripSeparator37.Visible = False
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.ToolTipText = "Leave Wonderword Ultra Edition now"
        '
        'btnAttach
        '
        Me.btnAttach.ForeColor = System.Drawing.Color.Black
        Me.btnAttach.Location = New System.Drawing.Point(529, 464)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(75, 22)
        Me.btnAttach.TabIndex = 9
        Me.btnAttach.Text = "Attach"
        Me.btnAttach.UseVisualStyleBackColor = True
        '
        'txtFrom
        '
        Me.txtFrom.FormattingEnabled = True
        Me.txtFrom.Location = New System.Drawing.Point(81, 132)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(523, 21)
        Me.txtFrom.TabIndex = 2
        '
        'cmdSelect
        '
        Me.cmdSelect.ForeColor = System.Drawing.Color.Black
        Me.cmdSelect.Location = New System.Drawing.Point(529, 103)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 22)
        Me.cmdSelect.TabIndex = 1
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'EvledexTopBar2
        '
        Me.EvledexTopBar2.BackgroundImage = Global.EvdeNia.My.Resources.Resources.NiceGrad1
        Me.EvledexTopBar2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexTopBar2.BoldText = ""
        Me.EvledexTopBar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvledexTopBar2.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexTopBar2.ForeColor = System.Drawing.Color.White
        Me.EvledexTopBar2.HoverColor = System.Drawing.Color.LightBlue
        Me.EvledexTopBar2.LinkedForm = Me
        Me.EvledexTopBar2.Location = New System.Drawing.Point(0, 0)
        Me.EvledexTopBar2.MainImage = CType(resources.GetObject("EvledexTopBar2.MainImage"), System.Drawing.Image)
        Me.EvledexTopBar2.Name = "EvledexTopBar2"
        Me.EvledexTopBar2.ShowHelpAndSupport = False
        Me.EvledexTopBar2.Size = New System.Drawing.Size(622, 65)
        Me.EvledexTopBar2.StandardText1 = "wing mail"
        Me.EvledexTopBar2.StandardText2 = ""
        Me.EvledexTopBar2.TabIndex = 19
        Me.EvledexTopBar2.UseNonStandardSizes = False
        '
        'PriorityComboBox
        '
        Me.PriorityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PriorityComboBox.FormattingEnabled = True
        Me.PriorityComboBox.Items.AddRange(New Object() {"High Priority", "Normal Priority", "Low Priority"})
        Me.PriorityComboBox.Location = New System.Drawing.Point(81, 490)
        Me.PriorityComboBox.Name = "PriorityComboBox"
        Me.PriorityComboBox.Size = New System.Drawing.Size(442, 21)
        Me.PriorityComboBox.TabIndex = 20
        '
        'SpellingToolStripMenuItem
        '
        Me.SpellingToolStripMenuItem.Image = CType(resources.GetObject("SpellingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpellingToolStripMenuItem.Name = "SpellingToolStripMenuItem"
        Me.SpellingToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SpellingToolStripMenuItem.Text = "Spelling"
        '
        'PRILANEXWingMailApplication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(622, 527)
        Me.Controls.Add(Me.PriorityComboBox)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.btnAttach)
        Me.Controls.Add(Me.DocumentMenuStrip)
        Me.Controls.Add(Me.txtAttachment)
        Me.Controls.Add(Me.lblAttach)
        Me.Controls.Add(Me.lblSMTPClient)
        Me.Controls.Add(Me.selectorClient)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtContents)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.cmdSendEmail)
        Me.Controls.Add(Me.EvledexTopBar2)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXWingMailApplication"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wing Mail"
        Me.DocumentMenuStrip.ResumeLayout(False)
        Me.DocumentMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSendEmail As System.Windows.Forms.Button
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtContents As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents selectorClient As System.Windows.Forms.ComboBox
    Friend WithEvents lblSMTPClient As System.Windows.Forms.Label
    Friend WithEvents lblAttach As System.Windows.Forms.Label
    Friend WithEvents txtAttachment As System.Windows.Forms.TextBox
    Friend WithEvents DocumentMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAttach As System.Windows.Forms.Button
    Friend WithEvents txtFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents EvledexTopBar2 As EvdeNia.EVLEDEXTopBar
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Recent1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriorityComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SpellingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
