<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXStandardQuizCreator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXStandardQuizCreator))
        Me.standardQuizModePanel = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OptionComboBox = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblQuizPos = New System.Windows.Forms.Label()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtQuestion = New EvdeNia.EVLEDEXCrossedTextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.standardQuizModePanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'standardQuizModePanel
        '
        Me.standardQuizModePanel.Controls.Add(Me.FlowLayoutPanel1)
        Me.standardQuizModePanel.Controls.Add(Me.OptionComboBox)
        Me.standardQuizModePanel.Controls.Add(Me.Panel1)
        Me.standardQuizModePanel.Controls.Add(Me.txtQuestion)
        Me.standardQuizModePanel.Controls.Add(Me.lblTitle)
        Me.standardQuizModePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.standardQuizModePanel.Location = New System.Drawing.Point(0, 0)
        Me.standardQuizModePanel.Name = "standardQuizModePanel"
        Me.standardQuizModePanel.Size = New System.Drawing.Size(430, 400)
        Me.standardQuizModePanel.TabIndex = 11
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(430, 304)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'OptionComboBox
        '
        Me.OptionComboBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OptionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OptionComboBox.FormattingEnabled = True
        Me.OptionComboBox.Location = New System.Drawing.Point(0, 353)
        Me.OptionComboBox.Name = "OptionComboBox"
        Me.OptionComboBox.Size = New System.Drawing.Size(430, 21)
        Me.OptionComboBox.TabIndex = 11
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblQuizPos)
        Me.Panel1.Controls.Add(Me.cmdLoad)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 374)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 26)
        Me.Panel1.TabIndex = 12
        '
        'lblQuizPos
        '
        Me.lblQuizPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQuizPos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQuizPos.Location = New System.Drawing.Point(75, 0)
        Me.lblQuizPos.Name = "lblQuizPos"
        Me.lblQuizPos.Size = New System.Drawing.Size(280, 26)
        Me.lblQuizPos.TabIndex = 2
        Me.lblQuizPos.Text = "0/0"
        Me.lblQuizPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdLoad
        '
        Me.cmdLoad.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLoad.Location = New System.Drawing.Point(355, 0)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(75, 26)
        Me.cmdLoad.TabIndex = 1
        Me.cmdLoad.Text = "Load"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Location = New System.Drawing.Point(0, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 26)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtQuestion
        '
        Me.txtQuestion.AcceptsReturn = False
        Me.txtQuestion.AcceptsTab = False
        Me.txtQuestion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtQuestion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtQuestion.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtQuestion.BackColor = System.Drawing.Color.White
        Me.txtQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuestion.Button1Enabled = True
        Me.txtQuestion.Button1Image = CType(resources.GetObject("txtQuestion.Button1Image"), System.Drawing.Image)
        Me.txtQuestion.Button1Tooltip = "Creates a new option"
        Me.txtQuestion.Button2Enabled = True
        Me.txtQuestion.Button2Image = CType(resources.GetObject("txtQuestion.Button2Image"), System.Drawing.Image)
        Me.txtQuestion.Button2Tooltip = "Goes to the next question, or creates a new question"
        Me.txtQuestion.Button3Enabled = True
        Me.txtQuestion.Button3Image = CType(resources.GetObject("txtQuestion.Button3Image"), System.Drawing.Image)
        Me.txtQuestion.Button3Tooltip = "Goes to the previous question"
        Me.txtQuestion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtQuestion.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtQuestion.FavIcon = Nothing
        Me.txtQuestion.HideSelection = True
        Me.txtQuestion.InitialBackColour = System.Drawing.Color.White
        Me.txtQuestion.InitialColour = System.Drawing.Color.Silver
        Me.txtQuestion.LabelTextFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuestion.LabelTextForeColour = System.Drawing.Color.Black
        Me.txtQuestion.LabelTextString = ""
        Me.txtQuestion.LabelTextVisible = True
        Me.txtQuestion.Location = New System.Drawing.Point(0, 21)
        Me.txtQuestion.MaxLength = 32767
        Me.txtQuestion.Multiline = False
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtQuestion.PingBackColour = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtQuestion.Scrollbars = System.Windows.Forms.ScrollBars.None
        Me.txtQuestion.SecondaryColour = System.Drawing.Color.Black
        Me.txtQuestion.SelectedText = ""
        Me.txtQuestion.SelectionLength = 0
        Me.txtQuestion.SelectionStart = 0
        Me.txtQuestion.ShowButton1 = True
        Me.txtQuestion.ShowButton2 = True
        Me.txtQuestion.ShowButton3 = True
        Me.txtQuestion.ShowLabelText = True
        Me.txtQuestion.Size = New System.Drawing.Size(430, 28)
        Me.txtQuestion.TabIndex = 0
        Me.txtQuestion.UseSystemPasswordChar = False
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(430, 21)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "[Title]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EVLEDEXStandardQuizCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.standardQuizModePanel)
        Me.Name = "EVLEDEXStandardQuizCreator"
        Me.Size = New System.Drawing.Size(430, 400)
        Me.standardQuizModePanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents standardQuizModePanel As System.Windows.Forms.Panel
    Friend WithEvents txtQuestion As EvdeNia.EVLEDEXCrossedTextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents OptionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblQuizPos As System.Windows.Forms.Label

End Class
