<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXSamplePictures
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.ImagePicked = New System.Windows.Forms.PictureBox()
        Me.PictureList = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButtonPanel.SuspendLayout()
        Me.PictureList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.cmdOpen)
        Me.ButtonPanel.Controls.Add(Me.cmdCancel)
        Me.ButtonPanel.Controls.Add(Me.cmdOK)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Size = New System.Drawing.Size(560, 30)
        Me.ButtonPanel.TabIndex = 2
        Me.ButtonPanel.Name = "ButtonPanel"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdOK.Size = New System.Drawing.Size(75, 30)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdCancel.Size = New System.Drawing.Size(75, 30)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdOpen
        '
        Me.cmdOpen.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdOpen.Size = New System.Drawing.Size(75, 30)
        Me.cmdOpen.Text = "Open..."
        Me.cmdOpen.UseVisualStyleBackColor = True
        Me.cmdOpen.TabIndex = 0
        Me.cmdOpen.Name = "cmdOpen"
        '
        'ImagePicked
        '
        Me.ImagePicked.Dock = System.Windows.Forms.DockStyle.Right
        Me.ImagePicked.Size = New System.Drawing.Size(200, 390)
        Me.ImagePicked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImagePicked.TabIndex = 1
        Me.ImagePicked.TabStop = False
        Me.ImagePicked.Name = "ImagePicked"
        '
        'PictureList
        '
        Me.PictureList.AutoScroll = True
        Me.PictureList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureList.Size = New System.Drawing.Size(360, 390)
        Me.PictureList.TabIndex = 0
        Me.PictureList.Name = "PictureList"
        '
        'PRILANEXSamplePictures
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sample Pictures"
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.PictureList)
        Me.Controls.Add(Me.ImagePicked)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Name = "PRILANEXSamplePictures"
        Me.ButtonPanel.ResumeLayout(False)
        Me.PictureList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents ImagePicked As System.Windows.Forms.PictureBox
    Friend WithEvents PictureList As System.Windows.Forms.FlowLayoutPanel

End Class
