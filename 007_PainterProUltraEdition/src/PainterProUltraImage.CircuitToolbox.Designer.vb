Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents FindAllImagesWithATagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FillSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RGBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents MotorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransistorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalConnectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BatteryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CapacitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResistorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FuseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariableResistorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThermistorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACSupplyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircuitToolbox As System.Windows.Forms.TabPage
    Friend WithEvents cmdAmmetre As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdACSupply As System.Windows.Forms.Button
    Friend WithEvents cmdVoltmetre As System.Windows.Forms.Button
    Friend WithEvents cmdBattery As System.Windows.Forms.Button
    Friend WithEvents cmdVariableTransistor As System.Windows.Forms.Button
    Friend WithEvents cmdCapacitor As System.Windows.Forms.Button
    Friend WithEvents cmdTransistor As System.Windows.Forms.Button
    Friend WithEvents cmdCell As System.Windows.Forms.Button
    Friend WithEvents cmdThermistor As System.Windows.Forms.Button
    Friend WithEvents cmdDiode As System.Windows.Forms.Button
    Friend WithEvents cmdSwitch As System.Windows.Forms.Button
    Friend WithEvents cmdFuse As System.Windows.Forms.Button
    Friend WithEvents cmdResistor As System.Windows.Forms.Button
    Friend WithEvents cmdLamp As System.Windows.Forms.Button
    Friend WithEvents cmdMotor As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVerticalLine As System.Windows.Forms.Button
    Friend WithEvents cmdHorizontalLine As System.Windows.Forms.Button
    Friend WithEvents chckAlphaMode As System.Windows.Forms.CheckBox
    Friend WithEvents PaintBrushModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElipsisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagonalBrushType1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagonalBrushType2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalBrushToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalBrushToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResizeImageWithMouseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FloorPlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
