<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXListQuizItem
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
        Me.ListItemName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListItemName
        '
        Me.ListItemName.AutoEllipsis = True
        Me.ListItemName.BackColor = System.Drawing.Color.Transparent
        Me.ListItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListItemName.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListItemName.Location = New System.Drawing.Point(0, 0)
        Me.ListItemName.Name = "ListItemName"
        Me.ListItemName.Size = New System.Drawing.Size(301, 60)
        Me.ListItemName.TabIndex = 0
        Me.ListItemName.Text = "List Item"
        Me.ListItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EVLEDEXListQuizItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.ListItemName)
        Me.Name = "EVLEDEXListQuizItem"
        Me.Size = New System.Drawing.Size(301, 60)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListItemName As System.Windows.Forms.Label

End Class
