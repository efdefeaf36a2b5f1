Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraImage))
        Me.ReflectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MirroringToolStripMenuItem, Me.PhaseToolStripMenuItem})
        Me.ReflectionToolStripMenuItem.Image = CType(resources.GetObject("ReflectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReflectionToolStripMenuItem.Name = "ReflectionToolStripMenuItem"
        Me.ReflectionToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ReflectionToolStripMenuItem.Text = "Reflection"
        '
        'MirroringToolStripMenuItem
        '
        Me.MirroringToolStripMenuItem.Name = "MirroringToolStripMenuItem"
        Me.MirroringToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.MirroringToolStripMenuItem.Text = "Mirroring"
        '
        'PhaseToolStripMenuItem
        '
        Me.PhaseToolStripMenuItem.Name = "PhaseToolStripMenuItem"
        Me.PhaseToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.PhaseToolStripMenuItem.Text = "Phase"
        '
        'ShapeItToolStripMenuItem
        '
        Me.ShapeItToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArrowToolStripMenuItem1, Me.CircleToolStripMenuItem1, Me.RectangleToolStripMenuItem1, Me.StarToolStripMenuItem1, Me.TriangleToolStripMenuItem1})
        Me.ShapeItToolStripMenuItem.Image = CType(resources.GetObject("ShapeItToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShapeItToolStripMenuItem.Name = "ShapeItToolStripMenuItem"
        Me.ShapeItToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ShapeItToolStripMenuItem.Text = "Shape It!"
        '
        'ArrowToolStripMenuItem1
        '
        Me.ArrowToolStripMenuItem1.Name = "ArrowToolStripMenuItem1"
        Me.ArrowToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ArrowToolStripMenuItem1.Text = "Arrow"
        '
        'CircleToolStripMenuItem1
        '
        Me.CircleToolStripMenuItem1.Name = "CircleToolStripMenuItem1"
        Me.CircleToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.CircleToolStripMenuItem1.Text = "Circle"
        '
        'RectangleToolStripMenuItem1
        '
        Me.RectangleToolStripMenuItem1.Name = "RectangleToolStripMenuItem1"
        Me.RectangleToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.RectangleToolStripMenuItem1.Text = "Rectangle"
        '
        'StarToolStripMenuItem1
        '
        Me.StarToolStripMenuItem1.Name = "StarToolStripMenuItem1"
        Me.StarToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.StarToolStripMenuItem1.Text = "Star"
        '
        'TriangleToolStripMenuItem1
        '
        Me.TriangleToolStripMenuItem1.Name = "TriangleToolStripMenuItem1"
        Me.TriangleToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.TriangleToolStripMenuItem1.Text = "Triangle"
        '
        'ShineToolStripMenuItem
        '
        Me.ShineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddShineToolStripMenuItem, Me.AddCurveShineToolStripMenuItem, Me.AddDiagonalShineToolStripMenuItem})
        Me.ShineToolStripMenuItem.Image = CType(resources.GetObject("ShineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShineToolStripMenuItem.Name = "ShineToolStripMenuItem"
        Me.ShineToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ShineToolStripMenuItem.Text = "Shine"
        '
        'AddShineToolStripMenuItem
        '
        Me.AddShineToolStripMenuItem.Name = "AddShineToolStripMenuItem"
        Me.AddShineToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddShineToolStripMenuItem.Text = "Add above shine"
        '
        'AddCurveShineToolStripMenuItem
        '
        Me.AddCurveShineToolStripMenuItem.Name = "AddCurveShineToolStripMenuItem"
        Me.AddCurveShineToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddCurveShineToolStripMenuItem.Text = "Add curve shine"
        '
        'AddDiagonalShineToolStripMenuItem
        '
        Me.AddDiagonalShineToolStripMenuItem.Name = "AddDiagonalShineToolStripMenuItem"
        Me.AddDiagonalShineToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddDiagonalShineToolStripMenuItem.Text = "Add diagonal shine"
        '
        'SplitPersonalityToolStripMenuItem
        '
        Me.SplitPersonalityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeftGrayscaleToolStripMenuItem, Me.RightGrayscaleToolStripMenuItem, Me.ToolStripSeparator8, Me.LeftIntensityToolStripMenuItem, Me.RightIntensityToolStripMenuItem, Me.ToolStripSeparator14, Me.LeftSepiaToolStripMenuItem, Me.RightSepiaToolStripMenuItem, Me.ToolStripSeparator16, Me.LeftWashoutToolStripMenuItem, Me.RightWashoutToolStripMenuItem, Me.ToolStripSeparator17, Me.LeftInvertedToolStripMenuItem, Me.RightInvertedToolStripMenuItem})
        Me.SplitPersonalityToolStripMenuItem.Image = CType(resources.GetObject("SplitPersonalityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SplitPersonalityToolStripMenuItem.Name = "SplitPersonalityToolStripMenuItem"
        Me.SplitPersonalityToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SplitPersonalityToolStripMenuItem.Text = "Split Personality™"
        '
        'LeftGrayscaleToolStripMenuItem
        '
        Me.LeftGrayscaleToolStripMenuItem.Name = "LeftGrayscaleToolStripMenuItem"
        Me.LeftGrayscaleToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeftGrayscaleToolStripMenuItem.Text = "Left Grayscale"
        '
        'RightGrayscaleToolStripMenuItem
        '
        Me.RightGrayscaleToolStripMenuItem.Name = "RightGrayscaleToolStripMenuItem"
        Me.RightGrayscaleToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RightGrayscaleToolStripMenuItem.Text = "Right Grayscale"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(152, 6)
        '
        'LeftIntensityToolStripMenuItem
        '
        Me.LeftIntensityToolStripMenuItem.Name = "LeftIntensityToolStripMenuItem"
        Me.LeftIntensityToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeftIntensityToolStripMenuItem.Text = "Left Intensity"
        '
        'RightIntensityToolStripMenuItem
        '
        Me.RightIntensityToolStripMenuItem.Name = "RightIntensityToolStripMenuItem"
        Me.RightIntensityToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RightIntensityToolStripMenuItem.Text = "Right Intensity"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(152, 6)
        '
        'LeftSepiaToolStripMenuItem
        '
        Me.LeftSepiaToolStripMenuItem.Name = "LeftSepiaToolStripMenuItem"
        Me.LeftSepiaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeftSepiaToolStripMenuItem.Text = "Left Sepia"
        '
        'RightSepiaToolStripMenuItem
        '
        Me.RightSepiaToolStripMenuItem.Name = "RightSepiaToolStripMenuItem"
        Me.RightSepiaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RightSepiaToolStripMenuItem.Text = "Right Sepia"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(152, 6)
        '
        'LeftWashoutToolStripMenuItem
        '
        Me.LeftWashoutToolStripMenuItem.Name = "LeftWashoutToolStripMenuItem"
        Me.LeftWashoutToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeftWashoutToolStripMenuItem.Text = "Left Washout"
        '
        'RightWashoutToolStripMenuItem
        '
        Me.RightWashoutToolStripMenuItem.Name = "RightWashoutToolStripMenuItem"
        Me.RightWashoutToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RightWashoutToolStripMenuItem.Text = "Right Washout"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(152, 6)
        '
        'LeftInvertedToolStripMenuItem
        '
        Me.LeftInvertedToolStripMenuItem.Name = "LeftInvertedToolStripMenuItem"
        Me.LeftInvertedToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeftInvertedToolStripMenuItem.Text = "Left Inverted"
        '
        'RightInvertedToolStripMenuItem
        '
        Me.RightInvertedToolStripMenuItem.Name = "RightInvertedToolStripMenuItem"
        Me.RightInvertedToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RightInvertedToolStripMenuItem.Text = "Right Inverted"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WelcomeToPainterProToolStripMenuItem, Me.ToolStripSeparator47, Me.HelpToolStripMenuItem1, Me.ToolStripSeparator5, Me.AboutToolStripMenuItem, Me.CreditsToolStripMenuItem, Me.CopyrightInformationToolStripMenuItem, Me.ToolStripSeparator54, Me.UpdateToolStripMenuItem, Me.ToolStripSeparator27, Me.RegisterPainterProToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'WelcomeToPainterProToolStripMenuItem
        '
        Me.WelcomeToPainterProToolStripMenuItem.Image = CType(resources.GetObject("WelcomeToPainterProToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WelcomeToPainterProToolStripMenuItem.Name = "WelcomeToPainterProToolStripMenuItem"
        Me.WelcomeToPainterProToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.WelcomeToPainterProToolStripMenuItem.Text = "Welcome to Painter Pro Ultra Edition"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(264, 6)
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Image = CType(resources.GetObject("HelpToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(264, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'CreditsToolStripMenuItem
        '
        Me.CreditsToolStripMenuItem.Image = CType(resources.GetObject("CreditsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreditsToolStripMenuItem.Name = "CreditsToolStripMenuItem"
        Me.CreditsToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.CreditsToolStripMenuItem.Text = "Credits"
        '
        'CopyrightInformationToolStripMenuItem
        '
        Me.CopyrightInformationToolStripMenuItem.Image = CType(resources.GetObject("CopyrightInformationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyrightInformationToolStripMenuItem.Name = "CopyrightInformationToolStripMenuItem"
        Me.CopyrightInformationToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.CopyrightInformationToolStripMenuItem.Text = "Copyright Information"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(264, 6)
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Image = CType(resources.GetObject("UpdateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(264, 6)
        '
        'RegisterPainterProToolStripMenuItem
        '
        Me.RegisterPainterProToolStripMenuItem.Image = CType(resources.GetObject("RegisterPainterProToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegisterPainterProToolStripMenuItem.Name = "RegisterPainterProToolStripMenuItem"
        Me.RegisterPainterProToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.RegisterPainterProToolStripMenuItem.Text = "Register Painter Pro"
        '
        'PainterProUltraImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 562)
        Me.Controls.Add(Me.ZoomTrackBar)
        Me.Controls.Add(Me.MainToolstripContainer)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.ImageMenuStrip
        Me.MinimumSize = New System.Drawing.Size(1024, 600)
        Me.Name = "PainterProUltraImage"
        Me.Text = "[Untitled Image]"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolstripContainer.ContentPanel.ResumeLayout(False)
        Me.MainToolstripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.MainToolstripContainer.TopToolStripPanel.PerformLayout()
        Me.MainToolstripContainer.ResumeLayout(False)
        Me.MainToolstripContainer.PerformLayout()
        Me.CentralPanel.ResumeLayout(False)
        Me.ColoursPanel.ResumeLayout(False)
        Me.LayersPanel.ResumeLayout(False)
        Me.pnlAnimation.ResumeLayout(False)
        Me.pnlAnimation.PerformLayout()
        Me.TaggedPanel.ResumeLayout(False)
        Me.MainImageContainer.ResumeLayout(False)
        Me.ImagePanel.ResumeLayout(False)
        Me.HRulerTable.ResumeLayout(False)
        Me.Sidebar.ResumeLayout(False)
        Me.WelcomePage.ResumeLayout(False)
        Me.WelcomePage.PerformLayout()
        Me.ColourMapPage.ResumeLayout(False)
        Me.PreviewPage.ResumeLayout(False)
        Me.DrawingToolbar.ResumeLayout(False)
        Me.DrawingToolbarTabControl.ResumeLayout(False)
        Me.ToolsTabPage.ResumeLayout(False)
        Me.ToolsTabPage.PerformLayout()
        Me.ToolsSplitContainer.Panel1.ResumeLayout(False)
        Me.ToolsSplitContainer.Panel2.ResumeLayout(False)
        Me.ToolsSplitContainer.ResumeLayout(False)
        Me.ModeSelectionTableLayout.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ShapeTableLayoutPanel.ResumeLayout(False)
        CType(Me.ElipseWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color2Display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color1Display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bxTolerance.ResumeLayout(False)
        Me.bxTolerance.PerformLayout()
        CType(Me.ToleranceBarMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighToleranceLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowToleranceLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CircuitToolbox.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ImageMenuStrip.ResumeLayout(False)
        Me.ImageMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
