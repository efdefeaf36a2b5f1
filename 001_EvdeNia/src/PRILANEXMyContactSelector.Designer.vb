<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXMyContactSelector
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
        Me.bxSelectContact = New System.Windows.Forms.ComboBox()
        Me.cmdUseThisContact = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.EvledexMyContactCard1 = New EvdeNia.EVLEDEXMyContactCard()
        Me.SuspendLayout()
        '
        'bxSelectContact
        '
        Me.bxSelectContact.Dock = System.Windows.Forms.DockStyle.Top
        Me.bxSelectContact.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bxSelectContact.FormattingEnabled = True
        Me.bxSelectContact.Location = New System.Drawing.Point(0, 0)
        Me.bxSelectContact.Name = "bxSelectContact"
        Me.bxSelectContact.Size = New System.Drawing.Size(766, 28)
        Me.bxSelectContact.TabIndex = 0
        '
        'cmdUseThisContact
        '
        Me.cmdUseThisContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUseThisContact.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdUseThisContact.ForeColor = System.Drawing.Color.Black
        Me.cmdUseThisContact.Location = New System.Drawing.Point(598, 267)
        Me.cmdUseThisContact.Name = "cmdUseThisContact"
        Me.cmdUseThisContact.Size = New System.Drawing.Size(75, 23)
        Me.cmdUseThisContact.TabIndex = 3
        Me.cmdUseThisContact.Text = "Select"
        Me.cmdUseThisContact.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(679, 267)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.ForeColor = System.Drawing.Color.Black
        Me.cmdNew.Location = New System.Drawing.Point(517, 267)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'EvledexMyContactCard1
        '
        Me.EvledexMyContactCard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexMyContactCard1.Location = New System.Drawing.Point(0, 28)
        Me.EvledexMyContactCard1.Name = "EvledexMyContactCard1"
        Me.EvledexMyContactCard1.Size = New System.Drawing.Size(766, 274)
        Me.EvledexMyContactCard1.TabIndex = 1
        '
        'PRILANEXMyContactSelector
        '
        Me.AcceptButton = Me.cmdUseThisContact
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 302)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdUseThisContact)
        Me.Controls.Add(Me.EvledexMyContactCard1)
        Me.Controls.Add(Me.bxSelectContact)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXMyContactSelector"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My BB Contacts Selector"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexMyContactCard1 As EVLEDEXMyContactCard
    Friend WithEvents bxSelectContact As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUseThisContact As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
End Class
