<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXAddressBox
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
        Me.ContainerPanel = New System.Windows.Forms.Panel()
        Me.cmdPicChooseFolder = New System.Windows.Forms.PictureBox()
        CType(Me.cmdPicChooseFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContainerPanel
        '
        Me.ContainerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContainerPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContainerPanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ContainerPanel.Name = "ContainerPanel"
        Me.ContainerPanel.Size = New System.Drawing.Size(416, 28)
        Me.ContainerPanel.TabIndex = 0
        '
        'cmdPicChooseFolder
        '
        Me.cmdPicChooseFolder.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdPicChooseFolder.Image = My.Resources.Resources.Folder
        Me.cmdPicChooseFolder.Location = New System.Drawing.Point(416, 0)
        Me.cmdPicChooseFolder.Name = "cmdPicChooseFolder"
        Me.cmdPicChooseFolder.Size = New System.Drawing.Size(28, 28)
        Me.cmdPicChooseFolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdPicChooseFolder.TabIndex = 1
        Me.cmdPicChooseFolder.TabStop = False
        '
        'EVLEDEXAddressBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ContainerPanel)
        Me.Controls.Add(Me.cmdPicChooseFolder)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "EVLEDEXAddressBox"
        Me.Size = New System.Drawing.Size(444, 28)
        CType(Me.cmdPicChooseFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents cmdPicChooseFolder As System.Windows.Forms.PictureBox

End Class
