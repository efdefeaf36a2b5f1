<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXBlackBookControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXBlackBookControl))
        Me.EvledexLargeButtonListView1 = New EvdeNia.EVLEDEXLargeButtonListView()
        Me.SuspendLayout()
        '
        'EvledexLargeButtonListView1
        '
        Me.EvledexLargeButtonListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexLargeButtonListView1.BasePanel = Nothing
        Me.EvledexLargeButtonListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexLargeButtonListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexLargeButtonListView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexLargeButtonListView1.FontDescription = Nothing
        Me.EvledexLargeButtonListView1.ForeColor = System.Drawing.Color.White
        Me.EvledexLargeButtonListView1.ImageSize = New System.Drawing.Size(52, 44)
        Me.EvledexLargeButtonListView1.ItemBack = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexLargeButtonListView1.ItemSizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexLargeButtonListView1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexLargeButtonListView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.EvledexLargeButtonListView1.Name = "EvledexLargeButtonListView1"
        Me.EvledexLargeButtonListView1.SelectionColour1 = System.Drawing.Color.DimGray
        Me.EvledexLargeButtonListView1.SelectionColour2 = System.Drawing.Color.Gray
        Me.EvledexLargeButtonListView1.ShowDeleteButtonOnSelect = True
        Me.EvledexLargeButtonListView1.ShowTitleLabel = True
        Me.EvledexLargeButtonListView1.ShowTopButton = True
        Me.EvledexLargeButtonListView1.Size = New System.Drawing.Size(369, 291)
        Me.EvledexLargeButtonListView1.TabIndex = 0
        Me.EvledexLargeButtonListView1.TitleLabelFont = New System.Drawing.Font("Arial", 9.75!)
        Me.EvledexLargeButtonListView1.TitleLabelText = "The Black Book of Passwords"
        Me.EvledexLargeButtonListView1.TopButtonImage = CType(resources.GetObject("EvledexLargeButtonListView1.TopButtonImage"), System.Drawing.Image)
        Me.EvledexLargeButtonListView1.UseInverseAdding = False
        '
        'EVLEDEXBlackBookControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.EvledexLargeButtonListView1)
        Me.Name = "EVLEDEXBlackBookControl"
        Me.Size = New System.Drawing.Size(369, 291)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexLargeButtonListView1 As EVLEDEXLargeButtonListView

End Class
