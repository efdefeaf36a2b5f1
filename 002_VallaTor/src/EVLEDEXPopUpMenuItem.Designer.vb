<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXPopUpMenuItem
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXPopUpMenuItem))
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.EvledexSleekLargeButton1 = New EvdeNia.EVLEDEXSleekLargeButton()
    Me.ContainerPanel = New System.Windows.Forms.Panel()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer1.IsSplitterFixed = True
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer1.Name = "SplitContainer1"
    Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.EvledexSleekLargeButton1)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.ContainerPanel)
    Me.SplitContainer1.Size = New System.Drawing.Size(299, 281)
    Me.SplitContainer1.SplitterDistance = 59
    Me.SplitContainer1.SplitterWidth = 1
    Me.SplitContainer1.TabIndex = 0
    '
    'EvledexSleekLargeButton1
    '
    Me.EvledexSleekLargeButton1.AspectRatioMultiplier = 1.0R
    Me.EvledexSleekLargeButton1.BackColor = System.Drawing.Color.Transparent
    Me.EvledexSleekLargeButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.EvledexSleekLargeButton1.BoldLabelText = "Example Studio Class Library"
    Me.EvledexSleekLargeButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.EvledexSleekLargeButton1.ButtonImage = CType(resources.GetObject("EvledexSleekLargeButton1.ButtonImage"), System.Drawing.Image)
    Me.EvledexSleekLargeButton1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.EvledexSleekLargeButton1.FirstBackgroundImage = Nothing
    Me.EvledexSleekLargeButton1.LinkedPictureControl = Nothing
    Me.EvledexSleekLargeButton1.Location = New System.Drawing.Point(0, 0)
    Me.EvledexSleekLargeButton1.Name = "EvledexSleekLargeButton1"
    Me.EvledexSleekLargeButton1.RetainImage = Nothing
    Me.EvledexSleekLargeButton1.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton1.SecondBackgroundImage"), System.Drawing.Image)
    Me.EvledexSleekLargeButton1.Size = New System.Drawing.Size(299, 59)
    Me.EvledexSleekLargeButton1.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.EvledexSleekLargeButton1.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.EvledexSleekLargeButton1.StandardLabelText = "This set of controls are copyright to Example Studio. They are property of Sam Sa"& _ 
    "mple."
    Me.EvledexSleekLargeButton1.TabIndex = 0
    '
    'ContainerPanel
    '
    Me.ContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ContainerPanel.Location = New System.Drawing.Point(0, 0)
    Me.ContainerPanel.Name = "ContainerPanel"
    Me.ContainerPanel.Size = New System.Drawing.Size(299, 221)
    Me.ContainerPanel.TabIndex = 0
    '
    'EVLEDEXPopUpMenuItem
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.SplitContainer1)
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "EVLEDEXPopUpMenuItem"
    Me.Size = New System.Drawing.Size(299, 281)
    Me.SplitContainer1.Panel1.ResumeLayout(false)
    Me.SplitContainer1.Panel2.ResumeLayout(false)
    Me.SplitContainer1.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents EvledexSleekLargeButton1 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents ContainerPanel As System.Windows.Forms.Panel

End Class
