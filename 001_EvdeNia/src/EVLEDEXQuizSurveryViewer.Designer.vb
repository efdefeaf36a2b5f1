<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXQuizSurveryViewer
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
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.ListContainer = New System.Windows.Forms.Panel
        Me.cmdEndSurvey = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.TableLayoutPanel.SuspendLayout()
        Me.ListContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 3
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 400.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.Controls.Add(Me.ListContainer, 1, 0)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 51)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 1
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(480, 462)
        Me.TableLayoutPanel.TabIndex = 8
        '
        'ListContainer
        '
        Me.ListContainer.AutoScroll = True
        Me.ListContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ListContainer.BackColor = System.Drawing.Color.Transparent
        Me.ListContainer.Controls.Add(Me.cmdEndSurvey)
        Me.ListContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListContainer.Location = New System.Drawing.Point(43, 3)
        Me.ListContainer.Name = "ListContainer"
        Me.ListContainer.Size = New System.Drawing.Size(394, 456)
        Me.ListContainer.TabIndex = 7
        '
        'cmdEndSurvey
        '
        Me.cmdEndSurvey.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdEndSurvey.Location = New System.Drawing.Point(0, 422)
        Me.cmdEndSurvey.Name = "cmdEndSurvey"
        Me.cmdEndSurvey.Size = New System.Drawing.Size(394, 34)
        Me.cmdEndSurvey.TabIndex = 1
        Me.cmdEndSurvey.Text = "End Survey"
        Me.cmdEndSurvey.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(480, 51)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EVLEDEXQuizSurveryViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "EVLEDEXQuizSurveryViewer"
        Me.Size = New System.Drawing.Size(480, 513)
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.ListContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListContainer As System.Windows.Forms.Panel
    Friend WithEvents cmdEndSurvey As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label

End Class
