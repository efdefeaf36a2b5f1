<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXScrollingLabel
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
        Me.scrlLabel = New System.Windows.Forms.Label()
        Me.ScrollIt = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'scrlLabel
        '
        Me.scrlLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.scrlLabel.AutoSize = True
        Me.scrlLabel.BackColor = System.Drawing.Color.Transparent
        Me.scrlLabel.Location = New System.Drawing.Point(3, 13)
        Me.scrlLabel.Name = "scrlLabel"
        Me.scrlLabel.Size = New System.Drawing.Size(79, 13)
        Me.scrlLabel.TabIndex = 0
        Me.scrlLabel.Text = "ScrollingLabel1"
        Me.scrlLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ScrollIt
        '
        Me.ScrollIt.Enabled = True
        Me.ScrollIt.Interval = 10
        '
        'EVLEDEXScrollingLabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.scrlLabel)
        Me.Name = "EVLEDEXScrollingLabel"
        Me.Size = New System.Drawing.Size(706, 38)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents scrlLabel As System.Windows.Forms.Label
    Friend WithEvents ScrollIt As System.Windows.Forms.Timer

End Class
