<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXBlackBookMain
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
        Me.EvledexBlackBookControl1 = New EVLEDEXBlackBookControl
        Me.SuspendLayout()
        '
        'EvledexBlackBookControl1
        '
        Me.EvledexBlackBookControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexBlackBookControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexBlackBookControl1.ForeColor = System.Drawing.Color.White
        Me.EvledexBlackBookControl1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexBlackBookControl1.Name = "EvledexBlackBookControl1"
        Me.EvledexBlackBookControl1.Size = New System.Drawing.Size(501, 338)
        Me.EvledexBlackBookControl1.TabIndex = 0
        '
        'PRILANEXBlackBookMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 338)
        Me.Controls.Add(Me.EvledexBlackBookControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXBlackBookMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rennerex's Business BlackBook"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexBlackBookControl1 As EVLEDEXBlackBookControl
End Class
