<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXMyContactsEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXMyContactsEditor))
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mainContactPanel = New System.Windows.Forms.Panel
        Me.cmdDeleteEmail = New System.Windows.Forms.Button
        Me.cmdAddEmail = New System.Windows.Forms.Button
        Me.EmailCombo = New System.Windows.Forms.ComboBox
        Me.cmdDeletePhone = New System.Windows.Forms.Button
        Me.cmdAddPhone = New System.Windows.Forms.Button
        Me.PhoneComboBox = New System.Windows.Forms.ComboBox
        Me.txtWeb2 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtWeb1 = New System.Windows.Forms.TextBox
        Me.bxGender = New System.Windows.Forms.ComboBox
        Me.TitleLbl = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnContactCard = New System.Windows.Forms.Button
        Me.btnChangePic = New System.Windows.Forms.Button
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblForename = New System.Windows.Forms.Label
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.bxDOB = New System.Windows.Forms.DateTimePicker
        Me.txtForename = New System.Windows.Forms.TextBox
        Me.mainPanel = New System.Windows.Forms.Panel
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnEmail = New System.Windows.Forms.Button
        Me.bottomPanel = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mainContactPanel.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainPanel.SuspendLayout()
        Me.bottomPanel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem1, Me.OpenToolStripMenuItem1, Me.toolStripSeparator, Me.SaveToolStripMenuItem1, Me.toolStripSeparator4, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator5, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'NewToolStripMenuItem1
        '
        Me.NewToolStripMenuItem1.Image = CType(resources.GetObject("NewToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem1.Name = "NewToolStripMenuItem1"
        Me.NewToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.NewToolStripMenuItem1.Text = "&New"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Image = CType(resources.GetObject("OpenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem1.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Image = CType(resources.GetObject("SaveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem1.Text = "&Save"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(143, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'mainContactPanel
        '
        Me.mainContactPanel.BackColor = System.Drawing.Color.Transparent
        Me.mainContactPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mainContactPanel.Controls.Add(Me.cmdDeleteEmail)
        Me.mainContactPanel.Controls.Add(Me.cmdAddEmail)
        Me.mainContactPanel.Controls.Add(Me.EmailCombo)
        Me.mainContactPanel.Controls.Add(Me.cmdDeletePhone)
        Me.mainContactPanel.Controls.Add(Me.cmdAddPhone)
        Me.mainContactPanel.Controls.Add(Me.PhoneComboBox)
        Me.mainContactPanel.Controls.Add(Me.txtWeb2)
        Me.mainContactPanel.Controls.Add(Me.Label25)
        Me.mainContactPanel.Controls.Add(Me.Label24)
        Me.mainContactPanel.Controls.Add(Me.txtWeb1)
        Me.mainContactPanel.Controls.Add(Me.bxGender)
        Me.mainContactPanel.Controls.Add(Me.TitleLbl)
        Me.mainContactPanel.Controls.Add(Me.txtCity)
        Me.mainContactPanel.Controls.Add(Me.Label12)
        Me.mainContactPanel.Controls.Add(Me.txtPostCode)
        Me.mainContactPanel.Controls.Add(Me.Label11)
        Me.mainContactPanel.Controls.Add(Me.btnContactCard)
        Me.mainContactPanel.Controls.Add(Me.btnChangePic)
        Me.mainContactPanel.Controls.Add(Me.txtFax)
        Me.mainContactPanel.Controls.Add(Me.Label10)
        Me.mainContactPanel.Controls.Add(Me.Label9)
        Me.mainContactPanel.Controls.Add(Me.Label7)
        Me.mainContactPanel.Controls.Add(Me.txtAddress)
        Me.mainContactPanel.Controls.Add(Me.picImage)
        Me.mainContactPanel.Controls.Add(Me.Label6)
        Me.mainContactPanel.Controls.Add(Me.lblForename)
        Me.mainContactPanel.Controls.Add(Me.txtSurname)
        Me.mainContactPanel.Controls.Add(Me.Label5)
        Me.mainContactPanel.Controls.Add(Me.Label4)
        Me.mainContactPanel.Controls.Add(Me.bxDOB)
        Me.mainContactPanel.Controls.Add(Me.txtForename)
        Me.mainContactPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainContactPanel.Location = New System.Drawing.Point(0, 0)
        Me.mainContactPanel.Name = "mainContactPanel"
        Me.mainContactPanel.Size = New System.Drawing.Size(764, 213)
        Me.mainContactPanel.TabIndex = 12
        '
        'cmdDeleteEmail
        '
        Me.cmdDeleteEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteEmail.Image = CType(resources.GetObject("cmdDeleteEmail.Image"), System.Drawing.Image)
        Me.cmdDeleteEmail.Location = New System.Drawing.Point(650, 126)
        Me.cmdDeleteEmail.Name = "cmdDeleteEmail"
        Me.cmdDeleteEmail.Size = New System.Drawing.Size(26, 23)
        Me.cmdDeleteEmail.TabIndex = 39
        Me.cmdDeleteEmail.UseVisualStyleBackColor = True
        '
        'cmdAddEmail
        '
        Me.cmdAddEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddEmail.Image = CType(resources.GetObject("cmdAddEmail.Image"), System.Drawing.Image)
        Me.cmdAddEmail.Location = New System.Drawing.Point(682, 126)
        Me.cmdAddEmail.Name = "cmdAddEmail"
        Me.cmdAddEmail.Size = New System.Drawing.Size(26, 23)
        Me.cmdAddEmail.TabIndex = 38
        Me.cmdAddEmail.UseVisualStyleBackColor = True
        '
        'EmailCombo
        '
        Me.EmailCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmailCombo.FormattingEnabled = True
        Me.EmailCombo.Location = New System.Drawing.Point(510, 129)
        Me.EmailCombo.Name = "EmailCombo"
        Me.EmailCombo.Size = New System.Drawing.Size(135, 21)
        Me.EmailCombo.TabIndex = 37
        '
        'cmdDeletePhone
        '
        Me.cmdDeletePhone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeletePhone.Image = CType(resources.GetObject("cmdDeletePhone.Image"), System.Drawing.Image)
        Me.cmdDeletePhone.Location = New System.Drawing.Point(386, 129)
        Me.cmdDeletePhone.Name = "cmdDeletePhone"
        Me.cmdDeletePhone.Size = New System.Drawing.Size(26, 23)
        Me.cmdDeletePhone.TabIndex = 36
        Me.cmdDeletePhone.UseVisualStyleBackColor = True
        '
        'cmdAddPhone
        '
        Me.cmdAddPhone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddPhone.Image = CType(resources.GetObject("cmdAddPhone.Image"), System.Drawing.Image)
        Me.cmdAddPhone.Location = New System.Drawing.Point(418, 129)
        Me.cmdAddPhone.Name = "cmdAddPhone"
        Me.cmdAddPhone.Size = New System.Drawing.Size(26, 23)
        Me.cmdAddPhone.TabIndex = 35
        Me.cmdAddPhone.UseVisualStyleBackColor = True
        '
        'PhoneComboBox
        '
        Me.PhoneComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PhoneComboBox.FormattingEnabled = True
        Me.PhoneComboBox.Location = New System.Drawing.Point(245, 131)
        Me.PhoneComboBox.Name = "PhoneComboBox"
        Me.PhoneComboBox.Size = New System.Drawing.Size(135, 21)
        Me.PhoneComboBox.TabIndex = 34
        '
        'txtWeb2
        '
        Me.txtWeb2.Location = New System.Drawing.Point(508, 181)
        Me.txtWeb2.Name = "txtWeb2"
        Me.txtWeb2.Size = New System.Drawing.Size(200, 20)
        Me.txtWeb2.TabIndex = 19
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(181, 188)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 13)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "Website 1:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(447, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Website 2:"
        '
        'txtWeb1
        '
        Me.txtWeb1.Location = New System.Drawing.Point(245, 181)
        Me.txtWeb1.Name = "txtWeb1"
        Me.txtWeb1.Size = New System.Drawing.Size(199, 20)
        Me.txtWeb1.TabIndex = 18
        '
        'bxGender
        '
        Me.bxGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bxGender.FormattingEnabled = True
        Me.bxGender.Items.AddRange(New Object() {"Mrs.", "Mr.", "Ms.", "Baby.", "Master.", "Prof.", "Dr.", "Gen.", "Rep.", "Sen.", "St."})
        Me.bxGender.Location = New System.Drawing.Point(245, 41)
        Me.bxGender.Name = "bxGender"
        Me.bxGender.Size = New System.Drawing.Size(199, 21)
        Me.bxGender.TabIndex = 2
        '
        'TitleLbl
        '
        Me.TitleLbl.AutoSize = True
        Me.TitleLbl.Location = New System.Drawing.Point(209, 45)
        Me.TitleLbl.Name = "TitleLbl"
        Me.TitleLbl.Size = New System.Drawing.Size(30, 13)
        Me.TitleLbl.TabIndex = 28
        Me.TitleLbl.Text = "Title:"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(509, 100)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(199, 20)
        Me.txtCity.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(475, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "City:"
        '
        'txtPostCode
        '
        Me.txtPostCode.Location = New System.Drawing.Point(245, 104)
        Me.txtPostCode.MaxLength = 8
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(199, 20)
        Me.txtPostCode.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(173, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Postal code:"
        '
        'btnContactCard
        '
        Me.btnContactCard.FlatAppearance.BorderSize = 0
        Me.btnContactCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContactCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContactCard.Location = New System.Drawing.Point(30, 159)
        Me.btnContactCard.Name = "btnContactCard"
        Me.btnContactCard.Size = New System.Drawing.Size(124, 22)
        Me.btnContactCard.TabIndex = 22
        Me.btnContactCard.Text = "View ContactCard"
        Me.btnContactCard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContactCard.UseVisualStyleBackColor = True
        '
        'btnChangePic
        '
        Me.btnChangePic.FlatAppearance.BorderSize = 0
        Me.btnChangePic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangePic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangePic.Location = New System.Drawing.Point(30, 131)
        Me.btnChangePic.Name = "btnChangePic"
        Me.btnChangePic.Size = New System.Drawing.Size(124, 23)
        Me.btnChangePic.TabIndex = 21
        Me.btnChangePic.Text = "Change picture"
        Me.btnChangePic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangePic.UseVisualStyleBackColor = True
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(245, 158)
        Me.txtFax.MaxLength = 11
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(463, 20)
        Me.txtFax.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(186, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Facsimile:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(178, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Telephone:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(467, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Email:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(245, 71)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(465, 20)
        Me.txtAddress.TabIndex = 5
        '
        'picImage
        '
        Me.picImage.BackColor = System.Drawing.Color.White
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.ErrorImage = CType(resources.GetObject("picImage.ErrorImage"), System.Drawing.Image)
        Me.picImage.Image = CType(resources.GetObject("picImage.Image"), System.Drawing.Image)
        Me.picImage.InitialImage = CType(resources.GetObject("picImage.InitialImage"), System.Drawing.Image)
        Me.picImage.Location = New System.Drawing.Point(30, 12)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(124, 113)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(191, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Address:"
        '
        'lblForename
        '
        Me.lblForename.AutoSize = True
        Me.lblForename.Location = New System.Drawing.Point(177, 15)
        Me.lblForename.Name = "lblForename"
        Me.lblForename.Size = New System.Drawing.Size(62, 13)
        Me.lblForename.TabIndex = 1
        Me.lblForename.Text = "Forenames:"
        '
        'txtSurname
        '
        Me.txtSurname.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSurname.Location = New System.Drawing.Point(510, 12)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(200, 20)
        Me.txtSurname.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Birth date:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(453, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Surname:"
        '
        'bxDOB
        '
        Me.bxDOB.Location = New System.Drawing.Point(511, 42)
        Me.bxDOB.Name = "bxDOB"
        Me.bxDOB.Size = New System.Drawing.Size(199, 20)
        Me.bxDOB.TabIndex = 3
        '
        'txtForename
        '
        Me.txtForename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtForename.Location = New System.Drawing.Point(245, 12)
        Me.txtForename.Name = "txtForename"
        Me.txtForename.Size = New System.Drawing.Size(199, 20)
        Me.txtForename.TabIndex = 0
        '
        'mainPanel
        '
        Me.mainPanel.Controls.Add(Me.mainContactPanel)
        Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainPanel.Location = New System.Drawing.Point(0, 24)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.Size = New System.Drawing.Size(764, 213)
        Me.mainPanel.TabIndex = 17
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(671, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 25)
        Me.btnSave.TabIndex = 1000
        Me.btnSave.Text = "Save contact"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Location = New System.Drawing.Point(3, 3)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(90, 25)
        Me.btnEmail.TabIndex = 1002
        Me.btnEmail.Text = "Email"
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'bottomPanel
        '
        Me.bottomPanel.BackColor = System.Drawing.Color.Transparent
        Me.bottomPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bottomPanel.Controls.Add(Me.btnEmail)
        Me.bottomPanel.Controls.Add(Me.btnSave)
        Me.bottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomPanel.Location = New System.Drawing.Point(0, 237)
        Me.bottomPanel.Name = "bottomPanel"
        Me.bottomPanel.Size = New System.Drawing.Size(764, 31)
        Me.bottomPanel.TabIndex = 18
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(764, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EVLEDEXMyContactsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.mainPanel)
        Me.Controls.Add(Me.bottomPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "EVLEDEXMyContactsEditor"
        Me.Size = New System.Drawing.Size(764, 268)
        Me.mainContactPanel.ResumeLayout(False)
        Me.mainContactPanel.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainPanel.ResumeLayout(False)
        Me.bottomPanel.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainContactPanel As System.Windows.Forms.Panel
    Friend WithEvents txtWeb2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtWeb1 As System.Windows.Forms.TextBox
    Friend WithEvents bxGender As System.Windows.Forms.ComboBox
    Friend WithEvents TitleLbl As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnContactCard As System.Windows.Forms.Button
    Friend WithEvents btnChangePic As System.Windows.Forms.Button
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblForename As System.Windows.Forms.Label
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bxDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtForename As System.Windows.Forms.TextBox
    Friend WithEvents mainPanel As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents bottomPanel As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents cmdAddPhone As System.Windows.Forms.Button
    Friend WithEvents PhoneComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDeletePhone As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteEmail As System.Windows.Forms.Button
    Friend WithEvents cmdAddEmail As System.Windows.Forms.Button
    Friend WithEvents EmailCombo As System.Windows.Forms.ComboBox

End Class
