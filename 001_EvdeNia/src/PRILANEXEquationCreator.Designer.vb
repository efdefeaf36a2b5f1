<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXEquationCreator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXEquationCreator))
        Me.FormattingToolbar = New System.Windows.Forms.ToolStrip
        Me.boldToolstripBtn = New System.Windows.Forms.ToolStripButton
        Me.italicToolstripBtn = New System.Windows.Forms.ToolStripButton
        Me.underlineToolstripBtn = New System.Windows.Forms.ToolStripButton
        Me.strikeoutToolstripBtn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdChangeFont = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.SubScriptButton = New System.Windows.Forms.ToolStripButton
        Me.SuperScriptButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Document = New EvdeNia.EVLEDEXCobraRichTextBox
        Me.EvledexCobraRichTextBox1 = New EvdeNia.EVLEDEXCobraRichTextBox
        Me.FormattingToolbar.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormattingToolbar
        '
        Me.FormattingToolbar.AllowItemReorder = True
        Me.FormattingToolbar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormattingToolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.FormattingToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.boldToolstripBtn, Me.italicToolstripBtn, Me.underlineToolstripBtn, Me.strikeoutToolstripBtn, Me.ToolStripSeparator59, Me.cmdChangeFont, Me.ToolStripSeparator11, Me.SubScriptButton, Me.SuperScriptButton})
        Me.FormattingToolbar.Location = New System.Drawing.Point(0, 0)
        Me.FormattingToolbar.Name = "FormattingToolbar"
        Me.FormattingToolbar.Size = New System.Drawing.Size(547, 26)
        Me.FormattingToolbar.TabIndex = 3
        '
        'boldToolstripBtn
        '
        Me.boldToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.boldToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boldToolstripBtn.Image = CType(resources.GetObject("boldToolstripBtn.Image"), System.Drawing.Image)
        Me.boldToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.boldToolstripBtn.Name = "boldToolstripBtn"
        Me.boldToolstripBtn.Size = New System.Drawing.Size(23, 23)
        Me.boldToolstripBtn.Text = "B"
        Me.boldToolstripBtn.ToolTipText = "Bold"
        '
        'italicToolstripBtn
        '
        Me.italicToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.italicToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.italicToolstripBtn.Image = CType(resources.GetObject("italicToolstripBtn.Image"), System.Drawing.Image)
        Me.italicToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.italicToolstripBtn.Name = "italicToolstripBtn"
        Me.italicToolstripBtn.Size = New System.Drawing.Size(23, 23)
        Me.italicToolstripBtn.Text = "I"
        Me.italicToolstripBtn.ToolTipText = "Italic"
        '
        'underlineToolstripBtn
        '
        Me.underlineToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.underlineToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.underlineToolstripBtn.Image = CType(resources.GetObject("underlineToolstripBtn.Image"), System.Drawing.Image)
        Me.underlineToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.underlineToolstripBtn.Name = "underlineToolstripBtn"
        Me.underlineToolstripBtn.Size = New System.Drawing.Size(23, 23)
        Me.underlineToolstripBtn.Text = "U"
        Me.underlineToolstripBtn.ToolTipText = "Underline"
        '
        'strikeoutToolstripBtn
        '
        Me.strikeoutToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.strikeoutToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strikeoutToolstripBtn.Image = CType(resources.GetObject("strikeoutToolstripBtn.Image"), System.Drawing.Image)
        Me.strikeoutToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.strikeoutToolstripBtn.Name = "strikeoutToolstripBtn"
        Me.strikeoutToolstripBtn.Size = New System.Drawing.Size(23, 23)
        Me.strikeoutToolstripBtn.Text = "S"
        Me.strikeoutToolstripBtn.ToolTipText = "Strikethrough"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(6, 26)
        '
        'cmdChangeFont
        '
        Me.cmdChangeFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdChangeFont.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeFont.ForeColor = System.Drawing.Color.Navy
        Me.cmdChangeFont.Image = CType(resources.GetObject("cmdChangeFont.Image"), System.Drawing.Image)
        Me.cmdChangeFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdChangeFont.Name = "cmdChangeFont"
        Me.cmdChangeFont.Size = New System.Drawing.Size(24, 23)
        Me.cmdChangeFont.Text = "A"
        Me.cmdChangeFont.ToolTipText = "Change font"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 26)
        '
        'SubScriptButton
        '
        Me.SubScriptButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SubScriptButton.Image = CType(resources.GetObject("SubScriptButton.Image"), System.Drawing.Image)
        Me.SubScriptButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SubScriptButton.Name = "SubScriptButton"
        Me.SubScriptButton.Size = New System.Drawing.Size(23, 23)
        Me.SubScriptButton.Text = "Subscript"
        '
        'SuperScriptButton
        '
        Me.SuperScriptButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SuperScriptButton.Image = CType(resources.GetObject("SuperScriptButton.Image"), System.Drawing.Image)
        Me.SuperScriptButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SuperScriptButton.Name = "SuperScriptButton"
        Me.SuperScriptButton.Size = New System.Drawing.Size(23, 23)
        Me.SuperScriptButton.Text = "Superscript"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 23)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.EvledexCobraRichTextBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(547, 100)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "What the equation is for"
        '
        'Document
        '
        Me.Document.AlwaysReadOnly = False
        Me.Document.AutomaticallySetWindowName = False
        Me.Document.RalvaTro = Nothing
        Me.Document.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Document.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Document.DocumentMacros = Nothing
        Me.Document.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Document.IgnoreRalvaTroWarnings = False
        Me.Document.IgnoreLinkWarnings = True
        Me.Document.LinkedAuthorLabel = Nothing
        Me.Document.LinkedAuthorTextBox = Nothing
        Me.Document.LinkedBoldButton = Me.boldToolstripBtn
        Me.Document.LinkedBookmarkViewer = Nothing
        Me.Document.LinkedCenterAlignButton = Nothing
        Me.Document.LinkedCopyrightLabel = Nothing
        Me.Document.LinkedCopyrightTextBox = Nothing
        Me.Document.LinkedDetailsLabel = Nothing
        Me.Document.LinkedDetailsTextBox = Nothing
        Me.Document.LinkedFontComboBox = Nothing
        Me.Document.LinkedFooter = Nothing
        Me.Document.LinkedHeader = Nothing
        Me.Document.LinkedItalicButton = Me.italicToolstripBtn
        Me.Document.LinkedJustifyButton = Nothing
        Me.Document.LinkedLeftAlignButton = Nothing
        Me.Document.LinkedQuicWordBox1 = Nothing
        Me.Document.LinkedQuicWordBox2 = Nothing
        Me.Document.LinkedQuicWordBox3 = Nothing
        Me.Document.LinkedQuicWordBox4 = Nothing
        Me.Document.LinkedQuicWordBox5 = Nothing
        Me.Document.LinkedQuicWordBox6 = Nothing
        Me.Document.LinkedQuicWordBox7 = Nothing
        Me.Document.LinkedRightAlignButton = Nothing
        Me.Document.LinkedSpecialSetupList = Nothing
        Me.Document.LinkedStrikeoutButton = Me.strikeoutToolstripBtn
        Me.Document.LinkedSummaryLabel = Nothing
        Me.Document.LinkedSummaryTextBox = Nothing
        Me.Document.LinkedUnderlineButton = Me.underlineToolstripBtn
        Me.Document.Location = New System.Drawing.Point(0, 26)
        Me.Document.Name = "Document"
        Me.Document.ObjectContextMenuStrip = Nothing
        Me.Document.PageSettingsForDocument = CType(resources.GetObject("Document.PageSettingsForDocument"), System.Drawing.Printing.PageSettings)
        Me.Document.PageStampImage = Nothing
        Me.Document.PageStampText = Nothing
        Me.Document.PageStampType = EvdeNia.EVLEDEXCobraRichTextBox.PageStampTypeFormat.None
        Me.Document.ReadOnlyCursor = System.Windows.Forms.Cursors.IBeam
        Me.Document.SaveDocumentPreview = False
        Me.Document.SelectionAlignment = EvdeNia.EVLEDEXCobraBackgroundRTB.TextAlign.Left
        Me.Document.ShowPageNumbers = False
        Me.Document.Size = New System.Drawing.Size(547, 101)
        Me.Document.StandardContextMenuStrip = Nothing
        Me.Document.TabIndex = 4
        Me.Document.Text = ""
        Me.Document.TypeFormatString = "000"
        '
        'EvledexCobraRichTextBox1
        '
        Me.EvledexCobraRichTextBox1.AlwaysReadOnly = False
        Me.EvledexCobraRichTextBox1.AutomaticallySetWindowName = False
        Me.EvledexCobraRichTextBox1.RalvaTro = Nothing
        Me.EvledexCobraRichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexCobraRichTextBox1.DocumentMacros = Nothing
        Me.EvledexCobraRichTextBox1.IgnoreRalvaTroWarnings = False
        Me.EvledexCobraRichTextBox1.IgnoreLinkWarnings = True
        Me.EvledexCobraRichTextBox1.LinkedAuthorLabel = Nothing
        Me.EvledexCobraRichTextBox1.LinkedAuthorTextBox = Nothing
        Me.EvledexCobraRichTextBox1.LinkedBoldButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedBookmarkViewer = Nothing
        Me.EvledexCobraRichTextBox1.LinkedCenterAlignButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedCopyrightLabel = Nothing
        Me.EvledexCobraRichTextBox1.LinkedCopyrightTextBox = Nothing
        Me.EvledexCobraRichTextBox1.LinkedDetailsLabel = Nothing
        Me.EvledexCobraRichTextBox1.LinkedDetailsTextBox = Nothing
        Me.EvledexCobraRichTextBox1.LinkedFontComboBox = Nothing
        Me.EvledexCobraRichTextBox1.LinkedFooter = Nothing
        Me.EvledexCobraRichTextBox1.LinkedHeader = Nothing
        Me.EvledexCobraRichTextBox1.LinkedItalicButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedJustifyButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedLeftAlignButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox1 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox2 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox3 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox4 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox5 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox6 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedQuicWordBox7 = Nothing
        Me.EvledexCobraRichTextBox1.LinkedRightAlignButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedSpecialSetupList = Nothing
        Me.EvledexCobraRichTextBox1.LinkedStrikeoutButton = Nothing
        Me.EvledexCobraRichTextBox1.LinkedSummaryLabel = Nothing
        Me.EvledexCobraRichTextBox1.LinkedSummaryTextBox = Nothing
        Me.EvledexCobraRichTextBox1.LinkedUnderlineButton = Nothing
        Me.EvledexCobraRichTextBox1.Location = New System.Drawing.Point(3, 16)
        Me.EvledexCobraRichTextBox1.Name = "EvledexCobraRichTextBox1"
        Me.EvledexCobraRichTextBox1.ObjectContextMenuStrip = Nothing
        Me.EvledexCobraRichTextBox1.PageSettingsForDocument = CType(resources.GetObject("EvledexCobraRichTextBox1.PageSettingsForDocument"), System.Drawing.Printing.PageSettings)
        Me.EvledexCobraRichTextBox1.PageStampImage = Nothing
        Me.EvledexCobraRichTextBox1.PageStampText = Nothing
        Me.EvledexCobraRichTextBox1.PageStampType = EvdeNia.EVLEDEXCobraRichTextBox.PageStampTypeFormat.None
        Me.EvledexCobraRichTextBox1.ReadOnlyCursor = System.Windows.Forms.Cursors.IBeam
        Me.EvledexCobraRichTextBox1.SaveDocumentPreview = False
        Me.EvledexCobraRichTextBox1.SelectionAlignment = EvdeNia.EVLEDEXCobraBackgroundRTB.TextAlign.Left
        Me.EvledexCobraRichTextBox1.ShowPageNumbers = False
        Me.EvledexCobraRichTextBox1.Size = New System.Drawing.Size(541, 81)
        Me.EvledexCobraRichTextBox1.StandardContextMenuStrip = Nothing
        Me.EvledexCobraRichTextBox1.TabIndex = 5
        Me.EvledexCobraRichTextBox1.Text = ""
        Me.EvledexCobraRichTextBox1.TypeFormatString = "000"
        '
        'PRILANEXEquationCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 227)
        Me.Controls.Add(Me.Document)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FormattingToolbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXEquationCreator"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Equation Creator"
        Me.TopMost = True
        Me.FormattingToolbar.ResumeLayout(False)
        Me.FormattingToolbar.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormattingToolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents boldToolstripBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents italicToolstripBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents underlineToolstripBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents strikeoutToolstripBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubScriptButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuperScriptButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Document As EvdeNia.EVLEDEXCobraRichTextBox
    Friend WithEvents cmdChangeFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EvledexCobraRichTextBox1 As EvdeNia.EVLEDEXCobraRichTextBox
End Class
