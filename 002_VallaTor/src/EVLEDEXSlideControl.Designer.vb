<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSlideControl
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
        Me.SlideLabel = New System.Windows.Forms.Label()
        Me.MainContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MainContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SlideLabel
        '
        Me.SlideLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.SlideLabel.ContextMenuStrip = Me.MainContextMenuStrip
        Me.SlideLabel.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlideLabel.Location = New System.Drawing.Point(163, 49)
        Me.SlideLabel.Name = "SlideLabel"
        Me.SlideLabel.Size = New System.Drawing.Size(354, 84)
        Me.SlideLabel.TabIndex = 0
        Me.SlideLabel.Text = "Slide Away"
        Me.SlideLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainContextMenuStrip
        '
        Me.MainContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeTextToolStripMenuItem, Me.ChangeBackgroundColourToolStripMenuItem})
        Me.MainContextMenuStrip.Name = "MainContextMenuStrip"
        Me.MainContextMenuStrip.Size = New System.Drawing.Size(220, 70)
        '
        'ChangeTextToolStripMenuItem
        '
        Me.ChangeTextToolStripMenuItem.Name = "ChangeTextToolStripMenuItem"
        Me.ChangeTextToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ChangeTextToolStripMenuItem.Text = "Change text"
        '
        'ChangeBackgroundColourToolStripMenuItem
        '
        Me.ChangeBackgroundColourToolStripMenuItem.Name = "ChangeBackgroundColourToolStripMenuItem"
        Me.ChangeBackgroundColourToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ChangeBackgroundColourToolStripMenuItem.Text = "Change background colour"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.ContextMenuStrip = Me.MainContextMenuStrip
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 49)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "By Rennerex's Business"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EVLEDEXSlideControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SlideLabel)
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "EVLEDEXSlideControl"
        Me.Size = New System.Drawing.Size(678, 510)
        Me.MainContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SlideLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MainContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
