<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXMetroUITopBar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXMetroUITopBar))
        Me.TopPanel = New System.Windows.Forms.Panel
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.RightMarginPanel = New System.Windows.Forms.Panel
        Me.ControlBoxes = New System.Windows.Forms.Panel
        Me.cmdMinimize = New System.Windows.Forms.PictureBox
        Me.cmdMaximize = New System.Windows.Forms.PictureBox
        Me.cmdClose = New System.Windows.Forms.PictureBox
        Me.IconPicture = New System.Windows.Forms.PictureBox
        Me.LeftMarginPanel = New System.Windows.Forms.Panel
        Me.TopPanel.SuspendLayout()
        Me.ControlBoxes.SuspendLayout()
        CType(Me.cmdMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.Black
        Me.TopPanel.Controls.Add(Me.TitleLabel)
        Me.TopPanel.Controls.Add(Me.RightMarginPanel)
        Me.TopPanel.Controls.Add(Me.ControlBoxes)
        Me.TopPanel.Controls.Add(Me.IconPicture)
        Me.TopPanel.Controls.Add(Me.LeftMarginPanel)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(842, 32)
        Me.TopPanel.TabIndex = 9
        '
        'TitleLabel
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(52, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(692, 32)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Rennerex's Business Class Library"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RightMarginPanel
        '
        Me.RightMarginPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.RightMarginPanel.Location = New System.Drawing.Point(42, 0)
        Me.RightMarginPanel.Name = "RightMarginPanel"
        Me.RightMarginPanel.Size = New System.Drawing.Size(10, 32)
        Me.RightMarginPanel.TabIndex = 4
        '
        'ControlBoxes
        '
        Me.ControlBoxes.BackColor = System.Drawing.Color.Transparent
        Me.ControlBoxes.Controls.Add(Me.cmdMinimize)
        Me.ControlBoxes.Controls.Add(Me.cmdMaximize)
        Me.ControlBoxes.Controls.Add(Me.cmdClose)
        Me.ControlBoxes.Dock = System.Windows.Forms.DockStyle.Right
        Me.ControlBoxes.Location = New System.Drawing.Point(744, 0)
        Me.ControlBoxes.Name = "ControlBoxes"
        Me.ControlBoxes.Size = New System.Drawing.Size(98, 32)
        Me.ControlBoxes.TabIndex = 1
        '
        'cmdMinimize
        '
        Me.cmdMinimize.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimize.BackgroundImage = CType(resources.GetObject("cmdMinimize.BackgroundImage"), System.Drawing.Image)
        Me.cmdMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinimize.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdMinimize.Location = New System.Drawing.Point(2, 0)
        Me.cmdMinimize.Name = "cmdMinimize"
        Me.cmdMinimize.Size = New System.Drawing.Size(32, 32)
        Me.cmdMinimize.TabIndex = 2
        Me.cmdMinimize.TabStop = False
        '
        'cmdMaximize
        '
        Me.cmdMaximize.BackColor = System.Drawing.Color.Transparent
        Me.cmdMaximize.BackgroundImage = CType(resources.GetObject("cmdMaximize.BackgroundImage"), System.Drawing.Image)
        Me.cmdMaximize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMaximize.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdMaximize.Location = New System.Drawing.Point(34, 0)
        Me.cmdMaximize.Name = "cmdMaximize"
        Me.cmdMaximize.Size = New System.Drawing.Size(32, 32)
        Me.cmdMaximize.TabIndex = 1
        Me.cmdMaximize.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.Transparent
        Me.cmdClose.BackgroundImage = CType(resources.GetObject("cmdClose.BackgroundImage"), System.Drawing.Image)
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdClose.Location = New System.Drawing.Point(66, 0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(32, 32)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.TabStop = False
        '
        'IconPicture
        '
        Me.IconPicture.Dock = System.Windows.Forms.DockStyle.Left
        Me.IconPicture.Image = My.Resources.Resources.Folder
        Me.IconPicture.Location = New System.Drawing.Point(10, 0)
        Me.IconPicture.Name = "IconPicture"
        Me.IconPicture.Size = New System.Drawing.Size(32, 32)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconPicture.TabIndex = 2
        Me.IconPicture.TabStop = False
        '
        'LeftMarginPanel
        '
        Me.LeftMarginPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftMarginPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftMarginPanel.Name = "LeftMarginPanel"
        Me.LeftMarginPanel.Size = New System.Drawing.Size(10, 32)
        Me.LeftMarginPanel.TabIndex = 3
        '
        'EVLEDEXMetroUITopBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.TopPanel)
        Me.Name = "EVLEDEXMetroUITopBar"
        Me.Size = New System.Drawing.Size(842, 32)
        Me.TopPanel.ResumeLayout(False)
        Me.ControlBoxes.ResumeLayout(False)
        CType(Me.cmdMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents ControlBoxes As System.Windows.Forms.Panel
    Friend WithEvents cmdMinimize As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMaximize As System.Windows.Forms.PictureBox
    Friend WithEvents cmdClose As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents LeftMarginPanel As System.Windows.Forms.Panel
    Friend WithEvents RightMarginPanel As System.Windows.Forms.Panel

End Class
