<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.ComponentModel.Description("Rennerex's Business' own top bar control which supports themes from other controls")> _
Partial Class EVLEDEXTopBar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXTopBar))
        Me.layoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.panelRightContainer = New System.Windows.Forms.Panel
        Me.lblStandard = New System.Windows.Forms.Label
        Me.lblBold = New System.Windows.Forms.Label
        Me.lblStandard2 = New System.Windows.Forms.Label
        Me.panelHelp = New System.Windows.Forms.Panel
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.panelLeftContainer = New System.Windows.Forms.Panel
        Me.picIconBox = New System.Windows.Forms.PictureBox
        Me.layoutPanel.SuspendLayout()
        Me.panelRightContainer.SuspendLayout()
        Me.panelHelp.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLeftContainer.SuspendLayout()
        CType(Me.picIconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'layoutPanel
        '
        Me.layoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.layoutPanel.ColumnCount = 3
        Me.layoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.layoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutPanel.Controls.Add(Me.panelRightContainer, 2, 0)
        Me.layoutPanel.Controls.Add(Me.panelHelp, 1, 0)
        Me.layoutPanel.Controls.Add(Me.panelLeftContainer, 0, 0)
        Me.layoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.layoutPanel.Name = "layoutPanel"
        Me.layoutPanel.RowCount = 1
        Me.layoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutPanel.Size = New System.Drawing.Size(1077, 65)
        Me.layoutPanel.TabIndex = 0
        '
        'panelRightContainer
        '
        Me.panelRightContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelRightContainer.Controls.Add(Me.lblStandard)
        Me.panelRightContainer.Controls.Add(Me.lblBold)
        Me.panelRightContainer.Controls.Add(Me.lblStandard2)
        Me.panelRightContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelRightContainer.Location = New System.Drawing.Point(268, 3)
        Me.panelRightContainer.Name = "panelRightContainer"
        Me.panelRightContainer.Size = New System.Drawing.Size(806, 59)
        Me.panelRightContainer.TabIndex = 1
        '
        'lblStandard
        '
        Me.lblStandard.AutoSize = True
        Me.lblStandard.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblStandard.Location = New System.Drawing.Point(113, 0)
        Me.lblStandard.Name = "lblStandard"
        Me.lblStandard.Size = New System.Drawing.Size(204, 55)
        Me.lblStandard.TabIndex = 0
        Me.lblStandard.Text = "rennerex's"
        Me.lblStandard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBold
        '
        Me.lblBold.AutoSize = True
        Me.lblBold.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblBold.Location = New System.Drawing.Point(317, 0)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(214, 55)
        Me.lblBold.TabIndex = 0
        Me.lblBold.Text = "business"
        Me.lblBold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStandard2
        '
        Me.lblStandard2.AutoSize = True
        Me.lblStandard2.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblStandard2.Location = New System.Drawing.Point(531, 0)
        Me.lblStandard2.Name = "lblStandard2"
        Me.lblStandard2.Size = New System.Drawing.Size(275, 55)
        Me.lblStandard2.TabIndex = 1
        Me.lblStandard2.Text = "class library"
        Me.lblStandard2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelHelp
        '
        Me.panelHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panelHelp.Controls.Add(Me.picHelp)
        Me.panelHelp.Controls.Add(Me.lblHelp)
        Me.panelHelp.Location = New System.Drawing.Point(84, 15)
        Me.panelHelp.Name = "panelHelp"
        Me.panelHelp.Size = New System.Drawing.Size(178, 35)
        Me.panelHelp.TabIndex = 2
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(11, 0)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(34, 35)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHelp.TabIndex = 1
        Me.picHelp.TabStop = False
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Location = New System.Drawing.Point(60, 7)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(108, 18)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Help and Support"
        '
        'panelLeftContainer
        '
        Me.panelLeftContainer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelLeftContainer.Controls.Add(Me.picIconBox)
        Me.panelLeftContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelLeftContainer.Location = New System.Drawing.Point(3, 3)
        Me.panelLeftContainer.Name = "panelLeftContainer"
        Me.panelLeftContainer.Size = New System.Drawing.Size(75, 59)
        Me.panelLeftContainer.TabIndex = 0
        '
        'picIconBox
        '
        Me.picIconBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picIconBox.BackColor = System.Drawing.Color.Transparent
        Me.picIconBox.Location = New System.Drawing.Point(12, 5)
        Me.picIconBox.Name = "picIconBox"
        Me.picIconBox.Size = New System.Drawing.Size(48, 48)
        Me.picIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIconBox.TabIndex = 0
        Me.picIconBox.TabStop = False
        '
        'EVLEDEXTopBar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.layoutPanel)
        Me.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "EVLEDEXTopBar"
        Me.Size = New System.Drawing.Size(1077, 65)
        Me.layoutPanel.ResumeLayout(False)
        Me.panelRightContainer.ResumeLayout(False)
        Me.panelRightContainer.PerformLayout()
        Me.panelHelp.ResumeLayout(False)
        Me.panelHelp.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLeftContainer.ResumeLayout(False)
        CType(Me.picIconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents layoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelLeftContainer As System.Windows.Forms.Panel
    Friend WithEvents picIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents panelRightContainer As System.Windows.Forms.Panel
    Friend WithEvents lblStandard As System.Windows.Forms.Label
    Friend WithEvents lblBold As System.Windows.Forms.Label
    Friend WithEvents lblStandard2 As System.Windows.Forms.Label
    Friend WithEvents panelHelp As System.Windows.Forms.Panel
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label

End Class
