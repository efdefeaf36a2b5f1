<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXGradientMode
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.radioTopToBottom = New System.Windows.Forms.RadioButton
        Me.radioHorizontal = New System.Windows.Forms.RadioButton
        Me.radioDiag1 = New System.Windows.Forms.RadioButton
        Me.radioDiag2 = New System.Windows.Forms.RadioButton
        Me.imageDisp = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.imageDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(208, 127)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'radioTopToBottom
        '
        Me.radioTopToBottom.AutoSize = True
        Me.radioTopToBottom.Checked = True
        Me.radioTopToBottom.Location = New System.Drawing.Point(25, 25)
        Me.radioTopToBottom.Name = "radioTopToBottom"
        Me.radioTopToBottom.Size = New System.Drawing.Size(101, 17)
        Me.radioTopToBottom.TabIndex = 1
        Me.radioTopToBottom.TabStop = True
        Me.radioTopToBottom.Text = "Vertical gradient"
        Me.radioTopToBottom.UseVisualStyleBackColor = True
        '
        'radioHorizontal
        '
        Me.radioHorizontal.AutoSize = True
        Me.radioHorizontal.Location = New System.Drawing.Point(25, 48)
        Me.radioHorizontal.Name = "radioHorizontal"
        Me.radioHorizontal.Size = New System.Drawing.Size(113, 17)
        Me.radioHorizontal.TabIndex = 2
        Me.radioHorizontal.Text = "Horizontal gradient"
        Me.radioHorizontal.UseVisualStyleBackColor = True
        '
        'radioDiag1
        '
        Me.radioDiag1.AutoSize = True
        Me.radioDiag1.Location = New System.Drawing.Point(25, 71)
        Me.radioDiag1.Name = "radioDiag1"
        Me.radioDiag1.Size = New System.Drawing.Size(117, 17)
        Me.radioDiag1.TabIndex = 3
        Me.radioDiag1.Text = "Diagonal 1 gradient"
        Me.radioDiag1.UseVisualStyleBackColor = True
        '
        'radioDiag2
        '
        Me.radioDiag2.AutoSize = True
        Me.radioDiag2.Location = New System.Drawing.Point(25, 94)
        Me.radioDiag2.Name = "radioDiag2"
        Me.radioDiag2.Size = New System.Drawing.Size(117, 17)
        Me.radioDiag2.TabIndex = 4
        Me.radioDiag2.Text = "Diagonal 2 gradient"
        Me.radioDiag2.UseVisualStyleBackColor = True
        '
        'imageDisp
        '
        Me.imageDisp.Location = New System.Drawing.Point(254, 21)
        Me.imageDisp.Name = "imageDisp"
        Me.imageDisp.Size = New System.Drawing.Size(100, 100)
        Me.imageDisp.TabIndex = 5
        Me.imageDisp.TabStop = False
        '
        'PRILANEXGradientMode
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(371, 167)
        Me.Controls.Add(Me.imageDisp)
        Me.Controls.Add(Me.radioDiag2)
        Me.Controls.Add(Me.radioDiag1)
        Me.Controls.Add(Me.radioHorizontal)
        Me.Controls.Add(Me.radioTopToBottom)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXGradientMode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gradient Mode"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.imageDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents radioTopToBottom As System.Windows.Forms.RadioButton
    Friend WithEvents radioHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents radioDiag1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioDiag2 As System.Windows.Forms.RadioButton
    Friend WithEvents imageDisp As System.Windows.Forms.PictureBox
End Class
