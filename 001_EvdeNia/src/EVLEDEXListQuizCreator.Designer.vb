<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXListQuizCreator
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
        Me.ItemsInQuiz = New System.Windows.Forms.ListBox
        Me.AddToList = New System.Windows.Forms.Button
        Me.txtOptions = New System.Windows.Forms.TextBox
        Me.lblAbout = New System.Windows.Forms.Label
        Me.txtDisplayStyle = New System.Windows.Forms.TextBox
        Me.lblAbout2 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblAboutTitle = New System.Windows.Forms.Label
        Me.txtQuizTitle = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ItemsInQuiz
        '
        Me.ItemsInQuiz.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ItemsInQuiz.FormattingEnabled = True
        Me.ItemsInQuiz.Location = New System.Drawing.Point(18, 43)
        Me.ItemsInQuiz.Name = "ItemsInQuiz"
        Me.ItemsInQuiz.Size = New System.Drawing.Size(459, 121)
        Me.ItemsInQuiz.TabIndex = 2
        '
        'AddToList
        '
        Me.AddToList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddToList.Location = New System.Drawing.Point(370, 350)
        Me.AddToList.Name = "AddToList"
        Me.AddToList.Size = New System.Drawing.Size(107, 23)
        Me.AddToList.TabIndex = 8
        Me.AddToList.Text = "Add to List"
        Me.AddToList.UseVisualStyleBackColor = True
        '
        'txtOptions
        '
        Me.txtOptions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtOptions.Location = New System.Drawing.Point(18, 226)
        Me.txtOptions.Name = "txtOptions"
        Me.txtOptions.Size = New System.Drawing.Size(459, 20)
        Me.txtOptions.TabIndex = 4
        '
        'lblAbout
        '
        Me.lblAbout.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAbout.Location = New System.Drawing.Point(15, 183)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(462, 40)
        Me.lblAbout.TabIndex = 3
        Me.lblAbout.Text = "Below you can give possible options. If you wish for the display to be different " & _
            "from the answer given, use the second textbox to give it a ""Display Style"". When " & _
            "you are done, press Add to List."
        '
        'txtDisplayStyle
        '
        Me.txtDisplayStyle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtDisplayStyle.Location = New System.Drawing.Point(18, 285)
        Me.txtDisplayStyle.Name = "txtDisplayStyle"
        Me.txtDisplayStyle.Size = New System.Drawing.Size(459, 20)
        Me.txtDisplayStyle.TabIndex = 6
        '
        'lblAbout2
        '
        Me.lblAbout2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAbout2.AutoSize = True
        Me.lblAbout2.Location = New System.Drawing.Point(15, 259)
        Me.lblAbout2.Name = "lblAbout2"
        Me.lblAbout2.Size = New System.Drawing.Size(212, 13)
        Me.lblAbout2.TabIndex = 5
        Me.lblAbout2.Text = "Use this textbox to create a ""Display Style""."
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(257, 350)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(107, 23)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lblAboutTitle
        '
        Me.lblAboutTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblAboutTitle.AutoSize = True
        Me.lblAboutTitle.Location = New System.Drawing.Point(15, 17)
        Me.lblAboutTitle.Name = "lblAboutTitle"
        Me.lblAboutTitle.Size = New System.Drawing.Size(67, 13)
        Me.lblAboutTitle.TabIndex = 0
        Me.lblAboutTitle.Text = "List quiz title:"
        '
        'txtQuizTitle
        '
        Me.txtQuizTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtQuizTitle.Location = New System.Drawing.Point(88, 14)
        Me.txtQuizTitle.Name = "txtQuizTitle"
        Me.txtQuizTitle.Size = New System.Drawing.Size(389, 20)
        Me.txtQuizTitle.TabIndex = 1
        '
        'EVLEDEXListQuizCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtQuizTitle)
        Me.Controls.Add(Me.lblAboutTitle)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblAbout2)
        Me.Controls.Add(Me.txtDisplayStyle)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.txtOptions)
        Me.Controls.Add(Me.AddToList)
        Me.Controls.Add(Me.ItemsInQuiz)
        Me.Name = "EVLEDEXListQuizCreator"
        Me.Size = New System.Drawing.Size(495, 400)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ItemsInQuiz As System.Windows.Forms.ListBox
    Friend WithEvents AddToList As System.Windows.Forms.Button
    Friend WithEvents txtOptions As System.Windows.Forms.TextBox
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents txtDisplayStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblAbout2 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblAboutTitle As System.Windows.Forms.Label
    Friend WithEvents txtQuizTitle As System.Windows.Forms.TextBox

End Class
