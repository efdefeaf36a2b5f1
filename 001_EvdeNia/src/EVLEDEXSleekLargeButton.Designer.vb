<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSleekLargeButton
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.normalLabel = New System.Windows.Forms.Label
		Me.boldLabel = New System.Windows.Forms.Label
		Me.displayPicture = New System.Windows.Forms.PictureBox
		CType(Me.displayPicture, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'normalLabel
		'
		Me.normalLabel.AutoEllipsis = True
		Me.normalLabel.BackColor = System.Drawing.Color.Transparent
		Me.normalLabel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.normalLabel.Location = New System.Drawing.Point(77, 20)
		Me.normalLabel.Name = "normalLabel"
		Me.normalLabel.Size = New System.Drawing.Size(271, 58)
		Me.normalLabel.TabIndex = 3
		Me.normalLabel.Text = "A short description of what this button does."
		Me.normalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'boldLabel
		'
		Me.boldLabel.AutoEllipsis = True
		Me.boldLabel.BackColor = System.Drawing.Color.Transparent
		Me.boldLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.boldLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.boldLabel.Location = New System.Drawing.Point(77, 0)
		Me.boldLabel.Name = "boldLabel"
		Me.boldLabel.Size = New System.Drawing.Size(271, 20)
		Me.boldLabel.TabIndex = 4
		Me.boldLabel.Text = "Sleek Button Title"
		Me.boldLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'displayPicture
		'
		Me.displayPicture.BackColor = System.Drawing.Color.Transparent
		Me.displayPicture.Dock = System.Windows.Forms.DockStyle.Left
		Me.displayPicture.Location = New System.Drawing.Point(0, 0)
		Me.displayPicture.Name = "displayPicture"
		Me.displayPicture.Size = New System.Drawing.Size(77, 78)
		Me.displayPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.displayPicture.TabIndex = 2
		Me.displayPicture.TabStop = False
		'
		'EVLEDEXSleekLargeButton
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Transparent
		Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Controls.Add(Me.normalLabel)
		Me.Controls.Add(Me.boldLabel)
		Me.Controls.Add(Me.displayPicture)
		Me.Name = "EVLEDEXSleekLargeButton"
		Me.Size = New System.Drawing.Size(348, 78)
		CType(Me.displayPicture, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents displayPicture As System.Windows.Forms.PictureBox
	Friend WithEvents normalLabel As System.Windows.Forms.Label
	Friend WithEvents boldLabel As System.Windows.Forms.Label

End Class
