<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXControlForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXControlForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MangoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefaultSoftwareColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetTopColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetBottomColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeCannotBeGlassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FusionscapesGoingGreentmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.BlackStyleTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueSweepTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreciousPurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlassStyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseThemeFromWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.NoThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecentThemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentTheme1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentTheme2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentTheme3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentTheme4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator81 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoreThemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdMaximize = New System.Windows.Forms.PictureBox()
        Me.cmdMinimize = New System.Windows.Forms.PictureBox()
        Me.cmdClose = New System.Windows.Forms.PictureBox()
        Me.cmdRestoreDown = New System.Windows.Forms.PictureBox()
        Me.cmdDockLeft = New System.Windows.Forms.PictureBox()
        Me.cmdDockRight = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.cmdMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRestoreDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDockLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDockRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StyleToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(284, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StyleToolStripMenuItem
        '
        Me.StyleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColoursToolStripMenuItem, Me.ThemesToolStripMenuItem})
        Me.StyleToolStripMenuItem.Image = CType(resources.GetObject("StyleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StyleToolStripMenuItem.Name = "StyleToolStripMenuItem"
        Me.StyleToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.StyleToolStripMenuItem.Text = "Style"
        '
        'ColoursToolStripMenuItem
        '
        Me.ColoursToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GreenToolStripMenuItem, Me.BlueToolStripMenuItem, Me.MagentaToolStripMenuItem, Me.MangoToolStripMenuItem, Me.RedToolStripMenuItem, Me.ToolStripSeparator1, Me.DefaultSoftwareColourToolStripMenuItem, Me.ToolStripSeparator5, Me.SetTopColourToolStripMenuItem, Me.SetBottomColourToolStripMenuItem, Me.ToolStripSeparator3, Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem, Me.ThemeCannotBeGlassToolStripMenuItem})
        Me.ColoursToolStripMenuItem.Name = "ColoursToolStripMenuItem"
        Me.ColoursToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ColoursToolStripMenuItem.Text = "Colours"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.Image = CType(resources.GetObject("GreenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.GreenToolStripMenuItem.Text = "Green on top and bottom"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Image = CType(resources.GetObject("BlueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.BlueToolStripMenuItem.Text = "Light Blue on top and bottom"
        '
        'MagentaToolStripMenuItem
        '
        Me.MagentaToolStripMenuItem.Image = CType(resources.GetObject("MagentaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MagentaToolStripMenuItem.Name = "MagentaToolStripMenuItem"
        Me.MagentaToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.MagentaToolStripMenuItem.Text = "Magenta on top and bottom"
        '
        'MangoToolStripMenuItem
        '
        Me.MangoToolStripMenuItem.Image = CType(resources.GetObject("MangoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MangoToolStripMenuItem.Name = "MangoToolStripMenuItem"
        Me.MangoToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.MangoToolStripMenuItem.Text = "Orange on top and bottom"
        '
        'RedToolStripMenuItem
        '
        Me.RedToolStripMenuItem.Image = CType(resources.GetObject("RedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.RedToolStripMenuItem.Text = "Red on top and bottom"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(296, 6)
        '
        'DefaultSoftwareColourToolStripMenuItem
        '
        Me.DefaultSoftwareColourToolStripMenuItem.Name = "DefaultSoftwareColourToolStripMenuItem"
        Me.DefaultSoftwareColourToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.DefaultSoftwareColourToolStripMenuItem.Text = "Default software colour"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(296, 6)
        '
        'SetTopColourToolStripMenuItem
        '
        Me.SetTopColourToolStripMenuItem.Image = CType(resources.GetObject("SetTopColourToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetTopColourToolStripMenuItem.Name = "SetTopColourToolStripMenuItem"
        Me.SetTopColourToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.SetTopColourToolStripMenuItem.Text = "Choose top colour"
        '
        'SetBottomColourToolStripMenuItem
        '
        Me.SetBottomColourToolStripMenuItem.Image = CType(resources.GetObject("SetBottomColourToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetBottomColourToolStripMenuItem.Name = "SetBottomColourToolStripMenuItem"
        Me.SetBottomColourToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.SetBottomColourToolStripMenuItem.Text = "Choose bottom colour"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(296, 6)
        '
        'UseThisColourOnAllSupportedSoftwareToolStripMenuItem
        '
        Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem.CheckOnClick = True
        Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Name = "UseThisColourOnAllSupportedSoftwareToolStripMenuItem"
        Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.UseThisColourOnAllSupportedSoftwareToolStripMenuItem.Text = "Use this colour on all supported software"
        '
        'ThemeCannotBeGlassToolStripMenuItem
        '
        Me.ThemeCannotBeGlassToolStripMenuItem.Enabled = False
        Me.ThemeCannotBeGlassToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThemeCannotBeGlassToolStripMenuItem.ForeColor = System.Drawing.Color.Gray
        Me.ThemeCannotBeGlassToolStripMenuItem.Name = "ThemeCannotBeGlassToolStripMenuItem"
        Me.ThemeCannotBeGlassToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.ThemeCannotBeGlassToolStripMenuItem.Text = "Theme cannot be glass with custom colours"
        Me.ThemeCannotBeGlassToolStripMenuItem.Visible = False
        '
        'ThemesToolStripMenuItem
        '
        Me.ThemesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FusionscapesGoingGreentmToolStripMenuItem, Me.ToolStripSeparator52, Me.BlackStyleTheme, Me.BlueSweepTheme, Me.PreciousPurpleToolStripMenuItem, Me.GlassStyleToolStripMenuItem, Me.UseThemeFromWebsiteToolStripMenuItem, Me.ToolStripSeparator4, Me.NoThemeToolStripMenuItem, Me.ToolStripSeparator53, Me.RecentThemesToolStripMenuItem, Me.ToolStripSeparator81, Me.MoreThemesToolStripMenuItem, Me.ToolStripSeparator2, Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem})
        Me.ThemesToolStripMenuItem.Name = "ThemesToolStripMenuItem"
        Me.ThemesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ThemesToolStripMenuItem.Text = "Themes"
        '
        'FusionscapesGoingGreentmToolStripMenuItem
        '
        Me.FusionscapesGoingGreentmToolStripMenuItem.Image = CType(resources.GetObject("FusionscapesGoingGreentmToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FusionscapesGoingGreentmToolStripMenuItem.Name = "FusionscapesGoingGreentmToolStripMenuItem"
        Me.FusionscapesGoingGreentmToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.FusionscapesGoingGreentmToolStripMenuItem.Text = "Elements Office Ultra Edition: Fusionscape's Going Green(tm)"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(393, 6)
        '
        'BlackStyleTheme
        '
        Me.BlackStyleTheme.Image = CType(resources.GetObject("BlackStyleTheme.Image"), System.Drawing.Image)
        Me.BlackStyleTheme.Name = "BlackStyleTheme"
        Me.BlackStyleTheme.Size = New System.Drawing.Size(396, 22)
        Me.BlackStyleTheme.Text = "Octagonal Office Black Edition: Black Style"
        '
        'BlueSweepTheme
        '
        Me.BlueSweepTheme.Image = CType(resources.GetObject("BlueSweepTheme.Image"), System.Drawing.Image)
        Me.BlueSweepTheme.Name = "BlueSweepTheme"
        Me.BlueSweepTheme.Size = New System.Drawing.Size(396, 22)
        Me.BlueSweepTheme.Text = "Octagonal Office Black Edition: Blue Sweep"
        '
        'PreciousPurpleToolStripMenuItem
        '
        Me.PreciousPurpleToolStripMenuItem.Image = CType(resources.GetObject("PreciousPurpleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PreciousPurpleToolStripMenuItem.Name = "PreciousPurpleToolStripMenuItem"
        Me.PreciousPurpleToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.PreciousPurpleToolStripMenuItem.Text = "Octagonal Office Black Edition: Precious Purple"
        '
        'GlassStyleToolStripMenuItem
        '
        Me.GlassStyleToolStripMenuItem.Image = CType(resources.GetObject("GlassStyleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GlassStyleToolStripMenuItem.Name = "GlassStyleToolStripMenuItem"
        Me.GlassStyleToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.GlassStyleToolStripMenuItem.Text = "Windows Vista and 7: Glass theme"
        '
        'UseThemeFromWebsiteToolStripMenuItem
        '
        Me.UseThemeFromWebsiteToolStripMenuItem.Image = CType(resources.GetObject("UseThemeFromWebsiteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UseThemeFromWebsiteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.UseThemeFromWebsiteToolStripMenuItem.Name = "UseThemeFromWebsiteToolStripMenuItem"
        Me.UseThemeFromWebsiteToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.UseThemeFromWebsiteToolStripMenuItem.Text = "Online theme"
        Me.UseThemeFromWebsiteToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(393, 6)
        '
        'NoThemeToolStripMenuItem
        '
        Me.NoThemeToolStripMenuItem.Image = CType(resources.GetObject("NoThemeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NoThemeToolStripMenuItem.Name = "NoThemeToolStripMenuItem"
        Me.NoThemeToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.NoThemeToolStripMenuItem.Text = "No theme"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(393, 6)
        '
        'RecentThemesToolStripMenuItem
        '
        Me.RecentThemesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentTheme1ToolStripMenuItem, Me.RecentTheme2ToolStripMenuItem, Me.RecentTheme3ToolStripMenuItem, Me.RecentTheme4ToolStripMenuItem})
        Me.RecentThemesToolStripMenuItem.Image = CType(resources.GetObject("RecentThemesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecentThemesToolStripMenuItem.Name = "RecentThemesToolStripMenuItem"
        Me.RecentThemesToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.RecentThemesToolStripMenuItem.Text = "Recent themes"
        '
        'RecentTheme1ToolStripMenuItem
        '
        Me.RecentTheme1ToolStripMenuItem.Image = CType(resources.GetObject("RecentTheme1ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecentTheme1ToolStripMenuItem.Name = "RecentTheme1ToolStripMenuItem"
        Me.RecentTheme1ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RecentTheme1ToolStripMenuItem.Text = "RecentTheme1"
        Me.RecentTheme1ToolStripMenuItem.Visible = False
        '
        'RecentTheme2ToolStripMenuItem
        '
        Me.RecentTheme2ToolStripMenuItem.Image = CType(resources.GetObject("RecentTheme2ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecentTheme2ToolStripMenuItem.Name = "RecentTheme2ToolStripMenuItem"
        Me.RecentTheme2ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RecentTheme2ToolStripMenuItem.Text = "RecentTheme2"
        Me.RecentTheme2ToolStripMenuItem.Visible = False
        '
        'RecentTheme3ToolStripMenuItem
        '
        Me.RecentTheme3ToolStripMenuItem.Image = CType(resources.GetObject("RecentTheme3ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecentTheme3ToolStripMenuItem.Name = "RecentTheme3ToolStripMenuItem"
        Me.RecentTheme3ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RecentTheme3ToolStripMenuItem.Text = "RecentTheme3"
        Me.RecentTheme3ToolStripMenuItem.Visible = False
        '
        'RecentTheme4ToolStripMenuItem
        '
        Me.RecentTheme4ToolStripMenuItem.Image = CType(resources.GetObject("RecentTheme4ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecentTheme4ToolStripMenuItem.Name = "RecentTheme4ToolStripMenuItem"
        Me.RecentTheme4ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RecentTheme4ToolStripMenuItem.Text = "RecentTheme4"
        Me.RecentTheme4ToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator81
        '
        Me.ToolStripSeparator81.Name = "ToolStripSeparator81"
        Me.ToolStripSeparator81.Size = New System.Drawing.Size(393, 6)
        '
        'MoreThemesToolStripMenuItem
        '
        Me.MoreThemesToolStripMenuItem.Image = CType(resources.GetObject("MoreThemesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoreThemesToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.MoreThemesToolStripMenuItem.Name = "MoreThemesToolStripMenuItem"
        Me.MoreThemesToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.MoreThemesToolStripMenuItem.Text = "More themes..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(393, 6)
        '
        'UseThisThemeOnAllSupportedSoftwareToolStripMenuItem
        '
        Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.CheckOnClick = True
        Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Name = "UseThisThemeOnAllSupportedSoftwareToolStripMenuItem"
        Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Size = New System.Drawing.Size(396, 22)
        Me.UseThisThemeOnAllSupportedSoftwareToolStripMenuItem.Text = "Use this theme on all supported software"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'cmdMaximize
        '
        Me.cmdMaximize.Image = CType(resources.GetObject("cmdMaximize.Image"), System.Drawing.Image)
        Me.cmdMaximize.Location = New System.Drawing.Point(12, 31)
        Me.cmdMaximize.Name = "cmdMaximize"
        Me.cmdMaximize.Size = New System.Drawing.Size(32, 32)
        Me.cmdMaximize.TabIndex = 1
        Me.cmdMaximize.TabStop = False
        '
        'cmdMinimize
        '
        Me.cmdMinimize.Image = CType(resources.GetObject("cmdMinimize.Image"), System.Drawing.Image)
        Me.cmdMinimize.Location = New System.Drawing.Point(50, 31)
        Me.cmdMinimize.Name = "cmdMinimize"
        Me.cmdMinimize.Size = New System.Drawing.Size(32, 32)
        Me.cmdMinimize.TabIndex = 2
        Me.cmdMinimize.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(126, 31)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(32, 32)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.TabStop = False
        '
        'cmdRestoreDown
        '
        Me.cmdRestoreDown.Image = CType(resources.GetObject("cmdRestoreDown.Image"), System.Drawing.Image)
        Me.cmdRestoreDown.Location = New System.Drawing.Point(88, 31)
        Me.cmdRestoreDown.Name = "cmdRestoreDown"
        Me.cmdRestoreDown.Size = New System.Drawing.Size(32, 32)
        Me.cmdRestoreDown.TabIndex = 4
        Me.cmdRestoreDown.TabStop = False
        '
        'cmdDockLeft
        '
        Me.cmdDockLeft.Image = CType(resources.GetObject("cmdDockLeft.Image"), System.Drawing.Image)
        Me.cmdDockLeft.Location = New System.Drawing.Point(12, 69)
        Me.cmdDockLeft.Name = "cmdDockLeft"
        Me.cmdDockLeft.Size = New System.Drawing.Size(16, 16)
        Me.cmdDockLeft.TabIndex = 5
        Me.cmdDockLeft.TabStop = False
        '
        'cmdDockRight
        '
        Me.cmdDockRight.Image = CType(resources.GetObject("cmdDockRight.Image"), System.Drawing.Image)
        Me.cmdDockRight.Location = New System.Drawing.Point(28, 69)
        Me.cmdDockRight.Name = "cmdDockRight"
        Me.cmdDockRight.Size = New System.Drawing.Size(16, 16)
        Me.cmdDockRight.TabIndex = 6
        Me.cmdDockRight.TabStop = False
        '
        'PRILANEXControlForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.cmdDockRight)
        Me.Controls.Add(Me.cmdDockLeft)
        Me.Controls.Add(Me.cmdRestoreDown)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdMinimize)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdMaximize)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "PRILANEXControlForm"
        Me.Text = "PRILANEXControlForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.cmdMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRestoreDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDockLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDockRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdMaximize As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMinimize As System.Windows.Forms.PictureBox
    Friend WithEvents cmdClose As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRestoreDown As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDockLeft As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDockRight As System.Windows.Forms.PictureBox
    Friend WithEvents ThemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FusionscapesGoingGreentmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BlackStyleTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueSweepTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreciousPurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UseThemeFromWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlassStyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentThemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentTheme1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentTheme2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentTheme3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentTheme4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator81 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoreThemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetTopColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetBottomColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MangoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UseThisThemeOnAllSupportedSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UseThisColourOnAllSupportedSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeCannotBeGlassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NoThemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultSoftwareColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
End Class
