<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXSendEmailSelector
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXSendEmailSelector))
        Me.cmdSendEmail = New System.Windows.Forms.Button
        Me.lblFrom = New System.Windows.Forms.Label
        Me.txtContents = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblText = New System.Windows.Forms.Label
        Me.selectorClient = New System.Windows.Forms.ComboBox
        Me.lblSMTPClient = New System.Windows.Forms.Label
        Me.txtFrom = New System.Windows.Forms.ComboBox
        Me.DocumentMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EvledexTopBar2 = New EVLEDEXTopBar
        Me.DocumentMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSendEmail
        '
        Me.cmdSendEmail.ForeColor = System.Drawing.Color.Black
        Me.cmdSendEmail.Location = New System.Drawing.Point(529, 402)
        Me.cmdSendEmail.Name = "cmdSendEmail"
        Me.cmdSendEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdSendEmail.TabIndex = 10
        Me.cmdSendEmail.Text = "Send"
        Me.cmdSendEmail.UseVisualStyleBackColor = True
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(40, 100)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 13)
        Me.lblFrom.TabIndex = 13
        Me.lblFrom.Text = "From:"
        '
        'txtContents
        '
        Me.txtContents.AcceptsReturn = True
        Me.txtContents.AcceptsTab = True
        Me.txtContents.Location = New System.Drawing.Point(81, 179)
        Me.txtContents.Multiline = True
        Me.txtContents.Name = "txtContents"
        Me.txtContents.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtContents.Size = New System.Drawing.Size(523, 217)
        Me.txtContents.TabIndex = 7
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(27, 156)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(46, 13)
        Me.lblSubject.TabIndex = 16
        Me.lblSubject.Text = "Subject:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(81, 153)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(523, 20)
        Me.txtSubject.TabIndex = 6
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(44, 182)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(31, 13)
        Me.lblText.TabIndex = 17
        Me.lblText.Text = "Text:"
        '
        'selectorClient
        '
        Me.selectorClient.FormattingEnabled = True
        Me.selectorClient.Items.AddRange(New Object() {"mail.btclick.com", "mail.btinternet.com", "mail.btopenworld.com ", "mailhost.netscapeonline.co.uk", "plus.smtp.mail.yahoo", "smtp.blueyonder.co.uk", "smtp.btconnect.com", "smtp.freeserve.co.uk", "smtp.gmail.com", "smtp.live.com", "smtp.orangehome.co.uk", "smtp.tesco.net", "smtp.virgin.net", "smtpmail.waitrose.com"})
        Me.selectorClient.Location = New System.Drawing.Point(81, 124)
        Me.selectorClient.Name = "selectorClient"
        Me.selectorClient.Size = New System.Drawing.Size(523, 21)
        Me.selectorClient.Sorted = True
        Me.selectorClient.TabIndex = 4
        '
        'lblSMTPClient
        '
        Me.lblSMTPClient.AutoSize = True
        Me.lblSMTPClient.Location = New System.Drawing.Point(6, 127)
        Me.lblSMTPClient.Name = "lblSMTPClient"
        Me.lblSMTPClient.Size = New System.Drawing.Size(69, 13)
        Me.lblSMTPClient.TabIndex = 14
        Me.lblSMTPClient.Text = "SMTP Client:"
        '
        'txtFrom
        '
        Me.txtFrom.FormattingEnabled = True
        Me.txtFrom.Location = New System.Drawing.Point(81, 97)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(523, 21)
        Me.txtFrom.TabIndex = 2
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
        Me.DocumentMenuStrip.TabIndex = 20
        Me.DocumentMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'EvledexTopBar2
        '
        Me.EvledexTopBar2.BackgroundImage = My.Resources.NiceGrad1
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
        'PRILANEXSendEmailSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(622, 459)
        Me.Controls.Add(Me.DocumentMenuStrip)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.lblSMTPClient)
        Me.Controls.Add(Me.selectorClient)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtContents)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.cmdSendEmail)
        Me.Controls.Add(Me.EvledexTopBar2)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXSendEmailSelector"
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
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtContents As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents selectorClient As System.Windows.Forms.ComboBox
    Friend WithEvents lblSMTPClient As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.ComboBox
    Friend WithEvents EvledexTopBar2 As EVLEDEXTopBar
    Friend WithEvents DocumentMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
