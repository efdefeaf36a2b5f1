<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSpecialEquation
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
        Me.MainText = New System.Windows.Forms.RichTextBox
        Me.MainLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'MainText
        '
        Me.MainText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MainText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainText.Location = New System.Drawing.Point(0, 0)
        Me.MainText.Name = "MainText"
        Me.MainText.ReadOnly = True
        Me.MainText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.MainText.Size = New System.Drawing.Size(455, 81)
        Me.MainText.TabIndex = 0
        Me.MainText.Text = ""
        '
        'MainLabel
        '
        Me.MainLabel.AutoSize = True
        Me.MainLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainLabel.ForeColor = System.Drawing.Color.Silver
        Me.MainLabel.Location = New System.Drawing.Point(3, 31)
        Me.MainLabel.Name = "MainLabel"
        Me.MainLabel.Size = New System.Drawing.Size(0, 33)
        Me.MainLabel.TabIndex = 1
        '
        'EVLEDEXSpecialEquation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MainLabel)
        Me.Controls.Add(Me.MainText)
        Me.Name = "EVLEDEXSpecialEquation"
        Me.Size = New System.Drawing.Size(455, 81)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainText As System.Windows.Forms.RichTextBox
    Friend WithEvents MainLabel As System.Windows.Forms.Label

End Class
