<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXQuickQuizQuestion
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
        Me.components = New System.ComponentModel.Container()
        Me.startTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.questionLbl = New System.Windows.Forms.Label()
        Me.cmdSubmitAnswer = New System.Windows.Forms.Button()
        Me.turnOffStatus = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'startTimer
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.questionLbl)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(492, 78)
        Me.Panel1.TabIndex = 0
        '
        'questionLbl
        '
        Me.questionLbl.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.questionLbl.Location = New System.Drawing.Point(24, 11)
        Me.questionLbl.Name = "questionLbl"
        Me.questionLbl.Size = New System.Drawing.Size(406, 54)
        Me.questionLbl.TabIndex = 0
        '
        'cmdSubmitAnswer
        '
        Me.cmdSubmitAnswer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdSubmitAnswer.Location = New System.Drawing.Point(0, 257)
        Me.cmdSubmitAnswer.Name = "cmdSubmitAnswer"
        Me.cmdSubmitAnswer.Size = New System.Drawing.Size(492, 31)
        Me.cmdSubmitAnswer.TabIndex = 5
        Me.cmdSubmitAnswer.Text = "Submit answer"
        Me.cmdSubmitAnswer.UseVisualStyleBackColor = True
        '
        'turnOffStatus
        '
        Me.turnOffStatus.Interval = 2500
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 78)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(492, 179)
        Me.FlowLayoutPanel1.TabIndex = 6
        '
        'PRILANEXQuickQuizQuestion
        '
        Me.AcceptButton = Me.cmdSubmitAnswer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSubmitAnswer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXQuickQuizQuestion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick Quiz Question"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents startTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents questionLbl As System.Windows.Forms.Label
    Friend WithEvents cmdSubmitAnswer As System.Windows.Forms.Button
    Friend WithEvents turnOffStatus As System.Windows.Forms.Timer
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
