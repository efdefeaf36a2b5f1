<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXInputBoxText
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXInputBoxText))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.LabelDisplay = New System.Windows.Forms.Label()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.InsertTextHere = New EvdeNia.EVLEDEXCrossedTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(329, 165)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'LabelDisplay
        '
        Me.LabelDisplay.AutoEllipsis = True
        Me.LabelDisplay.Location = New System.Drawing.Point(54, 43)
        Me.LabelDisplay.Name = "LabelDisplay"
        Me.LabelDisplay.Size = New System.Drawing.Size(415, 83)
        Me.LabelDisplay.TabIndex = 1
        Me.LabelDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.Black
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(529, 40)
        Me.TopPanel.TabIndex = 3
        '
        'RightPanel
        '
        Me.RightPanel.BackColor = System.Drawing.Color.Black
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(515, 40)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(14, 174)
        Me.RightPanel.TabIndex = 4
        '
        'LeftPanel
        '
        Me.LeftPanel.BackColor = System.Drawing.Color.Black
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Location = New System.Drawing.Point(0, 40)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(14, 174)
        Me.LeftPanel.TabIndex = 5
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.Black
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(14, 200)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(501, 14)
        Me.BottomPanel.TabIndex = 6
        '
        'InsertTextHere
        '
        Me.InsertTextHere.AcceptsReturn = False
        Me.InsertTextHere.AcceptsTab = False
        Me.InsertTextHere.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.InsertTextHere.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.InsertTextHere.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InsertTextHere.BackColor = System.Drawing.Color.White
        Me.InsertTextHere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsertTextHere.Button1BackColour = System.Drawing.Color.Transparent
        Me.InsertTextHere.Button1Enabled = True
        Me.InsertTextHere.Button1Image = CType(resources.GetObject("InsertTextHere.Button1Image"), System.Drawing.Image)
        Me.InsertTextHere.Button1Tooltip = "Show password characters"
        Me.InsertTextHere.Button2BackColour = System.Drawing.Color.Transparent
        Me.InsertTextHere.Button2Enabled = True
        Me.InsertTextHere.Button2Image = CType(resources.GetObject("InsertTextHere.Button2Image"), System.Drawing.Image)
        Me.InsertTextHere.Button2Tooltip = Nothing
        Me.InsertTextHere.Button3BackColour = System.Drawing.Color.Transparent
        Me.InsertTextHere.Button3Enabled = True
        Me.InsertTextHere.Button3Image = CType(resources.GetObject("InsertTextHere.Button3Image"), System.Drawing.Image)
        Me.InsertTextHere.Button3Tooltip = Nothing
        Me.InsertTextHere.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.InsertTextHere.FavIcon = Nothing
        Me.InsertTextHere.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsertTextHere.HideSelection = True
        Me.InsertTextHere.InitialBackColour = System.Drawing.Color.White
        Me.InsertTextHere.InitialColour = System.Drawing.Color.Silver
        Me.InsertTextHere.LabelTextFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsertTextHere.LabelTextForeColour = System.Drawing.SystemColors.ControlText
        Me.InsertTextHere.LabelTextString = ""
        Me.InsertTextHere.LabelTextVisible = True
        Me.InsertTextHere.Location = New System.Drawing.Point(57, 130)
        Me.InsertTextHere.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.InsertTextHere.MaxLength = 32767
        Me.InsertTextHere.Multiline = False
        Me.InsertTextHere.Name = "InsertTextHere"
        Me.InsertTextHere.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.InsertTextHere.PingBackColour = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.InsertTextHere.Scrollbars = System.Windows.Forms.ScrollBars.None
        Me.InsertTextHere.SecondaryColour = System.Drawing.Color.Black
        Me.InsertTextHere.SelectedText = ""
        Me.InsertTextHere.SelectionLength = 0
        Me.InsertTextHere.SelectionStart = 0
        Me.InsertTextHere.ShowButton1 = True
        Me.InsertTextHere.ShowLabelText = True
        Me.InsertTextHere.ShowSeperator1 = True
        Me.InsertTextHere.ShowSeperator2 = False
        Me.InsertTextHere.Size = New System.Drawing.Size(412, 27)
        Me.InsertTextHere.TabIndex = 0
        Me.InsertTextHere.UseSystemPasswordChar = False
        '
        'PRILANEXInputBoxText
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(529, 214)
        Me.Controls.Add(Me.InsertTextHere)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.TopPanel)
        Me.Controls.Add(Me.LabelDisplay)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXInputBoxText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Box"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents LabelDisplay As System.Windows.Forms.Label
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents InsertTextHere As EVLEDEXCrossedTextBox
End Class
