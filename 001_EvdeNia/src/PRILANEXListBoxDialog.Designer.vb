<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXListBoxDialog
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
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.EvledexLargeButtonListView1 = New EvdeNia.EVLEDEXLargeButtonListView()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.cmdAdd)
        Me.ButtonPanel.Controls.Add(Me.cmdRemove)
        Me.ButtonPanel.Controls.Add(Me.cmdCancel)
        Me.ButtonPanel.Controls.Add(Me.cmdOK)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Size = New System.Drawing.Size(420, 30)
        Me.ButtonPanel.TabIndex = 1
        Me.ButtonPanel.Name = "ButtonPanel"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdOK.Size = New System.Drawing.Size(75, 30)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdCancel.Size = New System.Drawing.Size(75, 30)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdRemove
        '
        Me.cmdRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdRemove.Size = New System.Drawing.Size(75, 30)
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.TabIndex = 1
        Me.cmdRemove.Name = "cmdRemove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdAdd.Size = New System.Drawing.Size(75, 30)
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        Me.cmdAdd.TabIndex = 0
        Me.cmdAdd.Name = "cmdAdd"
        '
        'EvledexLargeButtonListView1
        '
        Me.EvledexLargeButtonListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexLargeButtonListView1.Size = New System.Drawing.Size(420, 350)
        Me.EvledexLargeButtonListView1.TabIndex = 0
        Me.EvledexLargeButtonListView1.Name = "EvledexLargeButtonListView1"
        '
        'PRILANEXListBoxDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 380)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "List"
        Me.CancelButton = Me.cmdCancel
        Me.Controls.Add(Me.EvledexLargeButtonListView1)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Name = "PRILANEXListBoxDialog"
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents EvledexLargeButtonListView1 As EvdeNia.EVLEDEXLargeButtonListView

End Class
