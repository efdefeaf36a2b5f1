<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXGlassMessageBox
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents BottomPanel As System.Windows.Forms.Panel
	Friend WithEvents LeftPanel As System.Windows.Forms.Panel
	Friend WithEvents RightPanel As System.Windows.Forms.Panel
	Friend WithEvents TopPanel As System.Windows.Forms.Panel
	Friend WithEvents MainPanel As System.Windows.Forms.Panel
	Friend WithEvents ImageDisplayPictureBox As System.Windows.Forms.PictureBox
	Friend WithEvents BtmPanel As System.Windows.Forms.Panel
	Friend WithEvents No_Button As System.Windows.Forms.Button
	Friend WithEvents Cancel_Button As System.Windows.Forms.Button
	Friend WithEvents OK_Button As System.Windows.Forms.Button
	Friend WithEvents lblDesc As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents tLabel As System.Windows.Forms.Label
	Friend WithEvents cmdOptionsMenu As System.Windows.Forms.Button
	Friend WithEvents OptionsContextMenuStrip As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents chkReadBBMsgBox As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents ReadAgainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents lblContentText As System.Windows.Forms.RichTextBox
	Friend WithEvents EnableWordwrapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.BottomPanel = New System.Windows.Forms.Panel()
		Me.LeftPanel = New System.Windows.Forms.Panel()
		Me.RightPanel = New System.Windows.Forms.Panel()
		Me.TopPanel = New System.Windows.Forms.Panel()
		Me.lblDesc = New System.Windows.Forms.Label()
		Me.MainPanel = New System.Windows.Forms.Panel()
		Me.lblContentText = New System.Windows.Forms.RichTextBox()
		Me.ImageDisplayPictureBox = New System.Windows.Forms.PictureBox()
		Me.BtmPanel = New System.Windows.Forms.Panel()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.Cancel_Button = New System.Windows.Forms.Button()
		Me.No_Button = New System.Windows.Forms.Button()
		Me.cmdOptionsMenu = New System.Windows.Forms.Button()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.tLabel = New System.Windows.Forms.Label()
		Me.OptionsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ReadAgainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.chkReadBBMsgBox = New System.Windows.Forms.ToolStripMenuItem()
		Me.EnableWordwrapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TopPanel.SuspendLayout()
		Me.MainPanel.SuspendLayout()
		CType(Me.ImageDisplayPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.BtmPanel.SuspendLayout()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.OptionsContextMenuStrip.SuspendLayout()
		Me.SuspendLayout()
		'BottomPanel
		Me.BottomPanel.BackColor = System.Drawing.Color.Transparent
		Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.BottomPanel.Location = New System.Drawing.Point(14, 257)
		Me.BottomPanel.Name = "BottomPanel"
		Me.BottomPanel.Size = New System.Drawing.Size(453, 15)
		Me.BottomPanel.TabIndex = 2
		'LeftPanel
		Me.LeftPanel.BackColor = System.Drawing.Color.Transparent
		Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
		Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
		Me.LeftPanel.Name = "LeftPanel"
		Me.LeftPanel.Size = New System.Drawing.Size(14, 272)
		Me.LeftPanel.TabIndex = 0
		'RightPanel
		Me.RightPanel.BackColor = System.Drawing.Color.Transparent
		Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
		Me.RightPanel.Location = New System.Drawing.Point(467, 0)
		Me.RightPanel.Name = "RightPanel"
		Me.RightPanel.Size = New System.Drawing.Size(14, 272)
		Me.RightPanel.TabIndex = 2
		'TopPanel
		Me.TopPanel.BackColor = System.Drawing.Color.Transparent
		Me.TopPanel.Controls.Add(Me.lblDesc)
		Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopPanel.Location = New System.Drawing.Point(14, 10)
		Me.TopPanel.Name = "TopPanel"
		Me.TopPanel.Size = New System.Drawing.Size(453, 52)
		Me.TopPanel.TabIndex = 0
		'lblDesc
		Me.lblDesc.AutoEllipsis = True
		Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lblDesc.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDesc.Location = New System.Drawing.Point(0, 0)
		Me.lblDesc.Name = "lblDesc"
		Me.lblDesc.Size = New System.Drawing.Size(453, 52)
		Me.lblDesc.TabIndex = 0
		Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'MainPanel
		Me.MainPanel.BackColor = System.Drawing.SystemColors.Control
		Me.MainPanel.Controls.Add(Me.lblContentText)
		Me.MainPanel.Controls.Add(Me.ImageDisplayPictureBox)
		Me.MainPanel.Controls.Add(Me.BtmPanel)
		Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MainPanel.Location = New System.Drawing.Point(14, 62)
		Me.MainPanel.Name = "MainPanel"
		Me.MainPanel.Size = New System.Drawing.Size(453, 195)
		Me.MainPanel.TabIndex = 1
		'lblContentText
		Me.lblContentText.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblContentText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblContentText.Location = New System.Drawing.Point(24, 6)
		Me.lblContentText.Name = "lblContentText"
		Me.lblContentText.ReadOnly = True
		Me.lblContentText.Size = New System.Drawing.Size(404, 150)
		Me.lblContentText.TabIndex = 7
		Me.lblContentText.Text = ""
		'ImageDisplayPictureBox
		Me.ImageDisplayPictureBox.BackColor = System.Drawing.Color.Transparent
		Me.ImageDisplayPictureBox.Location = New System.Drawing.Point(24, 40)
		Me.ImageDisplayPictureBox.Name = "ImageDisplayPictureBox"
		Me.ImageDisplayPictureBox.Size = New System.Drawing.Size(72, 72)
		Me.ImageDisplayPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.ImageDisplayPictureBox.TabIndex = 6
		Me.ImageDisplayPictureBox.TabStop = False
		Me.ImageDisplayPictureBox.Visible = False
		'BtmPanel
		Me.BtmPanel.BackColor = System.Drawing.Color.White
		Me.BtmPanel.Controls.Add(Me.TableLayoutPanel1)
		Me.BtmPanel.Controls.Add(Me.cmdOptionsMenu)
		Me.BtmPanel.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.BtmPanel.Location = New System.Drawing.Point(0, 159)
		Me.BtmPanel.Name = "BtmPanel"
		Me.BtmPanel.Size = New System.Drawing.Size(453, 36)
		Me.BtmPanel.TabIndex = 1
		'TableLayoutPanel1
		Me.TableLayoutPanel1.AutoSize = True
		Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
		Me.TableLayoutPanel1.ColumnCount = 3
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.No_Button, 1, 0)
		Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(225, 0)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 1
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(228, 36)
		Me.TableLayoutPanel1.TabIndex = 0
		'OK_Button
		Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
		Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OK_Button.ForeColor = System.Drawing.Color.Black
		Me.OK_Button.Location = New System.Drawing.Point(3, 3)
		Me.OK_Button.MaximumSize = New System.Drawing.Size(70, 30)
		Me.OK_Button.MinimumSize = New System.Drawing.Size(70, 30)
		Me.OK_Button.Name = "OK_Button"
		Me.OK_Button.Size = New System.Drawing.Size(70, 30)
		Me.OK_Button.TabIndex = 0
		Me.OK_Button.Text = "OK"
		'Cancel_Button
		Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
		Me.Cancel_Button.Location = New System.Drawing.Point(155, 3)
		Me.Cancel_Button.MaximumSize = New System.Drawing.Size(70, 30)
		Me.Cancel_Button.MinimumSize = New System.Drawing.Size(70, 30)
		Me.Cancel_Button.Name = "Cancel_Button"
		Me.Cancel_Button.Size = New System.Drawing.Size(70, 30)
		Me.Cancel_Button.TabIndex = 2
		Me.Cancel_Button.Text = "Cancel"
		'No_Button
		Me.No_Button.DialogResult = System.Windows.Forms.DialogResult.No
		Me.No_Button.Dock = System.Windows.Forms.DockStyle.Fill
		Me.No_Button.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.No_Button.ForeColor = System.Drawing.Color.Black
		Me.No_Button.Location = New System.Drawing.Point(79, 3)
		Me.No_Button.MaximumSize = New System.Drawing.Size(75, 30)
		Me.No_Button.MinimumSize = New System.Drawing.Size(70, 30)
		Me.No_Button.Name = "No_Button"
		Me.No_Button.Size = New System.Drawing.Size(70, 30)
		Me.No_Button.TabIndex = 1
		Me.No_Button.Text = "No"
		'cmdOptionsMenu
		Me.cmdOptionsMenu.ForeColor = System.Drawing.Color.Black
		Me.cmdOptionsMenu.Location = New System.Drawing.Point(12, 7)
		Me.cmdOptionsMenu.Name = "cmdOptionsMenu"
		Me.cmdOptionsMenu.Size = New System.Drawing.Size(109, 23)
		Me.cmdOptionsMenu.TabIndex = 0
		Me.cmdOptionsMenu.Text = "Options menu"
		Me.cmdOptionsMenu.UseVisualStyleBackColor = True
		'Panel1
		Me.Panel1.BackColor = System.Drawing.Color.Transparent
		Me.Panel1.Controls.Add(Me.tLabel)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel1.Location = New System.Drawing.Point(14, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(453, 10)
		Me.Panel1.TabIndex = 6
		'tLabel
		Me.tLabel.Dock = System.Windows.Forms.DockStyle.Right
		Me.tLabel.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tLabel.Location = New System.Drawing.Point(6, 0)
		Me.tLabel.Name = "tLabel"
		Me.tLabel.Size = New System.Drawing.Size(447, 10)
		Me.tLabel.TabIndex = 1
		Me.tLabel.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'OptionsContextMenuStrip
		Me.OptionsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadAgainToolStripMenuItem, Me.ToolStripSeparator1, Me.chkReadBBMsgBox, Me.EnableWordwrapToolStripMenuItem})
		Me.OptionsContextMenuStrip.Name = "ContextMenuStrip1"
		Me.OptionsContextMenuStrip.Size = New System.Drawing.Size(273, 98)
		'ReadAgainToolStripMenuItem
		Me.ReadAgainToolStripMenuItem.Name = "ReadAgainToolStripMenuItem"
		Me.ReadAgainToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+R"
		Me.ReadAgainToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
		Me.ReadAgainToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
		Me.ReadAgainToolStripMenuItem.Text = "Read message"
		'ToolStripSeparator1
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(269, 6)
		'chkReadBBMsgBox
		Me.chkReadBBMsgBox.CheckOnClick = True
		Me.chkReadBBMsgBox.Name = "chkReadBBMsgBox"
		Me.chkReadBBMsgBox.Size = New System.Drawing.Size(272, 22)
		Me.chkReadBBMsgBox.Text = "Read out Rennerex's Business Messages"
		'EnableWordwrapToolStripMenuItem
		Me.EnableWordwrapToolStripMenuItem.Checked = True
		Me.EnableWordwrapToolStripMenuItem.CheckOnClick = True
		Me.EnableWordwrapToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
		Me.EnableWordwrapToolStripMenuItem.Name = "EnableWordwrapToolStripMenuItem"
		Me.EnableWordwrapToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
		Me.EnableWordwrapToolStripMenuItem.Text = "Enable word-wrap"
		'PRILANEXGlassMessageBox
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(481, 272)
		Me.Controls.Add(Me.MainPanel)
		Me.Controls.Add(Me.TopPanel)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.BottomPanel)
		Me.Controls.Add(Me.LeftPanel)
		Me.Controls.Add(Me.RightPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "PRILANEXGlassMessageBox"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "PRILANEXGlassMessageBox"
		Me.TopPanel.ResumeLayout(False)
		Me.MainPanel.ResumeLayout(False)
		CType(Me.ImageDisplayPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.BtmPanel.ResumeLayout(False)
		Me.BtmPanel.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.OptionsContextMenuStrip.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
