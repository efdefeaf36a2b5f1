<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BBCRGBSliderBoxControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BBCRGBSliderBoxControl))
        Me.slide1 = New System.Windows.Forms.PictureBox()
        Me.BMPBox = New System.Windows.Forms.PictureBox()
        CType(Me.slide1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BMPBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'slide1
        '
        Me.slide1.BackColor = System.Drawing.Color.Silver
        Me.slide1.Location = New System.Drawing.Point(2, 1)
        Me.slide1.Name = "slide1"
        Me.slide1.Size = New System.Drawing.Size(4, 15)
        Me.slide1.TabIndex = 12
        Me.slide1.TabStop = False
        '
        'BMPBox
        '
        Me.BMPBox.BackgroundImage = CType(resources.GetObject("BMPBox.BackgroundImage"), System.Drawing.Image)
        Me.BMPBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BMPBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BMPBox.Location = New System.Drawing.Point(0, 0)
        Me.BMPBox.MaximumSize = New System.Drawing.Size(255, 17)
        Me.BMPBox.MinimumSize = New System.Drawing.Size(255, 17)
        Me.BMPBox.Name = "BMPBox"
        Me.BMPBox.Size = New System.Drawing.Size(255, 17)
        Me.BMPBox.TabIndex = 11
        Me.BMPBox.TabStop = False
        '
        'BBCRGBSliderBoxControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.slide1)
        Me.Controls.Add(Me.BMPBox)
        Me.MaximumSize = New System.Drawing.Size(255, 17)
        Me.MinimumSize = New System.Drawing.Size(255, 17)
        Me.Name = "EVLEDEXSliderBoxControl"
        Me.Size = New System.Drawing.Size(255, 17)
        CType(Me.slide1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BMPBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents slide1 As System.Windows.Forms.PictureBox
    Friend WithEvents BMPBox As System.Windows.Forms.PictureBox
End Class
