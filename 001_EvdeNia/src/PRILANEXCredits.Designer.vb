<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXCredits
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
        Me.textboxCredits = New System.Windows.Forms.TextBox()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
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
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Name = "cmdOK"
        '
        'textboxCredits
        '
        Me.textboxCredits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textboxCredits.Multiline = True
        Me.textboxCredits.ReadOnly = True
        Me.textboxCredits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textboxCredits.Size = New System.Drawing.Size(420, 290)
        Me.textboxCredits.TabIndex = 0
        Me.textboxCredits.Name = "textboxCredits"
        '
        'PRILANEXCredits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 320)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Credits"
        Me.AcceptButton = Me.cmdOK
        Me.Controls.Add(Me.textboxCredits)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Name = "PRILANEXCredits"
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents textboxCredits As System.Windows.Forms.TextBox

End Class
