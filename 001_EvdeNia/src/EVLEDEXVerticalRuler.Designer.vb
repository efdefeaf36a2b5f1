<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXVerticalRuler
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
        Me.rulerV = New System.Windows.Forms.Panel()
        Me.lblMarker = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'rulerV
        '
        Me.rulerV.BackColor = System.Drawing.Color.White
        Me.rulerV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rulerV.Dock = System.Windows.Forms.DockStyle.Left
        Me.rulerV.Location = New System.Drawing.Point(0, 0)
        Me.rulerV.Name = "rulerV"
        Me.rulerV.Size = New System.Drawing.Size(29, 150)
        Me.rulerV.TabIndex = 13
        '
        'lblMarker
        '
        Me.lblMarker.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblMarker.Location = New System.Drawing.Point(0, 64)
        Me.lblMarker.Name = "lblMarker"
        Me.lblMarker.Size = New System.Drawing.Size(23, 2)
        Me.lblMarker.TabIndex = 14
        Me.lblMarker.Visible = False
        '
        'EVLEDEXVerticalRuler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblMarker)
        Me.Controls.Add(Me.rulerV)
        Me.Name = "EVLEDEXVerticalRuler"
        Me.Size = New System.Drawing.Size(30, 150)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rulerV As System.Windows.Forms.Panel
    Friend WithEvents lblMarker As System.Windows.Forms.Label

End Class
