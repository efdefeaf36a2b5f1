<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEXFavouritesPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEXFavouritesPanel))
        Me.ContainerPanel = New System.Windows.Forms.Panel
        Me.BottomPanel = New System.Windows.Forms.Panel
        Me.lnkFolderName = New System.Windows.Forms.Label
        Me.cmdOpenFolderInTabs = New System.Windows.Forms.Button
        Me.cmdAddToFavourites = New System.Windows.Forms.Button
        Me.cmdNewFolder = New System.Windows.Forms.Button
        Me.cmdNextFolder = New System.Windows.Forms.Button
        Me.EvledexSearchBox1 = New EvdeNia.EVLEDEXSearchBox
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContainerPanel
        '
        Me.ContainerPanel.AutoScroll = True
        Me.ContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContainerPanel.Location = New System.Drawing.Point(0, 30)
        Me.ContainerPanel.Name = "ContainerPanel"
        Me.ContainerPanel.Size = New System.Drawing.Size(262, 396)
        Me.ContainerPanel.TabIndex = 0
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.lnkFolderName)
        Me.BottomPanel.Controls.Add(Me.cmdOpenFolderInTabs)
        Me.BottomPanel.Controls.Add(Me.cmdAddToFavourites)
        Me.BottomPanel.Controls.Add(Me.cmdNewFolder)
        Me.BottomPanel.Controls.Add(Me.cmdNextFolder)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 426)
        Me.BottomPanel.MinimumSize = New System.Drawing.Size(0, 36)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(262, 37)
        Me.BottomPanel.TabIndex = 0
        '
        'lnkFolderName
        '
        Me.lnkFolderName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkFolderName.Location = New System.Drawing.Point(84, 0)
        Me.lnkFolderName.Name = "lnkFolderName"
        Me.lnkFolderName.Size = New System.Drawing.Size(94, 37)
        Me.lnkFolderName.TabIndex = 5
        Me.lnkFolderName.Text = "Label1"
        Me.lnkFolderName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOpenFolderInTabs
        '
        Me.cmdOpenFolderInTabs.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdOpenFolderInTabs.Image = CType(resources.GetObject("cmdOpenFolderInTabs.Image"), System.Drawing.Image)
        Me.cmdOpenFolderInTabs.Location = New System.Drawing.Point(178, 0)
        Me.cmdOpenFolderInTabs.Name = "cmdOpenFolderInTabs"
        Me.cmdOpenFolderInTabs.Size = New System.Drawing.Size(42, 37)
        Me.cmdOpenFolderInTabs.TabIndex = 4
        Me.cmdOpenFolderInTabs.UseVisualStyleBackColor = True
        '
        'cmdAddToFavourites
        '
        Me.cmdAddToFavourites.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdAddToFavourites.Image = CType(resources.GetObject("cmdAddToFavourites.Image"), System.Drawing.Image)
        Me.cmdAddToFavourites.Location = New System.Drawing.Point(220, 0)
        Me.cmdAddToFavourites.Name = "cmdAddToFavourites"
        Me.cmdAddToFavourites.Size = New System.Drawing.Size(42, 37)
        Me.cmdAddToFavourites.TabIndex = 3
        Me.cmdAddToFavourites.UseVisualStyleBackColor = True
        '
        'cmdNewFolder
        '
        Me.cmdNewFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdNewFolder.Image = CType(resources.GetObject("cmdNewFolder.Image"), System.Drawing.Image)
        Me.cmdNewFolder.Location = New System.Drawing.Point(42, 0)
        Me.cmdNewFolder.Name = "cmdNewFolder"
        Me.cmdNewFolder.Size = New System.Drawing.Size(42, 37)
        Me.cmdNewFolder.TabIndex = 2
        Me.cmdNewFolder.UseVisualStyleBackColor = True
        '
        'cmdNextFolder
        '
        Me.cmdNextFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdNextFolder.Image = CType(resources.GetObject("cmdNextFolder.Image"), System.Drawing.Image)
        Me.cmdNextFolder.Location = New System.Drawing.Point(0, 0)
        Me.cmdNextFolder.Name = "cmdNextFolder"
        Me.cmdNextFolder.Size = New System.Drawing.Size(42, 37)
        Me.cmdNextFolder.TabIndex = 0
        Me.cmdNextFolder.UseVisualStyleBackColor = True
        '
        'EvledexSearchBox1
        '
        Me.EvledexSearchBox1.AllowDrop = True
        Me.EvledexSearchBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EvledexSearchBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EvledexSearchBox1.BackColor = System.Drawing.Color.White
        Me.EvledexSearchBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EvledexSearchBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvledexSearchBox1.FavIconImageVisible = False
        Me.EvledexSearchBox1.FocusOnDocument = False
        Me.EvledexSearchBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSearchBox1.HideSelection = False
        Me.EvledexSearchBox1.InitialForeColour = System.Drawing.Color.Silver
        Me.EvledexSearchBox1.InitialText = "Find in favourites"
        Me.EvledexSearchBox1.LinkedDocument = Nothing
        Me.EvledexSearchBox1.LinkedWebBrowser = Nothing
        Me.EvledexSearchBox1.LinkedBelreTecBrowser = Nothing
        Me.EvledexSearchBox1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexSearchBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.EvledexSearchBox1.Name = "EvledexSearchBox1"
        Me.EvledexSearchBox1.SearchButtonImage = CType(resources.GetObject("EvledexSearchBox1.SearchButtonImage"), System.Drawing.Image)
        Me.EvledexSearchBox1.SearchLocationPart = "http://www.bing.com/search?q=searchterms&qs=n&form=QBLH&filt=all&pq=searchterms&sc" & _
            "=1-10&sp=-1&sk="
        Me.EvledexSearchBox1.SecondaryForeColour = System.Drawing.Color.Black
        Me.EvledexSearchBox1.Size = New System.Drawing.Size(262, 30)
        Me.EvledexSearchBox1.TabIndex = 3
        '
        'EVLEDEXFavouritesPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.ContainerPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.EvledexSearchBox1)
        Me.Name = "EVLEDEXFavouritesPanel"
        Me.Size = New System.Drawing.Size(262, 463)
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents cmdNextFolder As System.Windows.Forms.Button
    Friend WithEvents cmdNewFolder As System.Windows.Forms.Button
    Friend WithEvents cmdAddToFavourites As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolderInTabs As System.Windows.Forms.Button
    Friend WithEvents lnkFolderName As System.Windows.Forms.Label
    Friend WithEvents EvledexSearchBox1 As EvdeNia.EVLEDEXSearchBox

End Class
