<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXAbout))
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.patentLabel = New System.Windows.Forms.Label
        Me.LabelAboutSoftware = New System.Windows.Forms.Label
        Me.MainIconImage = New System.Windows.Forms.PictureBox
        Me.SoftwareEnforcements = New System.Windows.Forms.Label
        Me.cmdViewAgreement = New System.Windows.Forms.Button
        Me.LicenseAgreement = New System.Windows.Forms.RichTextBox
        Me.Copyrights = New System.Windows.Forms.Label
        Me.IsTrial = New System.Windows.Forms.Label
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.BBPic = New System.Windows.Forms.PictureBox
        Me.LabelStandardsCompliance = New System.Windows.Forms.RichTextBox
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.MainIconImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BBPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyrightLabel.Location = New System.Drawing.Point(18, 124)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(199, 13)
        Me.CopyrightLabel.TabIndex = 3
        Me.CopyrightLabel.Text = "Copyright 2005 - 2011 Rennerex's Business"
        '
        'patentLabel
        '
        Me.patentLabel.BackColor = System.Drawing.Color.Transparent
        Me.patentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.patentLabel.Location = New System.Drawing.Point(18, 458)
        Me.patentLabel.Name = "patentLabel"
        Me.patentLabel.Size = New System.Drawing.Size(609, 44)
        Me.patentLabel.TabIndex = 5
        Me.patentLabel.Text = "The Rennerex's Business Class Libraries have pending patents on them and it is the" & _
            "refore against any law to use them without proper approval from Rennerex's Busines" & _
            "s"
        Me.patentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAboutSoftware
        '
        Me.LabelAboutSoftware.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutSoftware.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAboutSoftware.Location = New System.Drawing.Point(66, 17)
        Me.LabelAboutSoftware.Name = "LabelAboutSoftware"
        Me.LabelAboutSoftware.Size = New System.Drawing.Size(477, 74)
        Me.LabelAboutSoftware.TabIndex = 7
        Me.LabelAboutSoftware.Text = "About"
        '
        'MainIconImage
        '
        Me.MainIconImage.BackColor = System.Drawing.Color.Transparent
        Me.MainIconImage.Location = New System.Drawing.Point(18, 28)
        Me.MainIconImage.Name = "MainIconImage"
        Me.MainIconImage.Size = New System.Drawing.Size(48, 48)
        Me.MainIconImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MainIconImage.TabIndex = 8
        Me.MainIconImage.TabStop = False
        '
        'SoftwareEnforcements
        '
        Me.SoftwareEnforcements.BackColor = System.Drawing.Color.Transparent
        Me.SoftwareEnforcements.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SoftwareEnforcements.Location = New System.Drawing.Point(18, 261)
        Me.SoftwareEnforcements.Name = "SoftwareEnforcements"
        Me.SoftwareEnforcements.Size = New System.Drawing.Size(609, 168)
        Me.SoftwareEnforcements.TabIndex = 9
        Me.SoftwareEnforcements.Text = resources.GetString("SoftwareEnforcements.Text")
        '
        'cmdViewAgreement
        '
        Me.cmdViewAgreement.ForeColor = System.Drawing.Color.Black
        Me.cmdViewAgreement.Location = New System.Drawing.Point(461, 432)
        Me.cmdViewAgreement.Name = "cmdViewAgreement"
        Me.cmdViewAgreement.Size = New System.Drawing.Size(166, 23)
        Me.cmdViewAgreement.TabIndex = 18
        Me.cmdViewAgreement.Text = "View full License Agreement"
        Me.cmdViewAgreement.UseVisualStyleBackColor = True
        '
        'LicenseAgreement
        '
        Me.LicenseAgreement.Location = New System.Drawing.Point(18, 261)
        Me.LicenseAgreement.Name = "LicenseAgreement"
        Me.LicenseAgreement.ReadOnly = True
        Me.LicenseAgreement.Size = New System.Drawing.Size(609, 168)
        Me.LicenseAgreement.TabIndex = 19
        Me.LicenseAgreement.Text = ""
        '
        'Copyrights
        '
        Me.Copyrights.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Copyrights.AutoSize = True
        Me.Copyrights.BackColor = System.Drawing.Color.Transparent
        Me.Copyrights.Location = New System.Drawing.Point(110, 504)
        Me.Copyrights.Name = "Copyrights"
        Me.Copyrights.Size = New System.Drawing.Size(419, 13)
        Me.Copyrights.TabIndex = 20
        Me.Copyrights.Text = "Copyright Rennerex's Business, some logos and/or trademarks belong to other compan" & _
            "ies."
        '
        'IsTrial
        '
        Me.IsTrial.AutoSize = True
        Me.IsTrial.Location = New System.Drawing.Point(15, 91)
        Me.IsTrial.Name = "IsTrial"
        Me.IsTrial.Size = New System.Drawing.Size(124, 13)
        Me.IsTrial.TabIndex = 22
        Me.IsTrial.Text = "Trial version: 30 days left"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Location = New System.Drawing.Point(18, 111)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(78, 13)
        Me.VersionLabel.TabIndex = 2
        Me.VersionLabel.Text = "Version 1.0.0.0"
        '
        'BBPic
        '
        Me.BBPic.BackColor = System.Drawing.Color.Transparent
        Me.BBPic.Image = CType(resources.GetObject("BBPic.Image"), System.Drawing.Image)
        Me.BBPic.Location = New System.Drawing.Point(549, -1)
        Me.BBPic.Name = "BBPic"
        Me.BBPic.Size = New System.Drawing.Size(98, 77)
        Me.BBPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BBPic.TabIndex = 24
        Me.BBPic.TabStop = False
        '
        'LabelStandardsCompliance
        '
        Me.LabelStandardsCompliance.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStandardsCompliance.Location = New System.Drawing.Point(18, 152)
        Me.LabelStandardsCompliance.Name = "LabelStandardsCompliance"
        Me.LabelStandardsCompliance.ReadOnly = True
        Me.LabelStandardsCompliance.Size = New System.Drawing.Size(609, 106)
        Me.LabelStandardsCompliance.TabIndex = 26
        Me.LabelStandardsCompliance.Text = ""
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(18, 435)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(166, 23)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "View assembly information"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PRILANEXAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(647, 526)
        Me.Controls.Add(Me.LabelStandardsCompliance)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.IsTrial)
        Me.Controls.Add(Me.Copyrights)
        Me.Controls.Add(Me.cmdViewAgreement)
        Me.Controls.Add(Me.MainIconImage)
        Me.Controls.Add(Me.LabelAboutSoftware)
        Me.Controls.Add(Me.patentLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.SoftwareEnforcements)
        Me.Controls.Add(Me.LicenseAgreement)
        Me.Controls.Add(Me.BBPic)
        Me.ForeColor = System.Drawing.Color.Gray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " About"
        CType(Me.MainIconImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BBPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents patentLabel As System.Windows.Forms.Label
    Friend WithEvents LabelAboutSoftware As System.Windows.Forms.Label
    Friend WithEvents MainIconImage As System.Windows.Forms.PictureBox
    Friend WithEvents SoftwareEnforcements As System.Windows.Forms.Label
    Friend WithEvents cmdViewAgreement As System.Windows.Forms.Button
    Friend WithEvents LicenseAgreement As System.Windows.Forms.RichTextBox
    Friend WithEvents Copyrights As System.Windows.Forms.Label
    Friend WithEvents IsTrial As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents BBPic As System.Windows.Forms.PictureBox
    Friend WithEvents LabelStandardsCompliance As System.Windows.Forms.RichTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
