<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXFileBrowser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXFileBrowser))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHiddenFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByCharacterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByExtensionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.NavBox = New EvdeNia.EVLEDEXAddressBox()
        Me.cmdUpFolder = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewPane = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lnkRemoveAllFiles = New System.Windows.Forms.LinkLabel()
        Me.PanelRight = New System.Windows.Forms.Panel()
        Me.PanelLeft = New System.Windows.Forms.Panel()
        Me.EvledexLargeButtonListView1 = New EvdeNia.EVLEDEXLargeButtonListView()
        Me.EvledexBottomBar1 = New EvdeNia.EVLEDEXBottomBar()
        Me.EvledexFileCollector1 = New EvdeNia.EVLEDEXFileCollector()
        Me.EvledexMetroUITopBar1 = New EvdeNia.EVLEDEXMetroUITopBar()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.EvledexLargeButtonListView1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(5, 32)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(982, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoToToolStripMenuItem, Me.ToolStripSeparator4, Me.AboutToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'GoToToolStripMenuItem
        '
        Me.GoToToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesktopToolStripMenuItem, Me.DocumentsToolStripMenuItem, Me.MusicToolStripMenuItem, Me.PicturesToolStripMenuItem, Me.ProgramFilesToolStripMenuItem})
        Me.GoToToolStripMenuItem.Image = CType(resources.GetObject("GoToToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoToToolStripMenuItem.Name = "GoToToolStripMenuItem"
        Me.GoToToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.GoToToolStripMenuItem.Text = "Go to"
        '
        'DesktopToolStripMenuItem
        '
        Me.DesktopToolStripMenuItem.Name = "DesktopToolStripMenuItem"
        Me.DesktopToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DesktopToolStripMenuItem.Text = "Desktop"
        '
        'DocumentsToolStripMenuItem
        '
        Me.DocumentsToolStripMenuItem.Name = "DocumentsToolStripMenuItem"
        Me.DocumentsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DocumentsToolStripMenuItem.Text = "Documents"
        '
        'MusicToolStripMenuItem
        '
        Me.MusicToolStripMenuItem.Name = "MusicToolStripMenuItem"
        Me.MusicToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.MusicToolStripMenuItem.Text = "Music"
        '
        'PicturesToolStripMenuItem
        '
        Me.PicturesToolStripMenuItem.Name = "PicturesToolStripMenuItem"
        Me.PicturesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PicturesToolStripMenuItem.Text = "Pictures"
        '
        'ProgramFilesToolStripMenuItem
        '
        Me.ProgramFilesToolStripMenuItem.Name = "ProgramFilesToolStripMenuItem"
        Me.ProgramFilesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ProgramFilesToolStripMenuItem.Text = "Program Files"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(113, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(113, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.EditToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowHiddenFilesToolStripMenuItem, Me.ToolStripSeparator5, Me.SetFilterToolStripMenuItem})
        Me.ViewToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ShowHiddenFilesToolStripMenuItem
        '
        Me.ShowHiddenFilesToolStripMenuItem.CheckOnClick = True
        Me.ShowHiddenFilesToolStripMenuItem.Image = CType(resources.GetObject("ShowHiddenFilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowHiddenFilesToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ShowHiddenFilesToolStripMenuItem.Name = "ShowHiddenFilesToolStripMenuItem"
        Me.ShowHiddenFilesToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ShowHiddenFilesToolStripMenuItem.Text = "Show hidden files"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(164, 6)
        '
        'SetFilterToolStripMenuItem
        '
        Me.SetFilterToolStripMenuItem.Image = CType(resources.GetObject("SetFilterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetFilterToolStripMenuItem.Name = "SetFilterToolStripMenuItem"
        Me.SetFilterToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SetFilterToolStripMenuItem.Text = "Set filter"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupingToolStripMenuItem, Me.ToolStripSeparator1, Me.UpFolderToolStripMenuItem})
        Me.ToolsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'GroupingToolStripMenuItem
        '
        Me.GroupingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupByCharacterToolStripMenuItem, Me.GroupByExtensionToolStripMenuItem, Me.NoneToolStripMenuItem})
        Me.GroupingToolStripMenuItem.Name = "GroupingToolStripMenuItem"
        Me.GroupingToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.GroupingToolStripMenuItem.Text = "Grouping"
        '
        'GroupByCharacterToolStripMenuItem
        '
        Me.GroupByCharacterToolStripMenuItem.Name = "GroupByCharacterToolStripMenuItem"
        Me.GroupByCharacterToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.GroupByCharacterToolStripMenuItem.Text = "Group by character"
        '
        'GroupByExtensionToolStripMenuItem
        '
        Me.GroupByExtensionToolStripMenuItem.Name = "GroupByExtensionToolStripMenuItem"
        Me.GroupByExtensionToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.GroupByExtensionToolStripMenuItem.Text = "Group by extension"
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.NoneToolStripMenuItem.Text = "None"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'UpFolderToolStripMenuItem
        '
        Me.UpFolderToolStripMenuItem.Image = CType(resources.GetObject("UpFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpFolderToolStripMenuItem.Name = "UpFolderToolStripMenuItem"
        Me.UpFolderToolStripMenuItem.ShortcutKeyDisplayString = "Alt+Left"
        Me.UpFolderToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.UpFolderToolStripMenuItem.Text = "Up folder"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.NavBox)
        Me.Panel1.Controls.Add(Me.cmdUpFolder)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(982, 25)
        Me.Panel1.TabIndex = 5
        '
        'NavBox
        '
        Me.NavBox.AddressLocation = ""
        Me.NavBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBox.ForeColor = System.Drawing.Color.White
        Me.NavBox.Location = New System.Drawing.Point(30, 0)
        Me.NavBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NavBox.Name = "NavBox"
        Me.NavBox.ShowAddressInput = True
        Me.NavBox.Size = New System.Drawing.Size(952, 25)
        Me.NavBox.TabIndex = 7
        '
        'cmdUpFolder
        '
        Me.cmdUpFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdUpFolder.Image = CType(resources.GetObject("cmdUpFolder.Image"), System.Drawing.Image)
        Me.cmdUpFolder.Location = New System.Drawing.Point(0, 0)
        Me.cmdUpFolder.Name = "cmdUpFolder"
        Me.cmdUpFolder.Size = New System.Drawing.Size(30, 25)
        Me.cmdUpFolder.TabIndex = 6
        Me.cmdUpFolder.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripSeparator3, Me.DeleteFileToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator6, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 126)
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(123, 6)
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Image = CType(resources.GetObject("DeleteFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.DeleteFileToolStripMenuItem.Text = "Delete file"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(123, 6)
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = CType(resources.GetObject("CopyToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = CType(resources.GetObject("PasteToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'PreviewPane
        '
        Me.PreviewPane.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.PreviewPane.Dock = System.Windows.Forms.DockStyle.Right
        Me.PreviewPane.ForeColor = System.Drawing.Color.White
        Me.PreviewPane.Location = New System.Drawing.Point(739, 81)
        Me.PreviewPane.Name = "PreviewPane"
        Me.PreviewPane.Size = New System.Drawing.Size(248, 507)
        Me.PreviewPane.TabIndex = 7
        Me.PreviewPane.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lnkRemoveAllFiles)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 461)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 44)
        Me.Panel2.TabIndex = 0
        '
        'lnkRemoveAllFiles
        '
        Me.lnkRemoveAllFiles.AutoSize = True
        Me.lnkRemoveAllFiles.Location = New System.Drawing.Point(6, 15)
        Me.lnkRemoveAllFiles.Name = "lnkRemoveAllFiles"
        Me.lnkRemoveAllFiles.Size = New System.Drawing.Size(65, 13)
        Me.lnkRemoveAllFiles.TabIndex = 0
        Me.lnkRemoveAllFiles.TabStop = True
        Me.lnkRemoveAllFiles.Text = "Clear all files"
        '
        'PanelRight
        '
        Me.PanelRight.BackColor = System.Drawing.Color.Black
        Me.PanelRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelRight.Location = New System.Drawing.Point(987, 32)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(5, 584)
        Me.PanelRight.TabIndex = 9
        '
        'PanelLeft
        '
        Me.PanelLeft.BackColor = System.Drawing.Color.Black
        Me.PanelLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLeft.Location = New System.Drawing.Point(0, 32)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(5, 584)
        Me.PanelLeft.TabIndex = 10
        '
        'EvledexLargeButtonListView1
        '
        Me.EvledexLargeButtonListView1.BackColor = System.Drawing.Color.White
        Me.EvledexLargeButtonListView1.BackgroundImage = CType(resources.GetObject("EvledexLargeButtonListView1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexLargeButtonListView1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexLargeButtonListView1.BasePanel = Me.Panel2
        Me.EvledexLargeButtonListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexLargeButtonListView1.Controls.Add(Me.Panel2)
        Me.EvledexLargeButtonListView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.EvledexLargeButtonListView1.FontDescription = Nothing
        Me.EvledexLargeButtonListView1.ImageSize = New System.Drawing.Size(52, 44)
        Me.EvledexLargeButtonListView1.ItemBack = System.Drawing.Color.White
        Me.EvledexLargeButtonListView1.ItemSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.EvledexLargeButtonListView1.Location = New System.Drawing.Point(5, 81)
        Me.EvledexLargeButtonListView1.Name = "EvledexLargeButtonListView1"
        Me.EvledexLargeButtonListView1.SelectionColour1 = System.Drawing.SystemColors.MenuHighlight
        Me.EvledexLargeButtonListView1.SelectionColour2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EvledexLargeButtonListView1.ShowDeleteButtonOnSelect = False
        Me.EvledexLargeButtonListView1.ShowTitleLabel = True
        Me.EvledexLargeButtonListView1.ShowTopButton = True
        Me.EvledexLargeButtonListView1.Size = New System.Drawing.Size(236, 507)
        Me.EvledexLargeButtonListView1.TabIndex = 4
        Me.EvledexLargeButtonListView1.TitleLabelFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexLargeButtonListView1.TitleLabelText = "Selected file list"
        Me.EvledexLargeButtonListView1.TopButtonImage = CType(resources.GetObject("EvledexLargeButtonListView1.TopButtonImage"), System.Drawing.Image)
        Me.EvledexLargeButtonListView1.UseInverseAdding = False
        Me.EvledexLargeButtonListView1.Visible = False
        '
        'EvledexBottomBar1
        '
        Me.EvledexBottomBar1.BackgroundImage = CType(resources.GetObject("EvledexBottomBar1.BackgroundImage"), System.Drawing.Image)
        Me.EvledexBottomBar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexBottomBar1.CopyrightLabelBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexBottomBar1.CopyrightText = "Rennerex's Business File Viewer for the Elements Office Ultra Suite Copyright 2011" & _
            " Rennerex's Business"
        Me.EvledexBottomBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EvledexBottomBar1.ForeColor = System.Drawing.Color.White
        Me.EvledexBottomBar1.LinkedForm = Nothing
        Me.EvledexBottomBar1.Location = New System.Drawing.Point(5, 588)
        Me.EvledexBottomBar1.Name = "EvledexBottomBar1"
        Me.EvledexBottomBar1.Recent1String = "Recent 1"
        Me.EvledexBottomBar1.Recent2String = "Recent 2"
        Me.EvledexBottomBar1.Recent3String = "Recent 3"
        Me.EvledexBottomBar1.Recent4String = "Recent 4"
        Me.EvledexBottomBar1.RotatingOrb = Nothing
        Me.EvledexBottomBar1.RotatingOrbBackColour = System.Drawing.Color.Transparent
        Me.EvledexBottomBar1.RotatingOrbBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EvledexBottomBar1.ShowCloseOnStartMenu = True
        Me.EvledexBottomBar1.ShowDocumentsOnStartMenu = True
        Me.EvledexBottomBar1.ShowOrb = False
        Me.EvledexBottomBar1.ShowProgramsOnStartMenu = False
        Me.EvledexBottomBar1.ShowSettingsOnStartMenu = True
        Me.EvledexBottomBar1.ShowStartMenu = False
        Me.EvledexBottomBar1.Size = New System.Drawing.Size(982, 28)
        Me.EvledexBottomBar1.TabIndex = 2
        Me.EvledexBottomBar1.UseHyperMode = False
        '
        'EvledexFileCollector1
        '
        Me.EvledexFileCollector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexFileCollector1.DoNotOpenDirectoriesFromBrowser = False
        Me.EvledexFileCollector1.Filters = CType(resources.GetObject("EvledexFileCollector1.Filters"), System.Collections.Generic.List(Of String))
        Me.EvledexFileCollector1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.EvledexFileCollector1.LargeImageList = Me.ImageList
        Me.EvledexFileCollector1.LinkedNavigationTextBox = Me.NavBox
        Me.EvledexFileCollector1.Location = New System.Drawing.Point(241, 81)
        Me.EvledexFileCollector1.Name = "EvledexFileCollector1"
        Me.EvledexFileCollector1.ShowHiddenFiles = False
        Me.EvledexFileCollector1.Size = New System.Drawing.Size(498, 507)
        Me.EvledexFileCollector1.SmallImageList = Me.ImageList
        Me.EvledexFileCollector1.StateImageList = Me.ImageList
        Me.EvledexFileCollector1.TabIndex = 11
        Me.EvledexFileCollector1.UseCompatibleStateImageBehavior = False
        Me.EvledexFileCollector1.View = System.Windows.Forms.View.Tile
        '
        'EvledexMetroUITopBar1
        '
        Me.EvledexMetroUITopBar1.BackColor = System.Drawing.Color.Black
        Me.EvledexMetroUITopBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvledexMetroUITopBar1.LinkedForm = Me
        Me.EvledexMetroUITopBar1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexMetroUITopBar1.Name = "EvledexMetroUITopBar1"
        Me.EvledexMetroUITopBar1.Size = New System.Drawing.Size(992, 32)
        Me.EvledexMetroUITopBar1.TabIndex = 12
        Me.EvledexMetroUITopBar1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.EvledexMetroUITopBar1.TitleText = ""
        Me.EvledexMetroUITopBar1.TopBarIcon = CType(resources.GetObject("EvledexMetroUITopBar1.TopBarIcon"), System.Drawing.Image)
        '
        'PRILANEXFileBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(992, 616)
        Me.Controls.Add(Me.EvledexFileCollector1)
        Me.Controls.Add(Me.EvledexLargeButtonListView1)
        Me.Controls.Add(Me.PreviewPane)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.EvledexBottomBar1)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelLeft)
        Me.Controls.Add(Me.EvledexMetroUITopBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "PRILANEXFileBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rennerex's Business File Viewer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.EvledexLargeButtonListView1.ResumeLayout(False)
        Me.EvledexLargeButtonListView1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvledexBottomBar1 As EVLEDEXBottomBar
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHiddenFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdUpFolder As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvledexLargeButtonListView1 As EVLEDEXLargeButtonListView
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewPane As System.Windows.Forms.Panel
    Friend WithEvents NavBox As EVLEDEXAddressBox
    Friend WithEvents DesktopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelRight As System.Windows.Forms.Panel
    Friend WithEvents PanelLeft As System.Windows.Forms.Panel
    Friend WithEvents GroupingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByExtensionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByCharacterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lnkRemoveAllFiles As System.Windows.Forms.LinkLabel
    Friend WithEvents EvledexFileCollector1 As EVLEDEXFileCollector
    Friend WithEvents EvledexMetroUITopBar1 As EVLEDEXMetroUITopBar
End Class
