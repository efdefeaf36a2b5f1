<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BBFBBWindowSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BBFBBWindowSettings))
        Me.TrackBarTransparency = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EvledexRevolutionaryCheckbox2 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        Me.EvledexRevolutionaryCheckbox1 = New EvdeNia.EVLEDEXRevolutionaryCheckbox()
        CType(Me.TrackBarTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrackBarTransparency
        '
        Me.TrackBarTransparency.Location = New System.Drawing.Point(12, 100)
        Me.TrackBarTransparency.Maximum = 100
        Me.TrackBarTransparency.Name = "TrackBarTransparency"
        Me.TrackBarTransparency.Size = New System.Drawing.Size(341, 45)
        Me.TrackBarTransparency.TabIndex = 2
        Me.TrackBarTransparency.TickFrequency = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Set transparency on main window:"
        '
        'EvledexRevolutionaryCheckbox2
        '
        Me.EvledexRevolutionaryCheckbox2.AutoSize = True
        Me.EvledexRevolutionaryCheckbox2.Location = New System.Drawing.Point(12, 51)
        Me.EvledexRevolutionaryCheckbox2.Name = "EvledexRevolutionaryCheckbox2"
        Me.EvledexRevolutionaryCheckbox2.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.CurrentUser
        Me.EvledexRevolutionaryCheckbox2.RegistryLocationToWritePath = "Software\Rennerex's Business"
        Me.EvledexRevolutionaryCheckbox2.RegistryLocationToWriteValue = "tabControlAsksOnClose"
        Me.EvledexRevolutionaryCheckbox2.Size = New System.Drawing.Size(341, 17)
        Me.EvledexRevolutionaryCheckbox2.TabIndex = 1
        Me.EvledexRevolutionaryCheckbox2.Text = "Tab control asks the user if they are sure they wish to close the tab"
        Me.EvledexRevolutionaryCheckbox2.UseVisualStyleBackColor = True
        '
        'EvledexRevolutionaryCheckbox1
        '
        Me.EvledexRevolutionaryCheckbox1.AutoSize = True
        Me.EvledexRevolutionaryCheckbox1.Location = New System.Drawing.Point(12, 28)
        Me.EvledexRevolutionaryCheckbox1.Name = "EvledexRevolutionaryCheckbox1"
        Me.EvledexRevolutionaryCheckbox1.RegistryKeyToWriteValue = EvdeNia.SYVERELRegistryActions.RegistryType.CurrentUser
        Me.EvledexRevolutionaryCheckbox1.RegistryLocationToWritePath = "Software\Rennerex's Business"
        Me.EvledexRevolutionaryCheckbox1.RegistryLocationToWriteValue = "tabControlDoubleClickMaximises"
        Me.EvledexRevolutionaryCheckbox1.Size = New System.Drawing.Size(247, 17)
        Me.EvledexRevolutionaryCheckbox1.TabIndex = 0
        Me.EvledexRevolutionaryCheckbox1.Text = "Double clicking Tab Bar maximises the window"
        Me.EvledexRevolutionaryCheckbox1.UseVisualStyleBackColor = True
        '
        'BBFBBWindowSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 151)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TrackBarTransparency)
        Me.Controls.Add(Me.EvledexRevolutionaryCheckbox2)
        Me.Controls.Add(Me.EvledexRevolutionaryCheckbox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BBFBBWindowSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rennerex's Business Window Settings"
        CType(Me.TrackBarTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvledexRevolutionaryCheckbox1 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents EvledexRevolutionaryCheckbox2 As EvdeNia.EVLEDEXRevolutionaryCheckbox
    Friend WithEvents TrackBarTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
