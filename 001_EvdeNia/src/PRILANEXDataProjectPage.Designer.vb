Imports System.ComponentModel
Imports ObneTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXDataProjectPage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXDataProjectPage))
        Me.PageTitleLbl = New System.Windows.Forms.Label()
        Me.boldToolstripBtn = New System.Windows.Forms.ToolStripButton()
        Me.cmdCenterAlign = New System.Windows.Forms.ToolStripButton()
        Me.italicToolstripBtn = New System.Windows.Forms.ToolStripButton()
        Me.cmdJustifyAlign = New System.Windows.Forms.ToolStripButton()
        Me.cmdLeftAlign = New System.Windows.Forms.ToolStripButton()
        Me.cmdRightAlign = New System.Windows.Forms.ToolStripButton()
        Me.strikeoutToolstripBtn = New System.Windows.Forms.ToolStripButton()
        Me.underlineToolstripBtn = New System.Windows.Forms.ToolStripButton()
        Me.StandardToolstrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDebugToolstrip = New System.Windows.Forms.ToolStripButton()
        Me.cmdEquations = New System.Windows.Forms.ToolStripButton()
        Me.cmdImportDocument = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertBookmark = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertImageLink = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertVideoLink = New System.Windows.Forms.ToolStripButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.DocumentContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvledexSearchBox1 = New EvdeNia.EVLEDEXSearchBox()
        Me.Document = New EvdeNia.EVLEDEXCobraRichTextBox()
        Me.EvledexCobraBookmarkViewer1 = New EvdeNia.EVLEDEXCobraBookmarkViewer()
        Me.StandardToolstrip.SuspendLayout()
        Me.DocumentContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageTitleLbl
        '
        Me.PageTitleLbl.BackColor = System.Drawing.Color.Transparent
        Me.PageTitleLbl.Dock = System.Windows.Forms.DockStyle.Top
        Me.PageTitleLbl.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageTitleLbl.Location = New System.Drawing.Point(0, 0)
        Me.PageTitleLbl.Name = "PageTitleLbl"
        Me.PageTitleLbl.Size = New System.Drawing.Size(845, 30)
        Me.PageTitleLbl.TabIndex = 2
        Me.PageTitleLbl.Text = "[Untitled page]"
        Me.PageTitleLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'boldToolstripBtn
        '
        Me.boldToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.boldToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boldToolstripBtn.Image = CType(resources.GetObject("boldToolstripBtn.Image"), System.Drawing.Image)
        Me.boldToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.boldToolstripBtn.Name = "boldToolstripBtn"
        Me.boldToolstripBtn.Size = New System.Drawing.Size(23, 25)
        Me.boldToolstripBtn.Text = "B"
        Me.boldToolstripBtn.ToolTipText = "Bold"
        '
        'cmdCenterAlign
        '
        Me.cmdCenterAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdCenterAlign.Image = CType(resources.GetObject("cmdCenterAlign.Image"), System.Drawing.Image)
        Me.cmdCenterAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCenterAlign.Name = "cmdCenterAlign"
        Me.cmdCenterAlign.Size = New System.Drawing.Size(23, 25)
        Me.cmdCenterAlign.Text = "Center"
        '
        'italicToolstripBtn
        '
        Me.italicToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.italicToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.italicToolstripBtn.Image = CType(resources.GetObject("italicToolstripBtn.Image"), System.Drawing.Image)
        Me.italicToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.italicToolstripBtn.Name = "italicToolstripBtn"
        Me.italicToolstripBtn.Size = New System.Drawing.Size(23, 25)
        Me.italicToolstripBtn.Text = "I"
        Me.italicToolstripBtn.ToolTipText = "Italic"
        '
        'cmdJustifyAlign
        '
        Me.cmdJustifyAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdJustifyAlign.Image = CType(resources.GetObject("cmdJustifyAlign.Image"), System.Drawing.Image)
        Me.cmdJustifyAlign.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdJustifyAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdJustifyAlign.Name = "cmdJustifyAlign"
        Me.cmdJustifyAlign.Size = New System.Drawing.Size(23, 25)
        Me.cmdJustifyAlign.Text = "Justify"
        '
        'cmdLeftAlign
        '
        Me.cmdLeftAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLeftAlign.Image = CType(resources.GetObject("cmdLeftAlign.Image"), System.Drawing.Image)
        Me.cmdLeftAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLeftAlign.Name = "cmdLeftAlign"
        Me.cmdLeftAlign.Size = New System.Drawing.Size(23, 25)
        Me.cmdLeftAlign.Text = "Left"
        '
        'cmdRightAlign
        '
        Me.cmdRightAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRightAlign.Image = CType(resources.GetObject("cmdRightAlign.Image"), System.Drawing.Image)
        Me.cmdRightAlign.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRightAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRightAlign.Name = "cmdRightAlign"
        Me.cmdRightAlign.Size = New System.Drawing.Size(23, 25)
        Me.cmdRightAlign.Text = "Right"
        '
        'strikeoutToolstripBtn
        '
        Me.strikeoutToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.strikeoutToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strikeoutToolstripBtn.Image = CType(resources.GetObject("strikeoutToolstripBtn.Image"), System.Drawing.Image)
        Me.strikeoutToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.strikeoutToolstripBtn.Name = "strikeoutToolstripBtn"
        Me.strikeoutToolstripBtn.Size = New System.Drawing.Size(23, 25)
        Me.strikeoutToolstripBtn.Text = "S"
        Me.strikeoutToolstripBtn.ToolTipText = "Strikethrough"
        '
        'underlineToolstripBtn
        '
        Me.underlineToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.underlineToolstripBtn.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.underlineToolstripBtn.Image = CType(resources.GetObject("underlineToolstripBtn.Image"), System.Drawing.Image)
        Me.underlineToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.underlineToolstripBtn.Name = "underlineToolstripBtn"
        Me.underlineToolstripBtn.Size = New System.Drawing.Size(23, 25)
        Me.underlineToolstripBtn.Text = "U"
        Me.underlineToolstripBtn.ToolTipText = "Underline"
        '
        'StandardToolstrip
        '
        Me.StandardToolstrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StandardToolstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.StandardToolstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.ToolStripSeparator1, Me.boldToolstripBtn, Me.italicToolstripBtn, Me.underlineToolstripBtn, Me.strikeoutToolstripBtn, Me.ToolStripSeparator2, Me.cmdLeftAlign, Me.cmdCenterAlign, Me.cmdRightAlign, Me.cmdJustifyAlign, Me.ToolStripSeparator3, Me.cmdDebugToolstrip, Me.cmdEquations, Me.cmdImportDocument, Me.cmdInsertBookmark, Me.cmdInsertImageLink, Me.cmdInsertVideoLink})
        Me.StandardToolstrip.Location = New System.Drawing.Point(0, 30)
        Me.StandardToolstrip.Name = "StandardToolstrip"
        Me.StandardToolstrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.StandardToolstrip.Size = New System.Drawing.Size(845, 28)
        Me.StandardToolstrip.Stretch = True
        Me.StandardToolstrip.TabIndex = 4
        Me.StandardToolstrip.Text = "Standard"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.NewToolStripButton.Text = "&New page"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.OpenToolStripButton.Text = "&Open notebook"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.SaveToolStripButton.Text = "&Save notebook"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.PrintToolStripButton.Text = "&Print this page"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 25)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'cmdDebugToolstrip
        '
        Me.cmdDebugToolstrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDebugToolstrip.Image = CType(resources.GetObject("cmdDebugToolstrip.Image"), System.Drawing.Image)
        Me.cmdDebugToolstrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDebugToolstrip.Name = "cmdDebugToolstrip"
        Me.cmdDebugToolstrip.Size = New System.Drawing.Size(23, 25)
        Me.cmdDebugToolstrip.Text = "Debug as native MelriDex Script"
        '
        'cmdEquations
        '
        Me.cmdEquations.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdEquations.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEquations.Image = CType(resources.GetObject("cmdEquations.Image"), System.Drawing.Image)
        Me.cmdEquations.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEquations.Name = "cmdEquations"
        Me.cmdEquations.Size = New System.Drawing.Size(28, 25)
        Me.cmdEquations.Text = "∑"
        Me.cmdEquations.ToolTipText = "∑quation"
        '
        'cmdImportDocument
        '
        Me.cmdImportDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdImportDocument.Image = CType(resources.GetObject("cmdImportDocument.Image"), System.Drawing.Image)
        Me.cmdImportDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImportDocument.Name = "cmdImportDocument"
        Me.cmdImportDocument.Size = New System.Drawing.Size(23, 25)
        Me.cmdImportDocument.Text = "Import document"
        '
        'cmdInsertBookmark
        '
        Me.cmdInsertBookmark.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdInsertBookmark.Image = CType(resources.GetObject("cmdInsertBookmark.Image"), System.Drawing.Image)
        Me.cmdInsertBookmark.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertBookmark.Name = "cmdInsertBookmark"
        Me.cmdInsertBookmark.Size = New System.Drawing.Size(23, 25)
        Me.cmdInsertBookmark.Text = "Insert bookmark"
        '
        'cmdInsertImageLink
        '
        Me.cmdInsertImageLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdInsertImageLink.Image = CType(resources.GetObject("cmdInsertImageLink.Image"), System.Drawing.Image)
        Me.cmdInsertImageLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertImageLink.Name = "cmdInsertImageLink"
        Me.cmdInsertImageLink.Size = New System.Drawing.Size(23, 25)
        Me.cmdInsertImageLink.Text = "Insert image link"
        '
        'cmdInsertVideoLink
        '
        Me.cmdInsertVideoLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdInsertVideoLink.Image = CType(resources.GetObject("cmdInsertVideoLink.Image"), System.Drawing.Image)
        Me.cmdInsertVideoLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertVideoLink.Name = "cmdInsertVideoLink"
        Me.cmdInsertVideoLink.Size = New System.Drawing.Size(23, 25)
        Me.cmdInsertVideoLink.Text = "Insert video link"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.AllowSomePages = True
        Me.PrintDialog1.UseEXDialog = True
        '
        'DocumentContextMenuStrip
        '
        Me.DocumentContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.toolStripSeparator4, Me.SelectAllToolStripMenuItem})
        Me.DocumentContextMenuStrip.Name = "DocumentContextMenuStrip"
        Me.DocumentContextMenuStrip.Size = New System.Drawing.Size(146, 98)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(142, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'EvledexSearchBox1
        '
        Me.EvledexSearchBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvledexSearchBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EvledexSearchBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EvledexSearchBox1.BackColor = System.Drawing.Color.White
        Me.EvledexSearchBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EvledexSearchBox1.FavIconImageVisible = False
        Me.EvledexSearchBox1.FocusOnDocument = True
        Me.EvledexSearchBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSearchBox1.InitialForeColour = System.Drawing.Color.Silver
        Me.EvledexSearchBox1.InitialText = "Find text in document"
        Me.EvledexSearchBox1.LinkedDocument = Me.Document
        Me.EvledexSearchBox1.LinkedWebBrowser = Nothing
        Me.EvledexSearchBox1.LinkedBelreTecBrowser = Nothing
        Me.EvledexSearchBox1.Location = New System.Drawing.Point(573, 0)
        Me.EvledexSearchBox1.Name = "EvledexSearchBox1"
        Me.EvledexSearchBox1.SearchLocationPart = "http://www.bing.com/search?q=SEARCHTERMS&qs=n&form=QBRE&filt=all&pq=searchterms&sc" &
    "=1-12&sp=-1&sk="
        Me.EvledexSearchBox1.SecondaryForeColour = System.Drawing.Color.Black
        Me.EvledexSearchBox1.Size = New System.Drawing.Size(272, 25)
        Me.EvledexSearchBox1.TabIndex = 5
        '
        'Document
        '
        Me.Document.AlwaysReadOnly = False
        Me.Document.AutomaticallySetWindowName = False
        Me.Document.RalvaTro = Nothing
        Me.Document.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Document.ContextMenuStrip = Me.DocumentContextMenuStrip
        Me.Document.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Document.DocumentMacros = Nothing
        Me.Document.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Document.IgnoreRalvaTroWarnings = False
        Me.Document.IgnoreLinkWarnings = True
        Me.Document.LinkedAuthorLabel = Nothing
        Me.Document.LinkedAuthorTextBox = Nothing
        Me.Document.LinkedBoldButton = Me.boldToolstripBtn
        Me.Document.LinkedBookmarkViewer = Me.EvledexCobraBookmarkViewer1
        Me.Document.LinkedCenterAlignButton = Me.cmdCenterAlign
        Me.Document.LinkedCopyrightLabel = Nothing
        Me.Document.LinkedCopyrightTextBox = Nothing
        Me.Document.LinkedDetailsLabel = Nothing
        Me.Document.LinkedDetailsTextBox = Nothing
        Me.Document.LinkedFontComboBox = Nothing
        Me.Document.LinkedFooter = Nothing
        Me.Document.LinkedHeader = Nothing
        Me.Document.LinkedItalicButton = Me.italicToolstripBtn
        Me.Document.LinkedJustifyButton = Me.cmdJustifyAlign
        Me.Document.LinkedLeftAlignButton = Me.cmdLeftAlign
        Me.Document.LinkedQuicWordBox1 = Nothing
        Me.Document.LinkedQuicWordBox2 = Nothing
        Me.Document.LinkedQuicWordBox3 = Nothing
        Me.Document.LinkedQuicWordBox4 = Nothing
        Me.Document.LinkedQuicWordBox5 = Nothing
        Me.Document.LinkedQuicWordBox6 = Nothing
        Me.Document.LinkedQuicWordBox7 = Nothing
        Me.Document.LinkedRightAlignButton = Me.cmdRightAlign
        Me.Document.LinkedSpecialSetupList = Nothing
        Me.Document.LinkedStrikeoutButton = Me.strikeoutToolstripBtn
        Me.Document.LinkedSummaryLabel = Nothing
        Me.Document.LinkedSummaryTextBox = Nothing
        Me.Document.LinkedUnderlineButton = Me.underlineToolstripBtn
        Me.Document.Location = New System.Drawing.Point(259, 58)
        Me.Document.Margin = New System.Windows.Forms.Padding(8)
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
        Me.Document.Size = New System.Drawing.Size(586, 469)
        Me.Document.StandardContextMenuStrip = Me.DocumentContextMenuStrip
        Me.Document.TabIndex = 0
        Me.Document.Text = ""
        Me.Document.TypeFormatString = "000"
        '
        'EvledexCobraBookmarkViewer1
        '
        Me.EvledexCobraBookmarkViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexCobraBookmarkViewer1.Dock = System.Windows.Forms.DockStyle.Left
        Me.EvledexCobraBookmarkViewer1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexCobraBookmarkViewer1.HideIfNoBookmarks = True
        Me.EvledexCobraBookmarkViewer1.LinkedDocument = Me.Document
        Me.EvledexCobraBookmarkViewer1.Location = New System.Drawing.Point(0, 58)
        Me.EvledexCobraBookmarkViewer1.Name = "EvledexCobraBookmarkViewer1"
        Me.EvledexCobraBookmarkViewer1.Size = New System.Drawing.Size(259, 469)
        Me.EvledexCobraBookmarkViewer1.TabIndex = 3
        Me.EvledexCobraBookmarkViewer1.Visible = False
        '
        'PRILANEXDataProjectPage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(845, 527)
        Me.Controls.Add(Me.EvledexSearchBox1)
        Me.Controls.Add(Me.Document)
        Me.Controls.Add(Me.EvledexCobraBookmarkViewer1)
        Me.Controls.Add(Me.StandardToolstrip)
        Me.Controls.Add(Me.PageTitleLbl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PRILANEXDataProjectPage"
        Me.Text = "[Untitled Page]"
        Me.StandardToolstrip.ResumeLayout(False)
        Me.StandardToolstrip.PerformLayout()
        Me.DocumentContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Document As EVLEDEXCobraRichTextBox
    Friend WithEvents PageTitleLbl As Label
    Friend WithEvents EvledexCobraBookmarkViewer1 As EVLEDEXCobraBookmarkViewer
    Friend WithEvents StandardToolstrip As ToolStrip
    Friend WithEvents NewToolStripButton As ToolStripButton
    Friend WithEvents OpenToolStripButton As ToolStripButton
    Friend WithEvents SaveToolStripButton As ToolStripButton
    Friend WithEvents PrintToolStripButton As ToolStripButton
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents CutToolStripButton As ToolStripButton
    Friend WithEvents CopyToolStripButton As ToolStripButton
    Friend WithEvents PasteToolStripButton As ToolStripButton
    Friend WithEvents boldToolstripBtn As ToolStripButton
    Friend WithEvents italicToolstripBtn As ToolStripButton
    Friend WithEvents strikeoutToolstripBtn As ToolStripButton
    Friend WithEvents underlineToolstripBtn As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents cmdLeftAlign As ToolStripButton
    Friend WithEvents cmdCenterAlign As ToolStripButton
    Friend WithEvents cmdRightAlign As ToolStripButton
    Friend WithEvents cmdJustifyAlign As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents cmdInsertBookmark As ToolStripButton
    Friend WithEvents EvledexSearchBox1 As EVLEDEXSearchBox
    Friend WithEvents cmdEquations As ToolStripButton
    Friend WithEvents cmdImportDocument As ToolStripButton
    Friend WithEvents cmdDebugToolstrip As ToolStripButton
    Friend WithEvents DocumentContextMenuStrip As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdInsertVideoLink As ToolStripButton
    Friend WithEvents cmdInsertImageLink As ToolStripButton
End Class
