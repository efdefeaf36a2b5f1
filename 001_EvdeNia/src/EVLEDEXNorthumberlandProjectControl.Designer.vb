<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXNorthumberlandProjectControl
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
        Me.MainMDITabControl = New EVLEDEXTabControlWithOrb()
        Me.SuspendLayout()
        '
        'MainMDITabControl
        '
        Me.MainMDITabControl.AddDefaultContextItemsAfter = False
        Me.MainMDITabControl.AddDefaultContextItemsBefore = False
        Me.MainMDITabControl.AddRecentAndFavouritesToMenu = False
        Me.MainMDITabControl.Alignment = EVLEDEXTabControlWithOrb.TabAlignment.Bottom
        Me.MainMDITabControl.BackColor = System.Drawing.SystemColors.Control
        Me.MainMDITabControl.DefaultOrbMenu = True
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
        Me.MainMDITabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainMDITabControl.MenuRenderer = Nothing
        Me.MainMDITabControl.Name = "MainMDITabControl"
        Me.MainMDITabControl.OrbGlowOnHover = True
        Me.MainMDITabControl.OrbImage = Global.EvdeNia.My.Resources.Resources.Folder
        Me.MainMDITabControl.OrbTooltip = ""
        Me.MainMDITabControl.OrbVisible = False
        Me.MainMDITabControl.OrbWidth = 28
        Me.MainMDITabControl.OverrideTheme = False
        Me.MainMDITabControl.PingSpeed = 1000.0!
        Me.MainMDITabControl.RegistryLocation = "Software\Rennerex's Business"
        Me.MainMDITabControl.ShowAddNewBrowserButton = False
        Me.MainMDITabControl.Size = New System.Drawing.Size(473, 380)
        Me.MainMDITabControl.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.MainMDITabControl.TabApplicationWebsite = Nothing
        Me.MainMDITabControl.TabBorderEnhanceWeight = EVLEDEXTabControlWithOrb.Weight.Medium
        Me.MainMDITabControl.TabCloseButtonImage = Nothing
        Me.MainMDITabControl.TabCloseButtonImageDisabled = Nothing
        Me.MainMDITabControl.TabCloseButtonImageHot = Nothing
        Me.MainMDITabControl.TabControlIcon = Nothing
        Me.MainMDITabControl.TabIconSize = New System.Drawing.Size(0, 0)
        Me.MainMDITabControl.TabIndex = 0
        Me.MainMDITabControl.TabMinimumWidth = 200
        Me.MainMDITabControl.TabPingColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MainMDITabControl.TabsDirection = EVLEDEXTabControlWithOrb.FlowDirection.LeftToRight
        Me.MainMDITabControl.TabSpecification = "Document"
        Me.MainMDITabControl.Theme = EVLEDEXTabControlWithOrb.ThemeType.GoingGreenTheme
        Me.MainMDITabControl.ThemeCustomFilename = Nothing
        Me.MainMDITabControl.TopSeparator = False
        Me.MainMDITabControl.UseCircularOrb = True
        Me.MainMDITabControl.UseCustomColours = False
        Me.MainMDITabControl.UseDragOnBar = False
        Me.MainMDITabControl.UseGenericBBTheme = False
        Me.MainMDITabControl.UseInvertColourOnDropDownButtonOnGlassTheme = False
        Me.MainMDITabControl.UseThemes = False
        Me.MainMDITabControl.WebsiteForThemeDownload = "http://www.themes.example/Business/Theme.bbt"
        '
        'EVLEDEXNorthumberlandProjectControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MainMDITabControl)
        Me.Name = "EVLEDEXNorthumberlandProjectControl"
        Me.Size = New System.Drawing.Size(473, 380)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainMDITabControl As EVLEDEXTabControlWithOrb

End Class
