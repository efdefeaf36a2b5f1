<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXThemeCreatorMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXThemeCreatorMain))
        Me.cmdSelectForeColour = New System.Windows.Forms.Button()
        Me.cmdSaveTheme = New System.Windows.Forms.Button()
        Me.txtThemeName = New System.Windows.Forms.TextBox()
        Me.cmdSelectHoverColour = New System.Windows.Forms.Button()
        Me.cmdOpenTheme = New System.Windows.Forms.Button()
        Me.cmdSelectBackgroundColour = New System.Windows.Forms.Button()
        Me.SelectionBox = New System.Windows.Forms.ComboBox()
        Me.TopColourPic = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomColourPic = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.EvledexBottomBar1 = New EvdeNia.EVLEDEXBottomBar()
        Me.EvledexTopBar1 = New EvdeNia.EVLEDEXTopBar()
        Me.cmdForceImage = New System.Windows.Forms.Button()
        CType(Me.TopColourPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.BottomColourPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSelectForeColour
        '
        Me.cmdSelectForeColour.ForeColor = System.Drawing.Color.Black
        Me.cmdSelectForeColour.Location = New System.Drawing.Point(17, 67)
        Me.cmdSelectForeColour.Name = "cmdSelectForeColour"
        Me.cmdSelectForeColour.Size = New System.Drawing.Size(146, 32)
        Me.cmdSelectForeColour.TabIndex = 1
        Me.cmdSelectForeColour.Text = "Select a fore colour..."
        Me.cmdSelectForeColour.UseVisualStyleBackColor = True
        '
        'cmdSaveTheme
        '
        Me.cmdSaveTheme.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveTheme.Location = New System.Drawing.Point(378, 44)
        Me.cmdSaveTheme.Name = "cmdSaveTheme"
        Me.cmdSaveTheme.Size = New System.Drawing.Size(146, 32)
        Me.cmdSaveTheme.TabIndex = 4
        Me.cmdSaveTheme.Text = "Save as theme"
        Me.cmdSaveTheme.UseVisualStyleBackColor = True
        '
        'txtThemeName
        '
        Me.txtThemeName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThemeName.ForeColor = System.Drawing.Color.Black
        Me.txtThemeName.Location = New System.Drawing.Point(17, 20)
        Me.txtThemeName.Name = "txtThemeName"
        Me.txtThemeName.Size = New System.Drawing.Size(142, 26)
        Me.txtThemeName.TabIndex = 0
        '
        'cmdSelectHoverColour
        '
        Me.cmdSelectHoverColour.ForeColor = System.Drawing.Color.Black
        Me.cmdSelectHoverColour.Location = New System.Drawing.Point(17, 105)
        Me.cmdSelectHoverColour.Name = "cmdSelectHoverColour"
        Me.cmdSelectHoverColour.Size = New System.Drawing.Size(146, 32)
        Me.cmdSelectHoverColour.TabIndex = 2
        Me.cmdSelectHoverColour.Text = "Select a hover colour..."
        Me.cmdSelectHoverColour.UseVisualStyleBackColor = True
        '
        'cmdOpenTheme
        '
        Me.cmdOpenTheme.ForeColor = System.Drawing.Color.Black
        Me.cmdOpenTheme.Location = New System.Drawing.Point(378, 82)
        Me.cmdOpenTheme.Name = "cmdOpenTheme"
        Me.cmdOpenTheme.Size = New System.Drawing.Size(146, 32)
        Me.cmdOpenTheme.TabIndex = 5
        Me.cmdOpenTheme.Text = "Open theme"
        Me.cmdOpenTheme.UseVisualStyleBackColor = True
        '
        'cmdSelectBackgroundColour
        '
        Me.cmdSelectBackgroundColour.ForeColor = System.Drawing.Color.Black
        Me.cmdSelectBackgroundColour.Location = New System.Drawing.Point(17, 29)
        Me.cmdSelectBackgroundColour.Name = "cmdSelectBackgroundColour"
        Me.cmdSelectBackgroundColour.Size = New System.Drawing.Size(146, 32)
        Me.cmdSelectBackgroundColour.TabIndex = 0
        Me.cmdSelectBackgroundColour.Text = "Select background colour"
        Me.cmdSelectBackgroundColour.UseVisualStyleBackColor = True
        '
        'SelectionBox
        '
        Me.SelectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectionBox.ForeColor = System.Drawing.Color.Black
        Me.SelectionBox.FormattingEnabled = True
        Me.SelectionBox.Items.AddRange(New Object() {"Stretched", "Tiled", "None", "Zoom", "Center"})
        Me.SelectionBox.Location = New System.Drawing.Point(12, 159)
        Me.SelectionBox.Name = "SelectionBox"
        Me.SelectionBox.Size = New System.Drawing.Size(178, 21)
        Me.SelectionBox.TabIndex = 2
        '
        'TopColourPic
        '
        Me.TopColourPic.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TopColourPic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TopColourPic.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TopColourPic.Location = New System.Drawing.Point(17, 19)
        Me.TopColourPic.Name = "TopColourPic"
        Me.TopColourPic.Size = New System.Drawing.Size(68, 35)
        Me.TopColourPic.TabIndex = 9
        Me.TopColourPic.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 26)
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.ResetToolStripMenuItem.Text = "Reset"
        '
        'BottomColourPic
        '
        Me.BottomColourPic.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BottomColourPic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BottomColourPic.ContextMenuStrip = Me.ContextMenuStrip2
        Me.BottomColourPic.Location = New System.Drawing.Point(91, 19)
        Me.BottomColourPic.Name = "BottomColourPic"
        Me.BottomColourPic.Size = New System.Drawing.Size(68, 35)
        Me.BottomColourPic.TabIndex = 10
        Me.BottomColourPic.TabStop = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(103, 26)
        '
        'ResetToolStripMenuItem1
        '
        Me.ResetToolStripMenuItem1.Name = "ResetToolStripMenuItem1"
        Me.ResetToolStripMenuItem1.Size = New System.Drawing.Size(102, 22)
        Me.ResetToolStripMenuItem1.Text = "Reset"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtThemeName)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 64)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TopColourPic)
        Me.GroupBox2.Controls.Add(Me.BottomColourPic)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(12, 82)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 64)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tab top colours"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdSelectBackgroundColour)
        Me.GroupBox3.Controls.Add(Me.cmdSelectHoverColour)
        Me.GroupBox3.Controls.Add(Me.cmdSelectForeColour)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(194, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(178, 167)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Back and fore colours"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.EvledexBottomBar1)
        Me.GroupBox4.Controls.Add(Me.EvledexTopBar1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(12, 186)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(509, 150)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Top and bottom bar images"
        '
        'EvledexBottomBar1
        '
        Me.EvledexBottomBar1.BackgroundImage = CType(resources.GetObject("EvledexBottomBar1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexBottomBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexBottomBar1.CopyrightLabelBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexBottomBar1.CopyrightText = "Rennerex's Business Class Library Controls Copyright 2010 - 2011 Rennerex's Busines" & _
            "s"
        Me.EvledexBottomBar1.ForeColor = System.Drawing.Color.Black
        Me.EvledexBottomBar1.LinkedForm = Nothing
        Me.EvledexBottomBar1.Location = New System.Drawing.Point(6, 104)
        Me.EvledexBottomBar1.Name = "EvledexBottomBar1"
        Me.EvledexBottomBar1.Recent1String = "Recent1"
        Me.EvledexBottomBar1.Recent2String = "Recent2"
        Me.EvledexBottomBar1.Recent3String = "Recent3"
        Me.EvledexBottomBar1.Recent4String = "Recent4"
        Me.EvledexBottomBar1.RotatingOrb = My.Resources.Resources.Folder
        Me.EvledexBottomBar1.RotatingOrbBackColour = System.Drawing.Color.Transparent
        Me.EvledexBottomBar1.RotatingOrbBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexBottomBar1.ShowCloseOnStartMenu = True
        Me.EvledexBottomBar1.ShowDocumentsOnStartMenu = True
        Me.EvledexBottomBar1.ShowOrb = False
        Me.EvledexBottomBar1.ShowProgramsOnStartMenu = False
        Me.EvledexBottomBar1.ShowSettingsOnStartMenu = True
        Me.EvledexBottomBar1.ShowStartMenu = False
        Me.EvledexBottomBar1.Size = New System.Drawing.Size(497, 28)
        Me.EvledexBottomBar1.TabIndex = 1
        Me.EvledexBottomBar1.UseHyperMode = False
        '
        'EvledexTopBar1
        '
        Me.EvledexTopBar1.BackgroundImage = CType(resources.GetObject("EvledexTopBar1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexTopBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexTopBar1.BoldText = "creator"
        Me.EvledexTopBar1.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexTopBar1.ForeColor = System.Drawing.Color.Black
        Me.EvledexTopBar1.HoverColor = System.Drawing.Color.LightBlue
        Me.EvledexTopBar1.LinkedForm = Nothing
        Me.EvledexTopBar1.Location = New System.Drawing.Point(6, 23)
        Me.EvledexTopBar1.MainImage = My.Resources.Resources.Folder
        Me.EvledexTopBar1.Name = "EvledexTopBar1"
        Me.EvledexTopBar1.ShowHelpAndSupport = False
        Me.EvledexTopBar1.Size = New System.Drawing.Size(497, 65)
        Me.EvledexTopBar1.StandardText1 = "theme"
        Me.EvledexTopBar1.StandardText2 = ""
        Me.EvledexTopBar1.TabIndex = 0
        Me.EvledexTopBar1.UseNonStandardSizes = False
        '
        'cmdForceImage
        '
        Me.cmdForceImage.ForeColor = System.Drawing.Color.Black
        Me.cmdForceImage.Location = New System.Drawing.Point(378, 120)
        Me.cmdForceImage.Name = "cmdForceImage"
        Me.cmdForceImage.Size = New System.Drawing.Size(146, 35)
        Me.cmdForceImage.TabIndex = 6
        Me.cmdForceImage.Text = "Force image"
        Me.cmdForceImage.UseVisualStyleBackColor = True
        '
        'PRILANEXThemeCreatorMain
        '
        Me.AcceptButton = Me.cmdOpenTheme
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(533, 349)
        Me.Controls.Add(Me.SelectionBox)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdForceImage)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdOpenTheme)
        Me.Controls.Add(Me.cmdSaveTheme)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXThemeCreatorMain"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Theme Creator for Rennerex's Business"
        Me.TopMost = True
        CType(Me.TopColourPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.BottomColourPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSelectForeColour As System.Windows.Forms.Button
    Friend WithEvents cmdSaveTheme As System.Windows.Forms.Button
    Friend WithEvents txtThemeName As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectHoverColour As System.Windows.Forms.Button
    Friend WithEvents cmdOpenTheme As System.Windows.Forms.Button
    Friend WithEvents cmdSelectBackgroundColour As System.Windows.Forms.Button
    Friend WithEvents SelectionBox As System.Windows.Forms.ComboBox
    Friend WithEvents TopColourPic As System.Windows.Forms.PictureBox
    Friend WithEvents BottomColourPic As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents EvledexTopBar1 As EvdeNia.EVLEDEXTopBar
    Friend WithEvents EvledexBottomBar1 As EvdeNia.EVLEDEXBottomBar
    Friend WithEvents cmdForceImage As System.Windows.Forms.Button
End Class
