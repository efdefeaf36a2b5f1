<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXBatchImageEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXBatchImageEditor))
        Me.lblInfo = New System.Windows.Forms.Label
        Me.cmdChangeLocation = New System.Windows.Forms.Button
        Me.DirectoryBox = New System.Windows.Forms.TextBox
        Me.ComboBoxFileToUse = New System.Windows.Forms.ComboBox
        Me.ColouringPanel = New System.Windows.Forms.Panel
        Me.chckNoToning = New System.Windows.Forms.RadioButton
        Me.chckSepia = New System.Windows.Forms.RadioButton
        Me.chckGrayscale = New System.Windows.Forms.RadioButton
        Me.RotatePanel = New System.Windows.Forms.Panel
        Me.chckLeaveRotation = New System.Windows.Forms.RadioButton
        Me.chckRotate180 = New System.Windows.Forms.RadioButton
        Me.chckRotate90Right = New System.Windows.Forms.RadioButton
        Me.chckRotate90Left = New System.Windows.Forms.RadioButton
        Me.chckReflection = New System.Windows.Forms.CheckBox
        Me.chckInvertColour = New System.Windows.Forms.CheckBox
        Me.chckWhiteBlackEmbose = New System.Windows.Forms.CheckBox
        Me.IntensityPanel = New System.Windows.Forms.Panel
        Me.chckLeaveIntensity = New System.Windows.Forms.RadioButton
        Me.chckBlueIntensity = New System.Windows.Forms.RadioButton
        Me.chckRedIntensity = New System.Windows.Forms.RadioButton
        Me.chckGreenIntensity = New System.Windows.Forms.RadioButton
        Me.cmdGo = New System.Windows.Forms.Button
        Me.ProgressBarInfo = New System.Windows.Forms.ProgressBar
        Me.lblFileType = New System.Windows.Forms.Label
        Me.ColouringPanel.SuspendLayout()
        Me.RotatePanel.SuspendLayout()
        Me.IntensityPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(341, 67)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'cmdChangeLocation
        '
        Me.cmdChangeLocation.Location = New System.Drawing.Point(29, 77)
        Me.cmdChangeLocation.Name = "cmdChangeLocation"
        Me.cmdChangeLocation.Size = New System.Drawing.Size(124, 23)
        Me.cmdChangeLocation.TabIndex = 1
        Me.cmdChangeLocation.Text = "Choose location"
        Me.cmdChangeLocation.UseVisualStyleBackColor = True
        '
        'DirectoryBox
        '
        Me.DirectoryBox.Location = New System.Drawing.Point(159, 79)
        Me.DirectoryBox.Name = "DirectoryBox"
        Me.DirectoryBox.ReadOnly = True
        Me.DirectoryBox.Size = New System.Drawing.Size(194, 20)
        Me.DirectoryBox.TabIndex = 2
        '
        'ComboBoxFileToUse
        '
        Me.ComboBoxFileToUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFileToUse.FormattingEnabled = True
        Me.ComboBoxFileToUse.Items.AddRange(New Object() {".bmp", ".jpg"})
        Me.ComboBoxFileToUse.Location = New System.Drawing.Point(116, 106)
        Me.ComboBoxFileToUse.Name = "ComboBoxFileToUse"
        Me.ComboBoxFileToUse.Size = New System.Drawing.Size(236, 21)
        Me.ComboBoxFileToUse.TabIndex = 3
        '
        'ColouringPanel
        '
        Me.ColouringPanel.Controls.Add(Me.chckNoToning)
        Me.ColouringPanel.Controls.Add(Me.chckSepia)
        Me.ColouringPanel.Controls.Add(Me.chckGrayscale)
        Me.ColouringPanel.Location = New System.Drawing.Point(29, 133)
        Me.ColouringPanel.Name = "ColouringPanel"
        Me.ColouringPanel.Size = New System.Drawing.Size(159, 89)
        Me.ColouringPanel.TabIndex = 4
        '
        'chckNoToning
        '
        Me.chckNoToning.AutoSize = True
        Me.chckNoToning.Checked = True
        Me.chckNoToning.Location = New System.Drawing.Point(3, 61)
        Me.chckNoToning.Name = "chckNoToning"
        Me.chckNoToning.Size = New System.Drawing.Size(119, 17)
        Me.chckNoToning.TabIndex = 2
        Me.chckNoToning.TabStop = True
        Me.chckNoToning.Text = "Leave colour toning"
        Me.chckNoToning.UseVisualStyleBackColor = True
        '
        'chckSepia
        '
        Me.chckSepia.AutoSize = True
        Me.chckSepia.Location = New System.Drawing.Point(3, 38)
        Me.chckSepia.Name = "chckSepia"
        Me.chckSepia.Size = New System.Drawing.Size(111, 17)
        Me.chckSepia.TabIndex = 1
        Me.chckSepia.Text = "Make image sepia"
        Me.chckSepia.UseVisualStyleBackColor = True
        '
        'chckGrayscale
        '
        Me.chckGrayscale.AutoSize = True
        Me.chckGrayscale.Location = New System.Drawing.Point(3, 15)
        Me.chckGrayscale.Name = "chckGrayscale"
        Me.chckGrayscale.Size = New System.Drawing.Size(131, 17)
        Me.chckGrayscale.TabIndex = 0
        Me.chckGrayscale.Text = "Make image grayscale"
        Me.chckGrayscale.UseVisualStyleBackColor = True
        '
        'RotatePanel
        '
        Me.RotatePanel.Controls.Add(Me.chckLeaveRotation)
        Me.RotatePanel.Controls.Add(Me.chckRotate180)
        Me.RotatePanel.Controls.Add(Me.chckRotate90Right)
        Me.RotatePanel.Controls.Add(Me.chckRotate90Left)
        Me.RotatePanel.Location = New System.Drawing.Point(194, 133)
        Me.RotatePanel.Name = "RotatePanel"
        Me.RotatePanel.Size = New System.Drawing.Size(159, 114)
        Me.RotatePanel.TabIndex = 5
        '
        'chckLeaveRotation
        '
        Me.chckLeaveRotation.AutoSize = True
        Me.chckLeaveRotation.Checked = True
        Me.chckLeaveRotation.Location = New System.Drawing.Point(3, 84)
        Me.chckLeaveRotation.Name = "chckLeaveRotation"
        Me.chckLeaveRotation.Size = New System.Drawing.Size(93, 17)
        Me.chckLeaveRotation.TabIndex = 3
        Me.chckLeaveRotation.TabStop = True
        Me.chckLeaveRotation.Text = "Leave rotation"
        Me.chckLeaveRotation.UseVisualStyleBackColor = True
        '
        'chckRotate180
        '
        Me.chckRotate180.AutoSize = True
        Me.chckRotate180.Location = New System.Drawing.Point(3, 61)
        Me.chckRotate180.Name = "chckRotate180"
        Me.chckRotate180.Size = New System.Drawing.Size(78, 17)
        Me.chckRotate180.TabIndex = 2
        Me.chckRotate180.Text = "Rotate 180"
        Me.chckRotate180.UseVisualStyleBackColor = True
        '
        'chckRotate90Right
        '
        Me.chckRotate90Right.AutoSize = True
        Me.chckRotate90Right.Location = New System.Drawing.Point(3, 38)
        Me.chckRotate90Right.Name = "chckRotate90Right"
        Me.chckRotate90Right.Size = New System.Drawing.Size(125, 17)
        Me.chckRotate90Right.TabIndex = 1
        Me.chckRotate90Right.Text = "Rotate 90 to the right"
        Me.chckRotate90Right.UseVisualStyleBackColor = True
        '
        'chckRotate90Left
        '
        Me.chckRotate90Left.AutoSize = True
        Me.chckRotate90Left.Location = New System.Drawing.Point(3, 15)
        Me.chckRotate90Left.Name = "chckRotate90Left"
        Me.chckRotate90Left.Size = New System.Drawing.Size(119, 17)
        Me.chckRotate90Left.TabIndex = 0
        Me.chckRotate90Left.Text = "Rotate 90 to the left"
        Me.chckRotate90Left.UseVisualStyleBackColor = True
        '
        'chckReflection
        '
        Me.chckReflection.AutoSize = True
        Me.chckReflection.Location = New System.Drawing.Point(29, 228)
        Me.chckReflection.Name = "chckReflection"
        Me.chckReflection.Size = New System.Drawing.Size(91, 17)
        Me.chckReflection.TabIndex = 6
        Me.chckReflection.Text = "Add reflection"
        Me.chckReflection.UseVisualStyleBackColor = True
        '
        'chckInvertColour
        '
        Me.chckInvertColour.AutoSize = True
        Me.chckInvertColour.Location = New System.Drawing.Point(29, 251)
        Me.chckInvertColour.Name = "chckInvertColour"
        Me.chckInvertColour.Size = New System.Drawing.Size(90, 17)
        Me.chckInvertColour.TabIndex = 7
        Me.chckInvertColour.Text = "Invert colours"
        Me.chckInvertColour.UseVisualStyleBackColor = True
        '
        'chckWhiteBlackEmbose
        '
        Me.chckWhiteBlackEmbose.AutoSize = True
        Me.chckWhiteBlackEmbose.Location = New System.Drawing.Point(29, 274)
        Me.chckWhiteBlackEmbose.Name = "chckWhiteBlackEmbose"
        Me.chckWhiteBlackEmbose.Size = New System.Drawing.Size(142, 17)
        Me.chckWhiteBlackEmbose.TabIndex = 8
        Me.chckWhiteBlackEmbose.Text = "Add white-black embose"
        Me.chckWhiteBlackEmbose.UseVisualStyleBackColor = True
        '
        'IntensityPanel
        '
        Me.IntensityPanel.Controls.Add(Me.chckLeaveIntensity)
        Me.IntensityPanel.Controls.Add(Me.chckBlueIntensity)
        Me.IntensityPanel.Controls.Add(Me.chckRedIntensity)
        Me.IntensityPanel.Controls.Add(Me.chckGreenIntensity)
        Me.IntensityPanel.Location = New System.Drawing.Point(194, 253)
        Me.IntensityPanel.Name = "IntensityPanel"
        Me.IntensityPanel.Size = New System.Drawing.Size(159, 100)
        Me.IntensityPanel.TabIndex = 6
        '
        'chckLeaveIntensity
        '
        Me.chckLeaveIntensity.AutoSize = True
        Me.chckLeaveIntensity.Checked = True
        Me.chckLeaveIntensity.Location = New System.Drawing.Point(3, 75)
        Me.chckLeaveIntensity.Name = "chckLeaveIntensity"
        Me.chckLeaveIntensity.Size = New System.Drawing.Size(96, 17)
        Me.chckLeaveIntensity.TabIndex = 3
        Me.chckLeaveIntensity.TabStop = True
        Me.chckLeaveIntensity.Text = "Leave intensity"
        Me.chckLeaveIntensity.UseVisualStyleBackColor = True
        '
        'chckBlueIntensity
        '
        Me.chckBlueIntensity.AutoSize = True
        Me.chckBlueIntensity.Location = New System.Drawing.Point(3, 52)
        Me.chckBlueIntensity.Name = "chckBlueIntensity"
        Me.chckBlueIntensity.Size = New System.Drawing.Size(108, 17)
        Me.chckBlueIntensity.TabIndex = 2
        Me.chckBlueIntensity.Text = "Add blue intensity"
        Me.chckBlueIntensity.UseVisualStyleBackColor = True
        '
        'chckRedIntensity
        '
        Me.chckRedIntensity.AutoSize = True
        Me.chckRedIntensity.Location = New System.Drawing.Point(3, 5)
        Me.chckRedIntensity.Name = "chckRedIntensity"
        Me.chckRedIntensity.Size = New System.Drawing.Size(103, 17)
        Me.chckRedIntensity.TabIndex = 1
        Me.chckRedIntensity.Text = "Add red intensity"
        Me.chckRedIntensity.UseVisualStyleBackColor = True
        '
        'chckGreenIntensity
        '
        Me.chckGreenIntensity.AutoSize = True
        Me.chckGreenIntensity.Location = New System.Drawing.Point(3, 29)
        Me.chckGreenIntensity.Name = "chckGreenIntensity"
        Me.chckGreenIntensity.Size = New System.Drawing.Size(115, 17)
        Me.chckGreenIntensity.TabIndex = 0
        Me.chckGreenIntensity.Text = "Add green intensity"
        Me.chckGreenIntensity.UseVisualStyleBackColor = True
        '
        'cmdGo
        '
        Me.cmdGo.Location = New System.Drawing.Point(277, 359)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(75, 23)
        Me.cmdGo.TabIndex = 10
        Me.cmdGo.Text = "Go"
        Me.cmdGo.UseVisualStyleBackColor = True
        '
        'ProgressBarInfo
        '
        Me.ProgressBarInfo.Location = New System.Drawing.Point(32, 359)
        Me.ProgressBarInfo.Name = "ProgressBarInfo"
        Me.ProgressBarInfo.Size = New System.Drawing.Size(243, 23)
        Me.ProgressBarInfo.TabIndex = 11
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Location = New System.Drawing.Point(29, 109)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(81, 13)
        Me.lblFileType.TabIndex = 12
        Me.lblFileType.Text = "File type to use:"
        '
        'PRILANEXBatchImageEditor
        '
        Me.AcceptButton = Me.cmdGo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 389)
        Me.Controls.Add(Me.lblFileType)
        Me.Controls.Add(Me.ProgressBarInfo)
        Me.Controls.Add(Me.cmdGo)
        Me.Controls.Add(Me.IntensityPanel)
        Me.Controls.Add(Me.chckWhiteBlackEmbose)
        Me.Controls.Add(Me.chckInvertColour)
        Me.Controls.Add(Me.chckReflection)
        Me.Controls.Add(Me.RotatePanel)
        Me.Controls.Add(Me.ColouringPanel)
        Me.Controls.Add(Me.ComboBoxFileToUse)
        Me.Controls.Add(Me.DirectoryBox)
        Me.Controls.Add(Me.cmdChangeLocation)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXBatchImageEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batch Image Editor"
        Me.ColouringPanel.ResumeLayout(False)
        Me.ColouringPanel.PerformLayout()
        Me.RotatePanel.ResumeLayout(False)
        Me.RotatePanel.PerformLayout()
        Me.IntensityPanel.ResumeLayout(False)
        Me.IntensityPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cmdChangeLocation As System.Windows.Forms.Button
    Friend WithEvents DirectoryBox As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxFileToUse As System.Windows.Forms.ComboBox
    Friend WithEvents ColouringPanel As System.Windows.Forms.Panel
    Friend WithEvents chckSepia As System.Windows.Forms.RadioButton
    Friend WithEvents chckGrayscale As System.Windows.Forms.RadioButton
    Friend WithEvents chckNoToning As System.Windows.Forms.RadioButton
    Friend WithEvents RotatePanel As System.Windows.Forms.Panel
    Friend WithEvents chckLeaveRotation As System.Windows.Forms.RadioButton
    Friend WithEvents chckRotate180 As System.Windows.Forms.RadioButton
    Friend WithEvents chckRotate90Right As System.Windows.Forms.RadioButton
    Friend WithEvents chckRotate90Left As System.Windows.Forms.RadioButton
    Friend WithEvents chckReflection As System.Windows.Forms.CheckBox
    Friend WithEvents chckInvertColour As System.Windows.Forms.CheckBox
    Friend WithEvents chckWhiteBlackEmbose As System.Windows.Forms.CheckBox
    Friend WithEvents IntensityPanel As System.Windows.Forms.Panel
    Friend WithEvents chckLeaveIntensity As System.Windows.Forms.RadioButton
    Friend WithEvents chckBlueIntensity As System.Windows.Forms.RadioButton
    Friend WithEvents chckRedIntensity As System.Windows.Forms.RadioButton
    Friend WithEvents chckGreenIntensity As System.Windows.Forms.RadioButton
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents ProgressBarInfo As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFileType As System.Windows.Forms.Label
End Class
