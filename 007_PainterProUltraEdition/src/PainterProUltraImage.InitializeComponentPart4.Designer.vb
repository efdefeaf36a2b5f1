Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraImage))
        '
        'OnHeightToolStripMenuItem
        '
        Me.OnHeightToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.OnHeightToolStripMenuItem.Text = "On height"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnWidthToolStripMenuItem2, Me.OnHeightToolStripMenuItem2})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(95, 22)
        Me.ToolStripMenuItem4.Text = "5:4"
        '
        'OnWidthToolStripMenuItem2
        '
        Me.OnWidthToolStripMenuItem2.Name = "OnWidthToolStripMenuItem2"
        Me.OnWidthToolStripMenuItem2.Size = New System.Drawing.Size(127, 22)
        Me.OnWidthToolStripMenuItem2.Text = "On width"
        '
        'OnHeightToolStripMenuItem2
        '
        Me.OnHeightToolStripMenuItem2.Name = "OnHeightToolStripMenuItem2"
        Me.OnHeightToolStripMenuItem2.Size = New System.Drawing.Size(127, 22)
        Me.OnHeightToolStripMenuItem2.Text = "On height"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnWidthToolStripMenuItem1, Me.OnHeightToolStripMenuItem1})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(95, 22)
        Me.ToolStripMenuItem3.Text = "4:3"
        '
        'OnWidthToolStripMenuItem1
        '
        Me.OnWidthToolStripMenuItem1.Name = "OnWidthToolStripMenuItem1"
        Me.OnWidthToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.OnWidthToolStripMenuItem1.Text = "On width"
        '
        'OnHeightToolStripMenuItem1
        '
        Me.OnHeightToolStripMenuItem1.Name = "OnHeightToolStripMenuItem1"
        Me.OnHeightToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.OnHeightToolStripMenuItem1.Text = "On height"
        '
        'TaggingToolStripMenuItem
        '
        Me.TaggingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TagToolStripMenuItem, Me.FindAllImagesWithATagToolStripMenuItem})
        Me.TaggingToolStripMenuItem.Name = "TaggingToolStripMenuItem"
        Me.TaggingToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.TaggingToolStripMenuItem.Text = "Tagging"
        '
        'TagToolStripMenuItem
        '
        Me.TagToolStripMenuItem.Name = "TagToolStripMenuItem"
        Me.TagToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.TagToolStripMenuItem.Text = "New Tag"
        '
        'FindAllImagesWithATagToolStripMenuItem
        '
        Me.FindAllImagesWithATagToolStripMenuItem.Image = CType(resources.GetObject("FindAllImagesWithATagToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindAllImagesWithATagToolStripMenuItem.Name = "FindAllImagesWithATagToolStripMenuItem"
        Me.FindAllImagesWithATagToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.FindAllImagesWithATagToolStripMenuItem.Text = "Find all images with a tag"
        '
        'TimeSaveToolsToolStripMenuItem
        '
        Me.TimeSaveToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RennerexsBusinessToolsToolStripMenuItem, Me.CaptionSystemToolStripMenuItem, Me.FusionToolsToolStripMenuItem, Me.WarcraftIIIToolsToolStripMenuItem})
        Me.TimeSaveToolsToolStripMenuItem.Image = CType(resources.GetObject("TimeSaveToolsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TimeSaveToolsToolStripMenuItem.Name = "TimeSaveToolsToolStripMenuItem"
        Me.TimeSaveToolsToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.TimeSaveToolsToolStripMenuItem.Text = "Time Save tools"
        '
        'RennerexsBusinessToolsToolStripMenuItem
        '
        Me.RennerexsBusinessToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateOrbToolStripMenuItem, Me.SpecialIconToolStripMenuItem})
        Me.RennerexsBusinessToolsToolStripMenuItem.Name = "RennerexsBusinessToolsToolStripMenuItem"
        Me.RennerexsBusinessToolsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RennerexsBusinessToolsToolStripMenuItem.Text = "Rennerex's Business tools"
        '
        'CreateOrbToolStripMenuItem
        '
        Me.CreateOrbToolStripMenuItem.Name = "CreateOrbToolStripMenuItem"
        Me.CreateOrbToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.CreateOrbToolStripMenuItem.Text = "Create orb"
        '
        'SpecialIconToolStripMenuItem
        '
        Me.SpecialIconToolStripMenuItem.Name = "SpecialIconToolStripMenuItem"
        Me.SpecialIconToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SpecialIconToolStripMenuItem.Text = "Special icon"
        '
        'CaptionSystemToolStripMenuItem
        '
        Me.CaptionSystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LolcatsToolStripMenuItem})
        Me.CaptionSystemToolStripMenuItem.Name = "CaptionSystemToolStripMenuItem"
        Me.CaptionSystemToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CaptionSystemToolStripMenuItem.Text = "Caption system"
        '
        'LolcatsToolStripMenuItem
        '
        Me.LolcatsToolStripMenuItem.Name = "LolcatsToolStripMenuItem"
        Me.LolcatsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LolcatsToolStripMenuItem.Text = "Caption Obvious"
        '
        'FusionToolsToolStripMenuItem
        '
        Me.FusionToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BatchImageEditorToolStripMenuItem, Me.RenameAllImagesToolStripMenuItem, Me.TextCommandListToolStripMenuItem})
        Me.FusionToolsToolStripMenuItem.Name = "FusionToolsToolStripMenuItem"
        Me.FusionToolsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FusionToolsToolStripMenuItem.Text = "Fusion Tools"
        '
        'BatchImageEditorToolStripMenuItem
        '
        Me.BatchImageEditorToolStripMenuItem.Name = "BatchImageEditorToolStripMenuItem"
        Me.BatchImageEditorToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.BatchImageEditorToolStripMenuItem.Text = "Batch image editor"
        '
        'RenameAllImagesToolStripMenuItem
        '
        Me.RenameAllImagesToolStripMenuItem.Name = "RenameAllImagesToolStripMenuItem"
        Me.RenameAllImagesToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.RenameAllImagesToolStripMenuItem.Text = "Rename all images"
        '
        'TextCommandListToolStripMenuItem
        '
        Me.TextCommandListToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearCurrentCommandListToolStripMenuItem, Me.SaveCurrentCommandListToolStripMenuItem, Me.OpenCommandListAndRunToolStripMenuItem})
        Me.TextCommandListToolStripMenuItem.Name = "TextCommandListToolStripMenuItem"
        Me.TextCommandListToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TextCommandListToolStripMenuItem.Text = "Text command list"
        '
        'ClearCurrentCommandListToolStripMenuItem
        '
        Me.ClearCurrentCommandListToolStripMenuItem.Name = "ClearCurrentCommandListToolStripMenuItem"
        Me.ClearCurrentCommandListToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ClearCurrentCommandListToolStripMenuItem.Text = "Clear current command list"
        '
        'SaveCurrentCommandListToolStripMenuItem
        '
        Me.SaveCurrentCommandListToolStripMenuItem.Name = "SaveCurrentCommandListToolStripMenuItem"
        Me.SaveCurrentCommandListToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SaveCurrentCommandListToolStripMenuItem.Text = "Save current command list"
        '
        'OpenCommandListAndRunToolStripMenuItem
        '
        Me.OpenCommandListAndRunToolStripMenuItem.Name = "OpenCommandListAndRunToolStripMenuItem"
        Me.OpenCommandListAndRunToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.OpenCommandListAndRunToolStripMenuItem.Text = "Open command list and run"
        '
        'WarcraftIIIToolsToolStripMenuItem
        '
        Me.WarcraftIIIToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateBTNToolStripMenuItem, Me.CreateDISBTNToolStripMenuItem, Me.CreateATCBTNToolStripMenuItem})
        Me.WarcraftIIIToolsToolStripMenuItem.Name = "WarcraftIIIToolsToolStripMenuItem"
        Me.WarcraftIIIToolsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.WarcraftIIIToolsToolStripMenuItem.Text = "Warcraft III tools"
        '
        'CreateBTNToolStripMenuItem
        '
        Me.CreateBTNToolStripMenuItem.Name = "CreateBTNToolStripMenuItem"
        Me.CreateBTNToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CreateBTNToolStripMenuItem.Text = "Create BTN"
        '
        'CreateDISBTNToolStripMenuItem
        '
        Me.CreateDISBTNToolStripMenuItem.Name = "CreateDISBTNToolStripMenuItem"
        Me.CreateDISBTNToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CreateDISBTNToolStripMenuItem.Text = "Create DISBTN"
        '
        'CreateATCBTNToolStripMenuItem
        '
        Me.CreateATCBTNToolStripMenuItem.Name = "CreateATCBTNToolStripMenuItem"
        Me.CreateATCBTNToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CreateATCBTNToolStripMenuItem.Text = "Create ATCBTN"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(199, 6)
        '
        'CommandsToolStripMenuItem
        '
        Me.CommandsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawLineToolStripMenuItem, Me.DrawCurveToolStripMenuItem})
        Me.CommandsToolStripMenuItem.Name = "CommandsToolStripMenuItem"
        Me.CommandsToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.CommandsToolStripMenuItem.Text = "Commands"
        '
        'DrawLineToolStripMenuItem
        '
        Me.DrawLineToolStripMenuItem.Name = "DrawLineToolStripMenuItem"
        Me.DrawLineToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DrawLineToolStripMenuItem.Text = "Draw line"
        '
        'DrawCurveToolStripMenuItem
        '
        Me.DrawCurveToolStripMenuItem.Name = "DrawCurveToolStripMenuItem"
        Me.DrawCurveToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DrawCurveToolStripMenuItem.Text = "Draw curve"
        '
        'MacroEditorToolStripMenuItem
        '
        Me.MacroEditorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMelriDexToolStripMenuItem, Me.TestScriptToolStripMenuItem, Me.ToolStripSeparator40, Me.DebugToolStripMenuItem, Me.ToolStripSeparator71, Me.NewMSIInterfaceToolStripMenuItem, Me.EditCurrentMacrosToolStripMenuItem})
        Me.MacroEditorToolStripMenuItem.Image = CType(resources.GetObject("MacroEditorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MacroEditorToolStripMenuItem.Name = "MacroEditorToolStripMenuItem"
        Me.MacroEditorToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.MacroEditorToolStripMenuItem.Text = "Macro Editor"
        '
        'ImportMelriDexToolStripMenuItem
        '
        Me.ImportMelriDexToolStripMenuItem.Image = CType(resources.GetObject("ImportMelriDexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportMelriDexToolStripMenuItem.Name = "ImportMelriDexToolStripMenuItem"
        Me.ImportMelriDexToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.ImportMelriDexToolStripMenuItem.Text = "Import MelriDex Manipulation script file"
        '
        'TestScriptToolStripMenuItem
        '
        Me.TestScriptToolStripMenuItem.Image = CType(resources.GetObject("TestScriptToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TestScriptToolStripMenuItem.Name = "TestScriptToolStripMenuItem"
        Me.TestScriptToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TestScriptToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.TestScriptToolStripMenuItem.Text = "Test script"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(309, 6)
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.Image = CType(resources.GetObject("DebugToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.DebugToolStripMenuItem.Text = "&Debug"
        '
        'ToolStripSeparator71
        '
        Me.ToolStripSeparator71.Name = "ToolStripSeparator71"
        Me.ToolStripSeparator71.Size = New System.Drawing.Size(309, 6)
        '
        'NewMSIInterfaceToolStripMenuItem
        '
        Me.NewMSIInterfaceToolStripMenuItem.Image = CType(resources.GetObject("NewMSIInterfaceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewMSIInterfaceToolStripMenuItem.Name = "NewMSIInterfaceToolStripMenuItem"
        Me.NewMSIInterfaceToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.NewMSIInterfaceToolStripMenuItem.Text = "New Macro Scripting Interface Language line"
        '
        'EditCurrentMacrosToolStripMenuItem
        '
        Me.EditCurrentMacrosToolStripMenuItem.Image = CType(resources.GetObject("EditCurrentMacrosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditCurrentMacrosToolStripMenuItem.Name = "EditCurrentMacrosToolStripMenuItem"
        Me.EditCurrentMacrosToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.EditCurrentMacrosToolStripMenuItem.Text = "Edit Macro Scripting Interface Language lines"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(199, 6)
        '
        'OpenWithVUEBBToolStripMenuItem
        '
        Me.OpenWithVUEBBToolStripMenuItem.Image = CType(resources.GetObject("OpenWithVUEBBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenWithVUEBBToolStripMenuItem.Name = "OpenWithVUEBBToolStripMenuItem"
        Me.OpenWithVUEBBToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OpenWithVUEBBToolStripMenuItem.Text = "Open with VUEBB"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(199, 6)
        '
        'ThemeCreatorToolStripMenuItem
        '
        Me.ThemeCreatorToolStripMenuItem.Name = "ThemeCreatorToolStripMenuItem"
        Me.ThemeCreatorToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ThemeCreatorToolStripMenuItem.Text = "Theme Creator"
        '
        'DrawingToolStripMenuItem
        '
        Me.DrawingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CircuitDrawingsToolStripMenuItem, Me.FloorPlanToolStripMenuItem, Me.ToolStripSeparator4, Me.FillSelectionToolStripMenuItem, Me.RGBToolStripMenuItem, Me.ToolStripSeparator23, Me.CaptionAndFrameToolStripMenuItem, Me.WatermarkToolStripMenuItem})
        Me.DrawingToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DrawingToolStripMenuItem.Name = "DrawingToolStripMenuItem"
        Me.DrawingToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.DrawingToolStripMenuItem.Text = "&Drawing"
        '
        'CircuitDrawingsToolStripMenuItem
        '
        Me.CircuitDrawingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HorizontalConnectionToolStripMenuItem, Me.VerticalConnectionsToolStripMenuItem, Me.ToolStripSeparator24, Me.ACSupplyToolStripMenuItem, Me.AmmeterToolStripMenuItem, Me.BatteryToolStripMenuItem, Me.CapacitorToolStripMenuItem, Me.CellToolStripMenuItem, Me.DiodeToolStripMenuItem, Me.FuseToolStripMenuItem, Me.LampToolStripMenuItem, Me.MotorToolStripMenuItem, Me.ResistorToolStripMenuItem, Me.SwitchToolStripMenuItem, Me.ThermistorToolStripMenuItem, Me.TransistorToolStripMenuItem, Me.VariableResistorToolStripMenuItem, Me.VoltmeterToolStripMenuItem})
        Me.CircuitDrawingsToolStripMenuItem.Name = "CircuitDrawingsToolStripMenuItem"
        Me.CircuitDrawingsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CircuitDrawingsToolStripMenuItem.Text = "Circuit Drawings"
        '
        'HorizontalConnectionToolStripMenuItem
        '
        Me.HorizontalConnectionToolStripMenuItem.Name = "HorizontalConnectionToolStripMenuItem"
        Me.HorizontalConnectionToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.HorizontalConnectionToolStripMenuItem.Text = "Horizontal connection"
        '
        'VerticalConnectionsToolStripMenuItem
        '
        Me.VerticalConnectionsToolStripMenuItem.Name = "VerticalConnectionsToolStripMenuItem"
        Me.VerticalConnectionsToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VerticalConnectionsToolStripMenuItem.Text = "Vertical connection"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(189, 6)
        '
        'ACSupplyToolStripMenuItem
        '
        Me.ACSupplyToolStripMenuItem.Name = "ACSupplyToolStripMenuItem"
        Me.ACSupplyToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ACSupplyToolStripMenuItem.Text = "AC Supply"
        '
        'AmmeterToolStripMenuItem
        '
        Me.AmmeterToolStripMenuItem.Name = "AmmeterToolStripMenuItem"
        Me.AmmeterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.AmmeterToolStripMenuItem.Text = "Ammeter"
        '
        'BatteryToolStripMenuItem
        '
        Me.BatteryToolStripMenuItem.Name = "BatteryToolStripMenuItem"
        Me.BatteryToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.BatteryToolStripMenuItem.Text = "Battery"
        '
        'CapacitorToolStripMenuItem
        '
        Me.CapacitorToolStripMenuItem.Name = "CapacitorToolStripMenuItem"
        Me.CapacitorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CapacitorToolStripMenuItem.Text = "Capacitor"
        '
        'CellToolStripMenuItem
        '
        Me.CellToolStripMenuItem.Name = "CellToolStripMenuItem"
        Me.CellToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CellToolStripMenuItem.Text = "Cell"
        '
        'DiodeToolStripMenuItem
        '
        Me.DiodeToolStripMenuItem.Name = "DiodeToolStripMenuItem"
        Me.DiodeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.DiodeToolStripMenuItem.Text = "Diode"
        '
        'FuseToolStripMenuItem
        '
        Me.FuseToolStripMenuItem.Name = "FuseToolStripMenuItem"
        Me.FuseToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.FuseToolStripMenuItem.Text = "Fuse"
        '
        'LampToolStripMenuItem
        '
        Me.LampToolStripMenuItem.Name = "LampToolStripMenuItem"
        Me.LampToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.LampToolStripMenuItem.Text = "Lamp"
        '
        'MotorToolStripMenuItem
        '
        Me.MotorToolStripMenuItem.Name = "MotorToolStripMenuItem"
        Me.MotorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.MotorToolStripMenuItem.Text = "Motor"
        '
        'ResistorToolStripMenuItem
        '
        Me.ResistorToolStripMenuItem.Name = "ResistorToolStripMenuItem"
        Me.ResistorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ResistorToolStripMenuItem.Text = "Resistor"
        '
        'SwitchToolStripMenuItem
        '
        Me.SwitchToolStripMenuItem.Name = "SwitchToolStripMenuItem"
        Me.SwitchToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SwitchToolStripMenuItem.Text = "Switch"
        '
        'ThermistorToolStripMenuItem
        '
        Me.ThermistorToolStripMenuItem.Name = "ThermistorToolStripMenuItem"
        Me.ThermistorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ThermistorToolStripMenuItem.Text = "Thermistor"
        '
        'TransistorToolStripMenuItem
        '
        Me.TransistorToolStripMenuItem.Name = "TransistorToolStripMenuItem"
        Me.TransistorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.TransistorToolStripMenuItem.Text = "Transistor"
        '
        'VariableResistorToolStripMenuItem
        '
        Me.VariableResistorToolStripMenuItem.Name = "VariableResistorToolStripMenuItem"
        Me.VariableResistorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VariableResistorToolStripMenuItem.Text = "Variable resistor"
        '
        'VoltmeterToolStripMenuItem
        '
        Me.VoltmeterToolStripMenuItem.Name = "VoltmeterToolStripMenuItem"
        Me.VoltmeterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VoltmeterToolStripMenuItem.Text = "Voltmeter"
        '
        'FloorPlanToolStripMenuItem
        '
        Me.FloorPlanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HorizontalWallToolStripMenuItem, Me.VerticalWallToolStripMenuItem, Me.ToolStripSeparator33, Me.StairCaseToolStripMenuItem})
        Me.FloorPlanToolStripMenuItem.Name = "FloorPlanToolStripMenuItem"
        Me.FloorPlanToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.FloorPlanToolStripMenuItem.Text = "Floor plan"
        '
        'HorizontalWallToolStripMenuItem
        '
        Me.HorizontalWallToolStripMenuItem.Name = "HorizontalWallToolStripMenuItem"
        Me.HorizontalWallToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.HorizontalWallToolStripMenuItem.Text = "Horizontal wall"
        '
        'VerticalWallToolStripMenuItem
        '
        Me.VerticalWallToolStripMenuItem.Name = "VerticalWallToolStripMenuItem"
        Me.VerticalWallToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.VerticalWallToolStripMenuItem.Text = "Vertical wall"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(150, 6)
        '
        'StairCaseToolStripMenuItem
        '
        Me.StairCaseToolStripMenuItem.Name = "StairCaseToolStripMenuItem"
        Me.StairCaseToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.StairCaseToolStripMenuItem.Text = "Stair case"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(170, 6)
        '
        'FillSelectionToolStripMenuItem
        '
        Me.FillSelectionToolStripMenuItem.Image = CType(resources.GetObject("FillSelectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FillSelectionToolStripMenuItem.Name = "FillSelectionToolStripMenuItem"
        Me.FillSelectionToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.FillSelectionToolStripMenuItem.Text = "Fill selection"
        Me.FillSelectionToolStripMenuItem.Visible = False
        '
        'RGBToolStripMenuItem
        '
        Me.RGBToolStripMenuItem.Image = CType(resources.GetObject("RGBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RGBToolStripMenuItem.Name = "RGBToolStripMenuItem"
        Me.RGBToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RGBToolStripMenuItem.Text = "RGB+"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(170, 6)
        '
        'CaptionAndFrameToolStripMenuItem
        '
        Me.CaptionAndFrameToolStripMenuItem.Image = CType(resources.GetObject("CaptionAndFrameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CaptionAndFrameToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CaptionAndFrameToolStripMenuItem.Name = "CaptionAndFrameToolStripMenuItem"
        Me.CaptionAndFrameToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CaptionAndFrameToolStripMenuItem.Text = "Caption and frame"
        '
        'WatermarkToolStripMenuItem
        '
        Me.WatermarkToolStripMenuItem.Image = CType(resources.GetObject("WatermarkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WatermarkToolStripMenuItem.Name = "WatermarkToolStripMenuItem"
        Me.WatermarkToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.WatermarkToolStripMenuItem.Text = "Watermark"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearOriginalFormatToolStripMenuItem, Me.RevertToOriginalFormatToolStripMenuItem, Me.StoreOriginalFormatToolStripMenuItem, Me.ToolStripSeparator13, Me.ResizeImageToolStripMenuItem, Me.ResizeImageWithMouseToolStripMenuItem, Me.ToolStripSeparator25, Me.RotateToolStripMenuItem, Me.ToolStripSeparator10, Me.CreateLayerCakeToolStripMenuItem, Me.MergeMultipleImagesToolStripMenuItem})
        Me.ImageToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ImageToolStripMenuItem.Text = "&Image"
        '
        'ClearOriginalFormatToolStripMenuItem
        '
        Me.ClearOriginalFormatToolStripMenuItem.Image = CType(resources.GetObject("ClearOriginalFormatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearOriginalFormatToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ClearOriginalFormatToolStripMenuItem.Name = "ClearOriginalFormatToolStripMenuItem"
        Me.ClearOriginalFormatToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ClearOriginalFormatToolStripMenuItem.Text = "Clear cached image"
        '
        'RevertToOriginalFormatToolStripMenuItem
        '
        Me.RevertToOriginalFormatToolStripMenuItem.Image = CType(resources.GetObject("RevertToOriginalFormatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RevertToOriginalFormatToolStripMenuItem.Name = "RevertToOriginalFormatToolStripMenuItem"
        Me.RevertToOriginalFormatToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RevertToOriginalFormatToolStripMenuItem.Text = "Revert to cached image"
        '
        'StoreOriginalFormatToolStripMenuItem
        '
        Me.StoreOriginalFormatToolStripMenuItem.Image = CType(resources.GetObject("StoreOriginalFormatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StoreOriginalFormatToolStripMenuItem.Name = "StoreOriginalFormatToolStripMenuItem"
        Me.StoreOriginalFormatToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.StoreOriginalFormatToolStripMenuItem.Text = "Cache image"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(204, 6)
        '
        'ResizeImageToolStripMenuItem
        '
        Me.ResizeImageToolStripMenuItem.Image = CType(resources.GetObject("ResizeImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ResizeImageToolStripMenuItem.Name = "ResizeImageToolStripMenuItem"
        Me.ResizeImageToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ResizeImageToolStripMenuItem.Text = "Resize image by value"
        '
        'ResizeImageWithMouseToolStripMenuItem
        '
        Me.ResizeImageWithMouseToolStripMenuItem.Image = CType(resources.GetObject("ResizeImageWithMouseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ResizeImageWithMouseToolStripMenuItem.Name = "ResizeImageWithMouseToolStripMenuItem"
        Me.ResizeImageWithMouseToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ResizeImageWithMouseToolStripMenuItem.Text = "Resize image with mouse"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(204, 6)
        '
        'RotateToolStripMenuItem
        '
        Me.RotateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Left90ToolStripMenuItem, Me.Right90ToolStripMenuItem, Me.ToolStripSeparator19, Me.FlipHorizontallyToolStripMenuItem, Me.FlipVerticallyToolStripMenuItem})
        Me.RotateToolStripMenuItem.Image = CType(resources.GetObject("RotateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RotateToolStripMenuItem.Name = "RotateToolStripMenuItem"
        Me.RotateToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RotateToolStripMenuItem.Text = "Rotate"
        '
        'Left90ToolStripMenuItem
        '
        Me.Left90ToolStripMenuItem.Image = CType(resources.GetObject("Left90ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Left90ToolStripMenuItem.Name = "Left90ToolStripMenuItem"
        Me.Left90ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.Left90ToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.Left90ToolStripMenuItem.Text = "Left Only 90"
        '
        'Right90ToolStripMenuItem
        '
        Me.Right90ToolStripMenuItem.Image = CType(resources.GetObject("Right90ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Right90ToolStripMenuItem.Name = "Right90ToolStripMenuItem"
        Me.Right90ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.Right90ToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.Right90ToolStripMenuItem.Text = "Right Only 90"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(236, 6)
        '
        'FlipHorizontallyToolStripMenuItem
        '
        Me.FlipHorizontallyToolStripMenuItem.Image = CType(resources.GetObject("FlipHorizontallyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FlipHorizontallyToolStripMenuItem.Name = "FlipHorizontallyToolStripMenuItem"
        Me.FlipHorizontallyToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.FlipHorizontallyToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.FlipHorizontallyToolStripMenuItem.Text = "Flip horizontally"
        '
        'FlipVerticallyToolStripMenuItem
        '
        Me.FlipVerticallyToolStripMenuItem.Image = CType(resources.GetObject("FlipVerticallyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FlipVerticallyToolStripMenuItem.Name = "FlipVerticallyToolStripMenuItem"
        Me.FlipVerticallyToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.FlipVerticallyToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.FlipVerticallyToolStripMenuItem.Text = "Flip vertically"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(204, 6)
        '
        'CreateLayerCakeToolStripMenuItem
        '
        Me.CreateLayerCakeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LayerOctagonToolStripMenuItem, Me.LayerSquareToolStripMenuItem})
        Me.CreateLayerCakeToolStripMenuItem.Image = CType(resources.GetObject("CreateLayerCakeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateLayerCakeToolStripMenuItem.Name = "CreateLayerCakeToolStripMenuItem"
        Me.CreateLayerCakeToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.CreateLayerCakeToolStripMenuItem.Text = "Create layer cake"
        '
        'LayerOctagonToolStripMenuItem
        '
        Me.LayerOctagonToolStripMenuItem.Name = "LayerOctagonToolStripMenuItem"
        Me.LayerOctagonToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LayerOctagonToolStripMenuItem.Text = "Layer Octagon"
        '
        'LayerSquareToolStripMenuItem
        '
        Me.LayerSquareToolStripMenuItem.Name = "LayerSquareToolStripMenuItem"
        Me.LayerSquareToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.LayerSquareToolStripMenuItem.Text = "Layer Square"
        '
        'MergeMultipleImagesToolStripMenuItem
        '
        Me.MergeMultipleImagesToolStripMenuItem.Image = CType(resources.GetObject("MergeMultipleImagesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MergeMultipleImagesToolStripMenuItem.Name = "MergeMultipleImagesToolStripMenuItem"
        Me.MergeMultipleImagesToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.MergeMultipleImagesToolStripMenuItem.Text = "Merge images"
        '
        'EffectsToolStripMenuItem
        '
        Me.EffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColouringToolStripMenuItem, Me.EffectsToolStripMenuItem1, Me.FrameToolStripMenuItem, Me.IWantItThereToolStripMenuItem, Me.ReflectionToolStripMenuItem, Me.ShapeItToolStripMenuItem, Me.ShineToolStripMenuItem, Me.SplitPersonalityToolStripMenuItem})
        Me.EffectsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.EffectsToolStripMenuItem.Name = "EffectsToolStripMenuItem"
        Me.EffectsToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.EffectsToolStripMenuItem.Text = "Effe&cts"
        '
        'ColouringToolStripMenuItem
        '
        Me.ColouringToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CartoonEffectsToolStripMenuItem, Me.GrayscaleEffectsToolStripMenuItem, Me.InversionEffectsToolStripMenuItem, Me.IrradianceEffectsToolStripMenuItem, Me.SepiaEffectsToolStripMenuItem, Me.WashoutEffectsToolStripMenuItem, Me.WhiteBlackEmboseEffectsToolStripMenuItem})
        Me.ColouringToolStripMenuItem.Image = CType(resources.GetObject("ColouringToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ColouringToolStripMenuItem.Name = "ColouringToolStripMenuItem"
        Me.ColouringToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ColouringToolStripMenuItem.Text = "Colouring"
        '
        'CartoonEffectsToolStripMenuItem
        '
        Me.CartoonEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CartooniseImageToolStripMenuItem, Me.CartooniseCertainColoursToolStripMenuItem, Me.CartooniseSkippingColoursToolStripMenuItem})
        Me.CartoonEffectsToolStripMenuItem.Name = "CartoonEffectsToolStripMenuItem"
        Me.CartoonEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CartoonEffectsToolStripMenuItem.Text = "Cartoon effects"
        '
        'CartooniseImageToolStripMenuItem
        '
        Me.CartooniseImageToolStripMenuItem.Name = "CartooniseImageToolStripMenuItem"
        Me.CartooniseImageToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CartooniseImageToolStripMenuItem.Tag = "CartoonAll"
        Me.CartooniseImageToolStripMenuItem.Text = "Cartoonise image"
        '
        'CartooniseCertainColoursToolStripMenuItem
        '
        Me.CartooniseCertainColoursToolStripMenuItem.Name = "CartooniseCertainColoursToolStripMenuItem"
        Me.CartooniseCertainColoursToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CartooniseCertainColoursToolStripMenuItem.Tag = "CartoonCertainColours"
        Me.CartooniseCertainColoursToolStripMenuItem.Text = "Cartoonise certain colours"
        '
        'CartooniseSkippingColoursToolStripMenuItem
        '
        Me.CartooniseSkippingColoursToolStripMenuItem.Name = "CartooniseSkippingColoursToolStripMenuItem"
        Me.CartooniseSkippingColoursToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CartooniseSkippingColoursToolStripMenuItem.Tag = "CartoonSkippingColours"
        Me.CartooniseSkippingColoursToolStripMenuItem.Text = "Cartoonise skipping colours"
        '
        'GrayscaleEffectsToolStripMenuItem
        '
        Me.GrayscaleEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MakeImageGrayscaleToolStripMenuItem, Me.MakeCertainColoursGrayscaleToolStripMenuItem, Me.MakeGrayscaleSkippingColoursToolStripMenuItem})
        Me.GrayscaleEffectsToolStripMenuItem.Name = "GrayscaleEffectsToolStripMenuItem"
        Me.GrayscaleEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.GrayscaleEffectsToolStripMenuItem.Text = "Grayscale effects"
        '
        'MakeImageGrayscaleToolStripMenuItem
        '
        Me.MakeImageGrayscaleToolStripMenuItem.Name = "MakeImageGrayscaleToolStripMenuItem"
        Me.MakeImageGrayscaleToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.MakeImageGrayscaleToolStripMenuItem.Tag = "GrayscaleAll"
        Me.MakeImageGrayscaleToolStripMenuItem.Text = "Make image grayscale"
        '
        'MakeCertainColoursGrayscaleToolStripMenuItem
        '
        Me.MakeCertainColoursGrayscaleToolStripMenuItem.Name = "MakeCertainColoursGrayscaleToolStripMenuItem"
        Me.MakeCertainColoursGrayscaleToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.MakeCertainColoursGrayscaleToolStripMenuItem.Tag = "GrayscaleCertainColours"
        Me.MakeCertainColoursGrayscaleToolStripMenuItem.Text = "Make certain colours grayscale"
        '
        'MakeGrayscaleSkippingColoursToolStripMenuItem
        '
        Me.MakeGrayscaleSkippingColoursToolStripMenuItem.Name = "MakeGrayscaleSkippingColoursToolStripMenuItem"
        Me.MakeGrayscaleSkippingColoursToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.MakeGrayscaleSkippingColoursToolStripMenuItem.Tag = "GrayscaleSkippingColours"
        Me.MakeGrayscaleSkippingColoursToolStripMenuItem.Text = "Make grayscale skipping colours"
        '
        'InversionEffectsToolStripMenuItem
        '
        Me.InversionEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvertColouringToolStripMenuItem, Me.InvertCertainColoursToolStripMenuItem, Me.InvertColouringSkippingColoursToolStripMenuItem})
        Me.InversionEffectsToolStripMenuItem.Name = "InversionEffectsToolStripMenuItem"
        Me.InversionEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.InversionEffectsToolStripMenuItem.Text = "Inversion effects"
        '
        'InvertColouringToolStripMenuItem
        '
        Me.InvertColouringToolStripMenuItem.Name = "InvertColouringToolStripMenuItem"
        Me.InvertColouringToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InvertColouringToolStripMenuItem.Text = "Invert colouring"
        '
        'InvertCertainColoursToolStripMenuItem
        '
        Me.InvertCertainColoursToolStripMenuItem.Name = "InvertCertainColoursToolStripMenuItem"
        Me.InvertCertainColoursToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InvertCertainColoursToolStripMenuItem.Text = "Invert certain colours"
        '
        'InvertColouringSkippingColoursToolStripMenuItem
        '
        Me.InvertColouringSkippingColoursToolStripMenuItem.Name = "InvertColouringSkippingColoursToolStripMenuItem"
        Me.InvertColouringSkippingColoursToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InvertColouringSkippingColoursToolStripMenuItem.Text = "Invert colouring skipping colours"
        '
        'IrradianceEffectsToolStripMenuItem
        '
        Me.IrradianceEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RGBIrradianceEffectsToolStripMenuItem, Me.CYMIrradianceEffectsToolStripMenuItem, Me.ToolStripSeparator6, Me.RGBCompilationToolStripMenuItem, Me.CYMCompilationToolStripMenuItem})
        Me.IrradianceEffectsToolStripMenuItem.Name = "IrradianceEffectsToolStripMenuItem"
        Me.IrradianceEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.IrradianceEffectsToolStripMenuItem.Text = "Irradiance effects"
        '
        'RGBIrradianceEffectsToolStripMenuItem
        '
        Me.RGBIrradianceEffectsToolStripMenuItem.Name = "RGBIrradianceEffectsToolStripMenuItem"
        Me.RGBIrradianceEffectsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.RGBIrradianceEffectsToolStripMenuItem.Text = "RGB irradiance effect"
        '
        'CYMIrradianceEffectsToolStripMenuItem
        '
        Me.CYMIrradianceEffectsToolStripMenuItem.Name = "CYMIrradianceEffectsToolStripMenuItem"
        Me.CYMIrradianceEffectsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CYMIrradianceEffectsToolStripMenuItem.Text = "CYM irradiance effect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(185, 6)
        '
        'RGBCompilationToolStripMenuItem
        '
        Me.RGBCompilationToolStripMenuItem.Name = "RGBCompilationToolStripMenuItem"
        Me.RGBCompilationToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.RGBCompilationToolStripMenuItem.Text = "RGB compilation"
        '
        'CYMCompilationToolStripMenuItem
        '
        Me.CYMCompilationToolStripMenuItem.Name = "CYMCompilationToolStripMenuItem"
        Me.CYMCompilationToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.CYMCompilationToolStripMenuItem.Text = "CYM compilation"
        '
        'SepiaEffectsToolStripMenuItem
        '
        Me.SepiaEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MakeImageSepiaToolStripMenuItem, Me.MakeCertainColourSepiaToolStripMenuItem, Me.MakeSepiaSkippingColoursToolStripMenuItem})
        Me.SepiaEffectsToolStripMenuItem.Name = "SepiaEffectsToolStripMenuItem"
        Me.SepiaEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SepiaEffectsToolStripMenuItem.Text = "Sepia effects"
        '
        'MakeImageSepiaToolStripMenuItem
        '
        Me.MakeImageSepiaToolStripMenuItem.Name = "MakeImageSepiaToolStripMenuItem"
        Me.MakeImageSepiaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.MakeImageSepiaToolStripMenuItem.Text = "Make image sepia"
        '
        'MakeCertainColourSepiaToolStripMenuItem
        '
        Me.MakeCertainColourSepiaToolStripMenuItem.Name = "MakeCertainColourSepiaToolStripMenuItem"
        Me.MakeCertainColourSepiaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.MakeCertainColourSepiaToolStripMenuItem.Text = "Make certain colours sepia"
        '
        'MakeSepiaSkippingColoursToolStripMenuItem
        '
        Me.MakeSepiaSkippingColoursToolStripMenuItem.Name = "MakeSepiaSkippingColoursToolStripMenuItem"
        Me.MakeSepiaSkippingColoursToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.MakeSepiaSkippingColoursToolStripMenuItem.Text = "Make sepia skipping colours"
        '
        'WashoutEffectsToolStripMenuItem
        '
        Me.WashoutEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WashoutImageToolStripMenuItem, Me.WashoutCertainColoursToolStripMenuItem, Me.WashoutImageSkippingCertainColoursToolStripMenuItem})
        Me.WashoutEffectsToolStripMenuItem.Name = "WashoutEffectsToolStripMenuItem"
        Me.WashoutEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.WashoutEffectsToolStripMenuItem.Text = "Washout effects"
        '
        'WashoutImageToolStripMenuItem
        '
        Me.WashoutImageToolStripMenuItem.Name = "WashoutImageToolStripMenuItem"
        Me.WashoutImageToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.WashoutImageToolStripMenuItem.Text = "Washout image"
        '
        'WashoutCertainColoursToolStripMenuItem
        '
        Me.WashoutCertainColoursToolStripMenuItem.Name = "WashoutCertainColoursToolStripMenuItem"
        Me.WashoutCertainColoursToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.WashoutCertainColoursToolStripMenuItem.Text = "Washout certain colours"
        '
        'WashoutImageSkippingCertainColoursToolStripMenuItem
        '
        Me.WashoutImageSkippingCertainColoursToolStripMenuItem.Name = "WashoutImageSkippingCertainColoursToolStripMenuItem"
        Me.WashoutImageSkippingCertainColoursToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.WashoutImageSkippingCertainColoursToolStripMenuItem.Text = "Washout image skipping certain colours"
        '
        'WhiteBlackEmboseEffectsToolStripMenuItem
        '
        Me.WhiteBlackEmboseEffectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MakeImageWhiteBlackToolStripMenuItem, Me.MakeCertainColoursWhiteBlackToolStripMenuItem, Me.MakeWhiteBlackSkippingCertainColoursToolStripMenuItem})
        Me.WhiteBlackEmboseEffectsToolStripMenuItem.Name = "WhiteBlackEmboseEffectsToolStripMenuItem"
        Me.WhiteBlackEmboseEffectsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.WhiteBlackEmboseEffectsToolStripMenuItem.Text = "White-Black Embose effects"
        '
        'MakeImageWhiteBlackToolStripMenuItem
        '
        Me.MakeImageWhiteBlackToolStripMenuItem.Name = "MakeImageWhiteBlackToolStripMenuItem"
        Me.MakeImageWhiteBlackToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.MakeImageWhiteBlackToolStripMenuItem.Text = "Make image White-Black"
        '
        'MakeCertainColoursWhiteBlackToolStripMenuItem
        '
        Me.MakeCertainColoursWhiteBlackToolStripMenuItem.Name = "MakeCertainColoursWhiteBlackToolStripMenuItem"
        Me.MakeCertainColoursWhiteBlackToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.MakeCertainColoursWhiteBlackToolStripMenuItem.Text = "Make certain colours White-Black"
        '
        'MakeWhiteBlackSkippingCertainColoursToolStripMenuItem
        '
        Me.MakeWhiteBlackSkippingCertainColoursToolStripMenuItem.Name = "MakeWhiteBlackSkippingCertainColoursToolStripMenuItem"
        Me.MakeWhiteBlackSkippingCertainColoursToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.MakeWhiteBlackSkippingCertainColoursToolStripMenuItem.Text = "Make White-Black skipping certain colours"
        '
        'EffectsToolStripMenuItem1
        '
        Me.EffectsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlurToolStripMenuItem, Me.ClipBottomToolStripMenuItem, Me.SkewImageToolStripMenuItem, Me.SoftenEdgesToolStripMenuItem, Me.RoundCornersToolStripMenuItem})
        Me.EffectsToolStripMenuItem1.Image = CType(resources.GetObject("EffectsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EffectsToolStripMenuItem1.Name = "EffectsToolStripMenuItem1"
        Me.EffectsToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.EffectsToolStripMenuItem1.Text = "Effects"
        '
        'BlurToolStripMenuItem
        '
        Me.BlurToolStripMenuItem.Name = "BlurToolStripMenuItem"
        Me.BlurToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.BlurToolStripMenuItem.Text = "Blur"
        '
        'ClipBottomToolStripMenuItem
        '
        Me.ClipBottomToolStripMenuItem.Name = "ClipBottomToolStripMenuItem"
        Me.ClipBottomToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ClipBottomToolStripMenuItem.Text = "Clip bottom"
        '
        'SkewImageToolStripMenuItem
        '
        Me.SkewImageToolStripMenuItem.Name = "SkewImageToolStripMenuItem"
        Me.SkewImageToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SkewImageToolStripMenuItem.Text = "Skew image"
        '
        'SoftenEdgesToolStripMenuItem
        '
        Me.SoftenEdgesToolStripMenuItem.Name = "SoftenEdgesToolStripMenuItem"
        Me.SoftenEdgesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SoftenEdgesToolStripMenuItem.Text = "Soften edges"
        '
        'RoundCornersToolStripMenuItem
        '
        Me.RoundCornersToolStripMenuItem.Name = "RoundCornersToolStripMenuItem"
        Me.RoundCornersToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RoundCornersToolStripMenuItem.Text = "Round corners"
        '
        'FrameToolStripMenuItem
        '
        Me.FrameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CirculateToolStripMenuItem, Me.CirculateWithFrameToolStripMenuItem, Me.GlowToolStripMenuItem, Me.GradientFrameToolStripMenuItem})
        Me.FrameToolStripMenuItem.Image = CType(resources.GetObject("FrameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FrameToolStripMenuItem.Name = "FrameToolStripMenuItem"
        Me.FrameToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.FrameToolStripMenuItem.Text = "Frame"
        '
        'CirculateToolStripMenuItem
        '
        Me.CirculateToolStripMenuItem.Name = "CirculateToolStripMenuItem"
        Me.CirculateToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.CirculateToolStripMenuItem.Text = "Circulate"
        '
        'CirculateWithFrameToolStripMenuItem
        '
        Me.CirculateWithFrameToolStripMenuItem.Name = "CirculateWithFrameToolStripMenuItem"
        Me.CirculateWithFrameToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.CirculateWithFrameToolStripMenuItem.Text = "Circulate with frame"
        '
        'GlowToolStripMenuItem
        '
        Me.GlowToolStripMenuItem.Name = "GlowToolStripMenuItem"
        Me.GlowToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.GlowToolStripMenuItem.Text = "Glow"
        '
        'GradientFrameToolStripMenuItem
        '
        Me.GradientFrameToolStripMenuItem.Name = "GradientFrameToolStripMenuItem"
        Me.GradientFrameToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.GradientFrameToolStripMenuItem.Text = "Gradient frame"
        '
        'IWantItThereToolStripMenuItem
        '
        Me.IWantItThereToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlphaModeToolStripMenuItem, Me.ColourModeToolStripMenuItem, Me.GradientModeToolStripMenuItem, Me.ImageModeToolStripMenuItem, Me.TransparentModeToolStripMenuItem, Me.SpecialModeToolStripMenuItem})
        Me.IWantItThereToolStripMenuItem.Image = CType(resources.GetObject("IWantItThereToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IWantItThereToolStripMenuItem.Name = "IWantItThereToolStripMenuItem"
        Me.IWantItThereToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.IWantItThereToolStripMenuItem.Text = "I Want It There!™"
        '
        'AlphaModeToolStripMenuItem
        '
        Me.AlphaModeToolStripMenuItem.Name = "AlphaModeToolStripMenuItem"
        Me.AlphaModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AlphaModeToolStripMenuItem.Text = "Alpha mode"
        '
        'ColourModeToolStripMenuItem
        '
        Me.ColourModeToolStripMenuItem.Name = "ColourModeToolStripMenuItem"
        Me.ColourModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ColourModeToolStripMenuItem.Text = "Colour mode"
        '
        'GradientModeToolStripMenuItem
        '
        Me.GradientModeToolStripMenuItem.Name = "GradientModeToolStripMenuItem"
        Me.GradientModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.GradientModeToolStripMenuItem.Text = "Gradient mode"
        '
        'ImageModeToolStripMenuItem
        '
        Me.ImageModeToolStripMenuItem.Name = "ImageModeToolStripMenuItem"
        Me.ImageModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ImageModeToolStripMenuItem.Text = "Image mode"
        '
        'TransparentModeToolStripMenuItem
        '
        Me.TransparentModeToolStripMenuItem.Name = "TransparentModeToolStripMenuItem"
        Me.TransparentModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TransparentModeToolStripMenuItem.Text = "Transparent mode"
        '
        'SpecialModeToolStripMenuItem
        '
        Me.SpecialModeToolStripMenuItem.Name = "SpecialModeToolStripMenuItem"
        Me.SpecialModeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SpecialModeToolStripMenuItem.Text = "Special mode"
        '

    End Sub
End Class
