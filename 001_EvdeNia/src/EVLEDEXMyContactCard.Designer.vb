<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXMyContactCard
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXMyContactCard))
		Me.mainPanel = New System.Windows.Forms.Panel
		Me.lblName = New System.Windows.Forms.Label
		Me.EmailComboBox = New System.Windows.Forms.ComboBox
		Me.bxDOB = New System.Windows.Forms.Label
		Me.txtFax = New System.Windows.Forms.Label
		Me.txtAddress = New System.Windows.Forms.Label
		Me.txtPostCode = New System.Windows.Forms.Label
		Me.txtCity = New System.Windows.Forms.Label
		Me.PhoneComboBox = New System.Windows.Forms.ComboBox
		Me.cmdSkype = New System.Windows.Forms.Button
		Me.txtWeb1 = New System.Windows.Forms.LinkLabel
		Me.txtWeb2 = New System.Windows.Forms.LinkLabel
		Me.picImage = New System.Windows.Forms.PictureBox
		Me.mainPanel.SuspendLayout()
		CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'mainPanel
		'
		Me.mainPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.mainPanel.Controls.Add(Me.txtWeb2)
		Me.mainPanel.Controls.Add(Me.txtWeb1)
		Me.mainPanel.Controls.Add(Me.txtFax)
		Me.mainPanel.Controls.Add(Me.cmdSkype)
		Me.mainPanel.Controls.Add(Me.PhoneComboBox)
		Me.mainPanel.Controls.Add(Me.EmailComboBox)
		Me.mainPanel.Controls.Add(Me.lblName)
		Me.mainPanel.Controls.Add(Me.bxDOB)
		Me.mainPanel.Controls.Add(Me.txtCity)
		Me.mainPanel.Controls.Add(Me.txtPostCode)
		Me.mainPanel.Controls.Add(Me.txtAddress)
		Me.mainPanel.Controls.Add(Me.picImage)
		Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.mainPanel.Location = New System.Drawing.Point(0, 0)
		Me.mainPanel.Name = "mainPanel"
		Me.mainPanel.Size = New System.Drawing.Size(727, 236)
		Me.mainPanel.TabIndex = 0
		'
		'lblName
		'
		Me.lblName.AutoSize = True
		Me.lblName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.Location = New System.Drawing.Point(208, 27)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(53, 19)
		Me.lblName.TabIndex = 0
		Me.lblName.Text = "Name"
		'
		'EmailComboBox
		'
		Me.EmailComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.EmailComboBox.FormattingEnabled = True
		Me.EmailComboBox.Location = New System.Drawing.Point(212, 126)
		Me.EmailComboBox.Name = "EmailComboBox"
		Me.EmailComboBox.Size = New System.Drawing.Size(339, 21)
		Me.EmailComboBox.TabIndex = 13
		'
		'bxDOB
		'
		Me.bxDOB.AutoSize = True
		Me.bxDOB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.bxDOB.Location = New System.Drawing.Point(209, 46)
		Me.bxDOB.Name = "bxDOB"
		Me.bxDOB.Size = New System.Drawing.Size(67, 14)
		Me.bxDOB.TabIndex = 2
		Me.bxDOB.Text = "Date of Birth"
		'
		'txtFax
		'
		Me.txtFax.AutoSize = True
		Me.txtFax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFax.Location = New System.Drawing.Point(209, 182)
		Me.txtFax.Name = "txtFax"
		Me.txtFax.Size = New System.Drawing.Size(25, 14)
		Me.txtFax.TabIndex = 9
		Me.txtFax.Text = "Fax"
		'
		'txtAddress
		'
		Me.txtAddress.AutoSize = True
		Me.txtAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress.Location = New System.Drawing.Point(209, 73)
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.Size = New System.Drawing.Size(49, 14)
		Me.txtAddress.TabIndex = 3
		Me.txtAddress.Text = "Address"
		'
		'txtPostCode
		'
		Me.txtPostCode.AutoSize = True
		Me.txtPostCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPostCode.Location = New System.Drawing.Point(209, 104)
		Me.txtPostCode.Name = "txtPostCode"
		Me.txtPostCode.Size = New System.Drawing.Size(55, 14)
		Me.txtPostCode.TabIndex = 4
		Me.txtPostCode.Text = "Post code"
		'
		'txtCity
		'
		Me.txtCity.AutoSize = True
		Me.txtCity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCity.Location = New System.Drawing.Point(209, 90)
		Me.txtCity.Name = "txtCity"
		Me.txtCity.Size = New System.Drawing.Size(25, 14)
		Me.txtCity.TabIndex = 5
		Me.txtCity.Text = "City"
		'
		'PhoneComboBox
		'
		Me.PhoneComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.PhoneComboBox.FormattingEnabled = True
		Me.PhoneComboBox.Location = New System.Drawing.Point(212, 155)
		Me.PhoneComboBox.Name = "PhoneComboBox"
		Me.PhoneComboBox.Size = New System.Drawing.Size(318, 21)
		Me.PhoneComboBox.TabIndex = 12
		'
		'cmdSkype
		'
		Me.cmdSkype.FlatAppearance.BorderSize = 0
		Me.cmdSkype.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSkype.Image = CType(resources.GetObject("cmdSkype.Image"), System.Drawing.Image)
		Me.cmdSkype.Location = New System.Drawing.Point(530, 153)
		Me.cmdSkype.Name = "cmdSkype"
		Me.cmdSkype.Size = New System.Drawing.Size(21, 22)
		Me.cmdSkype.TabIndex = 8
		Me.cmdSkype.UseVisualStyleBackColor = True
		'
		'txtWeb1
		'
		Me.txtWeb1.AutoSize = True
		Me.txtWeb1.LinkColor = System.Drawing.Color.Black
		Me.txtWeb1.Location = New System.Drawing.Point(209, 196)
		Me.txtWeb1.Name = "txtWeb1"
		Me.txtWeb1.Size = New System.Drawing.Size(55, 13)
		Me.txtWeb1.TabIndex = 15
		Me.txtWeb1.TabStop = True
		Me.txtWeb1.Text = "Website 1"
		'
		'txtWeb2
		'
		Me.txtWeb2.AutoSize = True
		Me.txtWeb2.LinkColor = System.Drawing.Color.Black
		Me.txtWeb2.Location = New System.Drawing.Point(209, 209)
		Me.txtWeb2.Name = "txtWeb2"
		Me.txtWeb2.Size = New System.Drawing.Size(55, 13)
		Me.txtWeb2.TabIndex = 16
		Me.txtWeb2.TabStop = True
		Me.txtWeb2.Text = "Website 2"
		'
		'picImage
		'
		Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picImage.Image = CType(resources.GetObject("picImage.Image"), System.Drawing.Image)
		Me.picImage.Location = New System.Drawing.Point(24, 32)
		Me.picImage.Name = "picImage"
		Me.picImage.Size = New System.Drawing.Size(166, 152)
		Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picImage.TabIndex = 9
		Me.picImage.TabStop = False
		'
		'EVLEDEXMyContactCard
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.mainPanel)
		Me.Name = "EVLEDEXMyContactCard"
		Me.Size = New System.Drawing.Size(727, 236)
		Me.mainPanel.ResumeLayout(False)
		Me.mainPanel.PerformLayout()
		CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents mainPanel As System.Windows.Forms.Panel
	Friend WithEvents picImage As System.Windows.Forms.PictureBox
	Friend WithEvents txtFax As System.Windows.Forms.Label
	Friend WithEvents txtCity As System.Windows.Forms.Label
	Friend WithEvents txtPostCode As System.Windows.Forms.Label
	Friend WithEvents txtAddress As System.Windows.Forms.Label
	Friend WithEvents bxDOB As System.Windows.Forms.Label
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents cmdSkype As System.Windows.Forms.Button
	Friend WithEvents PhoneComboBox As System.Windows.Forms.ComboBox
	Friend WithEvents EmailComboBox As System.Windows.Forms.ComboBox
	Friend WithEvents txtWeb1 As System.Windows.Forms.LinkLabel
	Friend WithEvents txtWeb2 As System.Windows.Forms.LinkLabel

End Class
