<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXStandardQuizViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXStandardQuizViewer))
        Me.standardQuizModePanel = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblContainer = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusWarning = New System.Windows.Forms.PictureBox()
        Me.QuestionText = New System.Windows.Forms.Label()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCorrect = New System.Windows.Forms.Label()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.standardQuizModePanel.SuspendLayout()
        Me.lblContainer.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.StatusWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'standardQuizModePanel
        '
        Me.standardQuizModePanel.Controls.Add(Me.FlowLayoutPanel1)
        Me.standardQuizModePanel.Controls.Add(Me.lblContainer)
        Me.standardQuizModePanel.Controls.Add(Me.titleLabel)
        Me.standardQuizModePanel.Controls.Add(Me.cmdNext)
        Me.standardQuizModePanel.Controls.Add(Me.Panel2)
        Me.standardQuizModePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.standardQuizModePanel.Location = New System.Drawing.Point(0, 0)
        Me.standardQuizModePanel.Name = "standardQuizModePanel"
        Me.standardQuizModePanel.Size = New System.Drawing.Size(430, 400)
        Me.standardQuizModePanel.TabIndex = 10
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 97)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(430, 244)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'lblContainer
        '
        Me.lblContainer.BackColor = System.Drawing.Color.White
        Me.lblContainer.Controls.Add(Me.TableLayoutPanel3)
        Me.lblContainer.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblContainer.Location = New System.Drawing.Point(0, 16)
        Me.lblContainer.Name = "lblContainer"
        Me.lblContainer.Size = New System.Drawing.Size(430, 81)
        Me.lblContainer.TabIndex = 9
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.QuestionText, 1, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(430, 81)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.StatusWarning)
        Me.Panel1.Location = New System.Drawing.Point(347, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(80, 67)
        Me.Panel1.TabIndex = 4
        '
        'StatusWarning
        '
        Me.StatusWarning.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.StatusWarning.BackColor = System.Drawing.Color.Red
        Me.StatusWarning.Image = CType(resources.GetObject("StatusWarning.Image"), System.Drawing.Image)
        Me.StatusWarning.Location = New System.Drawing.Point(15, 8)
        Me.StatusWarning.Name = "StatusWarning"
        Me.StatusWarning.Size = New System.Drawing.Size(48, 48)
        Me.StatusWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.StatusWarning.TabIndex = 2
        Me.StatusWarning.TabStop = False
        Me.StatusWarning.Visible = False
        '
        'QuestionText
        '
        Me.QuestionText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QuestionText.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.QuestionText.ForeColor = System.Drawing.Color.Black
        Me.QuestionText.Location = New System.Drawing.Point(8, 4)
        Me.QuestionText.Name = "QuestionText"
        Me.QuestionText.Size = New System.Drawing.Size(333, 73)
        Me.QuestionText.TabIndex = 1
        Me.QuestionText.Text = "Welcome to Rennerex's Business Quick Quiz 2011! "
        Me.QuestionText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'titleLabel
        '
        Me.titleLabel.AutoEllipsis = True
        Me.titleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.titleLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titleLabel.Location = New System.Drawing.Point(0, 0)
        Me.titleLabel.Name = "titleLabel"
        Me.titleLabel.Size = New System.Drawing.Size(430, 16)
        Me.titleLabel.TabIndex = 11
        Me.titleLabel.Text = "Title Label"
        Me.titleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdNext
        '
        Me.cmdNext.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdNext.ForeColor = System.Drawing.Color.Black
        Me.cmdNext.Location = New System.Drawing.Point(0, 341)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(430, 29)
        Me.cmdNext.TabIndex = 12
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblPosition)
        Me.Panel2.Controls.Add(Me.lblCorrect)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 370)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 30)
        Me.Panel2.TabIndex = 13
        '
        'lblCorrect
        '
        Me.lblCorrect.BackColor = System.Drawing.Color.White
        Me.lblCorrect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCorrect.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCorrect.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorrect.ForeColor = System.Drawing.Color.Lime
        Me.lblCorrect.Location = New System.Drawing.Point(374, 0)
        Me.lblCorrect.Name = "lblCorrect"
        Me.lblCorrect.Size = New System.Drawing.Size(56, 30)
        Me.lblCorrect.TabIndex = 4
        Me.lblCorrect.Text = "0/0"
        Me.lblCorrect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPosition
        '
        Me.lblPosition.BackColor = System.Drawing.Color.White
        Me.lblPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPosition.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPosition.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblPosition.Location = New System.Drawing.Point(0, 0)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(56, 30)
        Me.lblPosition.TabIndex = 5
        Me.lblPosition.Text = "0/0"
        Me.lblPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EVLEDEXStandardQuizViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.standardQuizModePanel)
        Me.Name = "EVLEDEXStandardQuizViewer"
        Me.Size = New System.Drawing.Size(430, 400)
        Me.standardQuizModePanel.ResumeLayout(False)
        Me.lblContainer.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StatusWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents standardQuizModePanel As System.Windows.Forms.Panel
    Friend WithEvents lblContainer As System.Windows.Forms.Panel
    Friend WithEvents QuestionText As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusWarning As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents titleLabel As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents lblCorrect As System.Windows.Forms.Label

End Class
