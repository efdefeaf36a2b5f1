Partial Class EVLEDEXOnScreenKeyboard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXOnScreenKeyboard))
        Me.cmdQ = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DefaultThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RedThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagentaThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RedAndBlackThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenAndBlackThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueAndBlackThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeAndBlackThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagentaAndBlackThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdW = New System.Windows.Forms.Button()
        Me.cmdE = New System.Windows.Forms.Button()
        Me.cmdR = New System.Windows.Forms.Button()
        Me.cmdT = New System.Windows.Forms.Button()
        Me.cmdY = New System.Windows.Forms.Button()
        Me.cmdU = New System.Windows.Forms.Button()
        Me.cmdI = New System.Windows.Forms.Button()
        Me.cmdO = New System.Windows.Forms.Button()
        Me.cmdP = New System.Windows.Forms.Button()
        Me.cmdA = New System.Windows.Forms.Button()
        Me.cmdS = New System.Windows.Forms.Button()
        Me.cmdD = New System.Windows.Forms.Button()
        Me.cmdF = New System.Windows.Forms.Button()
        Me.cmdG = New System.Windows.Forms.Button()
        Me.cmdH = New System.Windows.Forms.Button()
        Me.cmdJ = New System.Windows.Forms.Button()
        Me.cmdK = New System.Windows.Forms.Button()
        Me.cmdL = New System.Windows.Forms.Button()
        Me.cmdBackSpace = New System.Windows.Forms.Button()
        Me.cmdApostropheAt = New System.Windows.Forms.Button()
        Me.cmdEnter = New System.Windows.Forms.Button()
        Me.cmdShift = New System.Windows.Forms.Button()
        Me.cmdZ = New System.Windows.Forms.Button()
        Me.cmdX = New System.Windows.Forms.Button()
        Me.cmdC = New System.Windows.Forms.Button()
        Me.cmdV = New System.Windows.Forms.Button()
        Me.cmdB = New System.Windows.Forms.Button()
        Me.cmdN = New System.Windows.Forms.Button()
        Me.cmdM = New System.Windows.Forms.Button()
        Me.cmdCommaLessThan = New System.Windows.Forms.Button()
        Me.cmdFullStopGreaterThan = New System.Windows.Forms.Button()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdShift2 = New System.Windows.Forms.Button()
        Me.storeCurrentWindow = New System.Windows.Forms.Timer(Me.components)
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ZXCVBNM = New System.Windows.Forms.TableLayoutPanel()
        Me.QWERTYUIOP = New System.Windows.Forms.TableLayoutPanel()
        Me.ASDFGHJKL = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdCtrl = New System.Windows.Forms.Button()
        Me.cmdSymbolsAndNumbers = New System.Windows.Forms.Button()
        Me.cmdSmilies = New System.Windows.Forms.Button()
        Me.cmdSpace = New System.Windows.Forms.Button()
        Me.cmdRight = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.cmdLeft = New System.Windows.Forms.Button()
        Me.cmdHide = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdDock = New System.Windows.Forms.Button()
        Me.cmdF1 = New System.Windows.Forms.Button()
        Me.cmdF2 = New System.Windows.Forms.Button()
        Me.cmdF3 = New System.Windows.Forms.Button()
        Me.cmdF4 = New System.Windows.Forms.Button()
        Me.cmdF5 = New System.Windows.Forms.Button()
        Me.cmdF6 = New System.Windows.Forms.Button()
        Me.cmdF7 = New System.Windows.Forms.Button()
        Me.cmdF8 = New System.Windows.Forms.Button()
        Me.cmdF9 = New System.Windows.Forms.Button()
        Me.cmdF10 = New System.Windows.Forms.Button()
        Me.cmdLock = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.repeatTimer = New System.Windows.Forms.Timer(Me.components)
        Me.keepRepeating = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.ZXCVBNM.SuspendLayout()
        Me.QWERTYUIOP.SuspendLayout()
        Me.ASDFGHJKL.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdQ
        '
        Me.cmdQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdQ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdQ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdQ.FlatAppearance.BorderSize = 0
        Me.cmdQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQ.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQ.ForeColor = System.Drawing.Color.White
        Me.cmdQ.Location = New System.Drawing.Point(3, 3)
        Me.cmdQ.Name = "cmdQ"
        Me.cmdQ.Size = New System.Drawing.Size(88, 58)
        Me.cmdQ.TabIndex = 0
        Me.cmdQ.Text = "q"
        Me.cmdQ.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultThemeToolStripMenuItem, Me.ToolStripSeparator2, Me.RedThemeToolStripMenuItem, Me.GreenThemeToolStripMenuItem, Me.BlueThemeToolStripMenuItem, Me.OrangeThemeToolStripMenuItem, Me.MagentaThemeToolStripMenuItem, Me.ToolStripSeparator1, Me.RedAndBlackThemeToolStripMenuItem, Me.GreenAndBlackThemeToolStripMenuItem, Me.BlueAndBlackThemeToolStripMenuItem, Me.OrangeAndBlackThemeToolStripMenuItem, Me.MagentaAndBlackThemeToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(213, 280)
        '
        'DefaultThemeToolStripMenuItem
        '
        Me.DefaultThemeToolStripMenuItem.Name = "DefaultThemeToolStripMenuItem"
        Me.DefaultThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.DefaultThemeToolStripMenuItem.Text = "Default theme"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(209, 6)
        '
        'RedThemeToolStripMenuItem
        '
        Me.RedThemeToolStripMenuItem.Name = "RedThemeToolStripMenuItem"
        Me.RedThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.RedThemeToolStripMenuItem.Text = "Red theme"
        '
        'GreenThemeToolStripMenuItem
        '
        Me.GreenThemeToolStripMenuItem.Name = "GreenThemeToolStripMenuItem"
        Me.GreenThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.GreenThemeToolStripMenuItem.Text = "Green theme"
        '
        'BlueThemeToolStripMenuItem
        '
        Me.BlueThemeToolStripMenuItem.Name = "BlueThemeToolStripMenuItem"
        Me.BlueThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BlueThemeToolStripMenuItem.Text = "Blue theme"
        '
        'OrangeThemeToolStripMenuItem
        '
        Me.OrangeThemeToolStripMenuItem.Name = "OrangeThemeToolStripMenuItem"
        Me.OrangeThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.OrangeThemeToolStripMenuItem.Text = "Orange theme"
        '
        'MagentaThemeToolStripMenuItem
        '
        Me.MagentaThemeToolStripMenuItem.Name = "MagentaThemeToolStripMenuItem"
        Me.MagentaThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MagentaThemeToolStripMenuItem.Text = "Magenta theme"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'RedAndBlackThemeToolStripMenuItem
        '
        Me.RedAndBlackThemeToolStripMenuItem.Name = "RedAndBlackThemeToolStripMenuItem"
        Me.RedAndBlackThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.RedAndBlackThemeToolStripMenuItem.Text = "Red and black theme"
        '
        'GreenAndBlackThemeToolStripMenuItem
        '
        Me.GreenAndBlackThemeToolStripMenuItem.Name = "GreenAndBlackThemeToolStripMenuItem"
        Me.GreenAndBlackThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.GreenAndBlackThemeToolStripMenuItem.Text = "Green and black theme"
        '
        'BlueAndBlackThemeToolStripMenuItem
        '
        Me.BlueAndBlackThemeToolStripMenuItem.Name = "BlueAndBlackThemeToolStripMenuItem"
        Me.BlueAndBlackThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BlueAndBlackThemeToolStripMenuItem.Text = "Blue and black theme"
        '
        'OrangeAndBlackThemeToolStripMenuItem
        '
        Me.OrangeAndBlackThemeToolStripMenuItem.Name = "OrangeAndBlackThemeToolStripMenuItem"
        Me.OrangeAndBlackThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.OrangeAndBlackThemeToolStripMenuItem.Text = "Orange and black theme"
        '
        'MagentaAndBlackThemeToolStripMenuItem
        '
        Me.MagentaAndBlackThemeToolStripMenuItem.Name = "MagentaAndBlackThemeToolStripMenuItem"
        Me.MagentaAndBlackThemeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MagentaAndBlackThemeToolStripMenuItem.Text = "Magenta and black theme"
        '
        'cmdW
        '
        Me.cmdW.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdW.FlatAppearance.BorderSize = 0
        Me.cmdW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdW.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdW.ForeColor = System.Drawing.Color.White
        Me.cmdW.Location = New System.Drawing.Point(102, 3)
        Me.cmdW.Name = "cmdW"
        Me.cmdW.Size = New System.Drawing.Size(88, 58)
        Me.cmdW.TabIndex = 1
        Me.cmdW.Text = "w"
        Me.cmdW.UseVisualStyleBackColor = False
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdE.FlatAppearance.BorderSize = 0
        Me.cmdE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdE.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdE.ForeColor = System.Drawing.Color.White
        Me.cmdE.Location = New System.Drawing.Point(201, 3)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(88, 58)
        Me.cmdE.TabIndex = 2
        Me.cmdE.Text = "e"
        Me.cmdE.UseVisualStyleBackColor = False
        '
        'cmdR
        '
        Me.cmdR.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdR.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdR.FlatAppearance.BorderSize = 0
        Me.cmdR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdR.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdR.ForeColor = System.Drawing.Color.White
        Me.cmdR.Location = New System.Drawing.Point(300, 3)
        Me.cmdR.Name = "cmdR"
        Me.cmdR.Size = New System.Drawing.Size(88, 58)
        Me.cmdR.TabIndex = 3
        Me.cmdR.Text = "r"
        Me.cmdR.UseVisualStyleBackColor = False
        '
        'cmdT
        '
        Me.cmdT.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdT.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdT.FlatAppearance.BorderSize = 0
        Me.cmdT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdT.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdT.ForeColor = System.Drawing.Color.White
        Me.cmdT.Location = New System.Drawing.Point(399, 3)
        Me.cmdT.Name = "cmdT"
        Me.cmdT.Size = New System.Drawing.Size(88, 58)
        Me.cmdT.TabIndex = 4
        Me.cmdT.Text = "t"
        Me.cmdT.UseVisualStyleBackColor = False
        '
        'cmdY
        '
        Me.cmdY.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdY.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdY.FlatAppearance.BorderSize = 0
        Me.cmdY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdY.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdY.ForeColor = System.Drawing.Color.White
        Me.cmdY.Location = New System.Drawing.Point(498, 3)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(88, 58)
        Me.cmdY.TabIndex = 5
        Me.cmdY.Text = "y"
        Me.cmdY.UseVisualStyleBackColor = False
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdU.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdU.FlatAppearance.BorderSize = 0
        Me.cmdU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdU.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdU.ForeColor = System.Drawing.Color.White
        Me.cmdU.Location = New System.Drawing.Point(597, 3)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(88, 58)
        Me.cmdU.TabIndex = 6
        Me.cmdU.Text = "u"
        Me.cmdU.UseVisualStyleBackColor = False
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdI.FlatAppearance.BorderSize = 0
        Me.cmdI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdI.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdI.ForeColor = System.Drawing.Color.White
        Me.cmdI.Location = New System.Drawing.Point(696, 3)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(88, 58)
        Me.cmdI.TabIndex = 7
        Me.cmdI.Text = "i"
        Me.cmdI.UseVisualStyleBackColor = False
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdO.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdO.FlatAppearance.BorderSize = 0
        Me.cmdO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdO.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdO.ForeColor = System.Drawing.Color.White
        Me.cmdO.Location = New System.Drawing.Point(795, 3)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(88, 58)
        Me.cmdO.TabIndex = 8
        Me.cmdO.Text = "o"
        Me.cmdO.UseVisualStyleBackColor = False
        '
        'cmdP
        '
        Me.cmdP.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdP.FlatAppearance.BorderSize = 0
        Me.cmdP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdP.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP.ForeColor = System.Drawing.Color.White
        Me.cmdP.Location = New System.Drawing.Point(894, 3)
        Me.cmdP.Name = "cmdP"
        Me.cmdP.Size = New System.Drawing.Size(88, 58)
        Me.cmdP.TabIndex = 9
        Me.cmdP.Text = "p"
        Me.cmdP.UseVisualStyleBackColor = False
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdA.FlatAppearance.BorderSize = 0
        Me.cmdA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdA.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdA.ForeColor = System.Drawing.Color.White
        Me.cmdA.Location = New System.Drawing.Point(33, 3)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(85, 58)
        Me.cmdA.TabIndex = 0
        Me.cmdA.Text = "a"
        Me.cmdA.UseVisualStyleBackColor = False
        '
        'cmdS
        '
        Me.cmdS.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdS.FlatAppearance.BorderSize = 0
        Me.cmdS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdS.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdS.ForeColor = System.Drawing.Color.White
        Me.cmdS.Location = New System.Drawing.Point(129, 3)
        Me.cmdS.Name = "cmdS"
        Me.cmdS.Size = New System.Drawing.Size(85, 58)
        Me.cmdS.TabIndex = 1
        Me.cmdS.Text = "s"
        Me.cmdS.UseVisualStyleBackColor = False
        '
        'cmdD
        '
        Me.cmdD.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdD.FlatAppearance.BorderSize = 0
        Me.cmdD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdD.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdD.ForeColor = System.Drawing.Color.White
        Me.cmdD.Location = New System.Drawing.Point(225, 3)
        Me.cmdD.Name = "cmdD"
        Me.cmdD.Size = New System.Drawing.Size(85, 58)
        Me.cmdD.TabIndex = 2
        Me.cmdD.Text = "d"
        Me.cmdD.UseVisualStyleBackColor = False
        '
        'cmdF
        '
        Me.cmdF.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF.FlatAppearance.BorderSize = 0
        Me.cmdF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF.ForeColor = System.Drawing.Color.White
        Me.cmdF.Location = New System.Drawing.Point(321, 3)
        Me.cmdF.Name = "cmdF"
        Me.cmdF.Size = New System.Drawing.Size(85, 58)
        Me.cmdF.TabIndex = 3
        Me.cmdF.Text = "f"
        Me.cmdF.UseVisualStyleBackColor = False
        '
        'cmdG
        '
        Me.cmdG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdG.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdG.FlatAppearance.BorderSize = 0
        Me.cmdG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdG.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdG.ForeColor = System.Drawing.Color.White
        Me.cmdG.Location = New System.Drawing.Point(417, 3)
        Me.cmdG.Name = "cmdG"
        Me.cmdG.Size = New System.Drawing.Size(85, 58)
        Me.cmdG.TabIndex = 4
        Me.cmdG.Text = "g"
        Me.cmdG.UseVisualStyleBackColor = False
        '
        'cmdH
        '
        Me.cmdH.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdH.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdH.FlatAppearance.BorderSize = 0
        Me.cmdH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdH.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdH.ForeColor = System.Drawing.Color.White
        Me.cmdH.Location = New System.Drawing.Point(513, 3)
        Me.cmdH.Name = "cmdH"
        Me.cmdH.Size = New System.Drawing.Size(85, 58)
        Me.cmdH.TabIndex = 5
        Me.cmdH.Text = "h"
        Me.cmdH.UseVisualStyleBackColor = False
        '
        'cmdJ
        '
        Me.cmdJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdJ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdJ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdJ.FlatAppearance.BorderSize = 0
        Me.cmdJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdJ.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJ.ForeColor = System.Drawing.Color.White
        Me.cmdJ.Location = New System.Drawing.Point(609, 3)
        Me.cmdJ.Name = "cmdJ"
        Me.cmdJ.Size = New System.Drawing.Size(85, 58)
        Me.cmdJ.TabIndex = 6
        Me.cmdJ.Text = "j"
        Me.cmdJ.UseVisualStyleBackColor = False
        '
        'cmdK
        '
        Me.cmdK.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdK.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdK.FlatAppearance.BorderSize = 0
        Me.cmdK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdK.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdK.ForeColor = System.Drawing.Color.White
        Me.cmdK.Location = New System.Drawing.Point(705, 3)
        Me.cmdK.Name = "cmdK"
        Me.cmdK.Size = New System.Drawing.Size(85, 58)
        Me.cmdK.TabIndex = 7
        Me.cmdK.Text = "k"
        Me.cmdK.UseVisualStyleBackColor = False
        '
        'cmdL
        '
        Me.cmdL.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdL.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdL.FlatAppearance.BorderSize = 0
        Me.cmdL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdL.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdL.ForeColor = System.Drawing.Color.White
        Me.cmdL.Location = New System.Drawing.Point(801, 3)
        Me.cmdL.Name = "cmdL"
        Me.cmdL.Size = New System.Drawing.Size(85, 58)
        Me.cmdL.TabIndex = 8
        Me.cmdL.Text = "l"
        Me.cmdL.UseVisualStyleBackColor = False
        '
        'cmdBackSpace
        '
        Me.cmdBackSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdBackSpace.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdBackSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdBackSpace.FlatAppearance.BorderSize = 0
        Me.cmdBackSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBackSpace.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackSpace.ForeColor = System.Drawing.Color.White
        Me.cmdBackSpace.Image = CType(resources.GetObject("cmdBackSpace.Image"), System.Drawing.Image)
        Me.cmdBackSpace.Location = New System.Drawing.Point(993, 3)
        Me.cmdBackSpace.Name = "cmdBackSpace"
        Me.cmdBackSpace.Size = New System.Drawing.Size(202, 58)
        Me.cmdBackSpace.TabIndex = 10
        Me.cmdBackSpace.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBackSpace.UseVisualStyleBackColor = False
        '
        'cmdApostropheAt
        '
        Me.cmdApostropheAt.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdApostropheAt.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdApostropheAt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdApostropheAt.FlatAppearance.BorderSize = 0
        Me.cmdApostropheAt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdApostropheAt.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApostropheAt.ForeColor = System.Drawing.Color.White
        Me.cmdApostropheAt.Location = New System.Drawing.Point(897, 3)
        Me.cmdApostropheAt.Name = "cmdApostropheAt"
        Me.cmdApostropheAt.Size = New System.Drawing.Size(85, 58)
        Me.cmdApostropheAt.TabIndex = 9
        Me.cmdApostropheAt.Text = "'"
        Me.cmdApostropheAt.UseVisualStyleBackColor = False
        '
        'cmdEnter
        '
        Me.cmdEnter.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdEnter.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdEnter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdEnter.FlatAppearance.BorderSize = 0
        Me.cmdEnter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnter.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnter.ForeColor = System.Drawing.Color.White
        Me.cmdEnter.Location = New System.Drawing.Point(993, 3)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(202, 58)
        Me.cmdEnter.TabIndex = 10
        Me.cmdEnter.Text = "Enter"
        Me.cmdEnter.UseVisualStyleBackColor = False
        '
        'cmdShift
        '
        Me.cmdShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdShift.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdShift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShift.FlatAppearance.BorderSize = 0
        Me.cmdShift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShift.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShift.ForeColor = System.Drawing.Color.White
        Me.cmdShift.Location = New System.Drawing.Point(3, 3)
        Me.cmdShift.Name = "cmdShift"
        Me.cmdShift.Size = New System.Drawing.Size(89, 58)
        Me.cmdShift.TabIndex = 0
        Me.cmdShift.Text = "Shift"
        Me.cmdShift.UseVisualStyleBackColor = False
        '
        'cmdZ
        '
        Me.cmdZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdZ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdZ.FlatAppearance.BorderSize = 0
        Me.cmdZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZ.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.ForeColor = System.Drawing.Color.White
        Me.cmdZ.Location = New System.Drawing.Point(103, 3)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(89, 58)
        Me.cmdZ.TabIndex = 1
        Me.cmdZ.Text = "z"
        Me.cmdZ.UseVisualStyleBackColor = False
        '
        'cmdX
        '
        Me.cmdX.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdX.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdX.FlatAppearance.BorderSize = 0
        Me.cmdX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdX.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdX.ForeColor = System.Drawing.Color.White
        Me.cmdX.Location = New System.Drawing.Point(203, 3)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(89, 58)
        Me.cmdX.TabIndex = 2
        Me.cmdX.Text = "x"
        Me.cmdX.UseVisualStyleBackColor = False
        '
        'cmdC
        '
        Me.cmdC.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdC.FlatAppearance.BorderSize = 0
        Me.cmdC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdC.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdC.ForeColor = System.Drawing.Color.White
        Me.cmdC.Location = New System.Drawing.Point(303, 3)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(89, 58)
        Me.cmdC.TabIndex = 3
        Me.cmdC.Text = "c"
        Me.cmdC.UseVisualStyleBackColor = False
        '
        'cmdV
        '
        Me.cmdV.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdV.FlatAppearance.BorderSize = 0
        Me.cmdV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdV.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdV.ForeColor = System.Drawing.Color.White
        Me.cmdV.Location = New System.Drawing.Point(403, 3)
        Me.cmdV.Name = "cmdV"
        Me.cmdV.Size = New System.Drawing.Size(89, 58)
        Me.cmdV.TabIndex = 4
        Me.cmdV.Text = "v"
        Me.cmdV.UseVisualStyleBackColor = False
        '
        'cmdB
        '
        Me.cmdB.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdB.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdB.FlatAppearance.BorderSize = 0
        Me.cmdB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdB.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdB.ForeColor = System.Drawing.Color.White
        Me.cmdB.Location = New System.Drawing.Point(503, 3)
        Me.cmdB.Name = "cmdB"
        Me.cmdB.Size = New System.Drawing.Size(89, 58)
        Me.cmdB.TabIndex = 5
        Me.cmdB.Text = "b"
        Me.cmdB.UseVisualStyleBackColor = False
        '
        'cmdN
        '
        Me.cmdN.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdN.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdN.FlatAppearance.BorderSize = 0
        Me.cmdN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdN.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdN.ForeColor = System.Drawing.Color.White
        Me.cmdN.Location = New System.Drawing.Point(603, 3)
        Me.cmdN.Name = "cmdN"
        Me.cmdN.Size = New System.Drawing.Size(89, 58)
        Me.cmdN.TabIndex = 6
        Me.cmdN.Text = "n"
        Me.cmdN.UseVisualStyleBackColor = False
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdM.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdM.FlatAppearance.BorderSize = 0
        Me.cmdM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdM.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.White
        Me.cmdM.Location = New System.Drawing.Point(703, 3)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(89, 58)
        Me.cmdM.TabIndex = 7
        Me.cmdM.Text = "m"
        Me.cmdM.UseVisualStyleBackColor = False
        '
        'cmdCommaLessThan
        '
        Me.cmdCommaLessThan.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdCommaLessThan.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdCommaLessThan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdCommaLessThan.FlatAppearance.BorderSize = 0
        Me.cmdCommaLessThan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCommaLessThan.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommaLessThan.ForeColor = System.Drawing.Color.White
        Me.cmdCommaLessThan.Location = New System.Drawing.Point(803, 3)
        Me.cmdCommaLessThan.Name = "cmdCommaLessThan"
        Me.cmdCommaLessThan.Size = New System.Drawing.Size(89, 58)
        Me.cmdCommaLessThan.TabIndex = 8
        Me.cmdCommaLessThan.Text = ","
        Me.cmdCommaLessThan.UseVisualStyleBackColor = False
        '
        'cmdFullStopGreaterThan
        '
        Me.cmdFullStopGreaterThan.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdFullStopGreaterThan.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdFullStopGreaterThan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdFullStopGreaterThan.FlatAppearance.BorderSize = 0
        Me.cmdFullStopGreaterThan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFullStopGreaterThan.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFullStopGreaterThan.ForeColor = System.Drawing.Color.White
        Me.cmdFullStopGreaterThan.Location = New System.Drawing.Point(903, 3)
        Me.cmdFullStopGreaterThan.Name = "cmdFullStopGreaterThan"
        Me.cmdFullStopGreaterThan.Size = New System.Drawing.Size(89, 58)
        Me.cmdFullStopGreaterThan.TabIndex = 9
        Me.cmdFullStopGreaterThan.Text = "."
        Me.cmdFullStopGreaterThan.UseVisualStyleBackColor = False
        '
        'cmdUp
        '
        Me.cmdUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdUp.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdUp.FlatAppearance.BorderSize = 0
        Me.cmdUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUp.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.Color.White
        Me.cmdUp.Location = New System.Drawing.Point(1003, 3)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(89, 58)
        Me.cmdUp.TabIndex = 10
        Me.cmdUp.Text = "↑"
        Me.cmdUp.UseVisualStyleBackColor = False
        '
        'cmdShift2
        '
        Me.cmdShift2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdShift2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdShift2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShift2.FlatAppearance.BorderSize = 0
        Me.cmdShift2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShift2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShift2.ForeColor = System.Drawing.Color.White
        Me.cmdShift2.Location = New System.Drawing.Point(1103, 3)
        Me.cmdShift2.Name = "cmdShift2"
        Me.cmdShift2.Size = New System.Drawing.Size(92, 58)
        Me.cmdShift2.TabIndex = 11
        Me.cmdShift2.Text = "Shift"
        Me.cmdShift2.UseVisualStyleBackColor = False
        '
        'MainLayout
        '
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MainLayout.Controls.Add(Me.ZXCVBNM, 0, 4)
        Me.MainLayout.Controls.Add(Me.QWERTYUIOP, 0, 2)
        Me.MainLayout.Controls.Add(Me.ASDFGHJKL, 0, 3)
        Me.MainLayout.Controls.Add(Me.TableLayoutPanel1, 0, 5)
        Me.MainLayout.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(34, 3)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.RowCount = 7
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.57732!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.71134!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.71134!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.71134!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.71134!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.57732!))
        Me.MainLayout.Size = New System.Drawing.Size(1204, 349)
        Me.MainLayout.TabIndex = 0
        '
        'ZXCVBNM
        '
        Me.ZXCVBNM.ColumnCount = 23
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ZXCVBNM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.ZXCVBNM.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ZXCVBNM.Controls.Add(Me.cmdShift, 0, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdZ, 2, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdX, 4, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdC, 6, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdShift2, 22, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdV, 8, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdUp, 20, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdB, 10, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdFullStopGreaterThan, 18, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdN, 12, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdCommaLessThan, 16, 0)
        Me.ZXCVBNM.Controls.Add(Me.cmdM, 14, 0)
        Me.ZXCVBNM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZXCVBNM.Location = New System.Drawing.Point(3, 200)
        Me.ZXCVBNM.Name = "ZXCVBNM"
        Me.ZXCVBNM.RowCount = 1
        Me.ZXCVBNM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ZXCVBNM.Size = New System.Drawing.Size(1198, 64)
        Me.ZXCVBNM.TabIndex = 2
        '
        'QWERTYUIOP
        '
        Me.QWERTYUIOP.ColumnCount = 21
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.22363!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.223631!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.224289!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.QWERTYUIOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.76304!))
        Me.QWERTYUIOP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.QWERTYUIOP.Controls.Add(Me.cmdQ, 0, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdW, 2, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdE, 4, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdR, 6, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdT, 8, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdY, 10, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdU, 12, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdI, 14, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdO, 16, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdP, 18, 0)
        Me.QWERTYUIOP.Controls.Add(Me.cmdBackSpace, 20, 0)
        Me.QWERTYUIOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QWERTYUIOP.Location = New System.Drawing.Point(3, 60)
        Me.QWERTYUIOP.Name = "QWERTYUIOP"
        Me.QWERTYUIOP.RowCount = 1
        Me.QWERTYUIOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.QWERTYUIOP.Size = New System.Drawing.Size(1198, 64)
        Me.QWERTYUIOP.TabIndex = 0
        '
        'ASDFGHJKL
        '
        Me.ASDFGHJKL.ColumnCount = 22
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.196721!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.ASDFGHJKL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.03279!))
        Me.ASDFGHJKL.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ASDFGHJKL.Controls.Add(Me.cmdA, 1, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdS, 3, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdD, 5, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdF, 7, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdG, 9, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdH, 11, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdJ, 13, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdK, 15, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdL, 17, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdApostropheAt, 19, 0)
        Me.ASDFGHJKL.Controls.Add(Me.cmdEnter, 21, 0)
        Me.ASDFGHJKL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ASDFGHJKL.Location = New System.Drawing.Point(3, 130)
        Me.ASDFGHJKL.Name = "ASDFGHJKL"
        Me.ASDFGHJKL.RowCount = 1
        Me.ASDFGHJKL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ASDFGHJKL.Size = New System.Drawing.Size(1198, 64)
        Me.ASDFGHJKL.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 15
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.65696!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.334723!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TableLayoutPanel1.Controls.Add(Me.cmdCtrl, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSymbolsAndNumbers, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSmilies, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSpace, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRight, 14, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdDown, 12, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdLeft, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdHide, 8, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 270)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1198, 64)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'cmdCtrl
        '
        Me.cmdCtrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdCtrl.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdCtrl.FlatAppearance.BorderSize = 0
        Me.cmdCtrl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCtrl.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCtrl.ForeColor = System.Drawing.Color.White
        Me.cmdCtrl.Location = New System.Drawing.Point(3, 3)
        Me.cmdCtrl.Name = "cmdCtrl"
        Me.cmdCtrl.Size = New System.Drawing.Size(90, 58)
        Me.cmdCtrl.TabIndex = 0
        Me.cmdCtrl.Text = "Ctrl"
        Me.cmdCtrl.UseVisualStyleBackColor = False
        '
        'cmdSymbolsAndNumbers
        '
        Me.cmdSymbolsAndNumbers.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdSymbolsAndNumbers.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdSymbolsAndNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSymbolsAndNumbers.FlatAppearance.BorderSize = 0
        Me.cmdSymbolsAndNumbers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSymbolsAndNumbers.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSymbolsAndNumbers.ForeColor = System.Drawing.Color.White
        Me.cmdSymbolsAndNumbers.Location = New System.Drawing.Point(104, 3)
        Me.cmdSymbolsAndNumbers.Name = "cmdSymbolsAndNumbers"
        Me.cmdSymbolsAndNumbers.Size = New System.Drawing.Size(90, 58)
        Me.cmdSymbolsAndNumbers.TabIndex = 1
        Me.cmdSymbolsAndNumbers.Text = "123!"""
        Me.cmdSymbolsAndNumbers.UseVisualStyleBackColor = False
        '
        'cmdSmilies
        '
        Me.cmdSmilies.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdSmilies.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdSmilies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSmilies.FlatAppearance.BorderSize = 0
        Me.cmdSmilies.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSmilies.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSmilies.ForeColor = System.Drawing.Color.White
        Me.cmdSmilies.Location = New System.Drawing.Point(205, 3)
        Me.cmdSmilies.Name = "cmdSmilies"
        Me.cmdSmilies.Size = New System.Drawing.Size(90, 58)
        Me.cmdSmilies.TabIndex = 2
        Me.cmdSmilies.Text = ":-)"
        Me.cmdSmilies.UseVisualStyleBackColor = False
        '
        'cmdSpace
        '
        Me.cmdSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdSpace.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSpace.FlatAppearance.BorderSize = 0
        Me.cmdSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSpace.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpace.ForeColor = System.Drawing.Color.White
        Me.cmdSpace.Location = New System.Drawing.Point(306, 3)
        Me.cmdSpace.Name = "cmdSpace"
        Me.cmdSpace.Size = New System.Drawing.Size(478, 58)
        Me.cmdSpace.TabIndex = 3
        Me.cmdSpace.Text = "SPACE"
        Me.cmdSpace.UseVisualStyleBackColor = False
        '
        'cmdRight
        '
        Me.cmdRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdRight.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdRight.FlatAppearance.BorderSize = 0
        Me.cmdRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRight.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRight.ForeColor = System.Drawing.Color.White
        Me.cmdRight.Location = New System.Drawing.Point(1098, 3)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(97, 58)
        Me.cmdRight.TabIndex = 7
        Me.cmdRight.Text = "→"
        Me.cmdRight.UseVisualStyleBackColor = False
        '
        'cmdDown
        '
        Me.cmdDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdDown.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdDown.FlatAppearance.BorderSize = 0
        Me.cmdDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDown.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDown.ForeColor = System.Drawing.Color.White
        Me.cmdDown.Location = New System.Drawing.Point(997, 3)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(90, 58)
        Me.cmdDown.TabIndex = 6
        Me.cmdDown.Text = "↓"
        Me.cmdDown.UseVisualStyleBackColor = False
        '
        'cmdLeft
        '
        Me.cmdLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdLeft.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdLeft.FlatAppearance.BorderSize = 0
        Me.cmdLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLeft.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLeft.ForeColor = System.Drawing.Color.White
        Me.cmdLeft.Location = New System.Drawing.Point(896, 3)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(90, 58)
        Me.cmdLeft.TabIndex = 5
        Me.cmdLeft.Text = "←"
        Me.cmdLeft.UseVisualStyleBackColor = False
        '
        'cmdHide
        '
        Me.cmdHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdHide.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdHide.FlatAppearance.BorderSize = 0
        Me.cmdHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHide.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHide.ForeColor = System.Drawing.Color.White
        Me.cmdHide.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdHide.Location = New System.Drawing.Point(795, 3)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(90, 58)
        Me.cmdHide.TabIndex = 4
        Me.cmdHide.Text = "HIDE"
        Me.cmdHide.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 23
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.143773!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.144345!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28088!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28082!))
        Me.TableLayoutPanel3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TableLayoutPanel3.Controls.Add(Me.cmdDock, 22, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF3, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF4, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF5, 8, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF6, 10, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF7, 12, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF8, 14, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF9, 16, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdF10, 18, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdLock, 20, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 10)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1198, 44)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'cmdDock
        '
        Me.cmdDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdDock.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdDock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdDock.FlatAppearance.BorderSize = 0
        Me.cmdDock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDock.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDock.ForeColor = System.Drawing.Color.White
        Me.cmdDock.Location = New System.Drawing.Point(1031, 3)
        Me.cmdDock.Name = "cmdDock"
        Me.cmdDock.Size = New System.Drawing.Size(164, 38)
        Me.cmdDock.TabIndex = 11
        Me.cmdDock.Text = "DOCK"
        Me.cmdDock.UseVisualStyleBackColor = False
        '
        'cmdF1
        '
        Me.cmdF1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF1.FlatAppearance.BorderSize = 0
        Me.cmdF1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF1.ForeColor = System.Drawing.Color.White
        Me.cmdF1.Location = New System.Drawing.Point(3, 3)
        Me.cmdF1.Name = "cmdF1"
        Me.cmdF1.Size = New System.Drawing.Size(75, 38)
        Me.cmdF1.TabIndex = 0
        Me.cmdF1.Text = "F1"
        Me.cmdF1.UseVisualStyleBackColor = False
        '
        'cmdF2
        '
        Me.cmdF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF2.FlatAppearance.BorderSize = 0
        Me.cmdF2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF2.ForeColor = System.Drawing.Color.White
        Me.cmdF2.Location = New System.Drawing.Point(89, 3)
        Me.cmdF2.Name = "cmdF2"
        Me.cmdF2.Size = New System.Drawing.Size(75, 38)
        Me.cmdF2.TabIndex = 1
        Me.cmdF2.Text = "F2"
        Me.cmdF2.UseVisualStyleBackColor = False
        '
        'cmdF3
        '
        Me.cmdF3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF3.FlatAppearance.BorderSize = 0
        Me.cmdF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF3.ForeColor = System.Drawing.Color.White
        Me.cmdF3.Location = New System.Drawing.Point(175, 3)
        Me.cmdF3.Name = "cmdF3"
        Me.cmdF3.Size = New System.Drawing.Size(75, 38)
        Me.cmdF3.TabIndex = 2
        Me.cmdF3.Text = "F3"
        Me.cmdF3.UseVisualStyleBackColor = False
        '
        'cmdF4
        '
        Me.cmdF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF4.FlatAppearance.BorderSize = 0
        Me.cmdF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF4.ForeColor = System.Drawing.Color.White
        Me.cmdF4.Location = New System.Drawing.Point(261, 3)
        Me.cmdF4.Name = "cmdF4"
        Me.cmdF4.Size = New System.Drawing.Size(75, 38)
        Me.cmdF4.TabIndex = 3
        Me.cmdF4.Text = "F4"
        Me.cmdF4.UseVisualStyleBackColor = False
        '
        'cmdF5
        '
        Me.cmdF5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF5.FlatAppearance.BorderSize = 0
        Me.cmdF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF5.ForeColor = System.Drawing.Color.White
        Me.cmdF5.Location = New System.Drawing.Point(347, 3)
        Me.cmdF5.Name = "cmdF5"
        Me.cmdF5.Size = New System.Drawing.Size(75, 38)
        Me.cmdF5.TabIndex = 4
        Me.cmdF5.Text = "F5"
        Me.cmdF5.UseVisualStyleBackColor = False
        '
        'cmdF6
        '
        Me.cmdF6.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF6.FlatAppearance.BorderSize = 0
        Me.cmdF6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF6.ForeColor = System.Drawing.Color.White
        Me.cmdF6.Location = New System.Drawing.Point(433, 3)
        Me.cmdF6.Name = "cmdF6"
        Me.cmdF6.Size = New System.Drawing.Size(75, 38)
        Me.cmdF6.TabIndex = 5
        Me.cmdF6.Text = "F6"
        Me.cmdF6.UseVisualStyleBackColor = False
        '
        'cmdF7
        '
        Me.cmdF7.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF7.FlatAppearance.BorderSize = 0
        Me.cmdF7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF7.ForeColor = System.Drawing.Color.White
        Me.cmdF7.Location = New System.Drawing.Point(519, 3)
        Me.cmdF7.Name = "cmdF7"
        Me.cmdF7.Size = New System.Drawing.Size(75, 38)
        Me.cmdF7.TabIndex = 6
        Me.cmdF7.Text = "F7"
        Me.cmdF7.UseVisualStyleBackColor = False
        '
        'cmdF8
        '
        Me.cmdF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF8.FlatAppearance.BorderSize = 0
        Me.cmdF8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF8.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF8.ForeColor = System.Drawing.Color.White
        Me.cmdF8.Location = New System.Drawing.Point(605, 3)
        Me.cmdF8.Name = "cmdF8"
        Me.cmdF8.Size = New System.Drawing.Size(75, 38)
        Me.cmdF8.TabIndex = 7
        Me.cmdF8.Text = "F8"
        Me.cmdF8.UseVisualStyleBackColor = False
        '
        'cmdF9
        '
        Me.cmdF9.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF9.FlatAppearance.BorderSize = 0
        Me.cmdF9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF9.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF9.ForeColor = System.Drawing.Color.White
        Me.cmdF9.Location = New System.Drawing.Point(691, 3)
        Me.cmdF9.Name = "cmdF9"
        Me.cmdF9.Size = New System.Drawing.Size(75, 38)
        Me.cmdF9.TabIndex = 8
        Me.cmdF9.Text = "F9"
        Me.cmdF9.UseVisualStyleBackColor = False
        '
        'cmdF10
        '
        Me.cmdF10.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdF10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdF10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdF10.FlatAppearance.BorderSize = 0
        Me.cmdF10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF10.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF10.ForeColor = System.Drawing.Color.White
        Me.cmdF10.Location = New System.Drawing.Point(777, 3)
        Me.cmdF10.Name = "cmdF10"
        Me.cmdF10.Size = New System.Drawing.Size(75, 38)
        Me.cmdF10.TabIndex = 9
        Me.cmdF10.Text = "F10"
        Me.cmdF10.UseVisualStyleBackColor = False
        '
        'cmdLock
        '
        Me.cmdLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdLock.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cmdLock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdLock.FlatAppearance.BorderSize = 0
        Me.cmdLock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLock.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLock.ForeColor = System.Drawing.Color.White
        Me.cmdLock.Location = New System.Drawing.Point(863, 3)
        Me.cmdLock.Name = "cmdLock"
        Me.cmdLock.Size = New System.Drawing.Size(157, 38)
        Me.cmdLock.TabIndex = 10
        Me.cmdLock.Text = "LOCK"
        Me.cmdLock.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.5!))
        Me.TableLayoutPanel2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TableLayoutPanel2.Controls.Add(Me.MainLayout, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1274, 355)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'repeatTimer
        '
        Me.repeatTimer.Interval = 1000
        '
        'EVLEDEXOnScreenKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Name = "EVLEDEXOnScreenKeyboard"
        Me.Size = New System.Drawing.Size(1274, 355)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MainLayout.ResumeLayout(False)
        Me.ZXCVBNM.ResumeLayout(False)
        Me.QWERTYUIOP.ResumeLayout(False)
        Me.ASDFGHJKL.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
