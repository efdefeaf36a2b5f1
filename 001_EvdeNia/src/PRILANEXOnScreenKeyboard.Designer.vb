<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXOnScreenKeyboard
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
        Me.EvledexOnScreenKeyboard1 = New EvdeNia.EVLEDEXOnScreenKeyboard()
        Me.SuspendLayout()
        '
        'EvledexOnScreenKeyboard1
        '
        Me.EvledexOnScreenKeyboard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexOnScreenKeyboard1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexOnScreenKeyboard1.Size = New System.Drawing.Size(1274, 355)
        Me.EvledexOnScreenKeyboard1.TabIndex = 0
        Me.EvledexOnScreenKeyboard1.Name = "EvledexOnScreenKeyboard1"
        '
        'PRILANEXOnScreenKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 355)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "On-Screen Keyboard"
        Me.Controls.Add(Me.EvledexOnScreenKeyboard1)
        Me.Name = "PRILANEXOnScreenKeyboard"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexOnScreenKeyboard1 As EvdeNia.EVLEDEXOnScreenKeyboard

End Class
