Partial Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddressLinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IfStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IfNotStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputReturnValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequiredReadScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveReturnValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubtractToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultiplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DivideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CosineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TangentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RootInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SineInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CosineInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TangentInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListDirectoriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImagingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MirrorHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MirrorVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReflectAnImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SepiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickQuiz2011ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuiltInQuestionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickQuizLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationOrFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MelriDex2011ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CobwebInternetBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataProjectUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickQuiz2011ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PainterProUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VUEBBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WonderwordBlackEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WonderwordUltraEditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MelriDex2011ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CobwebInternetBrowserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataProjectUltraEditionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PainterProUltraEditionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickQuiz2011ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VUEBBToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WonderwordBlackEditionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WonderwordUltraEditionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputAndOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectARandomValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetAYesOrNoInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputBBMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColourDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromptCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeepToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadRegistryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteRegistryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOffSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestartSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShutdownSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpecialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FocusOnWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LikeAFacebookPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomFromListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendSerialPortDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReverseTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreCommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FormatScriptToBRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetCommandInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaticPathsToDynamicPathsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DelayBeepToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommandsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(284, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'CommandsToolStripMenuItem
        '
        Me.CommandsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddressLinesToolStripMenuItem, Me.MathToolStripMenuItem, Me.FileSystemToolStripMenuItem, Me.ImagingToolStripMenuItem, Me.QuickQuiz2011ToolStripMenuItem, Me.RunApplicationToolStripMenuItem, Me.EndApplicationToolStripMenuItem, Me.InputAndOutputToolStripMenuItem, Me.PromptCommandsToolStripMenuItem, Me.SystemToolsToolStripMenuItem, Me.SpecialToolStripMenuItem, Me.TextToolStripMenuItem, Me.MoreCommandsToolStripMenuItem, Me.ToolStripSeparator1, Me.FormatScriptToBRToolStripMenuItem, Me.GetCommandInformationToolStripMenuItem, Me.StaticPathsToDynamicPathsToolStripMenuItem})
        Me.CommandsToolStripMenuItem.Name = "CommandsToolStripMenuItem"
        Me.CommandsToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.CommandsToolStripMenuItem.Text = "&Commands"
        '
        'AddressLinesToolStripMenuItem
        '
        Me.AddressLinesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IfStatementToolStripMenuItem, Me.IfNotStatementToolStripMenuItem, Me.OutputReturnValuesToolStripMenuItem, Me.RequiredReadScriptToolStripMenuItem, Me.SaveReturnValuesToolStripMenuItem})
        Me.AddressLinesToolStripMenuItem.Name = "AddressLinesToolStripMenuItem"
        Me.AddressLinesToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.AddressLinesToolStripMenuItem.Text = "Address Lines"
        '
        'IfStatementToolStripMenuItem
        '
        Me.IfStatementToolStripMenuItem.Name = "IfStatementToolStripMenuItem"
        Me.IfStatementToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.IfStatementToolStripMenuItem.Text = "If Statement"
        '
        'IfNotStatementToolStripMenuItem
        '
        Me.IfNotStatementToolStripMenuItem.Name = "IfNotStatementToolStripMenuItem"
        Me.IfNotStatementToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.IfNotStatementToolStripMenuItem.Text = "If Not Statement"
        '
        'OutputReturnValuesToolStripMenuItem
        '
        Me.OutputReturnValuesToolStripMenuItem.Name = "OutputReturnValuesToolStripMenuItem"
        Me.OutputReturnValuesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.OutputReturnValuesToolStripMenuItem.Text = "Output return values"
        '
        'RequiredReadScriptToolStripMenuItem
        '
        Me.RequiredReadScriptToolStripMenuItem.Name = "RequiredReadScriptToolStripMenuItem"
        Me.RequiredReadScriptToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RequiredReadScriptToolStripMenuItem.Text = "Required read script"
        '
        'SaveReturnValuesToolStripMenuItem
        '
        Me.SaveReturnValuesToolStripMenuItem.Name = "SaveReturnValuesToolStripMenuItem"
        Me.SaveReturnValuesToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SaveReturnValuesToolStripMenuItem.Text = "Save return values"
        '
        'MathToolStripMenuItem
        '
        Me.MathToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.SubtractToolStripMenuItem, Me.MultiplyToolStripMenuItem, Me.DivideToolStripMenuItem, Me.RootToolStripMenuItem, Me.SineToolStripMenuItem, Me.CosineToolStripMenuItem, Me.TangentToolStripMenuItem, Me.RootInputToolStripMenuItem, Me.SineInputToolStripMenuItem, Me.CosineInputToolStripMenuItem, Me.TangentInputToolStripMenuItem, Me.RandomNumberToolStripMenuItem})
        Me.MathToolStripMenuItem.Name = "MathToolStripMenuItem"
        Me.MathToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.MathToolStripMenuItem.Text = "Math"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'SubtractToolStripMenuItem
        '
        Me.SubtractToolStripMenuItem.Name = "SubtractToolStripMenuItem"
        Me.SubtractToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SubtractToolStripMenuItem.Text = "Subtract"
        '
        'MultiplyToolStripMenuItem
        '
        Me.MultiplyToolStripMenuItem.Name = "MultiplyToolStripMenuItem"
        Me.MultiplyToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MultiplyToolStripMenuItem.Text = "Multiply"
        '
        'DivideToolStripMenuItem
        '
        Me.DivideToolStripMenuItem.Name = "DivideToolStripMenuItem"
        Me.DivideToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DivideToolStripMenuItem.Text = "Divide"
        '
        'RootToolStripMenuItem
        '
        Me.RootToolStripMenuItem.Name = "RootToolStripMenuItem"
        Me.RootToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RootToolStripMenuItem.Text = "Root"
        '
        'SineToolStripMenuItem
        '
        Me.SineToolStripMenuItem.Name = "SineToolStripMenuItem"
        Me.SineToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SineToolStripMenuItem.Text = "Sine"
        '
        'CosineToolStripMenuItem
        '
        Me.CosineToolStripMenuItem.Name = "CosineToolStripMenuItem"
        Me.CosineToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CosineToolStripMenuItem.Text = "Cosine"
        '
        'TangentToolStripMenuItem
        '
        Me.TangentToolStripMenuItem.Name = "TangentToolStripMenuItem"
        Me.TangentToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.TangentToolStripMenuItem.Text = "Tangent"
        '
        'RootInputToolStripMenuItem
        '
        Me.RootInputToolStripMenuItem.Name = "RootInputToolStripMenuItem"
        Me.RootInputToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RootInputToolStripMenuItem.Text = "Root input"
        '
        'SineInputToolStripMenuItem
        '
        Me.SineInputToolStripMenuItem.Name = "SineInputToolStripMenuItem"
        Me.SineInputToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SineInputToolStripMenuItem.Text = "Sine input"
        '
        'CosineInputToolStripMenuItem
        '
        Me.CosineInputToolStripMenuItem.Name = "CosineInputToolStripMenuItem"
        Me.CosineInputToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CosineInputToolStripMenuItem.Text = "Cosine input"
        '
        'TangentInputToolStripMenuItem
        '
        Me.TangentInputToolStripMenuItem.Name = "TangentInputToolStripMenuItem"
        Me.TangentInputToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.TangentInputToolStripMenuItem.Text = "Tangent input"
        '
        'RandomNumberToolStripMenuItem
        '
        Me.RandomNumberToolStripMenuItem.Name = "RandomNumberToolStripMenuItem"
        Me.RandomNumberToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RandomNumberToolStripMenuItem.Text = "Random number"
        '
        'FileSystemToolStripMenuItem
        '
        Me.FileSystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListFilesToolStripMenuItem, Me.ListDirectoriesToolStripMenuItem})
        Me.FileSystemToolStripMenuItem.Name = "FileSystemToolStripMenuItem"
        Me.FileSystemToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.FileSystemToolStripMenuItem.Text = "File system"
        '
        'ListFilesToolStripMenuItem
        '
        Me.ListFilesToolStripMenuItem.Name = "ListFilesToolStripMenuItem"
        Me.ListFilesToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ListFilesToolStripMenuItem.Text = "List files"
        '
        'ListDirectoriesToolStripMenuItem
        '
        Me.ListDirectoriesToolStripMenuItem.Name = "ListDirectoriesToolStripMenuItem"
        Me.ListDirectoriesToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ListDirectoriesToolStripMenuItem.Text = "List directories"
        '
        'ImagingToolStripMenuItem
        '
        Me.ImagingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BatchEditorToolStripMenuItem, Me.GrayscaleToolStripMenuItem, Me.MirrorHorizontalToolStripMenuItem, Me.MirrorVerticalToolStripMenuItem, Me.ReflectAnImageToolStripMenuItem, Me.SepiaToolStripMenuItem})
        Me.ImagingToolStripMenuItem.Name = "ImagingToolStripMenuItem"
        Me.ImagingToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ImagingToolStripMenuItem.Text = "Imaging"
        '
        'BatchEditorToolStripMenuItem
        '
        Me.BatchEditorToolStripMenuItem.Name = "BatchEditorToolStripMenuItem"
        Me.BatchEditorToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.BatchEditorToolStripMenuItem.Text = "Batch editor"
        '
        'GrayscaleToolStripMenuItem
        '
        Me.GrayscaleToolStripMenuItem.Name = "GrayscaleToolStripMenuItem"
        Me.GrayscaleToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.GrayscaleToolStripMenuItem.Text = "Grayscale"
        '
        'MirrorHorizontalToolStripMenuItem
        '
        Me.MirrorHorizontalToolStripMenuItem.Name = "MirrorHorizontalToolStripMenuItem"
        Me.MirrorHorizontalToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MirrorHorizontalToolStripMenuItem.Text = "Mirror horizontal"
        '
        'MirrorVerticalToolStripMenuItem
        '
        Me.MirrorVerticalToolStripMenuItem.Name = "MirrorVerticalToolStripMenuItem"
        Me.MirrorVerticalToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MirrorVerticalToolStripMenuItem.Text = "Mirror vertical"
        '
        'ReflectAnImageToolStripMenuItem
        '
        Me.ReflectAnImageToolStripMenuItem.Name = "ReflectAnImageToolStripMenuItem"
        Me.ReflectAnImageToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ReflectAnImageToolStripMenuItem.Text = "Reflect an image"
        '
        'SepiaToolStripMenuItem
        '
        Me.SepiaToolStripMenuItem.Name = "SepiaToolStripMenuItem"
        Me.SepiaToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SepiaToolStripMenuItem.Text = "Sepia"
        '
        'QuickQuiz2011ToolStripMenuItem
        '
        Me.QuickQuiz2011ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuiltInQuestionToolStripMenuItem, Me.QuickQuizLinkToolStripMenuItem})
        Me.QuickQuiz2011ToolStripMenuItem.Name = "QuickQuiz2011ToolStripMenuItem"
        Me.QuickQuiz2011ToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.QuickQuiz2011ToolStripMenuItem.Text = "Quick Quiz 2011"
        '
        'BuiltInQuestionToolStripMenuItem
        '
        Me.BuiltInQuestionToolStripMenuItem.Name = "BuiltInQuestionToolStripMenuItem"
        Me.BuiltInQuestionToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.BuiltInQuestionToolStripMenuItem.Text = "Built in question"
        Me.BuiltInQuestionToolStripMenuItem.Visible = False
        '
        'QuickQuizLinkToolStripMenuItem
        '
        Me.QuickQuizLinkToolStripMenuItem.Name = "QuickQuizLinkToolStripMenuItem"
        Me.QuickQuizLinkToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.QuickQuizLinkToolStripMenuItem.Text = "Quick Quiz link"
        '
        'RunApplicationToolStripMenuItem
        '
        Me.RunApplicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicationOrFileToolStripMenuItem, Me.ToolStripSeparator7, Me.MelriDex2011ToolStripMenuItem, Me.CobwebInternetBrowserToolStripMenuItem, Me.DataProjectUltraEditionToolStripMenuItem, Me.QuickQuiz2011ToolStripMenuItem2, Me.PainterProUltraEditionToolStripMenuItem, Me.TutorialMasterToolStripMenuItem, Me.VUEBBToolStripMenuItem, Me.WonderwordBlackEditionToolStripMenuItem, Me.WonderwordUltraEditionToolStripMenuItem})
        Me.RunApplicationToolStripMenuItem.Name = "RunApplicationToolStripMenuItem"
        Me.RunApplicationToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.RunApplicationToolStripMenuItem.Text = "Run application"
        '
        'ApplicationOrFileToolStripMenuItem
        '
        Me.ApplicationOrFileToolStripMenuItem.Name = "ApplicationOrFileToolStripMenuItem"
        Me.ApplicationOrFileToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ApplicationOrFileToolStripMenuItem.Text = "Application or file"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(211, 6)
        '
        'MelriDex2011ToolStripMenuItem
        '
        Me.MelriDex2011ToolStripMenuItem.Name = "MelriDex2011ToolStripMenuItem"
        Me.MelriDex2011ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.MelriDex2011ToolStripMenuItem.Text = "MelriDex 2011"
        '
        'CobwebInternetBrowserToolStripMenuItem
        '
        Me.CobwebInternetBrowserToolStripMenuItem.Name = "CobwebInternetBrowserToolStripMenuItem"
        Me.CobwebInternetBrowserToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.CobwebInternetBrowserToolStripMenuItem.Text = "Cobweb Internet Browser"
        '
        'DataProjectUltraEditionToolStripMenuItem
        '
        Me.DataProjectUltraEditionToolStripMenuItem.Name = "DataProjectUltraEditionToolStripMenuItem"
        Me.DataProjectUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DataProjectUltraEditionToolStripMenuItem.Text = "Data Project Ultra Edition"
        '
        'QuickQuiz2011ToolStripMenuItem2
        '
        Me.QuickQuiz2011ToolStripMenuItem2.Name = "QuickQuiz2011ToolStripMenuItem2"
        Me.QuickQuiz2011ToolStripMenuItem2.Size = New System.Drawing.Size(214, 22)
        Me.QuickQuiz2011ToolStripMenuItem2.Text = "Quick Quiz 2011"
        '
        'PainterProUltraEditionToolStripMenuItem
        '
        Me.PainterProUltraEditionToolStripMenuItem.Name = "PainterProUltraEditionToolStripMenuItem"
        Me.PainterProUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.PainterProUltraEditionToolStripMenuItem.Text = "Painter Pro Ultra Edition"
        '
        'TutorialMasterToolStripMenuItem
        '
        Me.TutorialMasterToolStripMenuItem.Name = "TutorialMasterToolStripMenuItem"
        Me.TutorialMasterToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.TutorialMasterToolStripMenuItem.Text = "Tutorial Master"
        '
        'VUEBBToolStripMenuItem
        '
        Me.VUEBBToolStripMenuItem.Name = "VUEBBToolStripMenuItem"
        Me.VUEBBToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.VUEBBToolStripMenuItem.Text = "VUEBB"
        '
        'WonderwordBlackEditionToolStripMenuItem
        '
        Me.WonderwordBlackEditionToolStripMenuItem.Name = "WonderwordBlackEditionToolStripMenuItem"
        Me.WonderwordBlackEditionToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.WonderwordBlackEditionToolStripMenuItem.Text = "Wonderword Black Edition"
        '
        'WonderwordUltraEditionToolStripMenuItem
        '
        Me.WonderwordUltraEditionToolStripMenuItem.Name = "WonderwordUltraEditionToolStripMenuItem"
        Me.WonderwordUltraEditionToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.WonderwordUltraEditionToolStripMenuItem.Text = "Wonderword Ultra Edition"
        '
        'EndApplicationToolStripMenuItem
        '
        Me.EndApplicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicationToolStripMenuItem, Me.ToolStripSeparator8, Me.MelriDex2011ToolStripMenuItem1, Me.CobwebInternetBrowserToolStripMenuItem1, Me.DataProjectUltraEditionToolStripMenuItem1, Me.PainterProUltraEditionToolStripMenuItem1, Me.QuickQuiz2011ToolStripMenuItem1, Me.TutorialMasterToolStripMenuItem1, Me.VUEBBToolStripMenuItem1, Me.WonderwordBlackEditionToolStripMenuItem1, Me.WonderwordUltraEditionToolStripMenuItem1})
        Me.EndApplicationToolStripMenuItem.Name = "EndApplicationToolStripMenuItem"
        Me.EndApplicationToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.EndApplicationToolStripMenuItem.Text = "End application"
        '
        'ApplicationToolStripMenuItem
        '
        Me.ApplicationToolStripMenuItem.Name = "ApplicationToolStripMenuItem"
        Me.ApplicationToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ApplicationToolStripMenuItem.Text = "Application"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(211, 6)
        '
        'MelriDex2011ToolStripMenuItem1
        '
        Me.MelriDex2011ToolStripMenuItem1.Name = "MelriDex2011ToolStripMenuItem1"
        Me.MelriDex2011ToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.MelriDex2011ToolStripMenuItem1.Text = "MelriDex 2011"
        '
        'CobwebInternetBrowserToolStripMenuItem1
        '
        Me.CobwebInternetBrowserToolStripMenuItem1.Name = "CobwebInternetBrowserToolStripMenuItem1"
        Me.CobwebInternetBrowserToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.CobwebInternetBrowserToolStripMenuItem1.Text = "Cobweb Internet Browser"
        '
        'DataProjectUltraEditionToolStripMenuItem1
        '
        Me.DataProjectUltraEditionToolStripMenuItem1.Name = "DataProjectUltraEditionToolStripMenuItem1"
        Me.DataProjectUltraEditionToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.DataProjectUltraEditionToolStripMenuItem1.Text = "Data Project Ultra Edition"
        '
        'PainterProUltraEditionToolStripMenuItem1
        '
        Me.PainterProUltraEditionToolStripMenuItem1.Name = "PainterProUltraEditionToolStripMenuItem1"
        Me.PainterProUltraEditionToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.PainterProUltraEditionToolStripMenuItem1.Text = "Painter Pro Ultra Edition"
        '
        'QuickQuiz2011ToolStripMenuItem1
        '
        Me.QuickQuiz2011ToolStripMenuItem1.Name = "QuickQuiz2011ToolStripMenuItem1"
        Me.QuickQuiz2011ToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.QuickQuiz2011ToolStripMenuItem1.Text = "Quick Quiz 2011"
        '
        'TutorialMasterToolStripMenuItem1
        '
        Me.TutorialMasterToolStripMenuItem1.Name = "TutorialMasterToolStripMenuItem1"
        Me.TutorialMasterToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.TutorialMasterToolStripMenuItem1.Text = "Tutorial Master"
        '
        'VUEBBToolStripMenuItem1
        '
        Me.VUEBBToolStripMenuItem1.Name = "VUEBBToolStripMenuItem1"
        Me.VUEBBToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.VUEBBToolStripMenuItem1.Text = "VUEBB"
        '
        'WonderwordBlackEditionToolStripMenuItem1
        '
        Me.WonderwordBlackEditionToolStripMenuItem1.Name = "WonderwordBlackEditionToolStripMenuItem1"
        Me.WonderwordBlackEditionToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.WonderwordBlackEditionToolStripMenuItem1.Text = "Wonderword Black Edition"
        '
        'WonderwordUltraEditionToolStripMenuItem1
        '
        Me.WonderwordUltraEditionToolStripMenuItem1.Name = "WonderwordUltraEditionToolStripMenuItem1"
        Me.WonderwordUltraEditionToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.WonderwordUltraEditionToolStripMenuItem1.Text = "Wonderword Ultra Edition"
        '
        'InputAndOutputToolStripMenuItem
        '
        Me.InputAndOutputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectARandomValueToolStripMenuItem, Me.GetInputToolStripMenuItem, Me.GetAYesOrNoInputToolStripMenuItem, Me.ReadOutToolStripMenuItem, Me.GetVariableToolStripMenuItem, Me.SetVariableToolStripMenuItem, Me.OutputMessageToolStripMenuItem, Me.OutputBBMessageToolStripMenuItem, Me.ColourDialogToolStripMenuItem, Me.OpenDialogToolStripMenuItem, Me.SaveDialogToolStripMenuItem})
        Me.InputAndOutputToolStripMenuItem.Name = "InputAndOutputToolStripMenuItem"
        Me.InputAndOutputToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.InputAndOutputToolStripMenuItem.Text = "Input and Output"
        '
        'SelectARandomValueToolStripMenuItem
        '
        Me.SelectARandomValueToolStripMenuItem.Name = "SelectARandomValueToolStripMenuItem"
        Me.SelectARandomValueToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SelectARandomValueToolStripMenuItem.Text = "Select a random value"
        '
        'GetInputToolStripMenuItem
        '
        Me.GetInputToolStripMenuItem.Name = "GetInputToolStripMenuItem"
        Me.GetInputToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.GetInputToolStripMenuItem.Text = "Get input"
        '
        'GetAYesOrNoInputToolStripMenuItem
        '
        Me.GetAYesOrNoInputToolStripMenuItem.Name = "GetAYesOrNoInputToolStripMenuItem"
        Me.GetAYesOrNoInputToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.GetAYesOrNoInputToolStripMenuItem.Text = "Get a yes or no input"
        '
        'ReadOutToolStripMenuItem
        '
        Me.ReadOutToolStripMenuItem.Name = "ReadOutToolStripMenuItem"
        Me.ReadOutToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ReadOutToolStripMenuItem.Text = "Read out"
        '
        'GetVariableToolStripMenuItem
        '
        Me.GetVariableToolStripMenuItem.Name = "GetVariableToolStripMenuItem"
        Me.GetVariableToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.GetVariableToolStripMenuItem.Text = "Get variable"
        '
        'SetVariableToolStripMenuItem
        '
        Me.SetVariableToolStripMenuItem.Name = "SetVariableToolStripMenuItem"
        Me.SetVariableToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SetVariableToolStripMenuItem.Text = "Set variable"
        '
        'OutputMessageToolStripMenuItem
        '
        Me.OutputMessageToolStripMenuItem.Name = "OutputMessageToolStripMenuItem"
        Me.OutputMessageToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.OutputMessageToolStripMenuItem.Text = "Output message"
        '
        'OutputBBMessageToolStripMenuItem
        '
        Me.OutputBBMessageToolStripMenuItem.Name = "OutputBBMessageToolStripMenuItem"
        Me.OutputBBMessageToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.OutputBBMessageToolStripMenuItem.Text = "Output BB message"
        '
        'ColourDialogToolStripMenuItem
        '
        Me.ColourDialogToolStripMenuItem.Name = "ColourDialogToolStripMenuItem"
        Me.ColourDialogToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ColourDialogToolStripMenuItem.Text = "Colour dialog"
        '
        'OpenDialogToolStripMenuItem
        '
        Me.OpenDialogToolStripMenuItem.Name = "OpenDialogToolStripMenuItem"
        Me.OpenDialogToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.OpenDialogToolStripMenuItem.Text = "Open dialog"
        '
        'SaveDialogToolStripMenuItem
        '
        Me.SaveDialogToolStripMenuItem.Name = "SaveDialogToolStripMenuItem"
        Me.SaveDialogToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveDialogToolStripMenuItem.Text = "Save dialog"
        '
        'PromptCommandsToolStripMenuItem
        '
        Me.PromptCommandsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeDirectoryToolStripMenuItem})
        Me.PromptCommandsToolStripMenuItem.Name = "PromptCommandsToolStripMenuItem"
        Me.PromptCommandsToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.PromptCommandsToolStripMenuItem.Text = "Prompt commands"
        '
        'ChangeDirectoryToolStripMenuItem
        '
        Me.ChangeDirectoryToolStripMenuItem.Name = "ChangeDirectoryToolStripMenuItem"
        Me.ChangeDirectoryToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ChangeDirectoryToolStripMenuItem.Text = "Change directory"
        '
        'SystemToolsToolStripMenuItem
        '
        Me.SystemToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeepToolStripMenuItem, Me.DelayToolStripMenuItem, Me.DelayBeepToolStripMenuItem, Me.CopyAFileToolStripMenuItem, Me.ReadRegistryToolStripMenuItem, Me.WriteRegistryToolStripMenuItem, Me.LogOffSystemToolStripMenuItem, Me.RestartSystemToolStripMenuItem, Me.ShutdownSystemToolStripMenuItem, Me.SendKeyToolStripMenuItem, Me.OpenDriveToolStripMenuItem, Me.CloseDriveToolStripMenuItem})
        Me.SystemToolsToolStripMenuItem.Name = "SystemToolsToolStripMenuItem"
        Me.SystemToolsToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.SystemToolsToolStripMenuItem.Text = "System tools"
        '
        'BeepToolStripMenuItem
        '
        Me.BeepToolStripMenuItem.Name = "BeepToolStripMenuItem"
        Me.BeepToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.BeepToolStripMenuItem.Text = "Beep"
        '
        'DelayToolStripMenuItem
        '
        Me.DelayToolStripMenuItem.Name = "DelayToolStripMenuItem"
        Me.DelayToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DelayToolStripMenuItem.Text = "Delay"
        '
        'CopyAFileToolStripMenuItem
        '
        Me.CopyAFileToolStripMenuItem.Name = "CopyAFileToolStripMenuItem"
        Me.CopyAFileToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.CopyAFileToolStripMenuItem.Text = "Copy a file"
        '
        'ReadRegistryToolStripMenuItem
        '
        Me.ReadRegistryToolStripMenuItem.Name = "ReadRegistryToolStripMenuItem"
        Me.ReadRegistryToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ReadRegistryToolStripMenuItem.Text = "Read Registry"
        '
        'WriteRegistryToolStripMenuItem
        '
        Me.WriteRegistryToolStripMenuItem.Name = "WriteRegistryToolStripMenuItem"
        Me.WriteRegistryToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.WriteRegistryToolStripMenuItem.Text = "Write Registry"
        '
        'LogOffSystemToolStripMenuItem
        '
        Me.LogOffSystemToolStripMenuItem.Name = "LogOffSystemToolStripMenuItem"
        Me.LogOffSystemToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.LogOffSystemToolStripMenuItem.Text = "Log off system"
        '
        'RestartSystemToolStripMenuItem
        '
        Me.RestartSystemToolStripMenuItem.Name = "RestartSystemToolStripMenuItem"
        Me.RestartSystemToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RestartSystemToolStripMenuItem.Text = "Restart system"
        '
        'ShutdownSystemToolStripMenuItem
        '
        Me.ShutdownSystemToolStripMenuItem.Name = "ShutdownSystemToolStripMenuItem"
        Me.ShutdownSystemToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ShutdownSystemToolStripMenuItem.Text = "Shutdown system"
        '
        'SendKeyToolStripMenuItem
        '
        Me.SendKeyToolStripMenuItem.Name = "SendKeyToolStripMenuItem"
        Me.SendKeyToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SendKeyToolStripMenuItem.Text = "Send key"
        '
        'OpenDriveToolStripMenuItem
        '
        Me.OpenDriveToolStripMenuItem.Name = "OpenDriveToolStripMenuItem"
        Me.OpenDriveToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.OpenDriveToolStripMenuItem.Text = "Open drive"
        '
        'CloseDriveToolStripMenuItem
        '
        Me.CloseDriveToolStripMenuItem.Name = "CloseDriveToolStripMenuItem"
        Me.CloseDriveToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.CloseDriveToolStripMenuItem.Text = "Close drive"
        '
        'SpecialToolStripMenuItem
        '
        Me.SpecialToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearTextToolStripMenuItem, Me.FocusOnWindowToolStripMenuItem, Me.LikeAFacebookPageToolStripMenuItem, Me.RandomFromListToolStripMenuItem, Me.RebugToolStripMenuItem, Me.SendSerialPortDataToolStripMenuItem})
        Me.SpecialToolStripMenuItem.Name = "SpecialToolStripMenuItem"
        Me.SpecialToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.SpecialToolStripMenuItem.Text = "Special"
        '
        'ClearTextToolStripMenuItem
        '
        Me.ClearTextToolStripMenuItem.Name = "ClearTextToolStripMenuItem"
        Me.ClearTextToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ClearTextToolStripMenuItem.Text = "Clear text"
        '
        'FocusOnWindowToolStripMenuItem
        '
        Me.FocusOnWindowToolStripMenuItem.Name = "FocusOnWindowToolStripMenuItem"
        Me.FocusOnWindowToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.FocusOnWindowToolStripMenuItem.Text = "Focus on window"
        '
        'LikeAFacebookPageToolStripMenuItem
        '
        Me.LikeAFacebookPageToolStripMenuItem.Name = "LikeAFacebookPageToolStripMenuItem"
        Me.LikeAFacebookPageToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LikeAFacebookPageToolStripMenuItem.Text = "Like a Facebook Page"
        '
        'RandomFromListToolStripMenuItem
        '
        Me.RandomFromListToolStripMenuItem.Name = "RandomFromListToolStripMenuItem"
        Me.RandomFromListToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RandomFromListToolStripMenuItem.Text = "Random from list"
        '
        'RebugToolStripMenuItem
        '
        Me.RebugToolStripMenuItem.Name = "RebugToolStripMenuItem"
        Me.RebugToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RebugToolStripMenuItem.Text = "Rebug"
        '
        'SendSerialPortDataToolStripMenuItem
        '
        Me.SendSerialPortDataToolStripMenuItem.Name = "SendSerialPortDataToolStripMenuItem"
        Me.SendSerialPortDataToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SendSerialPortDataToolStripMenuItem.Text = "Send Serial Port data"
        '
        'TextToolStripMenuItem
        '
        Me.TextToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReverseTextToolStripMenuItem})
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.TextToolStripMenuItem.Text = "Text"
        '
        'ReverseTextToolStripMenuItem
        '
        Me.ReverseTextToolStripMenuItem.Name = "ReverseTextToolStripMenuItem"
        Me.ReverseTextToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ReverseTextToolStripMenuItem.Text = "Reverse text"
        '
        'MoreCommandsToolStripMenuItem
        '
        Me.MoreCommandsToolStripMenuItem.Name = "MoreCommandsToolStripMenuItem"
        Me.MoreCommandsToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.MoreCommandsToolStripMenuItem.Text = "More commands"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'FormatScriptToBRToolStripMenuItem
        '
        Me.FormatScriptToBRToolStripMenuItem.Name = "FormatScriptToBRToolStripMenuItem"
        Me.FormatScriptToBRToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.FormatScriptToBRToolStripMenuItem.Text = "Format script to BR"
        '
        'GetCommandInformationToolStripMenuItem
        '
        Me.GetCommandInformationToolStripMenuItem.Name = "GetCommandInformationToolStripMenuItem"
        Me.GetCommandInformationToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.GetCommandInformationToolStripMenuItem.Text = "Get command information"
        '
        'StaticPathsToDynamicPathsToolStripMenuItem
        '
        Me.StaticPathsToDynamicPathsToolStripMenuItem.Name = "StaticPathsToDynamicPathsToolStripMenuItem"
        Me.StaticPathsToDynamicPathsToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.StaticPathsToDynamicPathsToolStripMenuItem.Text = "Static paths to dynamic paths"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'DelayBeepToolStripMenuItem
        '
        Me.DelayBeepToolStripMenuItem.Name = "DelayBeepToolStripMenuItem"
        Me.DelayBeepToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DelayBeepToolStripMenuItem.Text = "Delay Beep"
        '
        'PRILANEXControlForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "PRILANEXControlForm"
        Me.Text = "PRILANEXControlForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
