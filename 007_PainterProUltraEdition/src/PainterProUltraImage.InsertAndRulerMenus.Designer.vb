Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents HorizontalWallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenAsAFavouriteDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FavouriteDocumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Favourite10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceAnImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendAFileAsAnEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawingControl As VallaTor.EVLEDEXDrawingControl
    Friend WithEvents DrawCurveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineCappingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RalvaTroDetectorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PathingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WordArtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chckJoinMode As System.Windows.Forms.CheckBox
    Friend WithEvents ShowRulersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RulerMeasurementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdShowGridMarkers As System.Windows.Forms.Button
    Friend WithEvents ShowGridLinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PixelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CentimetresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MetresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveUnderlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalWallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StairCaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
