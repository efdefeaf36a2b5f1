Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraImage))
        Me.ImagePanel.Size = New System.Drawing.Size(482, 328)
        Me.ImagePanel.TabIndex = 5
        '
        'EvledexVerticalRuler1
        '
        Me.EvledexVerticalRuler1.Dock = System.Windows.Forms.DockStyle.Left
        Me.EvledexVerticalRuler1.FlipImageWhenDone = False
        Me.EvledexVerticalRuler1.Location = New System.Drawing.Point(0, 35)
        Me.EvledexVerticalRuler1.Measurements = EvdeNia.EVLEDEXVerticalRuler.SizeMode.Pixels
        Me.EvledexVerticalRuler1.Name = "EvledexVerticalRuler1"
        Me.EvledexVerticalRuler1.Size = New System.Drawing.Size(30, 328)
        Me.EvledexVerticalRuler1.TabIndex = 3
        '
        'HRulerTable
        '
        Me.HRulerTable.ColumnCount = 2
        Me.HRulerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.HRulerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HRulerTable.Controls.Add(Me.EvledexHorizontalRuler1, 1, 0)
        Me.HRulerTable.Controls.Add(Me.cmdShowGridMarkers, 0, 0)
        Me.HRulerTable.Dock = System.Windows.Forms.DockStyle.Top
        Me.HRulerTable.Location = New System.Drawing.Point(0, 0)
        Me.HRulerTable.Name = "HRulerTable"
        Me.HRulerTable.RowCount = 1
        Me.HRulerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HRulerTable.Size = New System.Drawing.Size(512, 35)
        Me.HRulerTable.TabIndex = 4
        '
        'EvledexHorizontalRuler1
        '
        Me.EvledexHorizontalRuler1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexHorizontalRuler1.FlipImageWhenDone = False
        Me.EvledexHorizontalRuler1.Location = New System.Drawing.Point(29, 3)
        Me.EvledexHorizontalRuler1.Measurements = EvdeNia.EVLEDEXHorizontalRuler.SizeMode.Pixels
        Me.EvledexHorizontalRuler1.Name = "EvledexHorizontalRuler1"
        Me.EvledexHorizontalRuler1.Size = New System.Drawing.Size(480, 29)
        Me.EvledexHorizontalRuler1.TabIndex = 3
        '
        'cmdShowGridMarkers
        '
        Me.cmdShowGridMarkers.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdShowGridMarkers.BackgroundImage = CType(resources.GetObject("cmdShowGridMarkers.BackgroundImage"), System.Drawing.Image)
        Me.cmdShowGridMarkers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdShowGridMarkers.FlatAppearance.BorderSize = 0
        Me.cmdShowGridMarkers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShowGridMarkers.Location = New System.Drawing.Point(3, 7)
        Me.cmdShowGridMarkers.Name = "cmdShowGridMarkers"
        Me.cmdShowGridMarkers.Size = New System.Drawing.Size(20, 20)
        Me.cmdShowGridMarkers.TabIndex = 0
        Me.cmdShowGridMarkers.UseVisualStyleBackColor = True
        '
        'EvledexPopUpMenu1
        '
        Me.EvledexPopUpMenu1.AspectRatioOnButtons = 1.33R
        Me.EvledexPopUpMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexPopUpMenu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexPopUpMenu1.Dock = System.Windows.Forms.DockStyle.Left
        Me.EvledexPopUpMenu1.ForeColor = System.Drawing.Color.White
        Me.EvledexPopUpMenu1.GlowImage = Nothing
        Me.EvledexPopUpMenu1.Location = New System.Drawing.Point(0, 153)
        Me.EvledexPopUpMenu1.Name = "EvledexPopUpMenu1"
        Me.EvledexPopUpMenu1.Size = New System.Drawing.Size(228, 363)
        Me.EvledexPopUpMenu1.TabIndex = 5
        '
        'Sidebar
        '
        Me.Sidebar.Controls.Add(Me.WelcomePage)
        Me.Sidebar.Controls.Add(Me.ColourMapPage)
        Me.Sidebar.Controls.Add(Me.PreviewPage)
        Me.Sidebar.Dock = System.Windows.Forms.DockStyle.Right
        Me.Sidebar.ItemSize = New System.Drawing.Size(87, 18)
        Me.Sidebar.Location = New System.Drawing.Point(740, 153)
        Me.Sidebar.Multiline = True
        Me.Sidebar.Name = "Sidebar"
        Me.Sidebar.SelectedIndex = 0
        Me.Sidebar.Size = New System.Drawing.Size(268, 363)
        Me.Sidebar.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Sidebar.TabIndex = 3
        '
        'WelcomePage
        '
        Me.WelcomePage.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.WelcomePage.Controls.Add(Me.WebBrowser1)
        Me.WelcomePage.Controls.Add(Me.HAndS)
        Me.WelcomePage.Controls.Add(Me.onlineResourcesLabel)
        Me.WelcomePage.Controls.Add(Me.lblWelcome)
        Me.WelcomePage.ForeColor = System.Drawing.Color.White
        Me.WelcomePage.Location = New System.Drawing.Point(4, 22)
        Me.WelcomePage.Name = "WelcomePage"
        Me.WelcomePage.Size = New System.Drawing.Size(260, 337)
        Me.WelcomePage.TabIndex = 0
        Me.WelcomePage.Text = "Welcome"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = False
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 48)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(260, 289)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        '
        'HAndS
        '
        Me.HAndS.AutoSize = True
        Me.HAndS.Dock = System.Windows.Forms.DockStyle.Top
        Me.HAndS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HAndS.LinkColor = System.Drawing.Color.DeepSkyBlue
        Me.HAndS.Location = New System.Drawing.Point(0, 32)
        Me.HAndS.Name = "HAndS"
        Me.HAndS.Size = New System.Drawing.Size(113, 16)
        Me.HAndS.TabIndex = 22
        Me.HAndS.TabStop = True
        Me.HAndS.Text = "Help and Support"
        '
        'onlineResourcesLabel
        '
        Me.onlineResourcesLabel.AutoSize = True
        Me.onlineResourcesLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.onlineResourcesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.onlineResourcesLabel.LinkColor = System.Drawing.Color.DeepSkyBlue
        Me.onlineResourcesLabel.Location = New System.Drawing.Point(0, 16)
        Me.onlineResourcesLabel.Name = "onlineResourcesLabel"
        Me.onlineResourcesLabel.Size = New System.Drawing.Size(115, 16)
        Me.onlineResourcesLabel.TabIndex = 23
        Me.onlineResourcesLabel.TabStop = True
        Me.onlineResourcesLabel.Text = "Online Resources"
        '
        'lblWelcome
        '
        Me.lblWelcome.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWelcome.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(0, 0)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(260, 16)
        Me.lblWelcome.TabIndex = 3
        Me.lblWelcome.Text = "Welcome to Painter Pro"
        Me.lblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ColourMapPage
        '
        Me.ColourMapPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ColourMapPage.Controls.Add(Me.BbcrgbGrapher1)
        Me.ColourMapPage.Controls.Add(Me.lblMap)
        Me.ColourMapPage.ForeColor = System.Drawing.Color.White
        Me.ColourMapPage.Location = New System.Drawing.Point(4, 22)
        Me.ColourMapPage.Name = "ColourMapPage"
        Me.ColourMapPage.Size = New System.Drawing.Size(260, 337)
        Me.ColourMapPage.TabIndex = 4
        Me.ColourMapPage.Text = "Map"
        '
        'BbcrgbGrapher1
        '
        Me.BbcrgbGrapher1.BackColor = System.Drawing.Color.White
        Me.BbcrgbGrapher1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BbcrgbGrapher1.Location = New System.Drawing.Point(0, 16)
        Me.BbcrgbGrapher1.MaximumSize = New System.Drawing.Size(256, 256)
        Me.BbcrgbGrapher1.MinimumSize = New System.Drawing.Size(256, 256)
        Me.BbcrgbGrapher1.Name = "BbcrgbGrapher1"
        Me.BbcrgbGrapher1.ShowGrid = True
        Me.BbcrgbGrapher1.Size = New System.Drawing.Size(256, 256)
        Me.BbcrgbGrapher1.TabIndex = 0
        '
        'lblMap
        '
        Me.lblMap.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMap.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMap.Location = New System.Drawing.Point(0, 0)
        Me.lblMap.Name = "lblMap"
        Me.lblMap.Size = New System.Drawing.Size(260, 16)
        Me.lblMap.TabIndex = 4
        Me.lblMap.Text = "Map"
        Me.lblMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewPage
        '
        Me.PreviewPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.PreviewPage.Controls.Add(Me.EvledexColourPickerControl1)
        Me.PreviewPage.Controls.Add(Me.lblPreview)
        Me.PreviewPage.Location = New System.Drawing.Point(4, 22)
        Me.PreviewPage.Name = "PreviewPage"
        Me.PreviewPage.Size = New System.Drawing.Size(260, 337)
        Me.PreviewPage.TabIndex = 5
        Me.PreviewPage.Text = "Preview"
        '
        'EvledexColourPickerControl1
        '
        Me.EvledexColourPickerControl1.BackColor = System.Drawing.Color.Black
        Me.EvledexColourPickerControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexColourPickerControl1.Location = New System.Drawing.Point(0, 16)
        Me.EvledexColourPickerControl1.Name = "EvledexColourPickerControl1"
        Me.EvledexColourPickerControl1.SelectedColour = System.Drawing.Color.Red
        Me.EvledexColourPickerControl1.Size = New System.Drawing.Size(260, 292)
        Me.EvledexColourPickerControl1.TabIndex = 0
        '
        'lblPreview
        '
        Me.lblPreview.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPreview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.ForeColor = System.Drawing.Color.White
        Me.lblPreview.Location = New System.Drawing.Point(0, 0)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(260, 16)
        Me.lblPreview.TabIndex = 4
        Me.lblPreview.Text = "Preview"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DrawingToolbar
        '
        Me.DrawingToolbar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DrawingToolbar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DrawingToolbar.Controls.Add(Me.RichTextBox1)
        Me.DrawingToolbar.Controls.Add(Me.DrawingToolbarTabControl)
        Me.DrawingToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.DrawingToolbar.Location = New System.Drawing.Point(0, 0)
        Me.DrawingToolbar.Name = "DrawingToolbar"
        Me.DrawingToolbar.Size = New System.Drawing.Size(1008, 153)
        Me.DrawingToolbar.TabIndex = 2
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(-114, 18)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(100, 96)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'DrawingToolbarTabControl
        '
        Me.DrawingToolbarTabControl.Controls.Add(Me.ToolsTabPage)
        Me.DrawingToolbarTabControl.Controls.Add(Me.CircuitToolbox)
        Me.DrawingToolbarTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DrawingToolbarTabControl.ItemSize = New System.Drawing.Size(120, 18)
        Me.DrawingToolbarTabControl.Location = New System.Drawing.Point(0, 0)
        Me.DrawingToolbarTabControl.Multiline = True
        Me.DrawingToolbarTabControl.Name = "DrawingToolbarTabControl"
        Me.DrawingToolbarTabControl.SelectedIndex = 0
        Me.DrawingToolbarTabControl.Size = New System.Drawing.Size(1006, 151)
        Me.DrawingToolbarTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.DrawingToolbarTabControl.TabIndex = 31
        '
        'ToolsTabPage
        '
        Me.ToolsTabPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ToolsTabPage.Controls.Add(Me.ToolsSplitContainer)
        Me.ToolsTabPage.Controls.Add(Me.AlphaSlider)
        Me.ToolsTabPage.Controls.Add(Me.BlueSlider)
        Me.ToolsTabPage.Controls.Add(Me.GreenSlider)
        Me.ToolsTabPage.Controls.Add(Me.RedSlider)
        Me.ToolsTabPage.Controls.Add(Me.chckJoinMode)
        Me.ToolsTabPage.Controls.Add(Me.chckAlphaMode)
        Me.ToolsTabPage.Controls.Add(Me.cmdSwitchColours)
        Me.ToolsTabPage.Controls.Add(Me.EvledexColourWheel1)
        Me.ToolsTabPage.Controls.Add(Me.ElipseWidth)
        Me.ToolsTabPage.Controls.Add(Me.Color2Display)
        Me.ToolsTabPage.Controls.Add(Me.Color1Display)
        Me.ToolsTabPage.Controls.Add(Me.bxTolerance)
        Me.ToolsTabPage.ForeColor = System.Drawing.Color.White
        Me.ToolsTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ToolsTabPage.Name = "ToolsTabPage"
        Me.ToolsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolsTabPage.Size = New System.Drawing.Size(998, 125)
        Me.ToolsTabPage.TabIndex = 0
        Me.ToolsTabPage.Text = "Tools"
        '
        'ToolsSplitContainer
        '
        Me.ToolsSplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolsSplitContainer.IsSplitterFixed = True
        Me.ToolsSplitContainer.Location = New System.Drawing.Point(125, 3)
        Me.ToolsSplitContainer.Name = "ToolsSplitContainer"
        '
        'ToolsSplitContainer.Panel1
        '
        Me.ToolsSplitContainer.Panel1.Controls.Add(Me.ModeSelectionTableLayout)
        '
        'ToolsSplitContainer.Panel2
        '
        Me.ToolsSplitContainer.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.ToolsSplitContainer.Panel2Collapsed = True
        Me.ToolsSplitContainer.Size = New System.Drawing.Size(203, 121)
        Me.ToolsSplitContainer.SplitterDistance = 82
        Me.ToolsSplitContainer.TabIndex = 54
        '
        'ModeSelectionTableLayout
        '
        Me.ModeSelectionTableLayout.ColumnCount = 6
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ModeSelectionTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ModeSelectionTableLayout.Controls.Add(Me.PencilModeCmd, 1, 1)
        Me.ModeSelectionTableLayout.Controls.Add(Me.ShapeModeCmd, 4, 3)
        Me.ModeSelectionTableLayout.Controls.Add(Me.ColourThiefModeCmd, 2, 1)
        Me.ModeSelectionTableLayout.Controls.Add(Me.SprayModeCmd, 1, 3)
        Me.ModeSelectionTableLayout.Controls.Add(Me.TextureModeCmd, 3, 3)
        Me.ModeSelectionTableLayout.Controls.Add(Me.HatchingModeCmd, 3, 1)
        Me.ModeSelectionTableLayout.Controls.Add(Me.TextModeCmd, 2, 3)
        Me.ModeSelectionTableLayout.Controls.Add(Me.BRDetectorCmd, 4, 2)
        Me.ModeSelectionTableLayout.Controls.Add(Me.PaintBrushModeCmd, 1, 2)
        Me.ModeSelectionTableLayout.Controls.Add(Me.EraserModeCmd, 4, 1)
        Me.ModeSelectionTableLayout.Controls.Add(Me.GradientModeCmd, 3, 2)
        Me.ModeSelectionTableLayout.Controls.Add(Me.SelectionModeCmd, 2, 2)
        Me.ModeSelectionTableLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModeSelectionTableLayout.Location = New System.Drawing.Point(0, 0)
        Me.ModeSelectionTableLayout.Name = "ModeSelectionTableLayout"
        Me.ModeSelectionTableLayout.RowCount = 5
        Me.ModeSelectionTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ModeSelectionTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ModeSelectionTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ModeSelectionTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ModeSelectionTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ModeSelectionTableLayout.Size = New System.Drawing.Size(201, 119)
        Me.ModeSelectionTableLayout.TabIndex = 30
        '
        'PencilModeCmd
        '
        Me.PencilModeCmd.BackColor = System.Drawing.Color.Black
        Me.PencilModeCmd.BackgroundImage = CType(resources.GetObject("PencilModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.PencilModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PencilModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PencilModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PencilModeCmd.Location = New System.Drawing.Point(3, 3)
        Me.PencilModeCmd.Name = "PencilModeCmd"
        Me.PencilModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.PencilModeCmd.TabIndex = 1
        Me.PencilModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PencilModeCmd.UseVisualStyleBackColor = False
        '
        'ShapeModeCmd
        '
        Me.ShapeModeCmd.BackColor = System.Drawing.Color.White
        Me.ShapeModeCmd.BackgroundImage = CType(resources.GetObject("ShapeModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.ShapeModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ShapeModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ShapeModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShapeModeCmd.Location = New System.Drawing.Point(153, 83)
        Me.ShapeModeCmd.Name = "ShapeModeCmd"
        Me.ShapeModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.ShapeModeCmd.TabIndex = 29
        Me.ShapeModeCmd.UseVisualStyleBackColor = False
        '
        'ColourThiefModeCmd
        '
        Me.ColourThiefModeCmd.BackColor = System.Drawing.Color.White
        Me.ColourThiefModeCmd.BackgroundImage = CType(resources.GetObject("ColourThiefModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.ColourThiefModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ColourThiefModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColourThiefModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColourThiefModeCmd.Location = New System.Drawing.Point(53, 3)
        Me.ColourThiefModeCmd.Name = "ColourThiefModeCmd"
        Me.ColourThiefModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.ColourThiefModeCmd.TabIndex = 4
        Me.ColourThiefModeCmd.UseVisualStyleBackColor = False
        '
        'SprayModeCmd
        '
        Me.SprayModeCmd.BackColor = System.Drawing.Color.Black
        Me.SprayModeCmd.BackgroundImage = CType(resources.GetObject("SprayModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.SprayModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SprayModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprayModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SprayModeCmd.Location = New System.Drawing.Point(3, 83)
        Me.SprayModeCmd.Name = "SprayModeCmd"
        Me.SprayModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.SprayModeCmd.TabIndex = 3
        Me.SprayModeCmd.UseVisualStyleBackColor = False
        '
        'TextureModeCmd
        '
        Me.TextureModeCmd.BackColor = System.Drawing.Color.White
        Me.TextureModeCmd.BackgroundImage = CType(resources.GetObject("TextureModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.TextureModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TextureModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextureModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TextureModeCmd.Location = New System.Drawing.Point(103, 83)
        Me.TextureModeCmd.Name = "TextureModeCmd"
        Me.TextureModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.TextureModeCmd.TabIndex = 8
        Me.TextureModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TextureModeCmd.UseVisualStyleBackColor = False
        '
        'HatchingModeCmd
        '
        Me.HatchingModeCmd.BackColor = System.Drawing.Color.White
        Me.HatchingModeCmd.BackgroundImage = CType(resources.GetObject("HatchingModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.HatchingModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HatchingModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HatchingModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HatchingModeCmd.Location = New System.Drawing.Point(103, 3)
        Me.HatchingModeCmd.Name = "HatchingModeCmd"
        Me.HatchingModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.HatchingModeCmd.TabIndex = 7
        Me.HatchingModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.HatchingModeCmd.UseVisualStyleBackColor = False
        '
        'TextModeCmd
        '
        Me.TextModeCmd.BackColor = System.Drawing.Color.White
        Me.TextModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TextModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TextModeCmd.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextModeCmd.ForeColor = System.Drawing.Color.Black
        Me.TextModeCmd.Location = New System.Drawing.Point(53, 83)
        Me.TextModeCmd.Name = "TextModeCmd"
        Me.TextModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.TextModeCmd.TabIndex = 6
        Me.TextModeCmd.Text = "T"
        Me.TextModeCmd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TextModeCmd.UseVisualStyleBackColor = False
        '
        'BRDetectorCmd
        '
        Me.BRDetectorCmd.BackColor = System.Drawing.Color.White
        Me.BRDetectorCmd.BackgroundImage = CType(resources.GetObject("BRDetectorCmd.BackgroundImage"), System.Drawing.Image)
        Me.BRDetectorCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BRDetectorCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BRDetectorCmd.Enabled = False
        Me.BRDetectorCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BRDetectorCmd.Location = New System.Drawing.Point(153, 43)
        Me.BRDetectorCmd.Name = "BRDetectorCmd"
        Me.BRDetectorCmd.Size = New System.Drawing.Size(44, 34)
        Me.BRDetectorCmd.TabIndex = 11
        Me.BRDetectorCmd.UseVisualStyleBackColor = False
        '
        'PaintBrushModeCmd
        '
        Me.PaintBrushModeCmd.BackColor = System.Drawing.Color.Black
        Me.PaintBrushModeCmd.BackgroundImage = CType(resources.GetObject("PaintBrushModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.PaintBrushModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PaintBrushModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintBrushModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PaintBrushModeCmd.Location = New System.Drawing.Point(3, 43)
        Me.PaintBrushModeCmd.Name = "PaintBrushModeCmd"
        Me.PaintBrushModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.PaintBrushModeCmd.TabIndex = 2
        Me.PaintBrushModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PaintBrushModeCmd.UseVisualStyleBackColor = False
        '
        'EraserModeCmd
        '
        Me.EraserModeCmd.BackColor = System.Drawing.Color.White
        Me.EraserModeCmd.BackgroundImage = CType(resources.GetObject("EraserModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.EraserModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EraserModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EraserModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EraserModeCmd.Location = New System.Drawing.Point(153, 3)
        Me.EraserModeCmd.Name = "EraserModeCmd"
        Me.EraserModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.EraserModeCmd.TabIndex = 10
        Me.EraserModeCmd.UseVisualStyleBackColor = False
        '
        'GradientModeCmd
        '
        Me.GradientModeCmd.BackColor = System.Drawing.Color.White
        Me.GradientModeCmd.BackgroundImage = CType(resources.GetObject("GradientModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.GradientModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GradientModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GradientModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GradientModeCmd.Location = New System.Drawing.Point(103, 43)
        Me.GradientModeCmd.Name = "GradientModeCmd"
        Me.GradientModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.GradientModeCmd.TabIndex = 9
        Me.GradientModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.GradientModeCmd.UseVisualStyleBackColor = False
        '
        'SelectionModeCmd
        '
        Me.SelectionModeCmd.BackColor = System.Drawing.Color.White
        Me.SelectionModeCmd.BackgroundImage = CType(resources.GetObject("SelectionModeCmd.BackgroundImage"), System.Drawing.Image)
        Me.SelectionModeCmd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SelectionModeCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectionModeCmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectionModeCmd.Location = New System.Drawing.Point(53, 43)
        Me.SelectionModeCmd.Name = "SelectionModeCmd"
        Me.SelectionModeCmd.Size = New System.Drawing.Size(44, 34)
        Me.SelectionModeCmd.TabIndex = 5
        Me.SelectionModeCmd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SelectionModeCmd.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdBackToTools, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(94, 98)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.ShapeTableLayoutPanel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(153, 92)
        Me.Panel1.TabIndex = 56
        '
        'ShapeTableLayoutPanel
        '
        Me.ShapeTableLayoutPanel.AutoSize = True
        Me.ShapeTableLayoutPanel.ColumnCount = 4
        Me.ShapeTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ShapeTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ShapeTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.ShapeTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdSquare, 1, 0)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdArrow, 2, 0)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdCircle, 1, 2)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdLine, 2, 2)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdTriangle, 1, 1)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdStar, 2, 1)
        Me.ShapeTableLayoutPanel.Controls.Add(Me.cmdCurve, 1, 3)
        Me.ShapeTableLayoutPanel.Location = New System.Drawing.Point(1, 2)
        Me.ShapeTableLayoutPanel.Name = "ShapeTableLayoutPanel"
        Me.ShapeTableLayoutPanel.RowCount = 4
        Me.ShapeTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ShapeTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ShapeTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ShapeTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ShapeTableLayoutPanel.Size = New System.Drawing.Size(132, 165)
        Me.ShapeTableLayoutPanel.TabIndex = 31
        '
        'cmdSquare
        '
        Me.cmdSquare.BackColor = System.Drawing.Color.White
        Me.cmdSquare.BackgroundImage = CType(resources.GetObject("cmdSquare.BackgroundImage"), System.Drawing.Image)
        Me.cmdSquare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSquare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSquare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSquare.Location = New System.Drawing.Point(19, 3)
        Me.cmdSquare.Name = "cmdSquare"
        Me.cmdSquare.Size = New System.Drawing.Size(44, 34)
        Me.cmdSquare.TabIndex = 1
        Me.cmdSquare.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSquare.UseVisualStyleBackColor = False
        '
        'cmdArrow
        '
        Me.cmdArrow.BackColor = System.Drawing.Color.White
        Me.cmdArrow.BackgroundImage = CType(resources.GetObject("cmdArrow.BackgroundImage"), System.Drawing.Image)
        Me.cmdArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdArrow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdArrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdArrow.Location = New System.Drawing.Point(69, 3)
        Me.cmdArrow.Name = "cmdArrow"
        Me.cmdArrow.Size = New System.Drawing.Size(44, 34)
        Me.cmdArrow.TabIndex = 4
        Me.cmdArrow.UseVisualStyleBackColor = False
        '
        'cmdCircle
        '
        Me.cmdCircle.BackColor = System.Drawing.Color.White
        Me.cmdCircle.BackgroundImage = CType(resources.GetObject("cmdCircle.BackgroundImage"), System.Drawing.Image)
        Me.cmdCircle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCircle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdCircle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCircle.Location = New System.Drawing.Point(19, 83)
        Me.cmdCircle.Name = "cmdCircle"
        Me.cmdCircle.Size = New System.Drawing.Size(44, 34)
        Me.cmdCircle.TabIndex = 3
        Me.cmdCircle.UseVisualStyleBackColor = False
        '
        'cmdLine
        '
        Me.cmdLine.BackColor = System.Drawing.Color.White
        Me.cmdLine.BackgroundImage = CType(resources.GetObject("cmdLine.BackgroundImage"), System.Drawing.Image)
        Me.cmdLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLine.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLine.ForeColor = System.Drawing.Color.Black
        Me.cmdLine.Location = New System.Drawing.Point(69, 83)
        Me.cmdLine.Name = "cmdLine"
        Me.cmdLine.Size = New System.Drawing.Size(44, 34)
        Me.cmdLine.TabIndex = 6
        Me.cmdLine.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdLine.UseVisualStyleBackColor = False
        '
        'cmdTriangle
        '
        Me.cmdTriangle.BackColor = System.Drawing.Color.White
        Me.cmdTriangle.BackgroundImage = CType(resources.GetObject("cmdTriangle.BackgroundImage"), System.Drawing.Image)
        Me.cmdTriangle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTriangle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdTriangle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTriangle.Location = New System.Drawing.Point(19, 43)
        Me.cmdTriangle.Name = "cmdTriangle"
        Me.cmdTriangle.Size = New System.Drawing.Size(44, 34)
        Me.cmdTriangle.TabIndex = 2
        Me.cmdTriangle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdTriangle.UseVisualStyleBackColor = False
        '
        'cmdStar
        '
        Me.cmdStar.BackColor = System.Drawing.Color.White
        Me.cmdStar.BackgroundImage = CType(resources.GetObject("cmdStar.BackgroundImage"), System.Drawing.Image)
        Me.cmdStar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdStar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdStar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStar.Location = New System.Drawing.Point(69, 43)
        Me.cmdStar.Name = "cmdStar"
        Me.cmdStar.Size = New System.Drawing.Size(44, 34)
        Me.cmdStar.TabIndex = 5
        Me.cmdStar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdStar.UseVisualStyleBackColor = False
        '
        'cmdCurve
        '
        Me.cmdCurve.BackColor = System.Drawing.Color.White
        Me.cmdCurve.BackgroundImage = CType(resources.GetObject("cmdCurve.BackgroundImage"), System.Drawing.Image)
        Me.cmdCurve.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCurve.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCurve.Location = New System.Drawing.Point(19, 123)
        Me.cmdCurve.Name = "cmdCurve"
        Me.cmdCurve.Size = New System.Drawing.Size(44, 34)
        Me.cmdCurve.TabIndex = 7
        Me.cmdCurve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCurve.UseVisualStyleBackColor = False
        '
        'cmdBackToTools
        '
        Me.cmdBackToTools.BackgroundImage = CType(resources.GetObject("cmdBackToTools.BackgroundImage"), System.Drawing.Image)
        Me.cmdBackToTools.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdBackToTools.FlatAppearance.BorderSize = 0
        Me.cmdBackToTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBackToTools.Location = New System.Drawing.Point(162, 3)
        Me.cmdBackToTools.Name = "cmdBackToTools"
        Me.cmdBackToTools.Size = New System.Drawing.Size(1, 34)
        Me.cmdBackToTools.TabIndex = 55
        Me.cmdBackToTools.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdBackToTools.UseVisualStyleBackColor = False
        '
        'AlphaSlider
        '
        Me.AlphaSlider.BackgroundImage = CType(resources.GetObject("AlphaSlider.BackgroundImage"), System.Drawing.Image)
        Me.AlphaSlider.ColorChoice = EvdeNia.BBCRGBSliderBoxControl.ColourType.Alpha
        Me.AlphaSlider.Location = New System.Drawing.Point(332, 85)
        Me.AlphaSlider.MainValue = 0
        Me.AlphaSlider.MaximumSize = New System.Drawing.Size(255, 17)
        Me.AlphaSlider.MinimumSize = New System.Drawing.Size(255, 17)
        Me.AlphaSlider.Name = "AlphaSlider"
        Me.AlphaSlider.Size = New System.Drawing.Size(255, 17)
        Me.AlphaSlider.TabIndex = 53
        '
        'BlueSlider
        '
        Me.BlueSlider.BackgroundImage = CType(resources.GetObject("BlueSlider.BackgroundImage"), System.Drawing.Image)
        Me.BlueSlider.ColorChoice = EvdeNia.BBCRGBSliderBoxControl.ColourType.Blue
        Me.BlueSlider.Location = New System.Drawing.Point(332, 62)
        Me.BlueSlider.MainValue = 0
        Me.BlueSlider.MaximumSize = New System.Drawing.Size(255, 17)
        Me.BlueSlider.MinimumSize = New System.Drawing.Size(255, 17)
        Me.BlueSlider.Name = "BlueSlider"
        Me.BlueSlider.Size = New System.Drawing.Size(255, 17)
        Me.BlueSlider.TabIndex = 52
        '
        'GreenSlider
        '
        Me.GreenSlider.BackgroundImage = CType(resources.GetObject("GreenSlider.BackgroundImage"), System.Drawing.Image)
        Me.GreenSlider.ColorChoice = EvdeNia.BBCRGBSliderBoxControl.ColourType.Green
        Me.GreenSlider.Location = New System.Drawing.Point(332, 43)
        Me.GreenSlider.MainValue = 0
        Me.GreenSlider.MaximumSize = New System.Drawing.Size(255, 17)
        Me.GreenSlider.MinimumSize = New System.Drawing.Size(255, 17)
        Me.GreenSlider.Name = "GreenSlider"
        Me.GreenSlider.Size = New System.Drawing.Size(255, 17)
        Me.GreenSlider.TabIndex = 51
        '
        'RedSlider
        '
        Me.RedSlider.BackgroundImage = CType(resources.GetObject("RedSlider.BackgroundImage"), System.Drawing.Image)
        Me.RedSlider.ColorChoice = EvdeNia.BBCRGBSliderBoxControl.ColourType.Red
        Me.RedSlider.Location = New System.Drawing.Point(332, 22)
        Me.RedSlider.MainValue = 0
        Me.RedSlider.MaximumSize = New System.Drawing.Size(255, 17)
        Me.RedSlider.MinimumSize = New System.Drawing.Size(255, 17)
        Me.RedSlider.Name = "RedSlider"
        Me.RedSlider.Size = New System.Drawing.Size(255, 17)
        Me.RedSlider.TabIndex = 50
        '
        'chckJoinMode
        '
        Me.chckJoinMode.AutoSize = True
        Me.chckJoinMode.Location = New System.Drawing.Point(873, 27)
        Me.chckJoinMode.Name = "chckJoinMode"
        Me.chckJoinMode.Size = New System.Drawing.Size(74, 17)
        Me.chckJoinMode.TabIndex = 49
        Me.chckJoinMode.Text = "Join brush"
        Me.chckJoinMode.UseVisualStyleBackColor = True
        '
        'chckAlphaMode
        '
        Me.chckAlphaMode.AutoSize = True
        Me.chckAlphaMode.Checked = True
        Me.chckAlphaMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chckAlphaMode.Location = New System.Drawing.Point(873, 6)
        Me.chckAlphaMode.Name = "chckAlphaMode"
        Me.chckAlphaMode.Size = New System.Drawing.Size(82, 17)
        Me.chckAlphaMode.TabIndex = 48
        Me.chckAlphaMode.Text = "Blend mode"
        Me.chckAlphaMode.UseVisualStyleBackColor = True
        '
        'cmdSwitchColours
        '
        Me.cmdSwitchColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSwitchColours.Image = CType(resources.GetObject("cmdSwitchColours.Image"), System.Drawing.Image)
        Me.cmdSwitchColours.Location = New System.Drawing.Point(658, 35)
        Me.cmdSwitchColours.Name = "cmdSwitchColours"
        Me.cmdSwitchColours.Size = New System.Drawing.Size(60, 55)
        Me.cmdSwitchColours.TabIndex = 47
        Me.cmdSwitchColours.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSwitchColours.UseVisualStyleBackColor = True
        '
        'EvledexColourWheel1
        '
        Me.EvledexColourWheel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexColourWheel1.Location = New System.Drawing.Point(-2, 0)
        Me.EvledexColourWheel1.Name = "EvledexColourWheel1"
        Me.EvledexColourWheel1.Size = New System.Drawing.Size(127, 126)
        Me.EvledexColourWheel1.TabIndex = 5
        '
        'ElipseWidth
        '
        Me.ElipseWidth.Location = New System.Drawing.Point(870, 74)
        Me.ElipseWidth.Maximum = 256
        Me.ElipseWidth.Name = "ElipseWidth"
        Me.ElipseWidth.Size = New System.Drawing.Size(85, 45)
        Me.ElipseWidth.SmallChange = 8
        Me.ElipseWidth.TabIndex = 46
        Me.ElipseWidth.TickFrequency = 32
        Me.ElipseWidth.Value = 20
        '
        'Color2Display
        '
        Me.Color2Display.BackColor = System.Drawing.Color.White
        Me.Color2Display.Location = New System.Drawing.Point(593, 64)
        Me.Color2Display.Name = "Color2Display"
        Me.Color2Display.Size = New System.Drawing.Size(58, 55)
        Me.Color2Display.TabIndex = 37
        Me.Color2Display.TabStop = False
        '
        'Color1Display
        '
        Me.Color1Display.BackColor = System.Drawing.Color.Black
        Me.Color1Display.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color1Display.Location = New System.Drawing.Point(593, 5)
        Me.Color1Display.Name = "Color1Display"
        Me.Color1Display.Size = New System.Drawing.Size(58, 55)
        Me.Color1Display.TabIndex = 36
        Me.Color1Display.TabStop = False
        '
        'bxTolerance
        '
        Me.bxTolerance.BackColor = System.Drawing.Color.Transparent
        Me.bxTolerance.Controls.Add(Me.ToleranceBarMain)
        Me.bxTolerance.Controls.Add(Me.lblHigh)
        Me.bxTolerance.Controls.Add(Me.HighToleranceLevel)
        Me.bxTolerance.Controls.Add(Me.lblLow)
        Me.bxTolerance.Controls.Add(Me.LowToleranceLevel)
        Me.bxTolerance.Location = New System.Drawing.Point(725, 3)
        Me.bxTolerance.Name = "bxTolerance"
        Me.bxTolerance.Size = New System.Drawing.Size(142, 116)
        Me.bxTolerance.TabIndex = 45
        Me.bxTolerance.TabStop = False
        '
        'ToleranceBarMain
        '
        Me.ToleranceBarMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ToleranceBarMain.Location = New System.Drawing.Point(46, 9)
        Me.ToleranceBarMain.Maximum = 128
        Me.ToleranceBarMain.Name = "ToleranceBarMain"
        Me.ToleranceBarMain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ToleranceBarMain.Size = New System.Drawing.Size(45, 105)
        Me.ToleranceBarMain.TabIndex = 46
        Me.ToleranceBarMain.TickFrequency = 10
        Me.ToleranceBarMain.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToleranceBarMain.Value = 64
        '
        'lblHigh
        '
        Me.lblHigh.AutoSize = True
        Me.lblHigh.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHigh.ForeColor = System.Drawing.Color.Red
        Me.lblHigh.Location = New System.Drawing.Point(6, 9)
        Me.lblHigh.Name = "lblHigh"
        Me.lblHigh.Size = New System.Drawing.Size(37, 16)
        Me.lblHigh.TabIndex = 44
        Me.lblHigh.Text = "High"
        '
        'HighToleranceLevel
        '
        Me.HighToleranceLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.HighToleranceLevel.Location = New System.Drawing.Point(9, 24)
        Me.HighToleranceLevel.Maximum = 128
        Me.HighToleranceLevel.Name = "HighToleranceLevel"
        Me.HighToleranceLevel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.HighToleranceLevel.Size = New System.Drawing.Size(45, 86)
        Me.HighToleranceLevel.TabIndex = 41
        Me.HighToleranceLevel.TickFrequency = 10
        Me.HighToleranceLevel.Value = 64
        '
        'lblLow
        '
        Me.lblLow.AutoSize = True
        Me.lblLow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLow.ForeColor = System.Drawing.Color.LawnGreen
        Me.lblLow.Location = New System.Drawing.Point(97, 9)
        Me.lblLow.Name = "lblLow"
        Me.lblLow.Size = New System.Drawing.Size(35, 16)
        Me.lblLow.TabIndex = 43
        Me.lblLow.Text = "Low"
        '
        'LowToleranceLevel
        '
        Me.LowToleranceLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LowToleranceLevel.Location = New System.Drawing.Point(94, 24)
        Me.LowToleranceLevel.Maximum = 128
        Me.LowToleranceLevel.Name = "LowToleranceLevel"
        Me.LowToleranceLevel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.LowToleranceLevel.Size = New System.Drawing.Size(45, 86)
        Me.LowToleranceLevel.TabIndex = 42
        Me.LowToleranceLevel.TickFrequency = 10
        Me.LowToleranceLevel.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.LowToleranceLevel.Value = 64
        '
        'CircuitToolbox
        '
        Me.CircuitToolbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.CircuitToolbox.Controls.Add(Me.GroupBox2)
        Me.CircuitToolbox.Controls.Add(Me.GroupBox1)
        Me.CircuitToolbox.Location = New System.Drawing.Point(4, 22)
        Me.CircuitToolbox.Name = "CircuitToolbox"
        Me.CircuitToolbox.Size = New System.Drawing.Size(998, 125)
        Me.CircuitToolbox.TabIndex = 1
        Me.CircuitToolbox.Text = "Circuits"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdACSupply)
        Me.GroupBox2.Controls.Add(Me.cmdAmmetre)
        Me.GroupBox2.Controls.Add(Me.cmdVoltmetre)
        Me.GroupBox2.Controls.Add(Me.cmdBattery)
        Me.GroupBox2.Controls.Add(Me.cmdVariableTransistor)
        Me.GroupBox2.Controls.Add(Me.cmdCapacitor)
        Me.GroupBox2.Controls.Add(Me.cmdTransistor)
        Me.GroupBox2.Controls.Add(Me.cmdCell)
        Me.GroupBox2.Controls.Add(Me.cmdThermistor)
        Me.GroupBox2.Controls.Add(Me.cmdDiode)
        Me.GroupBox2.Controls.Add(Me.cmdSwitch)
        Me.GroupBox2.Controls.Add(Me.cmdFuse)
        Me.GroupBox2.Controls.Add(Me.cmdResistor)
        Me.GroupBox2.Controls.Add(Me.cmdLamp)
        Me.GroupBox2.Controls.Add(Me.cmdMotor)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(89, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(909, 125)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'cmdACSupply
        '
        Me.cmdACSupply.BackgroundImage = CType(resources.GetObject("cmdACSupply.BackgroundImage"), System.Drawing.Image)
        Me.cmdACSupply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdACSupply.Location = New System.Drawing.Point(6, 17)
        Me.cmdACSupply.Name = "cmdACSupply"
        Me.cmdACSupply.Size = New System.Drawing.Size(50, 50)
        Me.cmdACSupply.TabIndex = 0
        Me.cmdACSupply.UseVisualStyleBackColor = True
        '
        'cmdAmmetre
        '
        Me.cmdAmmetre.BackgroundImage = CType(resources.GetObject("cmdAmmetre.BackgroundImage"), System.Drawing.Image)
        Me.cmdAmmetre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAmmetre.Location = New System.Drawing.Point(6, 69)
        Me.cmdAmmetre.Name = "cmdAmmetre"
        Me.cmdAmmetre.Size = New System.Drawing.Size(50, 50)
    End Sub

End Class
