<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXReturnFilesWithTags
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXReturnFilesWithTags))
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.lblTagName = New System.Windows.Forms.Label()
        Me.ContainerTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.ContainerTableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFiles
        '
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.ItemHeight = 21
        Me.lstFiles.Location = New System.Drawing.Point(23, 11)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(353, 401)
        Me.lstFiles.TabIndex = 0
        '
        'lblTagName
        '
        Me.lblTagName.BackColor = System.Drawing.Color.Transparent
        Me.lblTagName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTagName.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagName.ForeColor = System.Drawing.Color.Silver
        Me.lblTagName.Location = New System.Drawing.Point(0, 0)
        Me.lblTagName.Name = "lblTagName"
        Me.lblTagName.Size = New System.Drawing.Size(399, 63)
        Me.lblTagName.TabIndex = 2
        Me.lblTagName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContainerTableLayoutPanel
        '
        Me.ContainerTableLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.ContainerTableLayoutPanel.ColumnCount = 3
        Me.ContainerTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ContainerTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ContainerTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ContainerTableLayoutPanel.Controls.Add(Me.lstFiles, 1, 1)
        Me.ContainerTableLayoutPanel.Controls.Add(Me.cmdOpen, 1, 2)
        Me.ContainerTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContainerTableLayoutPanel.Location = New System.Drawing.Point(0, 63)
        Me.ContainerTableLayoutPanel.Name = "ContainerTableLayoutPanel"
        Me.ContainerTableLayoutPanel.RowCount = 4
        Me.ContainerTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.ContainerTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ContainerTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.ContainerTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.ContainerTableLayoutPanel.Size = New System.Drawing.Size(399, 465)
        Me.ContainerTableLayoutPanel.TabIndex = 3
        '
        'cmdOpen
        '
        Me.cmdOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpen.Location = New System.Drawing.Point(263, 418)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(113, 35)
        Me.cmdOpen.TabIndex = 2
        Me.cmdOpen.Text = "Open file"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'ReturnFilesWithTags
        '
        Me.AcceptButton = Me.cmdOpen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(399, 528)
        Me.Controls.Add(Me.ContainerTableLayoutPanel)
        Me.Controls.Add(Me.lblTagName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReturnFilesWithTags"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Painter Pro Ultra Edition"
        Me.ContainerTableLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents lblTagName As System.Windows.Forms.Label
    Friend WithEvents ContainerTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
End Class
