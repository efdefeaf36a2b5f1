<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXSearchBox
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
        Me.SearchBoxText = New System.Windows.Forms.TextBox()
        Me.picFavIcon = New System.Windows.Forms.PictureBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        CType(Me.picFavIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchBoxText
        '
        Me.SearchBoxText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SearchBoxText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchBoxText.Location = New System.Drawing.Point(16, 0)
        Me.SearchBoxText.Name = "SearchBoxText"
        Me.SearchBoxText.Size = New System.Drawing.Size(160, 20)
        Me.SearchBoxText.TabIndex = 0
        '
        'picFavIcon
        '
        Me.picFavIcon.Dock = System.Windows.Forms.DockStyle.Left
        Me.picFavIcon.Location = New System.Drawing.Point(0, 0)
        Me.picFavIcon.Name = "picFavIcon"
        Me.picFavIcon.Size = New System.Drawing.Size(16, 22)
        Me.picFavIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFavIcon.TabIndex = 1
        Me.picFavIcon.TabStop = False
        Me.picFavIcon.Visible = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSearch.FlatAppearance.BorderSize = 0
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSearch.Location = New System.Drawing.Point(176, 0)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(24, 22)
        Me.cmdSearch.TabIndex = 2
        Me.cmdSearch.Text = "?"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'EVLEDEXSearchBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SearchBoxText)
        Me.Controls.Add(Me.picFavIcon)
        Me.Controls.Add(Me.cmdSearch)
        Me.Name = "EVLEDEXSearchBox"
        Me.Size = New System.Drawing.Size(200, 22)
        CType(Me.picFavIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SearchBoxText As System.Windows.Forms.TextBox
    Friend WithEvents picFavIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button

End Class
