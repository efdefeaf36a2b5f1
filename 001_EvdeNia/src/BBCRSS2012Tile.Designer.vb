<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BBCRSS2012Tile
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
        Me.picFavicon = New System.Windows.Forms.PictureBox()
        Me.lblTitleName = New System.Windows.Forms.Label()
        Me.DescriptionLbl = New System.Windows.Forms.Label()
        Me.TableLayoutPanelMain = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picFavicon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'picFavicon
        '
        Me.picFavicon.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picFavicon.BackColor = System.Drawing.Color.Transparent
        Me.picFavicon.Location = New System.Drawing.Point(3, 6)
        Me.picFavicon.Name = "picFavicon"
        Me.picFavicon.Size = New System.Drawing.Size(16, 16)
        Me.picFavicon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFavicon.TabIndex = 0
        Me.picFavicon.TabStop = False
        '
        'lblTitleName
        '
        Me.lblTitleName.AutoEllipsis = True
        Me.lblTitleName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleName.Location = New System.Drawing.Point(25, 0)
        Me.lblTitleName.Name = "lblTitleName"
        Me.lblTitleName.Size = New System.Drawing.Size(213, 29)
        Me.lblTitleName.TabIndex = 1
        '
        'DescriptionLbl
        '
        Me.DescriptionLbl.AutoEllipsis = True
        Me.DescriptionLbl.BackColor = System.Drawing.Color.Transparent
        Me.DescriptionLbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescriptionLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLbl.Location = New System.Drawing.Point(0, 29)
        Me.DescriptionLbl.Name = "DescriptionLbl"
        Me.DescriptionLbl.Size = New System.Drawing.Size(241, 43)
        Me.DescriptionLbl.TabIndex = 2
        '
        'TableLayoutPanelMain
        '
        Me.TableLayoutPanelMain.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelMain.ColumnCount = 4
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.Controls.Add(Me.picFavicon, 1, 0)
        Me.TableLayoutPanelMain.Controls.Add(Me.lblTitleName, 3, 0)
        Me.TableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanelMain.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelMain.Name = "TableLayoutPanelMain"
        Me.TableLayoutPanelMain.RowCount = 1
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.Size = New System.Drawing.Size(241, 29)
        Me.TableLayoutPanelMain.TabIndex = 3
        '
        'BBCRSS2012Tile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.DescriptionLbl)
        Me.Controls.Add(Me.TableLayoutPanelMain)
        Me.Name = "BBCRSS2012Tile"
        Me.Size = New System.Drawing.Size(241, 72)
        CType(Me.picFavicon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picFavicon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitleName As System.Windows.Forms.Label
    Friend WithEvents DescriptionLbl As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanelMain As System.Windows.Forms.TableLayoutPanel

End Class
