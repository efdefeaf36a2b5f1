<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXCrossedTextBox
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
        Me.components = New System.ComponentModel.Container()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LabelText = New System.Windows.Forms.Label()
        Me.picFavIcon = New System.Windows.Forms.PictureBox()
        Me.Separator1 = New System.Windows.Forms.Panel()
        Me.cmdButton1 = New System.Windows.Forms.Button()
        Me.Separator2 = New System.Windows.Forms.Panel()
        Me.cmdButton2 = New System.Windows.Forms.Button()
        Me.cmdButton3 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PingTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picFavIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(20, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(230, 20)
        Me.TextBox1.TabIndex = 0
        '
        'LabelText
        '
        Me.LabelText.AutoSize = True
        Me.LabelText.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelText.Location = New System.Drawing.Point(16, 0)
        Me.LabelText.Name = "LabelText"
        Me.LabelText.Size = New System.Drawing.Size(0, 13)
        Me.LabelText.TabIndex = 1
        '
        'picFavIcon
        '
        Me.picFavIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picFavIcon.Location = New System.Drawing.Point(0, 0)
        Me.picFavIcon.Name = "picFavIcon"
        Me.picFavIcon.Size = New System.Drawing.Size(16, 24)
        Me.picFavIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFavIcon.TabIndex = 2
        Me.picFavIcon.TabStop = False
        Me.picFavIcon.Visible = False
        '
        'Separator1
        '
        Me.Separator1.BackColor = System.Drawing.Color.Silver
        Me.Separator1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(1, 24)
        Me.Separator1.TabIndex = 3
        '
        'cmdButton1
        '
        Me.cmdButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdButton1.FlatAppearance.BorderSize = 0
        Me.cmdButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdButton1.Name = "cmdButton1"
        Me.cmdButton1.Size = New System.Drawing.Size(24, 24)
        Me.cmdButton1.TabIndex = 4
        Me.cmdButton1.UseVisualStyleBackColor = False
        '
        'Separator2
        '
        Me.Separator2.BackColor = System.Drawing.Color.Silver
        Me.Separator2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(1, 24)
        Me.Separator2.TabIndex = 5
        Me.Separator2.Visible = False
        '
        'cmdButton2
        '
        Me.cmdButton2.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdButton2.FlatAppearance.BorderSize = 0
        Me.cmdButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdButton2.Name = "cmdButton2"
        Me.cmdButton2.Size = New System.Drawing.Size(24, 24)
        Me.cmdButton2.TabIndex = 6
        Me.cmdButton2.UseVisualStyleBackColor = False
        Me.cmdButton2.Visible = False
        '
        'cmdButton3
        '
        Me.cmdButton3.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdButton3.FlatAppearance.BorderSize = 0
        Me.cmdButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdButton3.Name = "cmdButton3"
        Me.cmdButton3.Size = New System.Drawing.Size(24, 24)
        Me.cmdButton3.TabIndex = 7
        Me.cmdButton3.UseVisualStyleBackColor = False
        Me.cmdButton3.Visible = False
        '
        'PingTimer
        '
        Me.PingTimer.Interval = 300
        '
        'EVLEDEXCrossedTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LabelText)
        Me.Controls.Add(Me.picFavIcon)
        Me.Controls.Add(Me.Separator1)
        Me.Controls.Add(Me.cmdButton1)
        Me.Controls.Add(Me.Separator2)
        Me.Controls.Add(Me.cmdButton2)
        Me.Controls.Add(Me.cmdButton3)
        Me.Name = "EVLEDEXCrossedTextBox"
        Me.Size = New System.Drawing.Size(330, 24)
        CType(Me.picFavIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelText As System.Windows.Forms.Label
    Friend WithEvents picFavIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Separator1 As System.Windows.Forms.Panel
    Friend WithEvents cmdButton1 As System.Windows.Forms.Button
    Friend WithEvents Separator2 As System.Windows.Forms.Panel
    Friend WithEvents cmdButton2 As System.Windows.Forms.Button
    Friend WithEvents cmdButton3 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PingTimer As System.Windows.Forms.Timer

End Class
