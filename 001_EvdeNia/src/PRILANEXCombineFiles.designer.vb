<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXCombineFiles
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
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.fileList = New EvdeNia.EVLEDEXLargeButtonListView()
        Me.SuspendLayout()
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(12, 450)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(67, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "<<Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(85, 450)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(67, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = ">>Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(158, 450)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(67, 23)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'fileList
        '
        Me.fileList.BackColor = System.Drawing.Color.White
        Me.fileList.BasePanel = Nothing
        Me.fileList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fileList.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fileList.FontDescription = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fileList.ImageSize = New System.Drawing.Size(52, 44)
        Me.fileList.ItemBack = System.Drawing.Color.White
        Me.fileList.ItemSizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.fileList.Location = New System.Drawing.Point(12, 12)
        Me.fileList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.fileList.Name = "fileList"
        Me.fileList.SelectionColour1 = System.Drawing.SystemColors.MenuHighlight
        Me.fileList.SelectionColour2 = System.Drawing.SystemColors.MenuHighlight
        Me.fileList.ShowTopButton = False
        Me.fileList.ShowDeleteButtonOnSelect = False
        Me.fileList.ShowTitleLabel = False
        Me.fileList.Size = New System.Drawing.Size(465, 427)
        Me.fileList.TabIndex = 4
        Me.fileList.TitleLabelFont = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fileList.TitleLabelText = "EVLEDEXLargeButtonListView"
        Me.fileList.UseInverseAdding = False
        '
        'PRILANEXCombineFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(489, 485)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.fileList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXCombineFiles"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Combine files"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents fileList As EVLEDEXLargeButtonListView

End Class
