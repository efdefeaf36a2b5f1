<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXHorizontalRuler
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
        Me.rulerH = New System.Windows.Forms.Panel()
        Me.lblMarker = New System.Windows.Forms.Label()
        Me.rulerH.SuspendLayout()
        Me.SuspendLayout()
        '
        'rulerH
        '
        Me.rulerH.BackColor = System.Drawing.Color.White
        Me.rulerH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rulerH.Controls.Add(Me.lblMarker)
        Me.rulerH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rulerH.Location = New System.Drawing.Point(0, 0)
        Me.rulerH.Name = "rulerH"
        Me.rulerH.Size = New System.Drawing.Size(367, 30)
        Me.rulerH.TabIndex = 7
        '
        'lblMarker
        '
        Me.lblMarker.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblMarker.Location = New System.Drawing.Point(57, 0)
        Me.lblMarker.Name = "lblMarker"
        Me.lblMarker.Size = New System.Drawing.Size(2, 23)
        Me.lblMarker.TabIndex = 0
        Me.lblMarker.Visible = False
        '
        'EVLEDEXHorizontalRuler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.rulerH)
        Me.Name = "EVLEDEXHorizontalRuler"
        Me.Size = New System.Drawing.Size(367, 30)
        Me.rulerH.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rulerH As System.Windows.Forms.Panel
    Friend WithEvents lblMarker As System.Windows.Forms.Label

End Class
