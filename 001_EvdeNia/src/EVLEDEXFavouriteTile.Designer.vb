<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), _
 Global.System.ComponentModel.DesignTimeVisible(False), _
 Global.System.ComponentModel.Browsable(False)> _
Partial Class EVLEDEXFavouriteTile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXFavouriteTile))
        Me.picFavicon = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFavName = New System.Windows.Forms.Label()
        Me.URLLbl = New System.Windows.Forms.Label()
        CType(Me.picFavicon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picFavicon
        '
        Me.picFavicon.BackColor = System.Drawing.Color.Transparent
        Me.picFavicon.ContextMenuStrip = Me.ContextMenuStrip1
        Me.picFavicon.Location = New System.Drawing.Point(17, 6)
        Me.picFavicon.Name = "picFavicon"
        Me.picFavicon.Size = New System.Drawing.Size(16, 16)
        Me.picFavicon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFavicon.TabIndex = 0
        Me.picFavicon.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem, Me.ToolStripSeparator1, Me.MoveToToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 76)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'MoveToToolStripMenuItem
        '
        Me.MoveToToolStripMenuItem.Name = "MoveToToolStripMenuItem"
        Me.MoveToToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MoveToToolStripMenuItem.Text = "Move to"
        '
        'lblFavName
        '
        Me.lblFavName.AutoEllipsis = True
        Me.lblFavName.BackColor = System.Drawing.Color.Transparent
        Me.lblFavName.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblFavName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFavName.Location = New System.Drawing.Point(44, 6)
        Me.lblFavName.Name = "lblFavName"
        Me.lblFavName.Size = New System.Drawing.Size(188, 16)
        Me.lblFavName.TabIndex = 1
        '
        'URLLbl
        '
        Me.URLLbl.AutoEllipsis = True
        Me.URLLbl.BackColor = System.Drawing.Color.Transparent
        Me.URLLbl.ContextMenuStrip = Me.ContextMenuStrip1
        Me.URLLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URLLbl.Location = New System.Drawing.Point(14, 25)
        Me.URLLbl.Name = "URLLbl"
        Me.URLLbl.Size = New System.Drawing.Size(218, 28)
        Me.URLLbl.TabIndex = 2
        '
        'EVLEDEXFavouriteTile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.URLLbl)
        Me.Controls.Add(Me.lblFavName)
        Me.Controls.Add(Me.picFavicon)
        Me.Name = "EVLEDEXFavouriteTile"
        Me.Size = New System.Drawing.Size(241, 53)
        CType(Me.picFavicon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picFavicon As System.Windows.Forms.PictureBox
    Friend WithEvents lblFavName As System.Windows.Forms.Label
    Friend WithEvents URLLbl As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
