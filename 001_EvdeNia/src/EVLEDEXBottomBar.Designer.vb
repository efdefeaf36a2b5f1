<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXBottomBar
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXBottomBar))
        Me.panelContainer = New System.Windows.Forms.Panel
        Me.StartToolStripMenuItem = New System.Windows.Forms.Button
        Me.picRotatingOrb = New System.Windows.Forms.PictureBox
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.StartMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MelriDex2011ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RalvaTroInterpreter2011ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CobwebInternetBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComputerSystem2009ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickQuiz2011ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TutorialMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataProjectUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PainterProUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecordCheckerUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WonderwordUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VUEBBUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.panelContainer.SuspendLayout()
        CType(Me.picRotatingOrb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelContainer
        '
        Me.panelContainer.BackColor = System.Drawing.Color.Transparent
        Me.panelContainer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelContainer.Controls.Add(Me.StartToolStripMenuItem)
        Me.panelContainer.Controls.Add(Me.picRotatingOrb)
        Me.panelContainer.Controls.Add(Me.lblCopyright)
        Me.panelContainer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelContainer.Location = New System.Drawing.Point(0, 1)
        Me.panelContainer.Name = "panelContainer"
        Me.panelContainer.Size = New System.Drawing.Size(1166, 27)
        Me.panelContainer.TabIndex = 18
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.StartToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.StartToolStripMenuItem.Location = New System.Drawing.Point(0, 0)
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(75, 25)
        Me.StartToolStripMenuItem.TabIndex = 0
        Me.StartToolStripMenuItem.Text = "Start"
        Me.StartToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'picRotatingOrb
        '
        Me.picRotatingOrb.BackColor = System.Drawing.Color.Black
        Me.picRotatingOrb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRotatingOrb.Dock = System.Windows.Forms.DockStyle.Right
        Me.picRotatingOrb.Location = New System.Drawing.Point(1129, 0)
        Me.picRotatingOrb.Name = "picRotatingOrb"
        Me.picRotatingOrb.Size = New System.Drawing.Size(37, 27)
        Me.picRotatingOrb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRotatingOrb.TabIndex = 3
        Me.picRotatingOrb.TabStop = False
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCopyright.Location = New System.Drawing.Point(0, 0)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(1166, 27)
        Me.lblCopyright.TabIndex = 1
        Me.lblCopyright.Text = "Rennerex's Business Class Library Controls Copyright 2010 - 2011 Rennerex's Busines" & _
            "s"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartMenuStrip
        '
        Me.StartMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramsToolStripMenuItem, Me.DocumentsToolStripMenuItem, Me.ToolStripSeparator2, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator1, Me.CloseToolStripMenuItem})
        Me.StartMenuStrip.Name = "ContextMenuStrip1"
        Me.StartMenuStrip.Size = New System.Drawing.Size(197, 232)
        '
        'ProgramsToolStripMenuItem
        '
        Me.ProgramsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MelriDex2011ToolStripMenuItem, Me.RalvaTroInterpreter2011ToolStripMenuItem, Me.CobwebInternetBrowserToolStripMenuItem, Me.ComputerSystem2009ToolStripMenuItem, Me.QuickQuiz2011ToolStripMenuItem, Me.TutorialMasterToolStripMenuItem, Me.DataProjectUltraEditionToolStripMenuItem, Me.PainterProUltraEditionToolStripMenuItem, Me.RecordCheckerUltraEditionToolStripMenuItem, Me.WonderwordUltraEditionToolStripMenuItem, Me.VUEBBUltraEditionToolStripMenuItem})
        Me.ProgramsToolStripMenuItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ProgramsToolStripMenuItem.Image = CType(resources.GetObject("ProgramsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProgramsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProgramsToolStripMenuItem.Name = "ProgramsToolStripMenuItem"
        Me.ProgramsToolStripMenuItem.Size = New System.Drawing.Size(196, 54)
        Me.ProgramsToolStripMenuItem.Text = "Programs"
        '
        'MelriDex2011ToolStripMenuItem
        '
        Me.MelriDex2011ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MelriDex2011ToolStripMenuItem.Image = CType(resources.GetObject("MelriDex2011ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MelriDex2011ToolStripMenuItem.Name = "MelriDex2011ToolStripMenuItem"
        Me.MelriDex2011ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.MelriDex2011ToolStripMenuItem.Text = "MelriDex Script Editor 2011"
        '
        'RalvaTroInterpreter2011ToolStripMenuItem
        '
        Me.RalvaTroInterpreter2011ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RalvaTroInterpreter2011ToolStripMenuItem.Image = CType(resources.GetObject("RalvaTroInterpreter2011ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RalvaTroInterpreter2011ToolStripMenuItem.Name = "RalvaTroInterpreter2011ToolStripMenuItem"
        Me.RalvaTroInterpreter2011ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.RalvaTroInterpreter2011ToolStripMenuItem.Text = "MelriDex Script Interpreter 2011"
        '
        'CobwebInternetBrowserToolStripMenuItem
        '
        Me.CobwebInternetBrowserToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CobwebInternetBrowserToolStripMenuItem.Image = CType(resources.GetObject("CobwebInternetBrowserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CobwebInternetBrowserToolStripMenuItem.Name = "CobwebInternetBrowserToolStripMenuItem"
        Me.CobwebInternetBrowserToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.CobwebInternetBrowserToolStripMenuItem.Text = "Cobweb Internet Browser"
        '
        'ComputerSystem2009ToolStripMenuItem
        '
        Me.ComputerSystem2009ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComputerSystem2009ToolStripMenuItem.Image = CType(resources.GetObject("ComputerSystem2009ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ComputerSystem2009ToolStripMenuItem.Name = "ComputerSystem2009ToolStripMenuItem"
        Me.ComputerSystem2009ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ComputerSystem2009ToolStripMenuItem.Text = "Computer System 2009"
        '
        'QuickQuiz2011ToolStripMenuItem
        '
        Me.QuickQuiz2011ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickQuiz2011ToolStripMenuItem.Image = CType(resources.GetObject("QuickQuiz2011ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuickQuiz2011ToolStripMenuItem.Name = "QuickQuiz2011ToolStripMenuItem"
        Me.QuickQuiz2011ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.QuickQuiz2011ToolStripMenuItem.Text = "Quick Quiz 2011"
        '
        'TutorialMasterToolStripMenuItem
        '
        Me.TutorialMasterToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TutorialMasterToolStripMenuItem.Image = CType(resources.GetObject("TutorialMasterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TutorialMasterToolStripMenuItem.Name = "TutorialMasterToolStripMenuItem"
        Me.TutorialMasterToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.TutorialMasterToolStripMenuItem.Text = "Tutorial Master"
        '
        'DataProjectUltraEditionToolStripMenuItem
        '
        Me.DataProjectUltraEditionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataProjectUltraEditionToolStripMenuItem.Image = CType(resources.GetObject("DataProjectUltraEditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DataProjectUltraEditionToolStripMenuItem.Name = "DataProjectUltraEditionToolStripMenuItem"
        Me.DataProjectUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.DataProjectUltraEditionToolStripMenuItem.Text = "Data Project Ultra Edition"
        '
        'PainterProUltraEditionToolStripMenuItem
        '
        Me.PainterProUltraEditionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PainterProUltraEditionToolStripMenuItem.Image = CType(resources.GetObject("PainterProUltraEditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PainterProUltraEditionToolStripMenuItem.Name = "PainterProUltraEditionToolStripMenuItem"
        Me.PainterProUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.PainterProUltraEditionToolStripMenuItem.Text = "Painter Pro Ultra Edition"
        '
        'RecordCheckerUltraEditionToolStripMenuItem
        '
        Me.RecordCheckerUltraEditionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordCheckerUltraEditionToolStripMenuItem.Image = CType(resources.GetObject("RecordCheckerUltraEditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RecordCheckerUltraEditionToolStripMenuItem.Name = "RecordCheckerUltraEditionToolStripMenuItem"
        Me.RecordCheckerUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.RecordCheckerUltraEditionToolStripMenuItem.Text = "Record Checker Ultra Edition"
        '
        'WonderwordUltraEditionToolStripMenuItem
        '
        Me.WonderwordUltraEditionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WonderwordUltraEditionToolStripMenuItem.Image = CType(resources.GetObject("WonderwordUltraEditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WonderwordUltraEditionToolStripMenuItem.Name = "WonderwordUltraEditionToolStripMenuItem"
        Me.WonderwordUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.WonderwordUltraEditionToolStripMenuItem.Text = "Wonderword Ultra Edition"
        '
        'VUEBBUltraEditionToolStripMenuItem
        '
        Me.VUEBBUltraEditionToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VUEBBUltraEditionToolStripMenuItem.Image = CType(resources.GetObject("VUEBBUltraEditionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VUEBBUltraEditionToolStripMenuItem.Name = "VUEBBUltraEditionToolStripMenuItem"
        Me.VUEBBUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.VUEBBUltraEditionToolStripMenuItem.Text = "VUEBB Ultra Edition"
        '
        'DocumentsToolStripMenuItem
        '
        Me.DocumentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Recent1ToolStripMenuItem, Me.Recent2ToolStripMenuItem, Me.Recent3ToolStripMenuItem, Me.Recent4ToolStripMenuItem})
        Me.DocumentsToolStripMenuItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DocumentsToolStripMenuItem.Image = CType(resources.GetObject("DocumentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DocumentsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DocumentsToolStripMenuItem.Name = "DocumentsToolStripMenuItem"
        Me.DocumentsToolStripMenuItem.Size = New System.Drawing.Size(196, 54)
        Me.DocumentsToolStripMenuItem.Text = "Documents"
        '
        'Recent1ToolStripMenuItem
        '
        Me.Recent1ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recent1ToolStripMenuItem.Name = "Recent1ToolStripMenuItem"
        Me.Recent1ToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.Recent1ToolStripMenuItem.Text = "Recent1"
        '
        'Recent2ToolStripMenuItem
        '
        Me.Recent2ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recent2ToolStripMenuItem.Name = "Recent2ToolStripMenuItem"
        Me.Recent2ToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.Recent2ToolStripMenuItem.Text = "Recent2"
        '
        'Recent3ToolStripMenuItem
        '
        Me.Recent3ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recent3ToolStripMenuItem.Name = "Recent3ToolStripMenuItem"
        Me.Recent3ToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.Recent3ToolStripMenuItem.Text = "Recent3"
        '
        'Recent4ToolStripMenuItem
        '
        Me.Recent4ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recent4ToolStripMenuItem.Name = "Recent4ToolStripMenuItem"
        Me.Recent4ToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.Recent4ToolStripMenuItem.Text = "Recent4"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(196, 54)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CloseToolStripMenuItem.Image = CType(resources.GetObject("CloseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(196, 54)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'EVLEDEXBottomBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.NiceGrad
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.panelContainer)
        Me.Name = "EVLEDEXBottomBar"
        Me.Size = New System.Drawing.Size(1166, 28)
        Me.panelContainer.ResumeLayout(False)
        CType(Me.picRotatingOrb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StartMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelContainer As System.Windows.Forms.Panel
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents picRotatingOrb As System.Windows.Forms.PictureBox
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.Button
    Friend WithEvents StartMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelriDex2011ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RalvaTroInterpreter2011ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CobwebInternetBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputerSystem2009ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickQuiz2011ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutorialMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataProjectUltraEditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PainterProUltraEditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordCheckerUltraEditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WonderwordUltraEditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VUEBBUltraEditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
