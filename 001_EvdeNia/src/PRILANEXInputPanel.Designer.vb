<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXInputPanel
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
        Me.abc = New System.Windows.Forms.Button()
        Me.def = New System.Windows.Forms.Button()
        Me.ghi = New System.Windows.Forms.Button()
        Me.jkl = New System.Windows.Forms.Button()
        Me.mno = New System.Windows.Forms.Button()
        Me.pqrs = New System.Windows.Forms.Button()
        Me.tuv = New System.Windows.Forms.Button()
        Me.wxyz = New System.Windows.Forms.Button()
        Me.cmdSpace = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.DontUse = New System.Windows.Forms.Timer(Me.components)
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.LabelText = New System.Windows.Forms.Label()
        Me.cmdPoint = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextDisplay = New Global.EvdeNia.EVLEDEXCobraRichTextBox()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'abc
        '
        Me.abc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abc.ForeColor = System.Drawing.Color.Black
        Me.abc.Location = New System.Drawing.Point(34, 133)
        Me.abc.Name = "abc"
        Me.abc.Size = New System.Drawing.Size(90, 90)
        Me.abc.TabIndex = 2
        Me.abc.Text = "abc"
        Me.abc.UseVisualStyleBackColor = True
        '
        'def
        '
        Me.def.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.def.ForeColor = System.Drawing.Color.Black
        Me.def.Location = New System.Drawing.Point(130, 133)
        Me.def.Name = "def"
        Me.def.Size = New System.Drawing.Size(90, 90)
        Me.def.TabIndex = 3
        Me.def.Text = "def"
        Me.def.UseVisualStyleBackColor = True
        '
        'ghi
        '
        Me.ghi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ghi.ForeColor = System.Drawing.Color.Black
        Me.ghi.Location = New System.Drawing.Point(226, 133)
        Me.ghi.Name = "ghi"
        Me.ghi.Size = New System.Drawing.Size(90, 90)
        Me.ghi.TabIndex = 4
        Me.ghi.Text = "ghi"
        Me.ghi.UseVisualStyleBackColor = True
        '
        'jkl
        '
        Me.jkl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jkl.ForeColor = System.Drawing.Color.Black
        Me.jkl.Location = New System.Drawing.Point(34, 229)
        Me.jkl.Name = "jkl"
        Me.jkl.Size = New System.Drawing.Size(90, 90)
        Me.jkl.TabIndex = 5
        Me.jkl.Text = "jkl"
        Me.jkl.UseVisualStyleBackColor = True
        '
        'mno
        '
        Me.mno.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mno.ForeColor = System.Drawing.Color.Black
        Me.mno.Location = New System.Drawing.Point(130, 229)
        Me.mno.Name = "mno"
        Me.mno.Size = New System.Drawing.Size(90, 90)
        Me.mno.TabIndex = 6
        Me.mno.Text = "mno"
        Me.mno.UseVisualStyleBackColor = True
        '
        'pqrs
        '
        Me.pqrs.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pqrs.ForeColor = System.Drawing.Color.Black
        Me.pqrs.Location = New System.Drawing.Point(226, 229)
        Me.pqrs.Name = "pqrs"
        Me.pqrs.Size = New System.Drawing.Size(90, 90)
        Me.pqrs.TabIndex = 7
        Me.pqrs.Text = "pqrs"
        Me.pqrs.UseVisualStyleBackColor = True
        '
        'tuv
        '
        Me.tuv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tuv.ForeColor = System.Drawing.Color.Black
        Me.tuv.Location = New System.Drawing.Point(34, 325)
        Me.tuv.Name = "tuv"
        Me.tuv.Size = New System.Drawing.Size(90, 90)
        Me.tuv.TabIndex = 8
        Me.tuv.Text = "tuv"
        Me.tuv.UseVisualStyleBackColor = True
        '
        'wxyz
        '
        Me.wxyz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wxyz.ForeColor = System.Drawing.Color.Black
        Me.wxyz.Location = New System.Drawing.Point(130, 325)
        Me.wxyz.Name = "wxyz"
        Me.wxyz.Size = New System.Drawing.Size(90, 90)
        Me.wxyz.TabIndex = 9
        Me.wxyz.Text = "wxyz"
        Me.wxyz.UseVisualStyleBackColor = True
        '
        'cmdSpace
        '
        Me.cmdSpace.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpace.ForeColor = System.Drawing.Color.Black
        Me.cmdSpace.Location = New System.Drawing.Point(226, 325)
        Me.cmdSpace.Name = "cmdSpace"
        Me.cmdSpace.Size = New System.Drawing.Size(90, 90)
        Me.cmdSpace.TabIndex = 10
        Me.cmdSpace.Text = "SPACE"
        Me.cmdSpace.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.Black
        Me.cmd1.Location = New System.Drawing.Point(322, 133)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(90, 90)
        Me.cmd1.TabIndex = 11
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'cmd2
        '
        Me.cmd2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.Black
        Me.cmd2.Location = New System.Drawing.Point(418, 133)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(90, 90)
        Me.cmd2.TabIndex = 12
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'cmd3
        '
        Me.cmd3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.Black
        Me.cmd3.Location = New System.Drawing.Point(514, 133)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(90, 90)
        Me.cmd3.TabIndex = 13
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = True
        '
        'cmd4
        '
        Me.cmd4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.Black
        Me.cmd4.Location = New System.Drawing.Point(322, 229)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(90, 90)
        Me.cmd4.TabIndex = 14
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = True
        '
        'cmd5
        '
        Me.cmd5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.Black
        Me.cmd5.Location = New System.Drawing.Point(418, 229)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(90, 90)
        Me.cmd5.TabIndex = 15
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = True
        '
        'cmd6
        '
        Me.cmd6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.Black
        Me.cmd6.Location = New System.Drawing.Point(514, 229)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(90, 90)
        Me.cmd6.TabIndex = 16
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = True
        '
        'cmd7
        '
        Me.cmd7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.Black
        Me.cmd7.Location = New System.Drawing.Point(322, 324)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(90, 90)
        Me.cmd7.TabIndex = 17
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = True
        '
        'cmd8
        '
        Me.cmd8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.Black
        Me.cmd8.Location = New System.Drawing.Point(418, 325)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(90, 90)
        Me.cmd8.TabIndex = 18
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = True
        '
        'cmd9
        '
        Me.cmd9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.Black
        Me.cmd9.Location = New System.Drawing.Point(514, 325)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(90, 90)
        Me.cmd9.TabIndex = 19
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(585, 6)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 90)
        Me.cmdOK.TabIndex = 23
        Me.cmdOK.Text = "ok"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'DontUse
        '
        Me.DontUse.Interval = 1000
        '
        'cmd0
        '
        Me.cmd0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.Black
        Me.cmd0.Location = New System.Drawing.Point(610, 229)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(90, 90)
        Me.cmd0.TabIndex = 21
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = True
        '
        'LabelText
        '
        Me.LabelText.AutoEllipsis = True
        Me.LabelText.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelText.Location = New System.Drawing.Point(12, 6)
        Me.LabelText.Name = "LabelText"
        Me.LabelText.Size = New System.Drawing.Size(570, 53)
        Me.LabelText.TabIndex = 0
        '
        'cmdPoint
        '
        Me.cmdPoint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPoint.ForeColor = System.Drawing.Color.Black
        Me.cmdPoint.Location = New System.Drawing.Point(610, 325)
        Me.cmdPoint.Name = "cmdPoint"
        Me.cmdPoint.Size = New System.Drawing.Size(90, 90)
        Me.cmdPoint.TabIndex = 22
        Me.cmdPoint.Text = "."
        Me.cmdPoint.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.Black
        Me.cmdDelete.Location = New System.Drawing.Point(610, 133)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 90)
        Me.cmdDelete.TabIndex = 20
        Me.cmdDelete.Text = "del"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextDisplay)
        Me.Panel1.Controls.Add(Me.LabelText)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(25, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(681, 105)
        Me.Panel1.TabIndex = 26
        '
        'TextDisplay
        '
        Me.TextDisplay.AlwaysReadOnly = False
        Me.TextDisplay.RalvaTro = Nothing
        Me.TextDisplay.DocumentMacros = Nothing
        Me.TextDisplay.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDisplay.IgnoreRalvaTroWarnings = False
        Me.TextDisplay.IgnoreLinkWarnings = True
        Me.TextDisplay.LinkedAuthorLabel = Nothing
        Me.TextDisplay.LinkedAuthorTextBox = Nothing
        Me.TextDisplay.LinkedBoldButton = Nothing
        Me.TextDisplay.LinkedBookmarkViewer = Nothing
        Me.TextDisplay.LinkedCenterAlignButton = Nothing
        Me.TextDisplay.LinkedCopyrightLabel = Nothing
        Me.TextDisplay.LinkedCopyrightTextBox = Nothing
        Me.TextDisplay.LinkedDetailsLabel = Nothing
        Me.TextDisplay.LinkedDetailsTextBox = Nothing
        Me.TextDisplay.LinkedFooter = Nothing
        Me.TextDisplay.LinkedHeader = Nothing
        Me.TextDisplay.LinkedItalicButton = Nothing
        Me.TextDisplay.LinkedJustifyButton = Nothing
        Me.TextDisplay.LinkedLeftAlignButton = Nothing
        Me.TextDisplay.LinkedQuicWordBox1 = Nothing
        Me.TextDisplay.LinkedQuicWordBox2 = Nothing
        Me.TextDisplay.LinkedQuicWordBox3 = Nothing
        Me.TextDisplay.LinkedQuicWordBox4 = Nothing
        Me.TextDisplay.LinkedQuicWordBox5 = Nothing
        Me.TextDisplay.LinkedQuicWordBox6 = Nothing
        Me.TextDisplay.LinkedQuicWordBox7 = Nothing
        Me.TextDisplay.LinkedRightAlignButton = Nothing
        Me.TextDisplay.LinkedSpecialSetupList = Nothing
        Me.TextDisplay.LinkedStrikeoutButton = Nothing
        Me.TextDisplay.LinkedSummaryLabel = Nothing
        Me.TextDisplay.LinkedSummaryTextBox = Nothing
        Me.TextDisplay.LinkedUnderlineButton = Nothing
        Me.TextDisplay.Location = New System.Drawing.Point(12, 62)
        Me.TextDisplay.Name = "TextDisplay"
        Me.TextDisplay.ObjectContextMenuStrip = Nothing
        Me.TextDisplay.PageStampImage = Nothing
        Me.TextDisplay.PageStampText = Nothing
        Me.TextDisplay.PageStampType = EvdeNia.EVLEDEXCobraRichTextBox.PageStampTypeFormat.None
        Me.TextDisplay.ReadOnlyCursor = System.Windows.Forms.Cursors.IBeam
        Me.TextDisplay.SaveDocumentPreview = False
        Me.TextDisplay.SelectionAlignment = EvdeNia.EVLEDEXCobraBackgroundRTB.TextAlign.Left
        Me.TextDisplay.ShowPageNumbers = False
        Me.TextDisplay.Size = New System.Drawing.Size(570, 34)
        Me.TextDisplay.StandardContextMenuStrip = Nothing
        Me.TextDisplay.TabIndex = 25
        Me.TextDisplay.Text = ""
        Me.TextDisplay.TypeFormatString = "000"
        '
        'RightPanel
        '
        Me.RightPanel.BackColor = System.Drawing.Color.Black
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(706, 22)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(25, 427)
        Me.RightPanel.TabIndex = 27
        '
        'LeftPanel
        '
        Me.LeftPanel.BackColor = System.Drawing.Color.Black
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Location = New System.Drawing.Point(0, 22)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(25, 427)
        Me.LeftPanel.TabIndex = 28
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.Black
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(25, 427)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(681, 22)
        Me.BottomPanel.TabIndex = 29
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.Black
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(731, 22)
        Me.TopPanel.TabIndex = 30
        '
        'PRILANEXInputPanel
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 449)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdPoint)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmdSpace)
        Me.Controls.Add(Me.wxyz)
        Me.Controls.Add(Me.tuv)
        Me.Controls.Add(Me.pqrs)
        Me.Controls.Add(Me.mno)
        Me.Controls.Add(Me.jkl)
        Me.Controls.Add(Me.ghi)
        Me.Controls.Add(Me.def)
        Me.Controls.Add(Me.abc)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.TopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXInputPanel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Panel"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents abc As System.Windows.Forms.Button
    Friend WithEvents def As System.Windows.Forms.Button
    Friend WithEvents ghi As System.Windows.Forms.Button
    Friend WithEvents jkl As System.Windows.Forms.Button
    Friend WithEvents mno As System.Windows.Forms.Button
    Friend WithEvents pqrs As System.Windows.Forms.Button
    Friend WithEvents tuv As System.Windows.Forms.Button
    Friend WithEvents wxyz As System.Windows.Forms.Button
    Friend WithEvents cmdSpace As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents DontUse As System.Windows.Forms.Timer
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents LabelText As System.Windows.Forms.Label
    Friend WithEvents cmdPoint As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents TextDisplay As EvdeNia.EVLEDEXCobraRichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
End Class
