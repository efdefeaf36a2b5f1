<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXGlowPicture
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
        Me.MainPicture = New System.Windows.Forms.PictureBox()
        CType(Me.MainPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPicture
        '
        Me.MainPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPicture.Location = New System.Drawing.Point(0, 0)
        Me.MainPicture.Name = "MainPicture"
        Me.MainPicture.Size = New System.Drawing.Size(150, 150)
        Me.MainPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MainPicture.TabIndex = 0
        Me.MainPicture.TabStop = False
        '
        'EVLEDEXGlowPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainPicture)
        Me.Name = "EVLEDEXGlowPicture"
        CType(Me.MainPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainPicture As System.Windows.Forms.PictureBox

End Class
