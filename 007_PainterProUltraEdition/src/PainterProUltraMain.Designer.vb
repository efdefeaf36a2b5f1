<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PainterProUltraMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraMain))
        Dim ToolStripProfessionalRenderer1 As System.Windows.Forms.ToolStripProfessionalRenderer = New System.Windows.Forms.ToolStripProfessionalRenderer()
        Me.cmdObtainStickyEncryptID = New System.Windows.Forms.Button()
        Me.cmdAssociateFiles = New System.Windows.Forms.Button()
        Me.cmdInsertAnID = New System.Windows.Forms.Button()
        Me.cmdCreateInstallationFile = New System.Windows.Forms.Button()
        Me.DropDownItemList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BatchImageEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackTopBar = New System.Windows.Forms.Panel()
        Me.OptionContainerPanel = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBoxPanel = New System.Windows.Forms.Panel()
        Me.EvledexRevolutionaryCheckbox5 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.EvledexRevolutionaryCheckbox4 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.EvledexRevolutionaryCheckbox3 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.EvledexRevolutionaryCheckbox2 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.lblChangeInfo = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdDeleteOracleFile = New System.Windows.Forms.Button()
        Me.cmdChangeDefaultFont = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CompressionPanel = New System.Windows.Forms.Panel()
        Me.EvledexRevolutionaryRadioButton3 = New EvdeNia.EVLEDEXRevolutionaryRadioButton()
        Me.EvledexRevolutionaryRadioButton2 = New EvdeNia.EVLEDEXRevolutionaryRadioButton()
        Me.EvledexRevolutionaryRadioButton1 = New EvdeNia.EVLEDEXRevolutionaryRadioButton()
        Me.EvledexRevolutionaryRadioButton4 = New EvdeNia.EVLEDEXRevolutionaryRadioButton()
        Me.SidebarWithGlassPanel = New System.Windows.Forms.Panel()
        Me.MainMDITabControl = New EvdeNia.EVLEDEXTabControlWithOrb()
        Me.EvledexStatusBar1 = New EvdeNia.EVLEDEXBottomBar()
        Me.EvledexTopBar1 = New EvdeNia.EVLEDEXTopBar()
        Me.EVLEDEXLowerBar1 = New EvdeNia.EVLEDEXBottomBar()
        Me.EvledexRevolutionaryCheckbox1 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.DropDownItemList.SuspendLayout()
        Me.OptionContainerPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.CheckBoxPanel.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.CompressionPanel.SuspendLayout()
        Me.SidebarWithGlassPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdObtainStickyEncryptID
        '
        Me.cmdObtainStickyEncryptID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdObtainStickyEncryptID.Location = New System.Drawing.Point(172, 3)
        Me.cmdObtainStickyEncryptID.Name = "cmdObtainStickyEncryptID"
        Me.cmdObtainStickyEncryptID.Size = New System.Drawing.Size(163, 24)
        Me.cmdObtainStickyEncryptID.TabIndex = 0
        Me.cmdObtainStickyEncryptID.Text = "Obtain a StickyEncrypt ID"
        Me.cmdObtainStickyEncryptID.UseVisualStyleBackColor = True
        '
        'cmdAssociateFiles
        '
        Me.cmdAssociateFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdAssociateFiles.Location = New System.Drawing.Point(3, 3)
        Me.cmdAssociateFiles.Name = "cmdAssociateFiles"
        Me.cmdAssociateFiles.Size = New System.Drawing.Size(163, 24)
        Me.cmdAssociateFiles.TabIndex = 2
        Me.cmdAssociateFiles.Text = "Associate files"
        Me.cmdAssociateFiles.UseVisualStyleBackColor = True
        '
        'cmdInsertAnID
        '
        Me.cmdInsertAnID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdInsertAnID.Image = CType(resources.GetObject("cmdInsertAnID.Image"), System.Drawing.Image)
        Me.cmdInsertAnID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdInsertAnID.Location = New System.Drawing.Point(172, 63)
        Me.cmdInsertAnID.Name = "cmdInsertAnID"
        Me.cmdInsertAnID.Size = New System.Drawing.Size(163, 24)
        Me.cmdInsertAnID.TabIndex = 1
        Me.cmdInsertAnID.Text = "Insert StickyEncrypt ID"
        Me.cmdInsertAnID.UseVisualStyleBackColor = True
        '
        'cmdCreateInstallationFile
        '
        Me.cmdCreateInstallationFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdCreateInstallationFile.Location = New System.Drawing.Point(3, 33)
        Me.cmdCreateInstallationFile.Name = "cmdCreateInstallationFile"
        Me.cmdCreateInstallationFile.Size = New System.Drawing.Size(163, 24)
        Me.cmdCreateInstallationFile.TabIndex = 3
        Me.cmdCreateInstallationFile.Text = "Create an Oracle Installation"
        Me.cmdCreateInstallationFile.UseVisualStyleBackColor = True
        '
        'DropDownItemList
        '
        Me.DropDownItemList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.BatchImageEditorToolStripMenuItem, Me.ThemeCreatorToolStripMenuItem})
        Me.DropDownItemList.Name = "ContextMenuStrip1"
        Me.DropDownItemList.Size = New System.Drawing.Size(175, 54)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'BatchImageEditorToolStripMenuItem
        '
        Me.BatchImageEditorToolStripMenuItem.Image = CType(resources.GetObject("BatchImageEditorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BatchImageEditorToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BatchImageEditorToolStripMenuItem.Name = "BatchImageEditorToolStripMenuItem"
        Me.BatchImageEditorToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BatchImageEditorToolStripMenuItem.Text = "Batch image editor"
        '
        'ThemeCreatorToolStripMenuItem
        '
        Me.ThemeCreatorToolStripMenuItem.Image = CType(resources.GetObject("ThemeCreatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ThemeCreatorToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ThemeCreatorToolStripMenuItem.Name = "ThemeCreatorToolStripMenuItem"
        Me.ThemeCreatorToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ThemeCreatorToolStripMenuItem.Text = "Theme Creator"
        '
        'BlackTopBar
        '
        Me.BlackTopBar.BackColor = System.Drawing.Color.Black
        Me.BlackTopBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.BlackTopBar.Location = New System.Drawing.Point(0, 0)
        Me.BlackTopBar.Name = "BlackTopBar"
        Me.BlackTopBar.Size = New System.Drawing.Size(354, 31)
        Me.BlackTopBar.TabIndex = 1013
        '
        'OptionContainerPanel
        '
        Me.OptionContainerPanel.AutoScroll = True
        Me.OptionContainerPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.OptionContainerPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OptionContainerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OptionContainerPanel.Controls.Add(Me.TabControl1)
        Me.OptionContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionContainerPanel.ForeColor = System.Drawing.Color.White
        Me.OptionContainerPanel.Location = New System.Drawing.Point(0, 31)
        Me.OptionContainerPanel.Name = "OptionContainerPanel"
        Me.OptionContainerPanel.Size = New System.Drawing.Size(354, 691)
        Me.OptionContainerPanel.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(352, 689)
        Me.TabControl1.TabIndex = 1022
        Me.TabControl1.Tag = ""
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.CheckBoxPanel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(344, 663)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "Change general settings related to the software"
        Me.TabPage1.Text = "General"
        '
        'CheckBoxPanel
        '
        Me.CheckBoxPanel.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckBoxPanel.Controls.Add(Me.EvledexRevolutionaryCheckbox1)
        Me.CheckBoxPanel.Controls.Add(Me.EvledexRevolutionaryCheckbox5)
        Me.CheckBoxPanel.Controls.Add(Me.EvledexRevolutionaryCheckbox4)
        Me.CheckBoxPanel.Controls.Add(Me.EvledexRevolutionaryCheckbox3)
        Me.CheckBoxPanel.Controls.Add(Me.EvledexRevolutionaryCheckbox2)
        Me.CheckBoxPanel.Controls.Add(Me.lblChangeInfo)
        Me.CheckBoxPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBoxPanel.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxPanel.Name = "CheckBoxPanel"
        Me.CheckBoxPanel.Size = New System.Drawing.Size(338, 657)
        Me.CheckBoxPanel.TabIndex = 1019
        '
        'EvledexRevolutionaryCheckbox5
        '
        Me.EvledexRevolutionaryCheckbox5.AutoSize = True
        Me.EvledexRevolutionaryCheckbox5.Location = New System.Drawing.Point(5, 102)
        Me.EvledexRevolutionaryCheckbox5.Name = "EvledexRevolutionaryCheckbox5"
        Me.EvledexRevolutionaryCheckbox5.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryCheckbox5.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryCheckbox5.RegistryLocationToWriteValue = "showSB"
        Me.EvledexRevolutionaryCheckbox5.Size = New System.Drawing.Size(104, 17)
        Me.EvledexRevolutionaryCheckbox5.TabIndex = 1022
        Me.EvledexRevolutionaryCheckbox5.Text = "Show Status bar"
        Me.EvledexRevolutionaryCheckbox5.UseVisualStyleBackColor = True
        '
        'EvledexRevolutionaryCheckbox4
        '
        Me.EvledexRevolutionaryCheckbox4.AutoSize = True
        Me.EvledexRevolutionaryCheckbox4.Location = New System.Drawing.Point(5, 79)
        Me.EvledexRevolutionaryCheckbox4.Name = "EvledexRevolutionaryCheckbox4"
        Me.EvledexRevolutionaryCheckbox4.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryCheckbox4.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryCheckbox4.RegistryLocationToWriteValue = "useSpecialOrientation"
        Me.EvledexRevolutionaryCheckbox4.Size = New System.Drawing.Size(158, 17)
        Me.EvledexRevolutionaryCheckbox4.TabIndex = 1021
        Me.EvledexRevolutionaryCheckbox4.Text = "Set orientation automatically"
        Me.EvledexRevolutionaryCheckbox4.UseVisualStyleBackColor = True
        '
        'EvledexRevolutionaryCheckbox3
        '
        Me.EvledexRevolutionaryCheckbox3.AutoSize = True
        Me.EvledexRevolutionaryCheckbox3.Location = New System.Drawing.Point(5, 56)
        Me.EvledexRevolutionaryCheckbox3.Name = "EvledexRevolutionaryCheckbox3"
        Me.EvledexRevolutionaryCheckbox3.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryCheckbox3.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryCheckbox3.RegistryLocationToWriteValue = "showBRWarnings"
        Me.EvledexRevolutionaryCheckbox3.Size = New System.Drawing.Size(214, 17)
        Me.EvledexRevolutionaryCheckbox3.TabIndex = 1020
        Me.EvledexRevolutionaryCheckbox3.Text = "Show MelriDex Start Script warnings"
        Me.EvledexRevolutionaryCheckbox3.UseVisualStyleBackColor = True
        '
        'EvledexRevolutionaryCheckbox2
        '
        Me.EvledexRevolutionaryCheckbox2.AutoSize = True
        Me.EvledexRevolutionaryCheckbox2.Location = New System.Drawing.Point(5, 33)
        Me.EvledexRevolutionaryCheckbox2.Name = "EvledexRevolutionaryCheckbox2"
        Me.EvledexRevolutionaryCheckbox2.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryCheckbox2.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryCheckbox2.RegistryLocationToWriteValue = "ignoreLinks"
        Me.EvledexRevolutionaryCheckbox2.Size = New System.Drawing.Size(120, 17)
        Me.EvledexRevolutionaryCheckbox2.TabIndex = 1019
        Me.EvledexRevolutionaryCheckbox2.Text = "Ignore link warnings"
        Me.EvledexRevolutionaryCheckbox2.UseVisualStyleBackColor = True
        '
        'lblChangeInfo
        '
        Me.lblChangeInfo.AutoSize = True
        Me.lblChangeInfo.Location = New System.Drawing.Point(2, 13)
        Me.lblChangeInfo.Name = "lblChangeInfo"
        Me.lblChangeInfo.Size = New System.Drawing.Size(282, 13)
        Me.lblChangeInfo.TabIndex = 1018
        Me.lblChangeInfo.Text = "Some changes take effect after the application is restarted"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(344, 663)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "Change settings which are specific to the software."
        Me.TabPage2.Text = "Specific"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDeleteOracleFile, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdChangeDefaultFont, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAssociateFiles, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdObtainStickyEncryptID, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdInsertAnID, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdCreateInstallationFile, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(338, 657)
        Me.TableLayoutPanel1.TabIndex = 1016
        '
        'cmdDeleteOracleFile
        '
        Me.cmdDeleteOracleFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdDeleteOracleFile.Location = New System.Drawing.Point(172, 33)
        Me.cmdDeleteOracleFile.Name = "cmdDeleteOracleFile"
        Me.cmdDeleteOracleFile.Size = New System.Drawing.Size(163, 24)
        Me.cmdDeleteOracleFile.TabIndex = 7
        Me.cmdDeleteOracleFile.Text = "Delete an Oracle Installation"
        Me.cmdDeleteOracleFile.UseVisualStyleBackColor = True
        '
        'cmdChangeDefaultFont
        '
        Me.cmdChangeDefaultFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdChangeDefaultFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChangeDefaultFont.Location = New System.Drawing.Point(3, 63)
        Me.cmdChangeDefaultFont.Name = "cmdChangeDefaultFont"
        Me.cmdChangeDefaultFont.Size = New System.Drawing.Size(163, 24)
        Me.cmdChangeDefaultFont.TabIndex = 5
        Me.cmdChangeDefaultFont.Text = "Change default font"
        Me.cmdChangeDefaultFont.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.CompressionPanel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(344, 663)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "Select a compression type for the BIF format"
        Me.TabPage3.Text = "Compression"
        '
        'CompressionPanel
        '
        Me.CompressionPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CompressionPanel.Controls.Add(Me.EvledexRevolutionaryRadioButton3)
        Me.CompressionPanel.Controls.Add(Me.EvledexRevolutionaryRadioButton2)
        Me.CompressionPanel.Controls.Add(Me.EvledexRevolutionaryRadioButton1)
        Me.CompressionPanel.Controls.Add(Me.EvledexRevolutionaryRadioButton4)
        Me.CompressionPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.CompressionPanel.Location = New System.Drawing.Point(0, 0)
        Me.CompressionPanel.Name = "CompressionPanel"
        Me.CompressionPanel.Size = New System.Drawing.Size(344, 131)
        Me.CompressionPanel.TabIndex = 0
        '
        'EvledexRevolutionaryRadioButton3
        '
        Me.EvledexRevolutionaryRadioButton3.AutoSize = True
        Me.EvledexRevolutionaryRadioButton3.Location = New System.Drawing.Point(7, 69)
        Me.EvledexRevolutionaryRadioButton3.Name = "EvledexRevolutionaryRadioButton3"
        Me.EvledexRevolutionaryRadioButton3.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryRadioButton3.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryRadioButton3.RegistryLocationToWriteValue = "compressionType"
        Me.EvledexRevolutionaryRadioButton3.Size = New System.Drawing.Size(128, 17)
        Me.EvledexRevolutionaryRadioButton3.TabIndex = 3
        Me.EvledexRevolutionaryRadioButton3.Text = "Minimum compression"
        Me.EvledexRevolutionaryRadioButton3.UseVisualStyleBackColor = True
        Me.EvledexRevolutionaryRadioButton3.ValueToWriteOnCheck = "2"
        '
        'EvledexRevolutionaryRadioButton2
        '
        Me.EvledexRevolutionaryRadioButton2.AutoSize = True
        Me.EvledexRevolutionaryRadioButton2.Location = New System.Drawing.Point(7, 46)
        Me.EvledexRevolutionaryRadioButton2.Name = "EvledexRevolutionaryRadioButton2"
        Me.EvledexRevolutionaryRadioButton2.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryRadioButton2.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryRadioButton2.RegistryLocationToWriteValue = "compressionType"
        Me.EvledexRevolutionaryRadioButton2.Size = New System.Drawing.Size(131, 17)
        Me.EvledexRevolutionaryRadioButton2.TabIndex = 2
        Me.EvledexRevolutionaryRadioButton2.Text = "Maximum compression"
        Me.EvledexRevolutionaryRadioButton2.UseVisualStyleBackColor = True
        Me.EvledexRevolutionaryRadioButton2.ValueToWriteOnCheck = "1"
        '
        'EvledexRevolutionaryRadioButton1
        '
        Me.EvledexRevolutionaryRadioButton1.AutoSize = True
        Me.EvledexRevolutionaryRadioButton1.Location = New System.Drawing.Point(7, 23)
        Me.EvledexRevolutionaryRadioButton1.Name = "EvledexRevolutionaryRadioButton1"
        Me.EvledexRevolutionaryRadioButton1.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryRadioButton1.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryRadioButton1.RegistryLocationToWriteValue = "compressionType"
        Me.EvledexRevolutionaryRadioButton1.Size = New System.Drawing.Size(229, 17)
        Me.EvledexRevolutionaryRadioButton1.TabIndex = 1
        Me.EvledexRevolutionaryRadioButton1.Text = "Ask me each time what compression to use"
        Me.EvledexRevolutionaryRadioButton1.UseVisualStyleBackColor = True
        Me.EvledexRevolutionaryRadioButton1.ValueToWriteOnCheck = "3"
        '
        'EvledexRevolutionaryRadioButton4
        '
        Me.EvledexRevolutionaryRadioButton4.AutoSize = True
        Me.EvledexRevolutionaryRadioButton4.Location = New System.Drawing.Point(7, 92)
        Me.EvledexRevolutionaryRadioButton4.Name = "EvledexRevolutionaryRadioButton4"
        Me.EvledexRevolutionaryRadioButton4.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryRadioButton4.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryRadioButton4.RegistryLocationToWriteValue = "compressionType"
        Me.EvledexRevolutionaryRadioButton4.Size = New System.Drawing.Size(141, 17)
        Me.EvledexRevolutionaryRadioButton4.TabIndex = 0
        Me.EvledexRevolutionaryRadioButton4.Text = "UltraSpeed Compression"
        Me.EvledexRevolutionaryRadioButton4.UseVisualStyleBackColor = True
        Me.EvledexRevolutionaryRadioButton4.ValueToWriteOnCheck = "4"
        '
        'SidebarWithGlassPanel
        '
        Me.SidebarWithGlassPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SidebarWithGlassPanel.Controls.Add(Me.OptionContainerPanel)
        Me.SidebarWithGlassPanel.Controls.Add(Me.BlackTopBar)
        Me.SidebarWithGlassPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SidebarWithGlassPanel.Location = New System.Drawing.Point(0, 0)
        Me.SidebarWithGlassPanel.Name = "SidebarWithGlassPanel"
        Me.SidebarWithGlassPanel.Size = New System.Drawing.Size(354, 722)
        Me.SidebarWithGlassPanel.TabIndex = 1017
        Me.SidebarWithGlassPanel.Visible = False
        '
        'MainMDITabControl
        '
        Me.MainMDITabControl.AddDefaultContextItemsAfter = True
        Me.MainMDITabControl.AddDefaultContextItemsBefore = True
        Me.MainMDITabControl.AddRecentAndFavouritesToMenu = True
        Me.MainMDITabControl.AutoSize = True
        Me.MainMDITabControl.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.MainMDITabControl.BackColor = System.Drawing.Color.Black
        Me.MainMDITabControl.BackHighColor = System.Drawing.Color.Transparent
        Me.MainMDITabControl.BackLowColor = System.Drawing.Color.Transparent
        Me.MainMDITabControl.DefaultOrbMenu = True
        Me.MainMDITabControl.DefaultSoftwareColour = System.Drawing.Color.White
        Me.MainMDITabControl.DelayDrag = True
        Me.MainMDITabControl.DeleteTabsMode = False
        Me.MainMDITabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainMDITabControl.DropDownFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMDITabControl.DropDownItemList = Me.DropDownItemList
        Me.MainMDITabControl.FontBoldOnSelect = False
        Me.MainMDITabControl.ForeColor = System.Drawing.Color.White
        Me.MainMDITabControl.ForeColorDisabled = System.Drawing.Color.Black
        Me.MainMDITabControl.LeftOffset = 3
        Me.MainMDITabControl.LinkedEVLEDEXBottomBar = Me.EvledexStatusBar1
        Me.MainMDITabControl.LinkedEVLEDEXTopBar = Me.EvledexTopBar1
        Me.MainMDITabControl.LinkedForm = Me
        Me.MainMDITabControl.LinkedGlassControl1 = Me.BlackTopBar
        Me.MainMDITabControl.LinkedTopBar = Nothing
        Me.MainMDITabControl.Location = New System.Drawing.Point(354, 0)
        ToolStripProfessionalRenderer1.RoundedEdges = True
        Me.MainMDITabControl.MenuRenderer = ToolStripProfessionalRenderer1
        Me.MainMDITabControl.Name = "MainMDITabControl"
        Me.MainMDITabControl.OrbGlowOnHover = True
        Me.MainMDITabControl.OrbImage = CType(resources.GetObject("MainMDITabControl.OrbImage"), System.Drawing.Image)
        Me.MainMDITabControl.OrbTooltip = ""
        Me.MainMDITabControl.OrbVisible = True
        Me.MainMDITabControl.OrbWidth = 28
        Me.MainMDITabControl.OverrideTheme = True
        Me.MainMDITabControl.PingSpeed = 1000.0!
        Me.MainMDITabControl.RegistryLocation = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.MainMDITabControl.SetBackLowColorWithTheme = True
        Me.MainMDITabControl.SetFormTextAutomatically = True
        Me.MainMDITabControl.ShowAddNewBrowserButton = True
        Me.MainMDITabControl.Size = New System.Drawing.Size(650, 722)
        Me.MainMDITabControl.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.MainMDITabControl.TabApplicationWebsite = "http://www.painter-vendor.example/"
        Me.MainMDITabControl.TabBackHighAlpha = 100
        Me.MainMDITabControl.TabBackHighColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MainMDITabControl.TabBackLowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.MainMDITabControl.TabCloseButtonImage = Nothing
        Me.MainMDITabControl.TabCloseButtonImageDisabled = Nothing
        Me.MainMDITabControl.TabCloseButtonImageHot = Nothing
        Me.MainMDITabControl.TabControlIcon = Nothing
        Me.MainMDITabControl.TabIndex = 21
        Me.MainMDITabControl.TabMinimumWidth = 200
        Me.MainMDITabControl.TabOffset = 1
        Me.MainMDITabControl.TabPingColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MainMDITabControl.TabSpecification = "Document"
        Me.MainMDITabControl.Theme = EvdeNia.EVLEDEXTabControlWithOrb.ThemeType.BBGold
        Me.MainMDITabControl.ThemeCustomFilename = Nothing
        Me.MainMDITabControl.TopSeparator = False
        Me.MainMDITabControl.UseCircularOrb = True
        Me.MainMDITabControl.UseCustomColours = False
        Me.MainMDITabControl.UseDragOnBar = True
        Me.MainMDITabControl.UseGenericBBTheme = True
        Me.MainMDITabControl.UseInvertColourOnDropDownButtonOnGlassTheme = False
        Me.MainMDITabControl.UseThemes = True
        Me.MainMDITabControl.WebsiteForThemeDownload = "http://www.painter-vendor.example/Business/Theme.bbt"
        '
        'EvledexStatusBar1
        '
        Me.EvledexStatusBar1.BackgroundImage = CType(resources.GetObject("EvledexStatusBar1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexStatusBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexStatusBar1.CopyrightLabelBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexStatusBar1.CopyrightText = "Painter Pro Ultra Edition (Version 1.2) Copyright 2008 - 2011 Rennerex's Business"
        Me.EvledexStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EvledexStatusBar1.ForeColor = System.Drawing.Color.White
        Me.EvledexStatusBar1.LinkedForm = Nothing
        Me.EvledexStatusBar1.Location = New System.Drawing.Point(0, 694)
        Me.EvledexStatusBar1.Name = "EvledexStatusBar1"
        Me.EvledexStatusBar1.Recent1String = "Recent 1"
        Me.EvledexStatusBar1.Recent2String = "Recent 2"
        Me.EvledexStatusBar1.Recent3String = "Recent 3"
        Me.EvledexStatusBar1.Recent4String = "Recent 4"
        Me.EvledexStatusBar1.RotatingOrb = CType(resources.GetObject("EvledexStatusBar1.RotatingOrb"), System.Drawing.Image)
        Me.EvledexStatusBar1.RotatingOrbBackColour = System.Drawing.Color.Transparent
        Me.EvledexStatusBar1.RotatingOrbBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexStatusBar1.ShowCloseOnStartMenu = False
        Me.EvledexStatusBar1.ShowDocumentsOnStartMenu = False
        Me.EvledexStatusBar1.ShowOrb = True
        Me.EvledexStatusBar1.ShowProgramsOnStartMenu = False
        Me.EvledexStatusBar1.ShowSettingsOnStartMenu = False
        Me.EvledexStatusBar1.ShowStartMenu = False
        Me.EvledexStatusBar1.Size = New System.Drawing.Size(1004, 28)
        Me.EvledexStatusBar1.TabIndex = 2
        Me.EvledexStatusBar1.UseHyperMode = False
        '
        'EvledexTopBar1
        '
        Me.EvledexTopBar1.BackgroundImage = CType(resources.GetObject("EvledexTopBar1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexTopBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexTopBar1.BoldText = "ultra"
        Me.EvledexTopBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvledexTopBar1.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexTopBar1.ForeColor = System.Drawing.Color.Black
        Me.EvledexTopBar1.HoverColor = System.Drawing.Color.LightBlue
        Me.EvledexTopBar1.LinkedForm = Me
        Me.EvledexTopBar1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexTopBar1.MainImage = CType(resources.GetObject("EvledexTopBar1.MainImage"), System.Drawing.Image)
        Me.EvledexTopBar1.Name = "EvledexTopBar1"
        Me.EvledexTopBar1.ShowHelpAndSupport = False
        Me.EvledexTopBar1.Size = New System.Drawing.Size(1004, 65)
        Me.EvledexTopBar1.StandardText1 = "painter pro"
        Me.EvledexTopBar1.StandardText2 = "edition"
        Me.EvledexTopBar1.TabIndex = 0
        Me.EvledexTopBar1.UseNonStandardSizes = False
        '
        'EVLEDEXLowerBar1
        '
        Me.EVLEDEXLowerBar1.BackgroundImage = CType(resources.GetObject("EVLEDEXLowerBar1.BackgroundImage"), System.Drawing.Image)
        Me.EVLEDEXLowerBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EVLEDEXLowerBar1.CopyrightLabelBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EVLEDEXLowerBar1.CopyrightText = "Painter Pro Ultra Edition (Version 1.2) Copyright 2008 - 2011 Rennerex's Business"
        Me.EVLEDEXLowerBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EVLEDEXLowerBar1.ForeColor = System.Drawing.Color.White
        Me.EVLEDEXLowerBar1.LinkedForm = Nothing
        Me.EVLEDEXLowerBar1.Location = New System.Drawing.Point(0, 484)
        Me.EVLEDEXLowerBar1.Name = "EVLEDEXLowerBar1"
        Me.EVLEDEXLowerBar1.Recent1String = "Recent 1"
        Me.EVLEDEXLowerBar1.Recent2String = "Recent 2"
        Me.EVLEDEXLowerBar1.Recent3String = "Recent 3"
        Me.EVLEDEXLowerBar1.Recent4String = "Recent 4"
        Me.EVLEDEXLowerBar1.RotatingOrb = CType(resources.GetObject("EVLEDEXLowerBar1.RotatingOrb"), System.Drawing.Image)
        Me.EVLEDEXLowerBar1.RotatingOrbBackColour = System.Drawing.Color.Black
        Me.EVLEDEXLowerBar1.RotatingOrbBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EVLEDEXLowerBar1.ShowCloseOnStartMenu = False
        Me.EVLEDEXLowerBar1.ShowDocumentsOnStartMenu = False
        Me.EVLEDEXLowerBar1.ShowOrb = True
        Me.EVLEDEXLowerBar1.ShowProgramsOnStartMenu = False
        Me.EVLEDEXLowerBar1.ShowSettingsOnStartMenu = False
        Me.EVLEDEXLowerBar1.ShowStartMenu = False
        Me.EVLEDEXLowerBar1.Size = New System.Drawing.Size(884, 28)
        Me.EVLEDEXLowerBar1.TabIndex = 2
        Me.EVLEDEXLowerBar1.UseHyperMode = False
        '
        'EvledexRevolutionaryCheckbox1
        '
        Me.EvledexRevolutionaryCheckbox1.AutoSize = True
        Me.EvledexRevolutionaryCheckbox1.Location = New System.Drawing.Point(5, 125)
        Me.EvledexRevolutionaryCheckbox1.Name = "EvledexRevolutionaryCheckbox1"
        Me.EvledexRevolutionaryCheckbox1.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.SystemDefault
        Me.EvledexRevolutionaryCheckbox1.RegistryLocationToWritePath = "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"
        Me.EvledexRevolutionaryCheckbox1.RegistryLocationToWriteValue = "showStartup"
        Me.EvledexRevolutionaryCheckbox1.Size = New System.Drawing.Size(128, 17)
        Me.EvledexRevolutionaryCheckbox1.TabIndex = 1023
        Me.EvledexRevolutionaryCheckbox1.Text = "Show Welcome page"
        Me.EvledexRevolutionaryCheckbox1.UseVisualStyleBackColor = True
        '
        'PainterProUltraMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 722)
        Me.Controls.Add(Me.MainMDITabControl)
        Me.Controls.Add(Me.SidebarWithGlassPanel)
        Me.Controls.Add(Me.EvledexStatusBar1)
        Me.Controls.Add(Me.EvledexTopBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "PainterProUltraMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Painter Pro Ultra Edition"
        Me.DropDownItemList.ResumeLayout(False)
        Me.OptionContainerPanel.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.CheckBoxPanel.ResumeLayout(False)
        Me.CheckBoxPanel.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.CompressionPanel.ResumeLayout(False)
        Me.CompressionPanel.PerformLayout()
        Me.SidebarWithGlassPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvledexTopBar1 As EvdeNia.EVLEDEXTopBar
    Friend WithEvents EvledexStatusBar1 As EvdeNia.EVLEDEXBottomBar
    Friend WithEvents EVLEDEXLowerBar1 As EvdeNia.EVLEDEXBottomBar
    Friend WithEvents cmdObtainStickyEncryptID As System.Windows.Forms.Button
    Friend WithEvents cmdInsertAnID As System.Windows.Forms.Button
    Friend WithEvents cmdCreateInstallationFile As System.Windows.Forms.Button
    Friend WithEvents cmdAssociateFiles As System.Windows.Forms.Button
    Friend WithEvents DropDownItemList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BatchImageEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMDITabControl As EvdeNia.EVLEDEXTabControlWithOrb
    Friend WithEvents OptionContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxPanel As System.Windows.Forms.Panel
    Friend WithEvents EvledexRevolutionaryCheckbox5 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents EvledexRevolutionaryCheckbox4 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents EvledexRevolutionaryCheckbox3 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents EvledexRevolutionaryCheckbox2 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents lblChangeInfo As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdDeleteOracleFile As System.Windows.Forms.Button
    Friend WithEvents cmdChangeDefaultFont As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CompressionPanel As System.Windows.Forms.Panel
    Friend WithEvents EvledexRevolutionaryRadioButton3 As EvdeNia.EVLEDEXRevolutionaryRadioButton
    Friend WithEvents EvledexRevolutionaryRadioButton2 As EvdeNia.EVLEDEXRevolutionaryRadioButton
    Friend WithEvents EvledexRevolutionaryRadioButton1 As EvdeNia.EVLEDEXRevolutionaryRadioButton
    Friend WithEvents EvledexRevolutionaryRadioButton4 As EvdeNia.EVLEDEXRevolutionaryRadioButton
    Friend WithEvents SidebarWithGlassPanel As System.Windows.Forms.Panel
    Friend WithEvents BlackTopBar As System.Windows.Forms.Panel
    Friend WithEvents EvledexRevolutionaryCheckbox1 As EvdeNia.EVLEDEXRevolutionaryCheckbox

End Class
