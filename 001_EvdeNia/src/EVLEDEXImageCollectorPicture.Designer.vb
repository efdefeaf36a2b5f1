<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXImageCollectorPicture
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
        Me.ImageDis = New System.Windows.Forms.PictureBox()
        Me.BottomLabel = New System.Windows.Forms.Label()
        Me.MiddleLabel = New System.Windows.Forms.Label()
        Me.TopLabel = New System.Windows.Forms.Label()
        CType(Me.ImageDis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageDis
        '
        Me.ImageDis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageDis.Location = New System.Drawing.Point(0, 0)
        Me.ImageDis.Name = "ImageDis"
        Me.ImageDis.Size = New System.Drawing.Size(150, 150)
        Me.ImageDis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImageDis.TabIndex = 0
        Me.ImageDis.TabStop = False
        '
        'BottomLabel
        '
        Me.BottomLabel.BackColor = System.Drawing.Color.Transparent
        Me.BottomLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabel.Location = New System.Drawing.Point(0, 137)
        Me.BottomLabel.Name = "BottomLabel"
        Me.BottomLabel.Size = New System.Drawing.Size(150, 13)
        Me.BottomLabel.TabIndex = 1
        Me.BottomLabel.Visible = False
        '
        'MiddleLabel
        '
        Me.MiddleLabel.BackColor = System.Drawing.Color.Transparent
        Me.MiddleLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MiddleLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleLabel.Location = New System.Drawing.Point(0, 124)
        Me.MiddleLabel.Name = "MiddleLabel"
        Me.MiddleLabel.Size = New System.Drawing.Size(150, 13)
        Me.MiddleLabel.TabIndex = 2
        Me.MiddleLabel.Visible = False
        '
        'TopLabel
        '
        Me.TopLabel.BackColor = System.Drawing.Color.Transparent
        Me.TopLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TopLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabel.Location = New System.Drawing.Point(0, 111)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Size = New System.Drawing.Size(150, 13)
        Me.TopLabel.TabIndex = 3
        Me.TopLabel.Visible = False
        '
        'EVLEDEXImageCollectorPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TopLabel)
        Me.Controls.Add(Me.MiddleLabel)
        Me.Controls.Add(Me.BottomLabel)
        Me.Controls.Add(Me.ImageDis)
        Me.Name = "EVLEDEXImageCollectorPicture"
        CType(Me.ImageDis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageDis As System.Windows.Forms.PictureBox
    Friend WithEvents BottomLabel As System.Windows.Forms.Label
    Friend WithEvents MiddleLabel As System.Windows.Forms.Label
    Friend WithEvents TopLabel As System.Windows.Forms.Label

End Class
