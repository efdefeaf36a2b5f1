<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EVLEDEX2012RSSViewer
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EVLEDEX2012RSSViewer))
            Me.cmdRSSCannotUpdate = New System.Windows.Forms.Button()
            Me.ContainerPanel = New System.Windows.Forms.Panel()
            Me.EvledexSearchBox1 = New EvdeNia.EVLEDEXSearchBox()
            Me.SuspendLayout()
            '
            'cmdRSSCannotUpdate
            '
            Me.cmdRSSCannotUpdate.Anchor = System.Windows.Forms.AnchorStyles.None
            Me.cmdRSSCannotUpdate.Location = New System.Drawing.Point(63, 158)
            Me.cmdRSSCannotUpdate.Name = "cmdRSSCannotUpdate"
            Me.cmdRSSCannotUpdate.Size = New System.Drawing.Size(140, 99)
            Me.cmdRSSCannotUpdate.TabIndex = 0
            Me.cmdRSSCannotUpdate.Text = "The RSS cannot update just now. Click here to retry. "
            Me.cmdRSSCannotUpdate.UseVisualStyleBackColor = True
            Me.cmdRSSCannotUpdate.Visible = False
            '
            'ContainerPanel
            '
            Me.ContainerPanel.AutoScroll = True
            Me.ContainerPanel.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ContainerPanel.Location = New System.Drawing.Point(0, 30)
            Me.ContainerPanel.Name = "ContainerPanel"
            Me.ContainerPanel.Size = New System.Drawing.Size(260, 431)
            Me.ContainerPanel.TabIndex = 1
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
            Me.EvledexSearchBox1.InitialText = "Find in feeds"
            Me.EvledexSearchBox1.LinkedDocument = Nothing
            Me.EvledexSearchBox1.LinkedWebBrowser = Nothing
            Me.EvledexSearchBox1.LinkedBelreTecBrowser = Nothing
            Me.EvledexSearchBox1.Location = New System.Drawing.Point(0, 0)
            Me.EvledexSearchBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
            Me.EvledexSearchBox1.Name = "EvledexSearchBox1"
            Me.EvledexSearchBox1.SearchButtonImage = CType(resources.GetObject("EvledexSearchBox1.SearchButtonImage"), System.Drawing.Image)
            Me.EvledexSearchBox1.SearchLocationPart = "http://www.bing.com/search?q=searchterms&qs=n&form=QBLH&filt=all&pq=searchterms&s" & _
    "c=1-10&sp=-1&sk="
            Me.EvledexSearchBox1.SecondaryForeColour = System.Drawing.Color.Black
            Me.EvledexSearchBox1.Size = New System.Drawing.Size(260, 30)
            Me.EvledexSearchBox1.TabIndex = 2
            '
            'EVLEDEX2012RSSViewer
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.Controls.Add(Me.cmdRSSCannotUpdate)
            Me.Controls.Add(Me.ContainerPanel)
            Me.Controls.Add(Me.EvledexSearchBox1)
            Me.Name = "EVLEDEX2012RSSViewer"
            Me.Size = New System.Drawing.Size(260, 461)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents cmdRSSCannotUpdate As System.Windows.Forms.Button
    Friend WithEvents ContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents EvledexSearchBox1 As EvdeNia.EVLEDEXSearchBox

End Class
