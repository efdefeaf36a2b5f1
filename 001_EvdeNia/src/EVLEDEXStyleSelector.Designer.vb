<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXStyleSelector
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
        Me.picSmallLeft = New System.Windows.Forms.PictureBox()
        Me.picMediumLeft = New System.Windows.Forms.PictureBox()
        Me.picLarge = New System.Windows.Forms.PictureBox()
        Me.picMediumRight = New System.Windows.Forms.PictureBox()
        Me.picSmallRight = New System.Windows.Forms.PictureBox()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        CType(Me.picSmallLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMediumLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMediumRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSmallRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSmallLeft
        '
        Me.picSmallLeft.Name = "picSmallLeft"
        Me.picSmallLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSmallLeft.TabIndex = 0
        Me.picSmallLeft.TabStop = False
        '
        'picMediumLeft
        '
        Me.picMediumLeft.Name = "picMediumLeft"
        Me.picMediumLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMediumLeft.TabIndex = 1
        Me.picMediumLeft.TabStop = False
        '
        'picLarge
        '
        Me.picLarge.Name = "picLarge"
        Me.picLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLarge.TabIndex = 2
        Me.picLarge.TabStop = False
        '
        'picMediumRight
        '
        Me.picMediumRight.Name = "picMediumRight"
        Me.picMediumRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMediumRight.TabIndex = 3
        Me.picMediumRight.TabStop = False
        '
        'picSmallRight
        '
        Me.picSmallRight.Name = "picSmallRight"
        Me.picSmallRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSmallRight.TabIndex = 4
        Me.picSmallRight.TabStop = False
        '
        'cmdBack
        '
        Me.cmdBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(30, 30)
        Me.cmdBack.TabIndex = 5
        Me.cmdBack.Text = "<"
        '
        'cmdNext
        '
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(30, 30)
        Me.cmdNext.TabIndex = 6
        Me.cmdNext.Text = ">"
        '
        'EVLEDEXStyleSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picSmallLeft)
        Me.Controls.Add(Me.picMediumLeft)
        Me.Controls.Add(Me.picLarge)
        Me.Controls.Add(Me.picMediumRight)
        Me.Controls.Add(Me.picSmallRight)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdNext)
        Me.Name = "EVLEDEXStyleSelector"
        Me.Size = New System.Drawing.Size(545, 390)
        CType(Me.picSmallLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMediumLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMediumRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSmallRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picSmallLeft As System.Windows.Forms.PictureBox
    Friend WithEvents picMediumLeft As System.Windows.Forms.PictureBox
    Friend WithEvents picLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picMediumRight As System.Windows.Forms.PictureBox
    Friend WithEvents picSmallRight As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button

End Class
