<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSlideAwayUltraControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXSlideAwayUltraControl))
        Me.SlideContainerPanel = New System.Windows.Forms.Panel
        Me.MainMDITabControl = New EvdeNia.EVLEDEXTabControlWithOrb
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MainTreeView = New System.Windows.Forms.TreeView
        Me.SlideContainerPanel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SlideContainerPanel
        '
        Me.SlideContainerPanel.AutoScroll = True
        Me.SlideContainerPanel.Controls.Add(Me.MainMDITabControl)
        Me.SlideContainerPanel.Controls.Add(Me.ToolStrip1)
        Me.SlideContainerPanel.Controls.Add(Me.MainTreeView)
        Me.SlideContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlideContainerPanel.Location = New System.Drawing.Point(0, 0)
        Me.SlideContainerPanel.Name = "SlideContainerPanel"
        Me.SlideContainerPanel.Size = New System.Drawing.Size(1096, 576)
        Me.SlideContainerPanel.TabIndex = 2
        '
        'MainMDITabControl
        '
        Me.MainMDITabControl.AddDefaultContextItemsAfter = False
        Me.MainMDITabControl.AddDefaultContextItemsBefore = False
        Me.MainMDITabControl.AddRecentAndFavouritesToMenu = False
        Me.MainMDITabControl.Alignment = EvdeNia.EVLEDEXTabControlWithOrb.TabAlignment.Top
        Me.MainMDITabControl.DefaultOrbMenu = False
        Me.MainMDITabControl.DefaultSoftwareColour = System.Drawing.Color.White
        Me.MainMDITabControl.DelayDrag = True
        Me.MainMDITabControl.DeleteTabsMode = False
        Me.MainMDITabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainMDITabControl.DropDownFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.MainMDITabControl.DropDownItemList = Nothing
        Me.MainMDITabControl.FontBoldOnSelect = False
        Me.MainMDITabControl.LeftOffset = 3
        Me.MainMDITabControl.LinkedEVLEDEXBottomBar = Nothing
        Me.MainMDITabControl.LinkedEVLEDEXTopBar = Nothing
        Me.MainMDITabControl.LinkedForm = Nothing
        Me.MainMDITabControl.LinkedGlassControl1 = Nothing
        Me.MainMDITabControl.LinkedTopBar = Nothing
        Me.MainMDITabControl.Location = New System.Drawing.Point(251, 25)
        Me.MainMDITabControl.MenuRenderer = Nothing
        Me.MainMDITabControl.Name = "MainMDITabControl"
        Me.MainMDITabControl.OrbGlowOnHover = True
        Me.MainMDITabControl.OrbImage = CType(resources.GetObject("MainMDITabControl.OrbImage"), System.Drawing.Image)
        Me.MainMDITabControl.OrbTooltip = "Click this button to get started"
        Me.MainMDITabControl.OrbVisible = True
        Me.MainMDITabControl.OrbWidth = 28
        Me.MainMDITabControl.OverrideTheme = False
        Me.MainMDITabControl.PingSpeed = 500.0!
        Me.MainMDITabControl.RegistryLocation = "Software\Rennerex's Business"
        Me.MainMDITabControl.SetBackLowColorWithTheme = True
        Me.MainMDITabControl.ShowAddNewBrowserButton = False
        Me.MainMDITabControl.Size = New System.Drawing.Size(845, 551)
        Me.MainMDITabControl.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.MainMDITabControl.TabApplicationWebsite = Nothing
        Me.MainMDITabControl.TabBackHighAlpha = 0
        Me.MainMDITabControl.TabBorderEnhanceWeight = EvdeNia.EVLEDEXTabControlWithOrb.Weight.Two
        Me.MainMDITabControl.TabCloseButtonImage = Nothing
        Me.MainMDITabControl.TabCloseButtonImageDisabled = Nothing
        Me.MainMDITabControl.TabCloseButtonImageHot = Nothing
        Me.MainMDITabControl.TabControlIcon = Nothing
        Me.MainMDITabControl.TabIconSize = New System.Drawing.Size(0, 0)
        Me.MainMDITabControl.TabIndex = 2
        Me.MainMDITabControl.TabMinimumWidth = 200
        Me.MainMDITabControl.TabPingColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MainMDITabControl.TabsDirection = EvdeNia.EVLEDEXTabControlWithOrb.FlowDirection.LeftToRight
        Me.MainMDITabControl.TabSpecification = "Document"
        Me.MainMDITabControl.Theme = EvdeNia.EVLEDEXTabControlWithOrb.ThemeType.Current
        Me.MainMDITabControl.ThemeCustomFilename = ""
        Me.MainMDITabControl.UseCircularOrb = True
        Me.MainMDITabControl.UseCustomColours = True
        Me.MainMDITabControl.UseDragOnBar = False
        Me.MainMDITabControl.UseGenericBBTheme = False
        Me.MainMDITabControl.UseInvertColourOnDropDownButtonOnGlassTheme = False
        Me.MainMDITabControl.UseThemes = True
        Me.MainMDITabControl.WebsiteForThemeDownload = "http://www.slideaway-themes.example/Business/Software/Files/Theme.bbt"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(251, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(845, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.BackColor = System.Drawing.SystemColors.Control
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MainTreeView
        '
        Me.MainTreeView.Dock = System.Windows.Forms.DockStyle.Left
        Me.MainTreeView.Location = New System.Drawing.Point(0, 0)
        Me.MainTreeView.Name = "MainTreeView"
        Me.MainTreeView.Size = New System.Drawing.Size(251, 576)
        Me.MainTreeView.TabIndex = 3
        '
        'EVLEDEXSlideAwayUltraControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.SlideContainerPanel)
        Me.Name = "EVLEDEXSlideAwayUltraControl"
        Me.Size = New System.Drawing.Size(1096, 576)
        Me.SlideContainerPanel.ResumeLayout(False)
        Me.SlideContainerPanel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SlideContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainMDITabControl As EvdeNia.EVLEDEXTabControlWithOrb
    Friend WithEvents MainTreeView As System.Windows.Forms.TreeView

End Class
