Partial Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraImage))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerPreviews = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblSizeOfImage = New System.Windows.Forms.ToolStripStatusLabel
        Me.ZoomTrackBar = New System.Windows.Forms.TrackBar
        Me.MainToolstripContainer = New System.Windows.Forms.ToolStripContainer
        Me.CentralPanel = New System.Windows.Forms.Panel
        Me.ColoursPanel = New System.Windows.Forms.Panel
        Me.SelectedColoursViewer = New EvdeNia.EVLEDEXTransparentListView
        Me.cmdClearSelected = New System.Windows.Forms.Button
        Me.cmdAddColour = New System.Windows.Forms.Button
        Me.LayersPanel = New System.Windows.Forms.Panel
        Me.DrawingLayers = New VallaTor.EVLEDEXDrawingLayers
        Me.DrawingControl = New VallaTor.EVLEDEXDrawingControl
        Me.EvledexTagListBox1 = New VallaTor.EVLEDEXTagListBox
        Me.cmdApplyAllLayers = New System.Windows.Forms.Button
        Me.cmdClearAllLayers = New System.Windows.Forms.Button
        Me.cmdAddLayer = New System.Windows.Forms.Button
        Me.cmdConvertToAnimation = New System.Windows.Forms.Button
        Me.pnlAnimation = New System.Windows.Forms.Panel
        Me.AnimationDelaySelector = New System.Windows.Forms.DomainUpDown
        Me.lblDelay = New System.Windows.Forms.Label
        Me.TaggedPanel = New System.Windows.Forms.Panel
        Me.cmdAddTag = New System.Windows.Forms.Button
        Me.cmdFindMoreTags = New System.Windows.Forms.Button
        Me.MainImageContainer = New System.Windows.Forms.Panel
        Me.ImagePanel = New System.Windows.Forms.Panel
        Me.EvledexVerticalRuler1 = New EvdeNia.EVLEDEXVerticalRuler
        Me.HRulerTable = New System.Windows.Forms.TableLayoutPanel
        Me.EvledexHorizontalRuler1 = New EvdeNia.EVLEDEXHorizontalRuler
        Me.cmdShowGridMarkers = New System.Windows.Forms.Button
        Me.EvledexPopUpMenu1 = New VallaTor.EVLEDEXPopUpMenu
        Me.Sidebar = New System.Windows.Forms.TabControl
        Me.WelcomePage = New System.Windows.Forms.TabPage
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.HAndS = New System.Windows.Forms.LinkLabel
        Me.onlineResourcesLabel = New System.Windows.Forms.LinkLabel
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.ColourMapPage = New System.Windows.Forms.TabPage
        Me.BbcrgbGrapher1 = New EvdeNia.BBCRGBGrapher
        Me.lblMap = New System.Windows.Forms.Label
        Me.PreviewPage = New System.Windows.Forms.TabPage
        Me.EvledexColourPickerControl1 = New EvdeNia.EVLEDEXColourPickerControl
        Me.lblPreview = New System.Windows.Forms.Label
        Me.DrawingToolbar = New System.Windows.Forms.Panel
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.DrawingToolbarTabControl = New System.Windows.Forms.TabControl
        Me.ToolsTabPage = New System.Windows.Forms.TabPage
        Me.ToolsSplitContainer = New System.Windows.Forms.SplitContainer
        Me.ModeSelectionTableLayout = New System.Windows.Forms.TableLayoutPanel
        Me.PencilModeCmd = New System.Windows.Forms.Button
        Me.ShapeModeCmd = New System.Windows.Forms.Button
        Me.ColourThiefModeCmd = New System.Windows.Forms.Button
        Me.SprayModeCmd = New System.Windows.Forms.Button
        Me.TextureModeCmd = New System.Windows.Forms.Button
        Me.HatchingModeCmd = New System.Windows.Forms.Button
        Me.TextModeCmd = New System.Windows.Forms.Button
        Me.BRDetectorCmd = New System.Windows.Forms.Button
        Me.PaintBrushModeCmd = New System.Windows.Forms.Button
        Me.EraserModeCmd = New System.Windows.Forms.Button
        Me.GradientModeCmd = New System.Windows.Forms.Button
        Me.SelectionModeCmd = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ShapeTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.cmdSquare = New System.Windows.Forms.Button
        Me.cmdArrow = New System.Windows.Forms.Button
        Me.cmdCircle = New System.Windows.Forms.Button
        Me.cmdLine = New System.Windows.Forms.Button
        Me.cmdTriangle = New System.Windows.Forms.Button
        Me.cmdStar = New System.Windows.Forms.Button
        Me.cmdCurve = New System.Windows.Forms.Button
        Me.cmdBackToTools = New System.Windows.Forms.Button
        Me.AlphaSlider = New EvdeNia.BBCRGBSliderBoxControl
        Me.BlueSlider = New EvdeNia.BBCRGBSliderBoxControl
        Me.GreenSlider = New EvdeNia.BBCRGBSliderBoxControl
        Me.RedSlider = New EvdeNia.BBCRGBSliderBoxControl
        Me.chckJoinMode = New System.Windows.Forms.CheckBox
        Me.chckAlphaMode = New System.Windows.Forms.CheckBox
        Me.cmdSwitchColours = New System.Windows.Forms.Button
        Me.EvledexColourWheel1 = New EvdeNia.EVLEDEXColourWheel
        Me.ElipseWidth = New System.Windows.Forms.TrackBar
        Me.Color2Display = New System.Windows.Forms.PictureBox
        Me.Color1Display = New System.Windows.Forms.PictureBox
        Me.bxTolerance = New System.Windows.Forms.GroupBox
        Me.ToleranceBarMain = New System.Windows.Forms.TrackBar
        Me.lblHigh = New System.Windows.Forms.Label
        Me.HighToleranceLevel = New System.Windows.Forms.TrackBar
        Me.lblLow = New System.Windows.Forms.Label
        Me.LowToleranceLevel = New System.Windows.Forms.TrackBar
        Me.CircuitToolbox = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdACSupply = New System.Windows.Forms.Button
        Me.cmdAmmetre = New System.Windows.Forms.Button
        Me.cmdVoltmetre = New System.Windows.Forms.Button
        Me.cmdBattery = New System.Windows.Forms.Button
        Me.cmdVariableTransistor = New System.Windows.Forms.Button
        Me.cmdCapacitor = New System.Windows.Forms.Button
        Me.cmdTransistor = New System.Windows.Forms.Button
        Me.cmdCell = New System.Windows.Forms.Button
        Me.cmdThermistor = New System.Windows.Forms.Button
        Me.cmdDiode = New System.Windows.Forms.Button
        Me.cmdSwitch = New System.Windows.Forms.Button
        Me.cmdFuse = New System.Windows.Forms.Button
        Me.cmdResistor = New System.Windows.Forms.Button
        Me.cmdLamp = New System.Windows.Forms.Button
        Me.cmdMotor = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdVerticalLine = New System.Windows.Forms.Button
        Me.cmdHorizontalLine = New System.Windows.Forms.Button
        Me.ImageMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenAsAFavouriteDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FavouriteDocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Favourite10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PainterProOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.SendAFileAsAnEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.Recent1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Recent4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoLastCommandWithCurrentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyImageToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewImageFromClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewImageFromScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrushModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PencilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlphaBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmboseBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GrayscaleBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SprayCanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColourThiefToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LassoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RalvaTroDetectorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HatchingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PathingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShapeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RectangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TriangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CurveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ChangeTransparencyStyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowGridLinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowRulersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RulerMeasurementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PixelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.InchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.CentimetresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MetresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WordArtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtensionToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradientModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LineCappingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaintBrushModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElipsisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagonalBrushType1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagonalBrushType2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerticalBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HorizontalBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RandomColouredBrushToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AfterEachPaintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AfterMouseUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.TraceAnImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveUnderlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.AspectRatioConversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnWidthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnHeightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnWidthToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnHeightToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnWidthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OnHeightToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TaggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindAllImagesWithATagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeSaveToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RennerexsBusinessToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateOrbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptionSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LolcatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FusionToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchImageEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameAllImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextCommandListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearCurrentCommandListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCurrentCommandListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenCommandListAndRunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WarcraftIIIToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateBTNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateDISBTNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateATCBTNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.CommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawCurveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MacroEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMelriDexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator71 = New System.Windows.Forms.ToolStripSeparator
        Me.NewMSIInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditCurrentMacrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenWithVUEBBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemeCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CircuitDrawingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HorizontalConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerticalConnectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.ACSupplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AmmeterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatteryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CapacitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FuseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LampToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MotorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResistorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SwitchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThermistorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransistorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VariableResistorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VoltmeterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FloorPlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HorizontalWallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerticalWallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.StairCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FillSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RGBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.CaptionAndFrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WatermarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearOriginalFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RevertToOriginalFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StoreOriginalFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ResizeImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResizeImageWithMouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.RotateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Left90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Right90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.FlipHorizontallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlipVerticallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.CreateLayerCakeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerOctagonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerSquareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MergeMultipleImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColouringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CartoonEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CartooniseImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CartooniseCertainColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CartooniseSkippingColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GrayscaleEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeImageGrayscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeCertainColoursGrayscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeGrayscaleSkippingColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InversionEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertColouringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertCertainColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertColouringSkippingColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IrradianceEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RGBIrradianceEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CYMIrradianceEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.RGBCompilationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CYMCompilationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SepiaEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeImageSepiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeCertainColourSepiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeSepiaSkippingColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WashoutEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WashoutImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WashoutCertainColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WashoutImageSkippingCertainColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhiteBlackEmboseEffectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeImageWhiteBlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeCertainColoursWhiteBlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeWhiteBlackSkippingCertainColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EffectsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BlurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClipBottomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SkewImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoftenEdgesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RoundCornersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CirculateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CirculateWithFrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradientFrameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IWantItThereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlphaModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColourModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradientModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransparentModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReflectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MirroringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShapeItToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CircleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RectangleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TriangleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddShineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddCurveShineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDiagonalShineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitPersonalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeftGrayscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightGrayscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.LeftIntensityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightIntensityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.LeftSepiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightSepiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.LeftWashoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightWashoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.LeftInvertedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightInvertedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WelcomeToPainterProToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyrightInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.RegisterPainterProToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolstripContainer.ContentPanel.SuspendLayout()
        Me.MainToolstripContainer.TopToolStripPanel.SuspendLayout()
        Me.MainToolstripContainer.SuspendLayout()
        Me.CentralPanel.SuspendLayout()
        Me.ColoursPanel.SuspendLayout()
        Me.LayersPanel.SuspendLayout()
        Me.pnlAnimation.SuspendLayout()
        Me.TaggedPanel.SuspendLayout()
        Me.MainImageContainer.SuspendLayout()
        Me.ImagePanel.SuspendLayout()
        Me.HRulerTable.SuspendLayout()
        Me.Sidebar.SuspendLayout()
        Me.WelcomePage.SuspendLayout()
        Me.ColourMapPage.SuspendLayout()
        Me.PreviewPage.SuspendLayout()
        Me.DrawingToolbar.SuspendLayout()
        Me.DrawingToolbarTabControl.SuspendLayout()
        Me.ToolsTabPage.SuspendLayout()
        Me.ToolsSplitContainer.Panel1.SuspendLayout()
        Me.ToolsSplitContainer.Panel2.SuspendLayout()
        Me.ToolsSplitContainer.SuspendLayout()
        Me.ModeSelectionTableLayout.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ShapeTableLayoutPanel.SuspendLayout()
        CType(Me.ElipseWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color2Display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color1Display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bxTolerance.SuspendLayout()
        CType(Me.ToleranceBarMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighToleranceLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowToleranceLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CircuitToolbox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ImageMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectColourToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(143, 26)
        '
        'SelectColourToolStripMenuItem
        '
        Me.SelectColourToolStripMenuItem.Image = CType(resources.GetObject("SelectColourToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectColourToolStripMenuItem.Name = "SelectColourToolStripMenuItem"
        Me.SelectColourToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SelectColourToolStripMenuItem.Text = "Select colour"
        '
        'LayerPreviews
        '
        Me.LayerPreviews.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.LayerPreviews.ImageSize = New System.Drawing.Size(64, 48)
        Me.LayerPreviews.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSizeOfImage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblSizeOfImage
        '
        Me.lblSizeOfImage.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lblSizeOfImage.ForeColor = System.Drawing.Color.White
        Me.lblSizeOfImage.Image = CType(resources.GetObject("lblSizeOfImage.Image"), System.Drawing.Image)
        Me.lblSizeOfImage.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.lblSizeOfImage.Name = "lblSizeOfImage"
        Me.lblSizeOfImage.Size = New System.Drawing.Size(64, 17)
        Me.lblSizeOfImage.Text = "256*256"
        Me.lblSizeOfImage.ToolTipText = "The size of the image in pixels (Width by Height)"
        '
        'ZoomTrackBar
        '
        Me.ZoomTrackBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomTrackBar.AutoSize = False
        Me.ZoomTrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.ZoomTrackBar.Enabled = False
        Me.ZoomTrackBar.LargeChange = 10
        Me.ZoomTrackBar.Location = New System.Drawing.Point(865, 540)
        Me.ZoomTrackBar.Maximum = 100
        Me.ZoomTrackBar.Name = "ZoomTrackBar"
        Me.ZoomTrackBar.Size = New System.Drawing.Size(121, 20)
        Me.ZoomTrackBar.TabIndex = 6
        Me.ZoomTrackBar.TickFrequency = 10
        Me.ZoomTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ZoomTrackBar.Value = 50
        Me.ZoomTrackBar.Visible = False
        '
        'MainToolstripContainer
        '
        '
        'MainToolstripContainer.ContentPanel
        '
        Me.MainToolstripContainer.ContentPanel.Controls.Add(Me.CentralPanel)
        Me.MainToolstripContainer.ContentPanel.Size = New System.Drawing.Size(1008, 516)
        Me.MainToolstripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainToolstripContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainToolstripContainer.Name = "MainToolstripContainer"
        Me.MainToolstripContainer.Size = New System.Drawing.Size(1008, 540)
        Me.MainToolstripContainer.TabIndex = 2
        Me.MainToolstripContainer.Text = "ToolStripContainer1"
        '
        'MainToolstripContainer.TopToolStripPanel
        '
        Me.MainToolstripContainer.TopToolStripPanel.Controls.Add(Me.ImageMenuStrip)
        '
        'CentralPanel
        '
        Me.CentralPanel.Controls.Add(Me.ColoursPanel)
        Me.CentralPanel.Controls.Add(Me.LayersPanel)
        Me.CentralPanel.Controls.Add(Me.TaggedPanel)
        Me.CentralPanel.Controls.Add(Me.MainImageContainer)
        Me.CentralPanel.Controls.Add(Me.EvledexPopUpMenu1)
        Me.CentralPanel.Controls.Add(Me.Sidebar)
        Me.CentralPanel.Controls.Add(Me.DrawingToolbar)
        Me.CentralPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CentralPanel.Location = New System.Drawing.Point(0, 0)
        Me.CentralPanel.Name = "CentralPanel"
        Me.CentralPanel.Size = New System.Drawing.Size(1008, 516)
        Me.CentralPanel.TabIndex = 1
        '
        'ColoursPanel
        '
        Me.ColoursPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ColoursPanel.Controls.Add(Me.SelectedColoursViewer)
        Me.ColoursPanel.Controls.Add(Me.cmdClearSelected)
        Me.ColoursPanel.Controls.Add(Me.cmdAddColour)
        Me.ColoursPanel.Location = New System.Drawing.Point(1, 404)
        Me.ColoursPanel.Name = "ColoursPanel"
        Me.ColoursPanel.Size = New System.Drawing.Size(221, 75)
        Me.ColoursPanel.TabIndex = 6
        '
        'SelectedColoursViewer
        '
        Me.SelectedColoursViewer.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.SelectedColoursViewer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SelectedColoursViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectedColoursViewer.ErrorTextColor = System.Drawing.Color.Empty
        Me.SelectedColoursViewer.Font = New System.Drawing.Font("Calibri", 11.0!)
        Me.SelectedColoursViewer.ForeColor = System.Drawing.Color.White
        Me.SelectedColoursViewer.HighlightColor = System.Drawing.Color.Empty
        Me.SelectedColoursViewer.Location = New System.Drawing.Point(0, 0)
        Me.SelectedColoursViewer.MultiSelect = False
        Me.SelectedColoursViewer.Name = "SelectedColoursViewer"
        Me.SelectedColoursViewer.OwnerDraw = True
        Me.SelectedColoursViewer.RedrawInterval = 300
        Me.SelectedColoursViewer.RedrawOnMouseMove = False
        Me.SelectedColoursViewer.Size = New System.Drawing.Size(217, 25)
        Me.SelectedColoursViewer.TabIndex = 4
        Me.SelectedColoursViewer.UseCompatibleStateImageBehavior = False
        '
        'cmdClearSelected
        '
        Me.cmdClearSelected.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdClearSelected.ForeColor = System.Drawing.Color.Black
        Me.cmdClearSelected.Location = New System.Drawing.Point(0, 25)
        Me.cmdClearSelected.Name = "cmdClearSelected"
        Me.cmdClearSelected.Size = New System.Drawing.Size(217, 23)
        Me.cmdClearSelected.TabIndex = 2
        Me.cmdClearSelected.Text = "Clear selected colours"
        Me.cmdClearSelected.UseVisualStyleBackColor = True
        '
        'cmdAddColour
        '
        Me.cmdAddColour.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdAddColour.ForeColor = System.Drawing.Color.Black
        Me.cmdAddColour.Location = New System.Drawing.Point(0, 48)
        Me.cmdAddColour.Name = "cmdAddColour"
        Me.cmdAddColour.Size = New System.Drawing.Size(217, 23)
        Me.cmdAddColour.TabIndex = 1
        Me.cmdAddColour.Text = "Add primary colour"
        Me.cmdAddColour.UseVisualStyleBackColor = True
        '
        'LayersPanel
        '
        Me.LayersPanel.Controls.Add(Me.DrawingLayers)
        Me.LayersPanel.Controls.Add(Me.cmdApplyAllLayers)
        Me.LayersPanel.Controls.Add(Me.cmdClearAllLayers)
        Me.LayersPanel.Controls.Add(Me.cmdAddLayer)
        Me.LayersPanel.Controls.Add(Me.cmdConvertToAnimation)
        Me.LayersPanel.Controls.Add(Me.pnlAnimation)
        Me.LayersPanel.Location = New System.Drawing.Point(0, 244)
        Me.LayersPanel.Name = "LayersPanel"
        Me.LayersPanel.Size = New System.Drawing.Size(222, 154)
        Me.LayersPanel.TabIndex = 5
        '
        'DrawingLayers
        '
        Me.DrawingLayers.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.DrawingLayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DrawingLayers.DrawingControl = Me.DrawingControl
        Me.DrawingLayers.ErrorTextColor = System.Drawing.Color.Empty
        Me.DrawingLayers.Font = New System.Drawing.Font("Calibri", 11.0!)
        Me.DrawingLayers.ForeColor = System.Drawing.Color.White
        Me.DrawingLayers.HighlightColor = System.Drawing.Color.Empty
        Me.DrawingLayers.LargeImageList = Me.LayerPreviews
        Me.DrawingLayers.LayerPreviews = Me.LayerPreviews
        Me.DrawingLayers.Location = New System.Drawing.Point(0, 0)
        Me.DrawingLayers.MultiSelect = False
        Me.DrawingLayers.Name = "DrawingLayers"
        Me.DrawingLayers.OwnerDraw = True
        Me.DrawingLayers.RedrawInterval = 300
        Me.DrawingLayers.RedrawOnMouseMove = False
        Me.DrawingLayers.Size = New System.Drawing.Size(222, 34)
        Me.DrawingLayers.SmallImageList = Me.LayerPreviews
        Me.DrawingLayers.StretchLayers = True
        Me.DrawingLayers.TabIndex = 10
        Me.DrawingLayers.TileSize = New System.Drawing.Size(168, 60)
        Me.DrawingLayers.UseCompatibleStateImageBehavior = False
        Me.DrawingLayers.View = System.Windows.Forms.View.Tile
        '
        'DrawingControl
        '
        Me.DrawingControl.AddBasicContextButtons = True
        Me.DrawingControl.AlwaysReadOnly = False
        Me.DrawingControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.DrawingControl.BrushMode = VallaTor.EVLEDEXDrawingControl.BrushModeType.Elipsis
        Me.DrawingControl.DocumentMacros = Nothing
        Me.DrawingControl.DoubleClickPaste = False
        Me.DrawingControl.DrawCircleGradient = True
        Me.DrawingControl.DrawingControlCompositingMode = System.Drawing.Drawing2D.CompositingMode.SourceOver
        Me.DrawingControl.DrawingControlSmoothing = System.Drawing.Drawing2D.SmoothingMode.None
        Me.DrawingControl.ElipsisWidth = 20
        Me.DrawingControl.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DrawingControl.FontType = New System.Drawing.Font("Arial", 10.0!)
        Me.DrawingControl.GradientDrawMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.DrawingControl.Hatching = System.Drawing.Drawing2D.HatchStyle.Horizontal
        Me.DrawingControl.HatchingBackground = VallaTor.EVLEDEXDrawingControl.HatchingBackgroundType.Hatching
        Me.DrawingControl.Image = CType(resources.GetObject("DrawingControl.Image"), System.Drawing.Image)
        Me.DrawingControl.JoinBrushPoints = False
        Me.DrawingControl.LineEndCap = System.Drawing.Drawing2D.LineCap.NoAnchor
        Me.DrawingControl.LineStartCap = System.Drawing.Drawing2D.LineCap.NoAnchor
        Me.DrawingControl.LinkedHorizontalScroll = Nothing
        Me.DrawingControl.LinkedRulerHorizontal = Nothing
        Me.DrawingControl.LinkedRulerVertical = Nothing
        Me.DrawingControl.LinkedTagViewer = Me.EvledexTagListBox1
        Me.DrawingControl.LinkedVerticalScroll = Nothing
        Me.DrawingControl.Location = New System.Drawing.Point(0, 0)
        Me.DrawingControl.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.DrawingControl.Mode = VallaTor.EVLEDEXDrawingControl.ModeType.Pencil
        Me.DrawingControl.Name = "DrawingControl"
        Me.DrawingControl.OriginalStoredImage = CType(resources.GetObject("DrawingControl.OriginalStoredImage"), System.Drawing.Image)
        Me.DrawingControl.PrimaryColor = System.Drawing.Color.Black
        Me.DrawingControl.ReadOnlyImage = False
        Me.DrawingControl.SecondaryColor = System.Drawing.Color.Gray
        Me.DrawingControl.SelectionOn = False
        Me.DrawingControl.ShapeStyle = VallaTor.EVLEDEXDrawingControl.ShapeType.Circle
        Me.DrawingControl.ShowGridReferrenceLines = False
        Me.DrawingControl.Size = New System.Drawing.Size(256, 256)
        Me.DrawingControl.TabIndex = 1
        Me.DrawingControl.TextureToUse = Nothing
        Me.DrawingControl.Tolerance = CType(0, Byte)
        Me.DrawingControl.WaterMark = Nothing
        '
        'EvledexTagListBox1
        '
        Me.EvledexTagListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexTagListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexTagListBox1.ErrorTextColor = System.Drawing.Color.Empty
        Me.EvledexTagListBox1.Font = New System.Drawing.Font("Calibri", 11.0!)
        Me.EvledexTagListBox1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.EvledexTagListBox1.HighlightColor = System.Drawing.Color.Empty
        Me.EvledexTagListBox1.LinkedDrawingControl = Me.DrawingControl
        Me.EvledexTagListBox1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexTagListBox1.Name = "EvledexTagListBox1"
        Me.EvledexTagListBox1.OwnerDraw = True
        Me.EvledexTagListBox1.RedrawInterval = 300
        Me.EvledexTagListBox1.RedrawOnMouseMove = False
        Me.EvledexTagListBox1.Size = New System.Drawing.Size(219, 36)
        Me.EvledexTagListBox1.TabIndex = 4
        Me.EvledexTagListBox1.UseCompatibleStateImageBehavior = False
        Me.EvledexTagListBox1.View = System.Windows.Forms.View.Tile
        '
        'cmdApplyAllLayers
        '
        Me.cmdApplyAllLayers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdApplyAllLayers.ForeColor = System.Drawing.Color.Black
        Me.cmdApplyAllLayers.Location = New System.Drawing.Point(0, 34)
        Me.cmdApplyAllLayers.Name = "cmdApplyAllLayers"
        Me.cmdApplyAllLayers.Size = New System.Drawing.Size(222, 23)
        Me.cmdApplyAllLayers.TabIndex = 7
        Me.cmdApplyAllLayers.Text = "Apply all layers to image"
        Me.cmdApplyAllLayers.UseVisualStyleBackColor = True
        '
        'cmdClearAllLayers
        '
        Me.cmdClearAllLayers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdClearAllLayers.ForeColor = System.Drawing.Color.Black
        Me.cmdClearAllLayers.Location = New System.Drawing.Point(0, 57)
        Me.cmdClearAllLayers.Name = "cmdClearAllLayers"
        Me.cmdClearAllLayers.Size = New System.Drawing.Size(222, 23)
        Me.cmdClearAllLayers.TabIndex = 8
        Me.cmdClearAllLayers.Text = "Clear all layers"
        Me.cmdClearAllLayers.UseVisualStyleBackColor = True
        '
        'cmdAddLayer
        '
        Me.cmdAddLayer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdAddLayer.ForeColor = System.Drawing.Color.Black
        Me.cmdAddLayer.Location = New System.Drawing.Point(0, 80)
        Me.cmdAddLayer.Name = "cmdAddLayer"
        Me.cmdAddLayer.Size = New System.Drawing.Size(222, 23)
        Me.cmdAddLayer.TabIndex = 5
        Me.cmdAddLayer.Text = "Add layer"
        Me.cmdAddLayer.UseVisualStyleBackColor = True
        '
        'cmdConvertToAnimation
        '
        Me.cmdConvertToAnimation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdConvertToAnimation.ForeColor = System.Drawing.Color.Black
        Me.cmdConvertToAnimation.Location = New System.Drawing.Point(0, 103)
        Me.cmdConvertToAnimation.Name = "cmdConvertToAnimation"
        Me.cmdConvertToAnimation.Size = New System.Drawing.Size(222, 23)
        Me.cmdConvertToAnimation.TabIndex = 6
        Me.cmdConvertToAnimation.Text = "Convert layers to animation"
        Me.cmdConvertToAnimation.UseVisualStyleBackColor = True
        '
        'pnlAnimation
        '
        Me.pnlAnimation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAnimation.Controls.Add(Me.AnimationDelaySelector)
        Me.pnlAnimation.Controls.Add(Me.lblDelay)
        Me.pnlAnimation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAnimation.Location = New System.Drawing.Point(0, 126)
        Me.pnlAnimation.Name = "pnlAnimation"
        Me.pnlAnimation.Size = New System.Drawing.Size(222, 28)
        Me.pnlAnimation.TabIndex = 9
        '
        'AnimationDelaySelector
        '
        Me.AnimationDelaySelector.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AnimationDelaySelector.InterceptArrowKeys = False
        Me.AnimationDelaySelector.Items.Add("500")
        Me.AnimationDelaySelector.Items.Add("1000")
        Me.AnimationDelaySelector.Items.Add("2000")
        Me.AnimationDelaySelector.Items.Add("3000")
        Me.AnimationDelaySelector.Items.Add("4000")
        Me.AnimationDelaySelector.Items.Add("5000")
        Me.AnimationDelaySelector.Items.Add("6000")
        Me.AnimationDelaySelector.Items.Add("7000")
        Me.AnimationDelaySelector.Items.Add("8000")
        Me.AnimationDelaySelector.Items.Add("9000")
        Me.AnimationDelaySelector.Items.Add("10000")
        Me.AnimationDelaySelector.Location = New System.Drawing.Point(110, 4)
        Me.AnimationDelaySelector.Name = "AnimationDelaySelector"
        Me.AnimationDelaySelector.Size = New System.Drawing.Size(88, 20)
        Me.AnimationDelaySelector.TabIndex = 22
        Me.AnimationDelaySelector.Text = "1000"
        '
        'lblDelay
        '
        Me.lblDelay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDelay.AutoSize = True
        Me.lblDelay.BackColor = System.Drawing.Color.Transparent
        Me.lblDelay.Location = New System.Drawing.Point(20, 6)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(84, 13)
        Me.lblDelay.TabIndex = 23
        Me.lblDelay.Text = "Animation delay:"
        '
        'TaggedPanel
        '
        Me.TaggedPanel.Controls.Add(Me.EvledexTagListBox1)
        Me.TaggedPanel.Controls.Add(Me.cmdAddTag)
        Me.TaggedPanel.Controls.Add(Me.cmdFindMoreTags)
        Me.TaggedPanel.Location = New System.Drawing.Point(3, 160)
        Me.TaggedPanel.Name = "TaggedPanel"
        Me.TaggedPanel.Size = New System.Drawing.Size(219, 82)
        Me.TaggedPanel.TabIndex = 5
        '
        'cmdAddTag
        '
        Me.cmdAddTag.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdAddTag.ForeColor = System.Drawing.Color.Black
        Me.cmdAddTag.Location = New System.Drawing.Point(0, 36)
        Me.cmdAddTag.Name = "cmdAddTag"
        Me.cmdAddTag.Size = New System.Drawing.Size(219, 23)
        Me.cmdAddTag.TabIndex = 1
        Me.cmdAddTag.Text = "Add tag"
        Me.cmdAddTag.UseVisualStyleBackColor = True
        '
        'cmdFindMoreTags
        '
        Me.cmdFindMoreTags.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdFindMoreTags.ForeColor = System.Drawing.Color.Black
        Me.cmdFindMoreTags.Location = New System.Drawing.Point(0, 59)
        Me.cmdFindMoreTags.Name = "cmdFindMoreTags"
        Me.cmdFindMoreTags.Size = New System.Drawing.Size(219, 23)
        Me.cmdFindMoreTags.TabIndex = 2
        Me.cmdFindMoreTags.Text = "Find more..."
        Me.cmdFindMoreTags.UseVisualStyleBackColor = True
        '
        'MainImageContainer
        '
        Me.MainImageContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.MainImageContainer.Controls.Add(Me.ImagePanel)
        Me.MainImageContainer.Controls.Add(Me.EvledexVerticalRuler1)
        Me.MainImageContainer.Controls.Add(Me.HRulerTable)
        Me.MainImageContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainImageContainer.Location = New System.Drawing.Point(228, 153)
        Me.MainImageContainer.Name = "MainImageContainer"
        Me.MainImageContainer.Size = New System.Drawing.Size(512, 363)
        Me.MainImageContainer.TabIndex = 0
        '
        'ImagePanel
        '
        Me.ImagePanel.AutoScroll = True
        Me.ImagePanel.Controls.Add(Me.DrawingControl)
        Me.ImagePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImagePanel.Location = New System.Drawing.Point(30, 35)
        Me.ImagePanel.Name = "ImagePanel"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
