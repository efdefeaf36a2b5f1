<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXLargeButtonListViewItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXLargeButtonListViewItem))
        Me.lblItemName = New System.Windows.Forms.Label()
        Me.picItemPicture = New System.Windows.Forms.PictureBox()
        Me.lblItemDescription = New System.Windows.Forms.Label()
        Me.LblTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdDelete = New System.Windows.Forms.Button()
        CType(Me.picItemPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LblTableLayoutPanel.SuspendLayout()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblItemName
        '
        Me.lblItemName.AutoEllipsis = True
        Me.lblItemName.AutoSize = True
        Me.lblItemName.BackColor = System.Drawing.Color.Transparent
        Me.lblItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemName.Location = New System.Drawing.Point(3, 0)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(201, 20)
        Me.lblItemName.TabIndex = 4
        '
        'picItemPicture
        '
        Me.picItemPicture.BackColor = System.Drawing.Color.Transparent
        Me.picItemPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picItemPicture.Location = New System.Drawing.Point(0, 0)
        Me.picItemPicture.Name = "picItemPicture"
        Me.picItemPicture.Size = New System.Drawing.Size(52, 44)
        Me.picItemPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picItemPicture.TabIndex = 3
        Me.picItemPicture.TabStop = False
        '
        'lblItemDescription
        '
        Me.lblItemDescription.AutoEllipsis = True
        Me.lblItemDescription.AutoSize = True
        Me.lblItemDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblItemDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemDescription.Location = New System.Drawing.Point(3, 20)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.Size = New System.Drawing.Size(201, 41)
        Me.lblItemDescription.TabIndex = 5
        '
        'LblTableLayoutPanel
        '
        Me.LblTableLayoutPanel.AutoSize = True
        Me.LblTableLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.LblTableLayoutPanel.ColumnCount = 1
        Me.LblTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LblTableLayoutPanel.Controls.Add(Me.lblItemName, 0, 0)
        Me.LblTableLayoutPanel.Controls.Add(Me.lblItemDescription, 0, 1)
        Me.LblTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTableLayoutPanel.Location = New System.Drawing.Point(61, 3)
        Me.LblTableLayoutPanel.Name = "LblTableLayoutPanel"
        Me.LblTableLayoutPanel.RowCount = 2
        Me.LblTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.LblTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.LblTableLayoutPanel.Size = New System.Drawing.Size(207, 61)
        Me.LblTableLayoutPanel.TabIndex = 7
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.AutoSize = True
        Me.MainTableLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.MainTableLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MainTableLayoutPanel.ColumnCount = 4
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.MainTableLayoutPanel.Controls.Add(Me.Panel1, 0, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.LblTableLayoutPanel, 1, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.cmdDelete, 2, 0)
        Me.MainTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        Me.MainTableLayoutPanel.RowCount = 1
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.MainTableLayoutPanel.Size = New System.Drawing.Size(301, 67)
        Me.MainTableLayoutPanel.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.picItemPicture)
        Me.Panel1.Location = New System.Drawing.Point(3, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(52, 44)
        Me.Panel1.TabIndex = 9
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdDelete.BackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete.FlatAppearance.BorderSize = 0
        Me.cmdDelete.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.ForeColor = System.Drawing.Color.Transparent
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(274, 23)
        Me.cmdDelete.MaximumSize = New System.Drawing.Size(23, 20)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(20, 20)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'EVLEDEXLargeButtonListViewItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.MainTableLayoutPanel)
        Me.Name = "EVLEDEXLargeButtonListViewItem"
        Me.Size = New System.Drawing.Size(301, 67)
        CType(Me.picItemPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LblTableLayoutPanel.ResumeLayout(False)
        Me.LblTableLayoutPanel.PerformLayout()
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.MainTableLayoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents picItemPicture As System.Windows.Forms.PictureBox
    Friend WithEvents lblItemDescription As System.Windows.Forms.Label
    Friend WithEvents LblTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
