<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXPopUpPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXPopUpPanel))
        Me.PanelPopUp = New System.Windows.Forms.Panel()
        Me.EnablePopUp = New System.Windows.Forms.LinkLabel()
        Me.picWarning = New System.Windows.Forms.PictureBox()
        Me.btnPanel = New System.Windows.Forms.Panel()
        Me.cmdOptions = New System.Windows.Forms.Button()
        Me.PanelPopUp.SuspendLayout()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelPopUp
        '
        Me.PanelPopUp.Controls.Add(Me.EnablePopUp)
        Me.PanelPopUp.Controls.Add(Me.picWarning)
        Me.PanelPopUp.Controls.Add(Me.btnPanel)
        Me.PanelPopUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelPopUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPopUp.Location = New System.Drawing.Point(0, 0)
        Me.PanelPopUp.Name = "PanelPopUp"
        Me.PanelPopUp.Size = New System.Drawing.Size(673, 46)
        Me.PanelPopUp.TabIndex = 16
        '
        'EnablePopUp
        '
        Me.EnablePopUp.BackColor = System.Drawing.Color.Transparent
        Me.EnablePopUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EnablePopUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EnablePopUp.Location = New System.Drawing.Point(52, 0)
        Me.EnablePopUp.Name = "EnablePopUp"
        Me.EnablePopUp.Size = New System.Drawing.Size(519, 46)
        Me.EnablePopUp.TabIndex = 0
        Me.EnablePopUp.TabStop = True
        Me.EnablePopUp.Text = "A popup has been blocked. Click here to refresh the page and enable popups from t" & _
            "his page."
        Me.EnablePopUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWarning
        '
        Me.picWarning.BackColor = System.Drawing.Color.Transparent
        Me.picWarning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picWarning.Dock = System.Windows.Forms.DockStyle.Left
        Me.picWarning.Image = CType(resources.GetObject("picWarning.Image"), System.Drawing.Image)
        Me.picWarning.Location = New System.Drawing.Point(0, 0)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.Size = New System.Drawing.Size(52, 46)
        Me.picWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWarning.TabIndex = 1
        Me.picWarning.TabStop = False
        '
        'btnPanel
        '
        Me.btnPanel.BackColor = System.Drawing.Color.Transparent
        Me.btnPanel.Controls.Add(Me.cmdOptions)
        Me.btnPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPanel.Location = New System.Drawing.Point(571, 0)
        Me.btnPanel.Name = "btnPanel"
        Me.btnPanel.Size = New System.Drawing.Size(102, 46)
        Me.btnPanel.TabIndex = 4
        '
        'cmdOptions
        '
        Me.cmdOptions.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdOptions.Location = New System.Drawing.Point(15, 12)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
        Me.cmdOptions.TabIndex = 2
        Me.cmdOptions.Text = "Options"
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'EVLEDEXPopUpPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelPopUp)
        Me.Name = "EVLEDEXPopUpPanel"
        Me.Size = New System.Drawing.Size(673, 46)
        Me.PanelPopUp.ResumeLayout(False)
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelPopUp As System.Windows.Forms.Panel
    Friend WithEvents EnablePopUp As System.Windows.Forms.LinkLabel
    Friend WithEvents picWarning As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOptions As System.Windows.Forms.Button
    Friend WithEvents btnPanel As System.Windows.Forms.Panel

End Class
