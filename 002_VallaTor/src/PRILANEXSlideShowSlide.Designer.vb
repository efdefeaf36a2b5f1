<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXSlideShowSlide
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
        Me.EvledexSlideControl1 = New EVLEDEXSlideControl()
        Me.SuspendLayout()
        '
        'EvledexSlideControl1
        '
        Me.EvledexSlideControl1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EvledexSlideControl1.BackColor = System.Drawing.Color.White
        Me.EvledexSlideControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSlideControl1.FileToOpen = Nothing
        Me.EvledexSlideControl1.Location = New System.Drawing.Point(17, 30)
        Me.EvledexSlideControl1.MinimumSize = New System.Drawing.Size(640, 480)
        Me.EvledexSlideControl1.Name = "EvledexSlideControl1"
        Me.EvledexSlideControl1.Size = New System.Drawing.Size(640, 480)
        Me.EvledexSlideControl1.TabIndex = 0
        '
        'PRILANEXSlideShowSlide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 539)
        Me.Controls.Add(Me.EvledexSlideControl1)
        Me.Name = "PRILANEXSlideShowSlide"
        Me.Text = "[Untitled Slide]"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexSlideControl1 As EVLEDEXSlideControl
End Class
