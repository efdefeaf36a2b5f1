<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXMyBBContactsCreator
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
        Me.EvledexMyContactsEditor1 = New EvdeNia.EVLEDEXMyContactsEditor()
        Me.SuspendLayout()
        '
        'EvledexMyContactsEditor1
        '
        Me.EvledexMyContactsEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexMyContactsEditor1.EmailButtonStartsEmailApp = False
        Me.EvledexMyContactsEditor1.EmailClient = Nothing
        Me.EvledexMyContactsEditor1.EmailPassword = Nothing
        Me.EvledexMyContactsEditor1.EmailUsername = Nothing
        Me.EvledexMyContactsEditor1.EnableEdit = True
        Me.EvledexMyContactsEditor1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexMyContactsEditor1.Name = "EvledexMyContactsEditor1"
        Me.EvledexMyContactsEditor1.Size = New System.Drawing.Size(724, 271)
        Me.EvledexMyContactsEditor1.TabIndex = 0
        '
        'PRILANEXMyBBContactsCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 271)
        Me.Controls.Add(Me.EvledexMyContactsEditor1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXMyBBContactsCreator"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My BB Contacts Creator"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvledexMyContactsEditor1 As EvdeNia.EVLEDEXMyContactsEditor
End Class
