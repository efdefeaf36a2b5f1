' Declares the main image editor form's controls and the state it keeps between events. Every
' control is a Friend WithEvents field, so a method with a Handles clause naming one is attached
' to whatever instance the field holds. Assigning a new control to such a field moves those
' handlers to the new instance. The controls cover menu commands (shapes, frames, layers, recent
' files, brush modes), a sidebar tab control with layer, tag, colour and image panels, and a grid
' of shape buttons. The private fields at the end keep the last file, colour choices, gradient
' settings and command history.
Imports System.Deployment.Application
Imports EvdeNia
Imports VallaTor
Imports System.Drawing.Drawing2D
Imports ObneTor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PainterProUltraImage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "ToolBarElements"
#End Region
    ''' <summary>
    ''' WithEvents fields start as Nothing, so reading a member of any of these controls before the
    ''' form's initialisation assigns it throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents TextureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShapeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RectangleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TriangleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreOriginalFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevertToOriginalFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearOriginalFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList stores every image at its single ImageSize, so each layer preview added here is
    ''' scaled to that size rather than kept at the layer's own dimensions.
    ''' </summary>
    Friend WithEvents LayerPreviews As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateLayerCakeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sidebar As System.Windows.Forms.TabControl
    Friend WithEvents WelcomePage As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents EvledexTagListBox1 As VallaTor.EVLEDEXTagListBox
    Friend WithEvents cmdFindMoreTags As System.Windows.Forms.Button
    Friend WithEvents cmdAddTag As System.Windows.Forms.Button
    Friend WithEvents cmdAddLayer As System.Windows.Forms.Button
    Friend WithEvents cmdApplyAllLayers As System.Windows.Forms.Button
    Friend WithEvents cmdClearAllLayers As System.Windows.Forms.Button
    Friend WithEvents cmdConvertToAnimation As System.Windows.Forms.Button
    Friend WithEvents pnlAnimation As System.Windows.Forms.Panel
    ''' <summary>
    ''' DomainUpDown holds a list of items and shows the selected one as text, so a delay read from
    ''' it arrives as a string or object and must be converted before it is used as a number.
    ''' </summary>
    Friend WithEvents AnimationDelaySelector As System.Windows.Forms.DomainUpDown
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents HAndS As System.Windows.Forms.LinkLabel
    Friend WithEvents onlineResourcesLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Exactly four recent-file slots are declared, one menu item each.
    ''' </summary>
    Friend WithEvents Recent1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recent4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LassoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeTransparencyStyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MergeMultipleImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransparentModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradientFrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResizeImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAddColour As System.Windows.Forms.Button
    Friend WithEvents cmdClearSelected As System.Windows.Forms.Button
    Friend WithEvents CirculateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtensionToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlphaModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayerOctagonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayerSquareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkewImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftenEdgesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RennerexsBusinessToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CirculateWithFrameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShapeItToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The trailing 1 only keeps these field names distinct from the same-named shape items
    ''' declared above; the two groups are separate menu items.
    ''' </summary>
    Friend WithEvents ArrowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RectangleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TriangleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents EvledexColourPickerControl1 As EvdeNia.EVLEDEXColourPickerControl
    ''' <summary>
    ''' All four channel sliders are the same control type and differ only by field name.
    ''' </summary>
    Friend WithEvents BlueSlider As EvdeNia.BBCRGBSliderBoxControl
    Friend WithEvents GreenSlider As EvdeNia.BBCRGBSliderBoxControl
    Friend WithEvents RedSlider As EvdeNia.BBCRGBSliderBoxControl
    Friend WithEvents AlphaSlider As EvdeNia.BBCRGBSliderBoxControl
    Friend WithEvents NewImageFromScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvledexPopUpMenu1 As VallaTor.EVLEDEXPopUpMenu
    Friend WithEvents LayersPanel As System.Windows.Forms.Panel
    Friend WithEvents TaggedPanel As System.Windows.Forms.Panel
    Friend WithEvents ColoursPanel As System.Windows.Forms.Panel
    Friend WithEvents ImagePanel As System.Windows.Forms.Panel
    Friend WithEvents RandomColouredBrushToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are two independent menu items, and nothing in the declarations makes them exclusive,
    ''' so both can be checked at once.
    ''' </summary>
    Friend WithEvents AfterEachPaintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AfterMouseUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ShapeTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSquare As System.Windows.Forms.Button
    Friend WithEvents cmdArrow As System.Windows.Forms.Button
    Friend WithEvents cmdCircle As System.Windows.Forms.Button
    Friend WithEvents cmdCurve As System.Windows.Forms.Button
    Friend WithEvents cmdLine As System.Windows.Forms.Button
    Friend WithEvents cmdTriangle As System.Windows.Forms.Button
    Friend WithEvents cmdStar As System.Windows.Forms.Button
    Friend WithEvents cmdBackToTools As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GrayscaleBrushToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmboseBrushToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Starts as Nothing, not an empty string, so a read before the first assignment gets Nothing.
    ''' </summary>
    Private LastFile As String
    ''' <summary>
    ''' Starts as False until assigned.
    ''' </summary>
    Private ColorChoice As Boolean
    ''' <summary>
    ''' Nothing here stops the same Color from being added twice, so a colour picked twice appears
    ''' twice.
    ''' </summary>
    Private SelectedColours As New List(Of Color)
    ''' <summary>
    ''' Starts as LinearGradientMode.Horizontal, the enum's zero value, so a gradient built before
    ''' this is set runs left to right.
    ''' </summary>
    Private GMode As LinearGradientMode
    ''' <summary>
    ''' Starts as Nothing, so anything that reuses the last command has to allow for no command
    ''' having run yet.
    ''' </summary>
    Private mLastCommand As ToolStripMenuItem
    ''' <summary>
    ''' The commands run on this image, in order, for saving and replaying the command list.
    ''' </summary>
    Private mCommandList As New List(Of String)
    ''' <summary>
    ''' Both colours start as Color.Empty, whose alpha is 0, so a brush made from either before
    ''' assignment paints nothing visible. Together with GMode they are the three values a
    ''' LinearGradientBrush constructor takes beside its bounds.
    ''' </summary>
    Private mColour1 As Color
    Private mColour2 As Color
End Class
