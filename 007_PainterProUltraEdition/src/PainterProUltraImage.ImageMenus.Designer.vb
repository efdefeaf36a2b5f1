Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents RoundCornersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyImageToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeSaveToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WarcraftIIIToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateBTNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateDISBTNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateATCBTNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZenlatorBusinessToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateOrbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradientModeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawingLayers As VallaTor.EVLEDEXDrawingLayers
    Friend WithEvents AspectRatioConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnWidthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnHeightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnWidthToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnHeightToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnWidthToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnHeightToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents DrawingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircuitDrawingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmmeterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddShineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddCurveShineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddDiagonalShineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitPersonalityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftGrayscaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightGrayscaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LeftIntensityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightIntensityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LeftSepiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightSepiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LeftWashoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightWashoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LeftInvertedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightInvertedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Left90ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Right90ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FlipHorizontallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlipVerticallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblSizeOfImage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
End Class
