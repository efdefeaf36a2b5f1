<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXBelretecSettings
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblBlocked = New System.Windows.Forms.Label()
        Me.lblExceptions = New System.Windows.Forms.Label()
        Me.cmdRemoveException = New System.Windows.Forms.Button()
        Me.cmdAddException = New System.Windows.Forms.Button()
        Me.lstExceptions = New System.Windows.Forms.ListBox()
        Me.lstBlocked = New System.Windows.Forms.DataGridView()
        Me.Keywords = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reason = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAddToCompanies = New System.Windows.Forms.Button()
        Me.comboSelectSM = New System.Windows.Forms.ComboBox()
        Me.lblStocks = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtSECompany = New System.Windows.Forms.ComboBox()
        Me.cmdRemoveSE = New System.Windows.Forms.Button()
        CType(Me.lstBlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBlocked
        '
        Me.lblBlocked.AutoSize = True
        Me.lblBlocked.BackColor = System.Drawing.Color.Transparent
        Me.lblBlocked.Location = New System.Drawing.Point(9, 73)
        Me.lblBlocked.Name = "lblBlocked"
        Me.lblBlocked.Size = New System.Drawing.Size(284, 13)
        Me.lblBlocked.TabIndex = 6
        Me.lblBlocked.Text = "You can block sites by entering the URL for the site below."
        '
        'lblExceptions
        '
        Me.lblExceptions.BackColor = System.Drawing.Color.Transparent
        Me.lblExceptions.Location = New System.Drawing.Point(9, 296)
        Me.lblExceptions.Name = "lblExceptions"
        Me.lblExceptions.Size = New System.Drawing.Size(424, 33)
        Me.lblExceptions.TabIndex = 1
        Me.lblExceptions.Text = "You can make exceptions for certain sites, for instance Google will be blocked if" & _
            " a user types a keyword as a search (this may be preferred in some cases)."
        '
        'cmdRemoveException
        '
        Me.cmdRemoveException.ForeColor = System.Drawing.Color.Black
        Me.cmdRemoveException.Location = New System.Drawing.Point(95, 459)
        Me.cmdRemoveException.Name = "cmdRemoveException"
        Me.cmdRemoveException.Size = New System.Drawing.Size(78, 23)
        Me.cmdRemoveException.TabIndex = 4
        Me.cmdRemoveException.Text = "Remove"
        Me.cmdRemoveException.UseVisualStyleBackColor = True
        '
        'cmdAddException
        '
        Me.cmdAddException.ForeColor = System.Drawing.Color.Black
        Me.cmdAddException.Location = New System.Drawing.Point(12, 459)
        Me.cmdAddException.Name = "cmdAddException"
        Me.cmdAddException.Size = New System.Drawing.Size(78, 23)
        Me.cmdAddException.TabIndex = 3
        Me.cmdAddException.Text = "Add"
        Me.cmdAddException.UseVisualStyleBackColor = True
        '
        'lstExceptions
        '
        Me.lstExceptions.FormattingEnabled = True
        Me.lstExceptions.Location = New System.Drawing.Point(12, 332)
        Me.lstExceptions.Name = "lstExceptions"
        Me.lstExceptions.Size = New System.Drawing.Size(431, 121)
        Me.lstExceptions.TabIndex = 2
        '
        'lstBlocked
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lstBlocked.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.lstBlocked.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lstBlocked.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Keywords, Me.Reason})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lstBlocked.DefaultCellStyle = DataGridViewCellStyle2
        Me.lstBlocked.Location = New System.Drawing.Point(12, 100)
        Me.lstBlocked.Name = "lstBlocked"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lstBlocked.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.lstBlocked.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.lstBlocked.Size = New System.Drawing.Size(431, 184)
        Me.lstBlocked.TabIndex = 0
        '
        'Keywords
        '
        Me.Keywords.HeaderText = "Keyword"
        Me.Keywords.Name = "Keywords"
        '
        'Reason
        '
        Me.Reason.HeaderText = "Reason"
        Me.Reason.Name = "Reason"
        Me.Reason.Width = 289
        '
        'cmdAddToCompanies
        '
        Me.cmdAddToCompanies.ForeColor = System.Drawing.Color.Black
        Me.cmdAddToCompanies.Location = New System.Drawing.Point(313, 42)
        Me.cmdAddToCompanies.Name = "cmdAddToCompanies"
        Me.cmdAddToCompanies.Size = New System.Drawing.Size(63, 21)
        Me.cmdAddToCompanies.TabIndex = 8
        Me.cmdAddToCompanies.Text = "Add"
        Me.cmdAddToCompanies.UseVisualStyleBackColor = True
        '
        'comboSelectSM
        '
        Me.comboSelectSM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSelectSM.FormattingEnabled = True
        Me.comboSelectSM.Items.AddRange(New Object() {"FTSE", "NYSE"})
        Me.comboSelectSM.Location = New System.Drawing.Point(207, 42)
        Me.comboSelectSM.Name = "comboSelectSM"
        Me.comboSelectSM.Size = New System.Drawing.Size(100, 21)
        Me.comboSelectSM.Sorted = True
        Me.comboSelectSM.TabIndex = 9
        '
        'lblStocks
        '
        Me.lblStocks.AutoSize = True
        Me.lblStocks.BackColor = System.Drawing.Color.Transparent
        Me.lblStocks.Location = New System.Drawing.Point(12, 18)
        Me.lblStocks.Name = "lblStocks"
        Me.lblStocks.Size = New System.Drawing.Size(300, 13)
        Me.lblStocks.TabIndex = 10
        Me.lblStocks.Text = "You may add companies to the stock exchange viewer below."
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(367, 460)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(285, 460)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(78, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtSECompany
        '
        Me.txtSECompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSECompany.FormattingEnabled = True
        Me.txtSECompany.Location = New System.Drawing.Point(15, 42)
        Me.txtSECompany.Name = "txtSECompany"
        Me.txtSECompany.Size = New System.Drawing.Size(186, 21)
        Me.txtSECompany.TabIndex = 13
        '
        'cmdRemoveSE
        '
        Me.cmdRemoveSE.ForeColor = System.Drawing.Color.Black
        Me.cmdRemoveSE.Location = New System.Drawing.Point(382, 42)
        Me.cmdRemoveSE.Name = "cmdRemoveSE"
        Me.cmdRemoveSE.Size = New System.Drawing.Size(61, 21)
        Me.cmdRemoveSE.TabIndex = 14
        Me.cmdRemoveSE.Text = "Remove"
        Me.cmdRemoveSE.UseVisualStyleBackColor = True
        '
        'PRILANEXBelretecSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 495)
        Me.Controls.Add(Me.cmdRemoveSE)
        Me.Controls.Add(Me.txtSECompany)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblStocks)
        Me.Controls.Add(Me.comboSelectSM)
        Me.Controls.Add(Me.cmdAddToCompanies)
        Me.Controls.Add(Me.lstBlocked)
        Me.Controls.Add(Me.lblExceptions)
        Me.Controls.Add(Me.cmdRemoveException)
        Me.Controls.Add(Me.cmdAddException)
        Me.Controls.Add(Me.lstExceptions)
        Me.Controls.Add(Me.lblBlocked)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXBelretecSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Internet Browser settings"
        CType(Me.lstBlocked, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBlocked As System.Windows.Forms.Label
    Friend WithEvents lblExceptions As System.Windows.Forms.Label
    Friend WithEvents cmdRemoveException As System.Windows.Forms.Button
    Friend WithEvents cmdAddException As System.Windows.Forms.Button
    Friend WithEvents lstExceptions As System.Windows.Forms.ListBox
    Friend WithEvents lstBlocked As System.Windows.Forms.DataGridView
    Friend WithEvents Keywords As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdAddToCompanies As System.Windows.Forms.Button
    Friend WithEvents comboSelectSM As System.Windows.Forms.ComboBox
    Friend WithEvents lblStocks As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtSECompany As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRemoveSE As System.Windows.Forms.Button
End Class
