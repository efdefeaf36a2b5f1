<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXListQuizViewer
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
        Me.cmdAddAnswer = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.PositionLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ListContainer = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAddAnswer
        '
        Me.cmdAddAnswer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdAddAnswer.Location = New System.Drawing.Point(0, 488)
        Me.cmdAddAnswer.Name = "cmdAddAnswer"
        Me.cmdAddAnswer.Size = New System.Drawing.Size(458, 39)
        Me.cmdAddAnswer.TabIndex = 0
        Me.cmdAddAnswer.Text = "Submit answer"
        Me.cmdAddAnswer.UseVisualStyleBackColor = True
        Me.cmdAddAnswer.Visible = False
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(458, 51)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PositionLabel
        '
        Me.PositionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PositionLabel.Location = New System.Drawing.Point(0, 51)
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(458, 27)
        Me.PositionLabel.TabIndex = 4
        Me.PositionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 3
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 400.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.Controls.Add(Me.ListContainer, 1, 0)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 78)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 1
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(458, 410)
        Me.TableLayoutPanel.TabIndex = 7
        '
        'ListContainer
        '
        Me.ListContainer.AutoScroll = True
        Me.ListContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ListContainer.BackColor = System.Drawing.Color.Transparent
        Me.ListContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListContainer.Location = New System.Drawing.Point(32, 3)
        Me.ListContainer.Name = "ListContainer"
        Me.ListContainer.Size = New System.Drawing.Size(394, 404)
        Me.ListContainer.TabIndex = 7
        '
        'EVLEDEXListQuiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Controls.Add(Me.cmdAddAnswer)
        Me.Controls.Add(Me.PositionLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Name = "EVLEDEXListQuiz"
        Me.Size = New System.Drawing.Size(458, 527)
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdAddAnswer As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents PositionLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListContainer As System.Windows.Forms.Panel

End Class
