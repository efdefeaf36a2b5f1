<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSpecialSetupList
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ContainerPanel = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'ContainerPanel
        '
        Me.ContainerPanel.AutoScroll = True
        Me.ContainerPanel.BackColor = System.Drawing.Color.Transparent
        Me.ContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContainerPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContainerPanel.Name = "ContainerPanel"
        Me.ContainerPanel.Size = New System.Drawing.Size(265, 315)
        Me.ContainerPanel.TabIndex = 0
        '
        'EVLEDEXSpecialSetupList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ContainerPanel)
        Me.Name = "EVLEDEXSpecialSetupList"
        Me.Size = New System.Drawing.Size(265, 315)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ContainerPanel As System.Windows.Forms.Panel

End Class
