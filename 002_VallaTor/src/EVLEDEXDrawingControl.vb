Imports RalvaTro

''' <summary>
''' A drawing surface that keeps the picture in the DrawBitmap field, paints into it through
''' DrawGraphics, and shows it by assigning it to MainImage.Image. The Mode property decides what
''' the mouse handlers do with each press, move and click, and modes they do not handle themselves
''' are passed to DrawingRoutine. Undo and redo keep PNG snapshots, newest first, up to 30 each. The
''' DefaultEvent attribute makes ModeChanged the event a designer opens by default.
''' </summary>
<System.ComponentModel.DefaultEvent("ModeChanged")> Public Class EVLEDEXDrawingControl

#Region " Types of properties "

    ''' <summary>
    ''' Mode values drive the dispatch in MainImage_MouseDown, MainImage_MouseMove and
    ''' MainImage_MouseClick. RefreshCursors maps most of them to a cursor, and a value with no case
    ''' there keeps whatever cursor MainImage already has.
    ''' </summary>
    Enum ModeType

        'Functional types

        Pencil
        Brush
        Grayscale
        Embose
        Texture
        TextInput
        ColorThief
        SprayCan
        Shape
        Hatching
        Gradient
        Lasso
        Selection
        Paste
        PaintBucket
        RalvaTroDetector
        AlphaBrush
        ResizeMode
        ResizeDynamicallyMode
        GraphicsPathMode

    End Enum

    ''' <summary>
    ''' Read on each mouse move in Shape mode to choose which SYVERELDrawShapes function renders the
    ''' preview. Curve is the only value that uses the CurveLinePos step counter, so it takes more
    ''' than one press.
    ''' </summary>
    Enum ShapeType

        Rectangle
        Triangle
        Circle
        Arrow
        Star
        RoundRectangle
        Line
        Curve

    End Enum

    ''' <summary>
    ''' Order matters: ChangeHatchingBackground moves to the next value by adding 1 and wraps from
    ''' Pixel5Grid back to Hatching, so Pixel5Grid must stay last and Hatching first.
    ''' </summary>
    Enum HatchingBackgroundType

        Hatching 'Transparent checkered background
        White
        Black
        Colour
        SmallHatch
        Pixel5Grid

    End Enum

    ''' <summary>
    ''' Only Elipsis fills an area and can join to the previous point; the four line shapes draw one
    ''' one-pixel stroke across the brush width.
    ''' </summary>
    Enum BrushModeType

        Elipsis
        DiagonalLine1
        DiagonalLine2
        VerticalLine
        HorizontalLine

    End Enum

#End Region

#Region " Declares "

    'Property variables
    Private mPos As Point
    ''' <summary>
    ''' Set on every press in MainImage_MouseDown. The gradient brush is rebuilt there only if this
    ''' was still False, so it keeps the colours of the press that started the stroke.
    ''' </summary>
    Private mouseIsDown As Boolean
    Private mBasicContextBtns As Boolean = False

    'Declares for the cropping
    Dim cropRectangle As Rectangle

    'Declares for the drawing control
    Dim DrawBitmap As New Bitmap(Me.Width, Me.Height)
    ''' <summary>
    ''' Must wrap the current DrawBitmap. Every method here that replaces DrawBitmap creates a new
    ''' Graphics for it, either directly or through SetMainImage; otherwise strokes would land on a
    ''' bitmap that is no longer shown.
    ''' </summary>
    Dim DrawGraphics As Graphics = Graphics.FromImage(DrawBitmap)

    'Bitmaps for the undo & redo routines
    Dim _undo As New ArrayList
    ''' <summary>
    ''' Both lists hold MemoryStreams produced by SaveImg, with the newest at index 0. UndoAdd and
    ''' RedoAdd keep each list at 30 entries or fewer by dropping index 29.
    ''' </summary>
    Dim _redo As New ArrayList

    Dim _format As System.Drawing.Imaging.ImageCodecInfo

    Dim pasteLoc As Point
    ''' <summary>
    ''' Arms a paste in DoubleClickPaste mode. Each click in Paste mode toggles it,
    ''' MainImage_MouseDoubleClick pastes only while it is True, and the Mode setter flushes an
    ''' armed paste at (0, 0).
    ''' </summary>
    Dim pasteTrue As Boolean

    ''' <summary>
    ''' Kept within 0 to 255 by the Tolerance setter.
    ''' </summary>
    Private mTolerance As Integer

    ''' <summary>
    ''' Rebuilt on each press that starts a stroke. A left press runs from the primary to the
    ''' secondary colour and any other button the reverse, over a square of ElipsisWidth at the
    ''' press point.
    ''' </summary>
    Private GradientBrush As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, 1, 1), mPrimaryColor, mSecondaryColor, GradientDrawMode)

#End Region

    Private mPrimaryColor As Color = Color.Black
    Private mMode As ModeType = ModeType.Pencil
    ''' <summary>
    ''' The compositing mode chosen through DrawingControlCompositingMode. DrawImage,
    ''' DeleteSelection and similar methods switch DrawGraphics to another mode for one call and
    ''' then put this value back.
    ''' </summary>
    Private mCompMode As Drawing2D.CompositingMode

    Private CurveLinePos As Integer
    ''' <summary>
    ''' Curve state. CurveLinePos is 0 before the first press, which stores the anchor and sets it
    ''' to 1. At 1, moving the mouse previews a straight line to point 1; at 2, it bends the curve
    ''' toward point 2. UndoAction resets both.
    ''' </summary>
    Private CurveLinePoints(2) As Point

    ''' <summary>
    ''' The picture waiting to be pasted. Paste sets it, MainImage_MouseMove previews it under the
    ''' pointer, PasteWhere stamps it, and RotateImage turns it in place when used in Paste mode.
    ''' </summary>
    Private ImgClip As Image

    Private PencilPoint As Point
    ''' <summary>
    ''' Anchor for shapes, set by a press in Shape mode; for Curve only the first press of a curve
    ''' sets it.
    ''' </summary>
    Private InitialPoint As Point
    Private tmppoint As Point
    Private LastP As Point

    ''' <summary>
    ''' Lasso outline read by Cut, DeleteSelection and RefreshCursors. Each of them wraps the call
    ''' in Try, since the field is Nothing until a path is assigned.
    ''' </summary>
    Private GPath As Drawing2D.GraphicsPath

    Private imgOut As Bitmap
    Private gsOut As Graphics

    Private minP As Point
    Private maxP As Point

    Private npen As Pen = New Pen(Color.FromArgb(211, 214, 222, 231))
    ''' <summary>
    ''' Top-left of the dragged selection, normalised in MainImage_MouseMove so it is the smaller
    ''' corner whichever way the drag went. TagArea, DrawImageOnCrop and DeleteSelection place their
    ''' work here.
    ''' </summary>
    Private CropP As Point
    ''' <summary>
    ''' The point where the selection drag began, stored by MainImage_MouseDown; the moving corner
    ''' is measured against it.
    ''' </summary>
    Private cropX As Integer
    Private cropY As Integer
    ''' <summary>
    ''' Both sizes are computed as differences from the anchor, so they are never negative.
    ''' </summary>
    Private cropWidth As Integer
    Private cropHeight As Integer
    Private oCropX As Integer
    Private oCropY As Integer
    ''' <summary>
    ''' Pixels copied by SetSelection; Nothing means there is no selection, which RotateImage tests
    ''' through ReturnCroppedBitmap. The Mode setter drops it for every mode other than Selection
    ''' and Lasso.
    ''' </summary>
    Private cropBitmap As Bitmap
    Private cropPen As Pen
    Private cropPenSize As Integer = 5
    Private cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Private cropPenColor As Color = Color.Silver
    Private mSecondaryColor As Color = Color.White
    ''' <summary>
    ''' Set True by UndoAdd, RedoAdd, SetMainImage and a tag added by TagArea. Reset by NewImage,
    ''' RevertOriginalImage, OpenFile and SaveFile.
    ''' </summary>
    Private mModified As Boolean
    ''' <summary>
    ''' Assigned only through nPreviewImage, so each change raises PreviewImageHasChanged; Copy and
    ''' Cut put this image on the clipboard.
    ''' </summary>
    Private mPreviewImage As Image

    Private mHatchingBackground As HatchingBackgroundType
    ''' <summary>
    ''' The mode that ColorThief and PasteWhere return to when they finish.
    ''' </summary>
    Private lastMode As ModeType = ModeType.Pencil

    ''' <summary>
    ''' GraphicsPathMode previews a curve starting at index pathPos * 3 of this list. The Mode
    ''' setter replaces the list with an empty one and sets pathPos to 0.
    ''' </summary>
    Private LastGraphicsPath As New System.Collections.Generic.List(Of Point)
    Private pathPos As Integer = 0

    ''' <summary>
    ''' MouseUp is attached here with AddHandler, after InitializeComponent has created MainImage,
    ''' rather than by a Handles clause.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        AddHandler MainImage.MouseUp, AddressOf MainImage_MouseUp

    End Sub

#Region " Events "

#Region " New Events "

    ''' <summary>
    ''' bPoint is the previous brush point that JoinBrushPoints links from; UndoAction resets it so
    ''' a new stroke does not join a point drawn before the undo. lPoint holds the location of the
    ''' latest press.
    ''' </summary>
    Dim bPoint As Point
    Dim lPoint As Point

#End Region

    Public Event UserHasFinishedSelection()
    Public Event PrimaryColourHasChanged()
    Public Event SecondaryColourHasChanged()
    Public Event ModeChanged()
    Public Event PrimaryColourHasBeenUserChanged()
    Public Event SecondaryColourHasBeenUserChanged()
    Public Event PreviewImageHasChanged()
    Public Event ImageChanged()
    Public Event UsingPrimaryColour()
    Public Event UsingSecondaryColour()
    Public Event BrushedWithPaint()
    Public Event DrawingMouseUp()

#End Region

#Region " New Properties "

    ''' <summary>
    ''' Read by MainImage_MouseMove. The red guide lines are painted onto MainImage's screen with
    ''' CreateGraphics, never into DrawBitmap, and the next Refresh wipes them.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Choose whether to show the grid referrence lines used to display red lines to link the top and left of the image to the mouse location")> _
Public Property ShowGridReferrenceLines() As Boolean
        Get
            Return _ShowGridReferrenceLines
        End Get
        Set(ByVal value As Boolean)
            _ShowGridReferrenceLines = value
        End Set
    End Property

    ''' <summary>
    ''' Describes the behaviour of joining points with the brush
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Describes the behaviour of joining points with the brush")> _
    Public Property JoinBrushPoints() As Boolean
        Get
            Return _JoinBrushPoints
        End Get
        Set(ByVal value As Boolean)
            _JoinBrushPoints = value
        End Set
    End Property

    ''' <summary>
    ''' Describes the anchor to put at the end of the line
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Describes the anchor to put at the end of the line")> _
    Public Property LineEndCap() As Drawing2D.LineCap
        Get
            Return _LineEndCap
        End Get
        Set(ByVal value As Drawing2D.LineCap)
            _LineEndCap = value
        End Set
    End Property

    ''' <summary>
    ''' Describes the anchor to put at the start of the line
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Describes the anchor to put at the start of the line")> _
    Public Property LineStartCap() As Drawing2D.LineCap
        Get
            Return _LineStartCap
        End Get
        Set(ByVal value As Drawing2D.LineCap)
            _LineStartCap = value
        End Set
    End Property

    ''' <summary>
    ''' Used to allowing other controls to scroll horizontally the containing panel
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Used to allowing other controls to scroll horizontally the containing panel"), System.ComponentModel.Browsable(False)> _
    Public Property LinkedHorizontalScroll() As HScrollProperties
        Get
            Return _LinkedHorizontalScroll
        End Get
        Set(ByVal value As HScrollProperties)
            _LinkedHorizontalScroll = value
        End Set
    End Property

    ''' <summary>
    ''' Used to allowing other controls to scroll vertically the containing panel
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Used to allowing other controls to scroll vertically the containing panel"), _
    System.ComponentModel.Browsable(False)> _
    Public Property LinkedVerticalScroll() As VScrollProperties
        Get
            Return _LinkedVerticalScroll
        End Get
        Set(ByVal value As VScrollProperties)
            _LinkedVerticalScroll = value
        End Set
    End Property

    ''' <summary>
    ''' Used to identify the brush mode to use
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Used to identify the brush mode to use")> _
    Public Property BrushMode() As BrushModeType
        Get
            Return _BrushMode
        End Get
        Set(ByVal value As BrushModeType)
            _BrushMode = value
        End Set
    End Property

    ''' <summary>
    ''' Linked horizontal ruler to allow locking and measurements
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Linked horizontal ruler to allow locking and measurements")> _
    Public Property LinkedRulerHorizontal() As EvdeNia.EVLEDEXHorizontalRuler
        Get
            Return _LinkedRulerHorizontal
        End Get
        Set(ByVal value As EvdeNia.EVLEDEXHorizontalRuler)
            _LinkedRulerHorizontal = value
        End Set
    End Property

    ''' <summary>
    ''' Linked vertical ruler to allow locking and measurements
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Linked vertical ruler to allow locking and measurements")> _
    Public Property LinkedRulerVertical() As EvdeNia.EVLEDEXVerticalRuler
        Get
            Return _LinkedRulerVertical
        End Get
        Set(ByVal value As EvdeNia.EVLEDEXVerticalRuler)
            _LinkedRulerVertical = value
        End Set
    End Property

    Private _ShowGridReferrenceLines As Boolean
    Private _JoinBrushPoints As Boolean
    Private _LineEndCap As Drawing2D.LineCap
    Private _LineStartCap As Drawing2D.LineCap
    Private mReadOnly As Boolean
    Private _LinkedHorizontalScroll As HScrollProperties
    Private _LinkedVerticalScroll As VScrollProperties
    Private _BrushMode As BrushModeType
    Private _LinkedRulerHorizontal As EvdeNia.EVLEDEXHorizontalRuler
    Private _LinkedRulerVertical As EvdeNia.EVLEDEXVerticalRuler

#End Region

    Private _AlwaysReadOnly As Boolean

    ''' <summary>
    ''' Gets or sets if the image should always be readonly - overriding ReadOnlyImage
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Rennerex's Business")> _
    Public Property AlwaysReadOnly() As Boolean
        Get
            Return _AlwaysReadOnly
        End Get
        Set(ByVal value As Boolean)
            _AlwaysReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Locking works by disabling MainImage, so it gets no mouse events and no tool can paint. The
    ''' stored flag is what the getter returns and what SaveFile's BIF branch writes.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business")> _
    Public Property ReadOnlyImage() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)

            'If it's always readonly, set it
            If AlwaysReadOnly Then

                'Set it to readonly & exit the code -- always read only. Cant be changed by the user.
                mReadOnly = True
                ' With AlwaysReadOnly the incoming value is ignored, so even assigning False
                ' leaves the image locked.
                MainImage.Enabled = False

            Else

                mReadOnly = value
                'Lock the graphics by disabling the refresh graphic
                MainImage.Enabled = EvdeNia.SYVERELSpecialisedFunctions.InvertBoolean(value)

            End If

        End Set
    End Property

    ''' <summary>
    ''' SaveFile paints the watermark centred onto DrawBitmap itself before writing. After a save it
    ''' therefore stays in the working picture as well as in the file.
    ''' </summary>
    Private mWaterMark As Image = Nothing
    <System.ComponentModel.Description("Gets or sets the watermark for the image"), System.ComponentModel.Category("Rennerex's Business")> _
Public Property WaterMark() As Image
        Get
            Return mWaterMark
        End Get
        Set(ByVal value As Image)
            mWaterMark = value
        End Set
    End Property

    ''' <summary>
    ''' The snapshot that RevertOriginalImage restores. NewImage, OpenFile and SetOriginalImage
    ''' store a fresh copy, and ClearOriginalImage drops it.
    ''' </summary>
    Private _OriginalStoredImage As Image
    <System.ComponentModel.Browsable(False)> _
    Public Property OriginalStoredImage() As Image
        Get
            Return _OriginalStoredImage
        End Get
        Set(ByVal value As Image)
            _OriginalStoredImage = value
        End Set
    End Property

    Private _FontType As Font = New Font("Arial", 10, FontStyle.Regular)
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the font for text in the image")> _
    Public Property FontType() As Font
        Get
            Return _FontType
        End Get
        Set(ByVal value As Font)
            _FontType = value
        End Set
    End Property

    Private _TextureToUse As Image
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the texture for drawing in the image")> _
    Public Property TextureToUse() As Image
        Get
            Return _TextureToUse
        End Get
        Set(ByVal value As Image)
            _TextureToUse = value
        End Set
    End Property

    Private _Hatching As Drawing2D.HatchStyle = Drawing2D.HatchStyle.Horizontal
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the hatching for drawing in the image")> _
    Public Property Hatching() As Drawing2D.HatchStyle
        Get
            Return _Hatching
        End Get
        Set(ByVal value As Drawing2D.HatchStyle)
            _Hatching = value
        End Set
    End Property

    Private _DrawCircleGradient As Boolean = False
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("If true, gradients draw are a circle image rather than a square")> _
    Public Property DrawCircleGradient() As Boolean
        Get
            Return _DrawCircleGradient
        End Get
        Set(ByVal value As Boolean)
            _DrawCircleGradient = value
        End Set
    End Property

    ''' <summary>
    ''' Read when a press builds GradientBrush, so a change applies from the next press, not to a
    ''' stroke in progress.
    ''' </summary>
    Private _GradientDrawMode As System.Drawing.Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Horizontal
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Specifies the direction of the linear gradient mode")> _
    Public Property GradientDrawMode() As System.Drawing.Drawing2D.LinearGradientMode
        Get
            Return _GradientDrawMode
        End Get
        Set(ByVal value As System.Drawing.Drawing2D.LinearGradientMode)
            _GradientDrawMode = value
        End Set
    End Property

    ''' <summary>
    ''' Read on every mouse move, so changing it mid-drag switches the shape being previewed.
    ''' </summary>
    Private _ShapeStyle As ShapeType = ShapeType.Rectangle
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the shape that will be drawn in Shape Mode")> _
    Public Property ShapeStyle() As ShapeType
        Get
            Return _ShapeStyle
        End Get
        Set(ByVal value As ShapeType)
            _ShapeStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Each line holds macro text, then the three-character marker apostrophe, opening bracket,
    ''' apostrophe, then X,Y,Width,Height. CreateRalvaTro writes such lines and MelriDexDetector
    ''' reads them.
    ''' </summary>
    Private _DocumentMacros As String
    <System.ComponentModel.Browsable(False), System.ComponentModel.Description("Defines any macros that should be read on the selected file when opened"), _
System.ComponentModel.Category("Rennerex's Business")> _
    Public Property DocumentMacros() As String
        Get
            Return _DocumentMacros
        End Get
        Set(ByVal value As String)
            _DocumentMacros = value
        End Set
    End Property

    ''' <summary>
    ''' OpenFile and TagArea cast the viewer to ListView, so it must be a ListView. TagArea adds
    ''' items whose Name is the area name followed by X, Y, width and height, separated by commas.
    ''' </summary>
    Private _LinkedTagViewer As EVLEDEXTagListBox
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Required to have tags in the image displayed")> _
    Public Property LinkedTagViewer() As EVLEDEXTagListBox
        Get
            Return _LinkedTagViewer
        End Get
        Set(ByVal value As EVLEDEXTagListBox)
            _LinkedTagViewer = value
        End Set
    End Property

    ''' <summary>
    ''' Brush width, 8 pixels by default. It also sizes the grayscale and emboss squares, shape
    ''' outlines, drawn lines and the square the gradient is built on at a press.
    ''' </summary>
    Private _ElipsisWidth As Integer = 8

    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("The width of the brush. This affects almost all different forms of brush.")> _
    Public Property ElipsisWidth() As Integer
        Get
            Return _ElipsisWidth
        End Get
        Set(ByVal value As Integer)
            _ElipsisWidth = value
        End Set
    End Property

    ''' <summary>
    ''' The Mode setter resets it to False on every mode change.
    ''' </summary>
    <System.ComponentModel.Description("If something is selected, this property becomes true"), System.ComponentModel.Category("Rennerex's Business")> _
Public Property SelectionOn() As Boolean
        Get
            Return _SelectionOn
        End Get
        Set(ByVal value As Boolean)
            _SelectionOn = value
        End Set
    End Property
    Private _SelectionOn As Boolean

    <System.ComponentModel.Description("If the user must use two clicks instead of one to paste, this property should be true"), System.ComponentModel.Category("Rennerex's Business")> _
Public Property DoubleClickPaste() As Boolean
        Get
            Return _DoubleClickPaste
        End Get
        Set(ByVal value As Boolean)
            _DoubleClickPaste = value
        End Set
    End Property
    Private _DoubleClickPaste As Boolean

#Region " Basic user control properties "

    ''' <summary>
    ''' Example: 300 is stored as 255 and -5 as 0.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the basic tolerance level for certain brushes and tools. Does not affect image effects.")> _
    Public Property Tolerance() As Integer
        Get
            Return mTolerance
        End Get
        Set(ByVal value As Integer)

            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If

            mTolerance = value

        End Set
    End Property

    ''' <summary>
    ''' Appends the four menu items only when True is assigned and a ContextMenuStrip already
    ''' exists. If it is assigned before a menu exists, only the Load handler adds them.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("If true, the context menu will be created by the control.")> _
    Public Property AddBasicContextButtons() As Boolean
        Get
            Return mBasicContextBtns
        End Get
        Set(ByVal value As Boolean)

            mBasicContextBtns = value

            If value And Not Me.ContextMenuStrip Is Nothing Then

                Me.ContextMenuStrip.Items.Add(ToolStripSeparator1)
                Me.ContextMenuStrip.Items.Add(CutToolStripMenuItem)
                Me.ContextMenuStrip.Items.Add(CopyToolStripMenuItem)
                Me.ContextMenuStrip.Items.Add(PasteToolStripMenuItem)

            End If

        End Set
    End Property

#End Region

    ''' <summary>
    ''' Lives on the current DrawGraphics, not in a field, so any method that builds a new Graphics
    ''' from DrawBitmap starts again with the default smoothing.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the rendering quality of the image")> _
    Public Property DrawingControlSmoothing() As Drawing2D.SmoothingMode
        Get

            Return DrawGraphics.SmoothingMode

        End Get
        Set(ByVal value As Drawing2D.SmoothingMode)

            DrawGraphics.SmoothingMode = value

        End Set
    End Property

    ''' <summary>
    ''' Stored in mCompMode as well as applied, so Mode changes and the DrawImage methods can apply
    ''' it again to a fresh or temporarily changed DrawGraphics.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets compositing mode of the graphics in the image.")> _
    Public Property DrawingControlCompositingMode() As Drawing2D.CompositingMode
        Get

            Return mCompMode

        End Get
        Set(ByVal value As Drawing2D.CompositingMode)

            mCompMode = value
            DrawGraphics.CompositingMode = value

        End Set
    End Property

    ''' <summary>
    ''' Colour copies the control's BackColor at the moment of assignment; a later BackColor change
    ''' does not follow it. Black is reached through the Else branch.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the background style. For instance, a checkered cube design is visible when set to hatching when a pixel is semi or fully transparent.")> _
    Public Property HatchingBackground() As HatchingBackgroundType
        Get

            Return mHatchingBackground

        End Get
        Set(ByVal value As HatchingBackgroundType)

            mHatchingBackground = value

            If value = HatchingBackgroundType.Hatching Then

                ContainerPanel.BackgroundImage = My.Resources.TransparentZone

            ElseIf value = HatchingBackgroundType.SmallHatch Then

                ContainerPanel.BackgroundImage = My.Resources.SmallTransparentZone

            ElseIf value = HatchingBackgroundType.White Then

                ContainerPanel.BackgroundImage = Nothing
                ContainerPanel.BackColor = Color.White

            ElseIf value = HatchingBackgroundType.Colour Then

                ContainerPanel.BackgroundImage = Nothing
                ContainerPanel.BackColor = Me.BackColor

            ElseIf value = HatchingBackgroundType.Pixel5Grid Then

                ContainerPanel.BackgroundImage = My.Resources.Grid5Pixels

            Else

                ContainerPanel.BackgroundImage = Nothing
                ContainerPanel.BackColor = Color.Black

            End If

        End Set
    End Property

    ''' <summary>
    ''' Get returns the live DrawBitmap, not a copy. Set goes through SetMainImage, which also
    ''' resizes the control and marks the picture modified.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the main image displayed in the control")> _
    Public Property Image() As Image
        Get

            Return GetMainImage()

        End Get
        Set(ByVal value As Image)

            SetMainImage(value)

        End Set
    End Property

    ''' <summary>
    ''' Private path for the selection preview; every assignment raises PreviewImageHasChanged, even
    ''' when the same image is set again.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the preview image")> _
    Private Property nPreviewImage() As Image
        Get

            Return mPreviewImage

        End Get
        Set(ByVal value As Image)

            mPreviewImage = value

            RaiseEvent PreviewImageHasChanged()

        End Set
    End Property

    ''' <summary>
    ''' Setting this raises PrimaryColourHasChanged. The eyedropper and GetColour write
    ''' mPrimaryColor directly and raise PrimaryColourHasBeenUserChanged instead, so the two events
    ''' mark different sources of change.
    ''' </summary>
    <System.ComponentModel.Category("Rennerex's Business"), System.ComponentModel.Description("Gets or sets the Primary Colour (used by default on the Left-Click")> _
    Public Property PrimaryColor() As Color
        Get

            Return mPrimaryColor

        End Get
        Set(ByVal value As Color)

            mPrimaryColor = value

            RaiseEvent PrimaryColourHasChanged()

        End Set
    End Property

    <System.ComponentModel.Description("Gets or sets the Secondary Colour (used by default on the Right-Click"), System.ComponentModel.Category("Rennerex's Business")> _
Public Property SecondaryColor() As Color
        Get

            Return mSecondaryColor

        End Get
        Set(ByVal value As Color)

            mSecondaryColor = value

            RaiseEvent SecondaryColourHasChanged()

        End Set
    End Property

    ''' <summary>
    ''' ModeChanged is raised before any cleanup, so handlers see the new mode while the old
    ''' selection and paste state are still in place.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets the mode for the control"), System.ComponentModel.Category("Rennerex's Business")> _
Public Property Mode() As ModeType
        Get

            Return mMode

        End Get
        Set(ByVal value As ModeType)

            mMode = value
            RaiseEvent ModeChanged()

            'Remove selection if true
            SelectionOn = False

            'If the mode is pencil turn the context menu off (as to allow pencil drawing)
            If mMode = ModeType.Pencil Or mMode = ModeType.Brush Then

                ' With no menu on MainImage, right-button strokes in Pencil and Brush modes reach
                ' the drawing code instead of opening the menu.
                MainImage.ContextMenuStrip = Nothing

            Else

                MainImage.ContextMenuStrip = Me.ContextMenuStrip

            End If

            'Set the compositing mode to the last declared user mode
            DrawGraphics.CompositingMode = DrawingControlCompositingMode

            'Gets rid of any selections
            If mMode = ModeType.Selection Or mMode = ModeType.Lasso Then

            Else

                ' Leaving Selection or Lasso drops the copied pixels, so ReturnCroppedBitmap
                ' returns Nothing and RotateImage works on the whole picture.
                cropBitmap = Nothing

            End If

            'If they use paste, and have not pasted in the mode that's changing now
            'paste it now.
            If pasteTrue Then

                ' PasteWhere, without Shift held, sets Mode to lastMode. That inner call runs the
                ' whole setter and leaves mMode at lastMode, so the mode requested here is
                ' replaced. Example: with a paste armed and lastMode Pencil, assigning Shape ends
                ' in Pencil.
                PasteWhere(New Point(0, 0))
                pasteTrue = False

            End If

            'Get rid of last graphics path
            LastGraphicsPath = New System.Collections.Generic.List(Of Point)
            pathPos = 0

            RefreshCursors()

        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
Public ReadOnly Property Modified() As Boolean
        Get

            Return mModified

        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
Public ReadOnly Property PreviewImage() As Image
        Get

            Return mPreviewImage

        End Get
    End Property

    ''' <summary>
    ''' Runs every macro whose rectangle in DocumentMacros contains the point, in line order, each
    ''' with a new RalvaTroInterpreter. It is called on every mouse move in RalvaTroDetector mode,
    ''' so a macro runs again for each move inside its rectangle.
    ''' </summary>
    Private Sub MelriDexDetector(ByVal pointIn As Point)
        ' Used to instantiate a StringReader.
        Dim script As New System.IO.StringReader(If(DocumentMacros, ""))

        'The current line in the collection.
        Dim line As String = ""

        'Iterate through the collection of lines.
        While Not line Is Nothing

            'ReadLine returns an individual string.
            line = script.ReadLine()

            ' Lines without the marker are skipped. The loop ends when ReadLine returns Nothing,
            ' and a Nothing DocumentMacros reads as no lines.
            If Not line Is Nothing AndAlso line.Contains("'('") Then

                ' Example: "Beep'('10,20,30,40" gives the macro text "Beep" and the numbers 10,
                ' 20, 30 and 40. If the marker appears twice, only the text between the first and
                ' second marker is read as numbers.
                Dim Deterimer As String = Split(line, "'('")(0)
                Dim RecPositions As String() = Split(Split(line, "'('")(1), ",")

                ' Val reads the leading number of each piece, or 0 for text, and the Double is
                ' narrowed to Integer for Rectangle. A line with fewer than four numbers throws
                ' out of this method. Continuing the example, Rectangle(10, 20, 30, 40) contains
                ' (15, 25) but not (40, 25), because Contains excludes X + Width.
                Dim ScriptRec As New Rectangle(Val(RecPositions(0)), Val(RecPositions(1)), Val(RecPositions(2)), Val(RecPositions(3)))

                If ScriptRec.Contains(pointIn) Then

                    'Used to interpret the BRS.
                    Dim rabbit As RalvaTro.RalvaTroInterpreter = New RalvaTroInterpreter
                    rabbit.RunMacro(Deterimer)

                End If

            End If

        End While

        script.Close()

    End Sub

#Region " UNDO/REDO "

    ''' <summary>
    ''' Snapshots are stored as PNG streams from SaveImg, so drawing after the call cannot change
    ''' them. At 30 entries the oldest, index 29, is dropped before the new one goes in at index 0,
    ''' keeping the count at 30.
    ''' </summary>
    Private Sub UndoAdd(ByVal img As Bitmap)

        If _undo.Count = 30 Then

            _undo.RemoveAt(29)

        End If

        Dim RetImage As IO.MemoryStream = SaveImg(img)
        _undo.Insert(0, RetImage)

        mModified = True

    End Sub

    ''' <summary>
    ''' Same capped list logic as UndoAdd; UndoAction fills it with the picture it replaces.
    ''' </summary>
    Private Sub RedoAdd(ByVal img As Bitmap)

        If _redo.Count = 30 Then

            _redo.RemoveAt(29)

        End If

        Dim RetImage As IO.MemoryStream = SaveImg(img)
        _redo.Insert(0, RetImage)

        mModified = True

    End Sub

#End Region

    ''' <summary>
    ''' Paints SprayCanSize single pixels at random inside a circle that fits the 20 by 20 square
    ''' whose top-left corner is the pointer, so the spray lands below and to the right of it. A
    ''' full-size mask bitmap holds the circle in green. Random points run from X to X +
    ''' SprayCanSize - 1, because Next excludes its upper bound. Only points on green pixels are
    ''' painted and counted.
    ''' </summary>
    Private Sub SprayCan(ByVal PointsIn As Point, ByVal SprayCanSize As Integer, ByVal Colorin As Color)

        Dim SprayPath As New Drawing2D.GraphicsPath

        'Has to be a seperate bitmap image that contains the area in which the user can spray in
        Dim AreaRect As New Rectangle(PointsIn.X, PointsIn.Y, 20, 20)

        Dim SprayAreaBrush As New SolidBrush(Color.Green)
        Dim SprayDot As New Rectangle(PointsIn.X, PointsIn.Y, 8, 8)

        Dim SprayCanImage As New Bitmap(DrawBitmap.Width, DrawBitmap.Height)
        Dim SprayCanGraphics As Graphics
        SprayCanGraphics = Graphics.FromImage(SprayCanImage)

        SprayPath.AddEllipse(AreaRect)

        SprayCanGraphics.FillPath(SprayAreaBrush, SprayPath)

        Dim sprayPixels As Integer = 0

        Dim r As New Random

        ' The loop stops after SprayCanSize hits, and a size of 0 paints nothing. The same pixel
        ' can be hit and counted twice. With the value 20 passed by MainImage_MouseDown, 20 hits
        ' land in the circle.
        While sprayPixels <> SprayCanSize

            Dim spX As Integer = r.Next(PointsIn.X, PointsIn.X + SprayCanSize)
            Dim spY As Integer = r.Next(PointsIn.Y, PointsIn.Y + SprayCanSize)

            Try

                ' A point past the bitmap edge makes GetPixel throw, which ends the loop early, so
                ' near the right or bottom edge fewer dots are painted.
                Dim PixelColour As String = CStr(SprayCanImage.GetPixel(spX, spY).ToArgb)

                If PixelColour = CStr(Color.Green.ToArgb) Then

                    ' SetPixel writes the colour exactly as given, alpha included, bypassing
                    ' DrawGraphics and its compositing mode.
                    DrawBitmap.SetPixel(spX, spY, Colorin)
                    sprayPixels += 1

                End If

            Catch ex As Exception

                Exit While

            End Try

        End While

    End Sub

#Region " Functions "

#Region " Context Menus "

    ''' <summary>
    ''' The menu items call the public Cut, Copy and Paste methods, so menu and code follow the same
    ''' path.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

        Cut()

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        Copy()

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

        Paste()

    End Sub

#End Region

    ''' <summary>
    ''' Lets outside code snapshot the current DrawBitmap before changing it through DrawImage,
    ''' DrawText or similar methods, which record no undo step themselves.
    ''' </summary>
    Public Sub AddToUndo()

        UndoAdd(DrawBitmap)

    End Sub

    Public Sub AddToRedo()

        RedoAdd(DrawBitmap)

    End Sub

    ''' <summary>
    ''' Attaches a string of RalvaTros to the main image
    ''' </summary>
    ''' <param name="Script">The script to attach</param>
    ''' <remarks></remarks>
    Public Sub AttachScript(ByVal Script As String)

        DocumentMacros = Script

    End Sub

    Public Sub EditMacros()

        EvdeNia.SYVERELDisplays.BBEditMacrosDialog(Me)

    End Sub

    ''' <summary>
    ''' Draws only between the first two points, records no undo step and does not reassign
    ''' MainImage.Image. An array with fewer than two points raises an exception that is swallowed,
    ''' so nothing is drawn.
    ''' </summary>
    Public Sub PencilAtPoints(ByVal p As Pen, ByVal ps() As Point)

        Try

            DrawGraphics.DrawLine(p, ps(0), ps(1))

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The ElipsisWidth parameter hides the property of the same name. Example: point (100, 50)
    ''' with width 8 in Elipsis mode fills the circle in Rectangle(96, 46, 8, 8). The width is
    ''' halved with floating /, then narrowed to Integer with round-half-to-even, so width 5 gives a
    ''' half of 2 and width 7 a half of 4.
    ''' </summary>
    Public Sub BrushAtPoint(ByVal c As Color, ByVal e As Point, ByVal ElipsisWidth As Integer)

        Dim GBrush As New SolidBrush(c)

        Select Case BrushMode

            Case BrushModeType.Elipsis

                Dim HalfOfWidth As Integer = ElipsisWidth / 2
                Dim ElipsisRect As New Rectangle(e.X - (HalfOfWidth), e.Y - (HalfOfWidth), ElipsisWidth, ElipsisWidth)

                DrawGraphics.FillEllipse(GBrush, ElipsisRect)

                ' Comparing a Point with Nothing compares it with Point.Empty, so joining and
                ' updating bPoint happen only while bPoint is somewhere other than (0, 0).
                If Not bPoint = Nothing Then

                    If JoinBrushPoints = True Then

                        DrawLine(bPoint, e, c)

                    End If

                    bPoint = e

                End If

            Case BrushModeType.DiagonalLine1

                Dim Point1 As New Point(e.X - (ElipsisWidth / 2), e.Y - (ElipsisWidth / 2))
                Dim Point2 As New Point(e.X + (ElipsisWidth / 2), e.Y + (ElipsisWidth / 2))

                ' One-pixel pens; the four line shapes ignore JoinBrushPoints and bPoint.
                DrawGraphics.DrawLine(New Pen(c), Point1, Point2)

            Case BrushModeType.DiagonalLine2

                Dim Point1 As New Point(e.X + (ElipsisWidth / 2), e.Y - (ElipsisWidth / 2))
                Dim Point2 As New Point(e.X - (ElipsisWidth / 2), e.Y + (ElipsisWidth / 2))

                DrawGraphics.DrawLine(New Pen(c), Point1, Point2)

            Case BrushModeType.VerticalLine

                Dim Point1 As New Point(e.X, e.Y - (ElipsisWidth / 2))
                Dim Point2 As New Point(e.X, e.Y + (ElipsisWidth / 2))

                DrawGraphics.DrawLine(New Pen(c), Point1, Point2)

            Case BrushModeType.HorizontalLine

                Dim Point1 As New Point(e.X - (ElipsisWidth / 2), e.Y)
                Dim Point2 As New Point(e.X + (ElipsisWidth / 2), e.Y)

                DrawGraphics.DrawLine(New Pen(c), Point1, Point2)

        End Select

        RaiseEvent BrushedWithPaint()

        ' Reassigning MainImage.Image makes it show the new pixels.
        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Copies the ElipsisWidth square whose top-left corner is the point, passes it through
    ''' SYVERELImageEffects.MakeGrayscale, and draws the result back at the same point.
    ''' </summary>
    Private Sub GrayscaleAtPoint(ByVal e As Point, ByVal width As Integer)

        Dim GrayscaleBit As New Bitmap(ElipsisWidth, ElipsisWidth)
        Dim Rec As New Rectangle(e.X, e.Y, ElipsisWidth, ElipsisWidth)
        Dim GraphicsGrayscale As Graphics = Graphics.FromImage(GrayscaleBit)

        GraphicsGrayscale.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        GraphicsGrayscale.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        GraphicsGrayscale.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' The copy is taken from DrawBitmap before anything is drawn back, so the effect reads the
        ' original pixels.
        GraphicsGrayscale.DrawImage(DrawBitmap, 0, 0, Rec, GraphicsUnit.Pixel)

        DrawGraphics.DrawImage(SYVERELImageEffects.MakeGrayscale(GrayscaleBit), e)

        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Same flow as GrayscaleAtPoint, with SYVERELImageEffects.WhiteBlackEmbose in place of
    ''' MakeGrayscale.
    ''' </summary>
    Private Sub EmboseAtPoint(ByVal e As Point, ByVal width As Integer)

        Dim EmboseBit As New Bitmap(ElipsisWidth, ElipsisWidth)
        Dim Rec As New Rectangle(e.X, e.Y, ElipsisWidth, ElipsisWidth)
        Dim GraphicsEmbose As Graphics = Graphics.FromImage(EmboseBit)

        GraphicsEmbose.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        GraphicsEmbose.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        GraphicsEmbose.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        GraphicsEmbose.DrawImage(DrawBitmap, 0, 0, Rec, GraphicsUnit.Pixel)

        DrawGraphics.DrawImage(SYVERELImageEffects.WhiteBlackEmbose(EmboseBit), e)

        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Goes through the PrimaryColor property, so PrimaryColourHasChanged fires. Drawn with
    ''' SourceOver compositing, an alpha of 0 leaves pixels unchanged; under SourceCopy it writes
    ''' transparent pixels.
    ''' </summary>
    Public Sub MakePrimaryBrushTransparent()

        Dim TransparentColor As Color = Color.FromArgb(0, 255, 255, 255)

        PrimaryColor = TransparentColor

    End Sub

    Public Sub MakeSecondaryBrushTransparent()

        Dim TransparentColor As Color = Color.FromArgb(0, 255, 255, 255)

        SecondaryColor = TransparentColor

    End Sub

    ''' <summary>
    ''' Cycle: Hatching, White, Black, Colour, SmallHatch, Pixel5Grid, then back to Hatching. Each
    ''' step goes through the property, so the panel background is updated.
    ''' </summary>
    Public Sub ChangeHatchingBackground()

        If HatchingBackground = HatchingBackgroundType.Pixel5Grid Then

            Me.HatchingBackground = HatchingBackgroundType.Hatching

        Else

            HatchingBackground = HatchingBackground + 1

        End If

    End Sub

    ''' <summary>
    ''' Empties only the undo list; redo entries stay.
    ''' </summary>
    Public Sub ClearUndo()

        _undo.Clear()

    End Sub

    ''' <summary>
    ''' Order matters: the current picture goes onto the redo list first, then the newest undo entry
    ''' is decoded. With an empty undo list, Item(0) throws after that push, so the redo list gains
    ''' an entry and the message is shown.
    ''' </summary>
    Public Sub UndoAction()

        Try

            RedoAdd(DrawBitmap)

            Dim Res As IO.MemoryStream = _undo.Item(0)
            Dim bb As Bitmap = Image.FromStream(Res)
            DrawBitmap = bb.Clone
            _undo.RemoveAt(0)
            bb.Dispose()

            ' Curve progress and the remembered brush, pencil and selection points are reset, so
            ' the next stroke does not continue from positions that belonged to the replaced
            ' picture.
            CurveLinePoints = New Point(2) {}
            CurveLinePos = 0

            bPoint = New Point
            PencilPoint = New Point
            CropP = New Point

            ' SetMainImage copies DrawBitmap again, rebuilds DrawGraphics, resizes the control to
            ' the restored picture and marks it modified.
            SetMainImage(DrawBitmap)

            MainImage.Image = DrawBitmap

        Catch ex As Exception

            MsgBox("Cannot undo any more", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of UndoAction: the current picture goes onto the undo list before the newest redo
    ''' entry is restored, and an empty redo list shows the message after that push. It does not
    ''' reset the curve or stroke points.
    ''' </summary>
    Public Sub RedoAction()

        Try

            UndoAdd(DrawBitmap)

            Dim Res As IO.MemoryStream = _redo.Item(0)
            Dim bb As Bitmap = Image.FromStream(Res)
            DrawBitmap = bb.Clone
            _redo.RemoveAt(0)
            bb.Dispose()

            SetMainImage(DrawBitmap)

            MainImage.Image = DrawBitmap

        Catch ex As Exception

            MsgBox("Cannot redo any more", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Creates a new image with the size stated and resets the main bitmap sizing.
    ''' </summary>
    ''' <param name="SizeIn">The size to resolve</param>
    ''' <remarks></remarks>
    Public Sub NewImage(ByVal SizeIn As Size)
        ' Setting Mode first flushes any armed paste onto the old picture and drops the selection
        ' before the bitmap is replaced.
        Mode = ModeType.Pencil

        DrawBitmap = New Bitmap(SizeIn.Width, SizeIn.Height)
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        ' Fixing the resolution at 96 dpi keeps point-sized text and unsized DrawImage calls at
        ' the same scale for every picture.
        DrawBitmap.SetResolution(96, 96)
        DrawGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        DrawGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Resizing the control can raise Resize, whose handler swaps DrawBitmap for a
        ' control-sized copy. The lines after this therefore read DrawBitmap again rather than a
        ' saved reference.
        Me.Size = DrawBitmap.Size

        MainImage.BackgroundImage = Nothing
        MainImage.Image = DrawBitmap

        ' A separate copy, so later drawing does not alter the revert point.
        OriginalStoredImage = New Bitmap(DrawBitmap)

        cropBitmap = Nothing
        mModified = False

        ' When AlwaysReadOnly is set, assigning False still disables MainImage; the Enabled line
        ' below then runs after that setter.
        ReadOnlyImage = False
        ' A new picture starts with no macros.
        DocumentMacros = Nothing

        MainImage.Enabled = True

    End Sub

    ''' <summary>
    ''' Stores the current image in original image (lacks parameters to support efficient stores)
    ''' Has to run in efficent mode to preserve as much data as possible.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetOriginalImage()

        OriginalStoredImage = New Bitmap(DrawBitmap)

    End Sub

    ''' <summary>
    ''' Reverts to the original image stored in the image
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RevertOriginalImage()

        ' Raises an exception to the caller when OriginalStoredImage is Nothing, as after
        ' ClearOriginalImage.
        DrawBitmap = New Bitmap(OriginalStoredImage)
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawBitmap.SetResolution(96, 96)
        DrawGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        DrawGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Me.Size = DrawBitmap.Size

        MainImage.Image = DrawBitmap

        ' A second copy is stored, so the working bitmap and the revert point never share one
        ' object.
        OriginalStoredImage = New Bitmap(DrawBitmap)

        cropBitmap = Nothing
        mModified = False

    End Sub

    ''' <summary>
    ''' Goes through both properties, so PrimaryColourHasChanged fires before
    ''' SecondaryColourHasChanged.
    ''' </summary>
    Public Sub SwitchColours()

        Dim oldPrimaryColour As Color = PrimaryColor

        PrimaryColor = SecondaryColor
        SecondaryColor = oldPrimaryColour

    End Sub

#Region " Print & Preview "

    ''' <summary>
    ''' Builds the preview from the live DrawBitmap through an EVLEDEXCobraRichTextBox and returns
    ''' the form it produces.
    ''' </summary>
    Public Function PrintPreview(ByVal Icon As Icon) As Form

        Dim RC As New EvdeNia.EVLEDEXCobraRichTextBox

        RC.PasteImage(GetMainImage, False)

        Return RC.PrintPreview(Icon)

    End Function

#End Region

    Public Sub GetColour()

        ' mPos is the last mouse-move position, without the 12-pixel pen offset the click
        ' eyedropper uses. A position off the picture makes GetPixel throw to the caller.
        mPrimaryColor = DrawBitmap.GetPixel(mPos.X, mPos.Y)
        RaiseEvent PrimaryColourHasBeenUserChanged()

    End Sub

    Public Sub ClearOriginalImage()

        OriginalStoredImage = Nothing

    End Sub

    ''' <summary>
    ''' Passes a macro into DocumentMacros
    ''' </summary>
    ''' <param name="Script"></param>
    ''' <remarks></remarks>
    Public Sub CreateRalvaTro(ByVal Script As String)

        ' Uses the rectangle of the last selection drag. Example: script "Beep" with a selection
        ' at (10, 20) of 30 by 40 adds "Beep'('10,20,30,40" before the existing text, so the
        ' newest area is checked first. With DocumentMacros Nothing, the text ends in a bare line
        ' break.
        Dim rec As Rectangle = cropRectangle

        DocumentMacros = Script & "'('" & rec.X & "," & rec.Y & "," & rec.Width & "," & rec.Height & vbNewLine & DocumentMacros

    End Sub

    Public Sub Cut()

        Try

            ' The clipboard step comes first: with no preview image it throws, the message is
            ' shown and nothing is erased. In modes other than Lasso and Selection, Cut only
            ' copies.
            My.Computer.Clipboard.SetImage(PreviewImage)

            'If there is a selection then fill it with whatever is the current background
            'This automatically clears the selection
            'Cut will only work with one section, not multiple selections

            If Mode = ModeType.Lasso Then

                DrawGraphics.FillPath(Brushes.Transparent, GPath)
                Exit Sub

            End If

            If Mode = ModeType.Selection Then

                DeleteSelection()
                Exit Sub

            End If

        Catch ex As Exception

            MsgBox("There image is currently no preview image to place on the clipboard", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Public Sub Copy()

        Try

            My.Computer.Clipboard.SetImage(PreviewImage)

        Catch ex As Exception

            MsgBox("There image is currently no preview image to place on the clipboard", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Pixels matching SecondaryColor become transparent, so with a white secondary colour a clip's
    ''' white background drops out. A passed ImageIn is changed in place and must be a Bitmap.
    ''' Clipboard.GetImage returns Nothing when the clipboard holds no image, and either failure
    ''' shows the message.
    ''' </summary>
    Public Sub Paste(Optional ByVal ImageIn As Image = Nothing)

        Try

            Dim GBitmap As Bitmap

            If ImageIn Is Nothing Then

                GBitmap = Clipboard.GetImage
                GBitmap.MakeTransparent(SecondaryColor)

            Else

                GBitmap = ImageIn
                GBitmap.MakeTransparent(SecondaryColor)

            End If

            ' ImgClip is replaced before Mode is set, so a paste still armed from a double-click
            ' sequence is flushed with this new clip at (0, 0).
            ImgClip = GBitmap

            Mode = ModeType.Paste

        Catch ex As Exception

            MsgBox("There image is currently no preview image on the clipboard to paste", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Public Sub OpenFile(Optional ByVal Filename As String = Nothing)

        Try

            'Check if the filename is selected
            If Filename = Nothing Then

                ' Reached for "" as well as Nothing, since in Visual Basic an empty string
                ' compares equal to Nothing.
                Dim OFD As New OpenFileDialog
                OFD.Filter = "All supported (*.bif, *.bba, *.evledex, *.jpg, *.bmp, *.gif, *.png)|*.bif; *.bba; *.evledex; *.jpg; *.bmp; *.gif; *.png"
                If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Filename = OFD.FileName

                Else

                    Exit Sub

                End If

            End If

            'If the file can be opened, opens the file and brings it into "prominence"
            Mode = ModeType.Pencil
            ' Clearing the tag viewer is best effort: a Nothing viewer throws inside this Try and
            ' the error is ignored.
            Try

                DirectCast(LinkedTagViewer, ListView).Clear()

            Catch ex As Exception

            End Try
            ' Resets the picture, selection, macros, read-only state and revert image before
            ' loading, so state from the previous file does not carry over. If loading then fails,
            ' the blank 640 by 480 picture remains.
            NewImage(New Drawing.Size(640, 480))
            ' EndsWith is case-sensitive here, so names such as "A.BIF" or "a.Png" reach the final
            ' branch and are read as plain images.
            If Filename.EndsWith(".bba") Then

                Dim BBA As New ObneTor.BBEBBASerials
                SetMainImage(BBA.OpenBBAFile(Filename))

            ElseIf Filename.EndsWith(".bif") Then

                Dim BIF As New ObneTor.BBEBIFSerials
                Dim TagList As String = Nothing
                SetMainImage(BIF.LoadBIF(Filename, "", TagList, DocumentMacros, ReadOnlyImage, OriginalStoredImage, Nothing))
                MainImage.Enabled = EvdeNia.SYVERELSpecialisedFunctions.InvertBoolean(ReadOnlyImage)

                If LinkedTagViewer Is Nothing Then
                Else

                    LinkedTagViewer.AddTags(TagList)

                End If

                Mode = ModeType.Pencil

            ElseIf Filename.EndsWith(".gif") Then

                ' Redrawn into a new bitmap so only the frame current at load time is kept, and
                ' the file is let go when NIMG is disposed.
                Dim NIMG As Image = System.Drawing.Bitmap.FromFile(Filename)
                DrawBitmap = New Bitmap(NIMG.Width, NIMG.Height)
                DrawGraphics = Graphics.FromImage(DrawBitmap)
                DrawGraphics.DrawImage(NIMG, 0, 0)
                NIMG.Dispose()
                SetMainImage(DrawBitmap)

            ElseIf Filename.EndsWith(".evledex") Then

                Dim EVLEDEX As New ObneTor.BBEBBCSerials
                DrawBitmap = EVLEDEX.LoadImage(Bitmap.FromFile(Filename))

                SetMainImage(DrawBitmap)

            ElseIf Filename.EndsWith(".ico") Then

                Dim NewBit As New Bitmap(Filename)
                Dim ihandle As Icon = Icon.FromHandle(NewBit.GetHicon)
                SetMainImage(ihandle.ToBitmap)
                NewBit.Dispose()

            Else

                ' SetMainImage copies the picture, so the file is let go at once.
                Using FileBitmap As New Bitmap(Filename)
                    SetMainImage(FileBitmap)
                End Using

            End If

            ' Replaces whatever revert image is held at this point with a copy of the picture as
            ' opened.
            OriginalStoredImage = New Bitmap(GetMainImage())

            ' SetMainImage marked the picture modified, so this resets the flag; a freshly opened
            ' file starts unmodified with an empty undo list.
            mModified = False
            ClearUndo()

        Catch ex As Exception

            ' Any failure, such as an unreadable file or an exception from a loader, ends here
            ' with the blank picture from NewImage showing.
            MsgBox("There was an error opening the file", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Attempts to save the contents of the image to a file
    ''' </summary>
    ''' <param name="Filename">A string representing a path to save the file to</param>
    ''' <remarks>File can be saved as standard image, but to save as original format, it must be identified.</remarks>
    Public Sub SaveFile(ByVal Filename As String)

        If WaterMark IsNot Nothing Then

            Dim newPoint As Point
            ' Centres the watermark. Example: a 640 by 480 picture with a 100 by 50 watermark puts
            ' it at (270, 215); odd halves are rounded half to even when stored in the Integer
            ' fields.
            newPoint.X = (DrawBitmap.Width / 2) - (WaterMark.Width / 2)
            newPoint.Y = (DrawBitmap.Height / 2) - (WaterMark.Height / 2)

            DrawGraphics.DrawImage(WaterMark, newPoint)

        End If

        ' Same case-sensitive extension test as OpenFile. There is no Try here, so errors from the
        ' writers reach the caller and leave Modified unchanged.
        If Filename.EndsWith(".bba") Then

            Dim BBA As New ObneTor.BBEBBASerials
            BBA.SaveBBAFile(Filename, GetMainImage)

        ElseIf Filename.EndsWith(".bif") Then

            Dim BIF As New ObneTor.BBEBIFSerials
            Dim TagList As String = Nothing
            If LinkedTagViewer Is Nothing Then
            Else

                TagList = LinkedTagViewer.ReturnTags

            End If

            BIF.SaveBIF(GetMainImage, Filename, "", TagList, DocumentMacros, ReadOnlyImage, OriginalStoredImage, Nothing)

        ElseIf Filename.EndsWith(".evledex") Then

            Dim EVLEDEX As New ObneTor.BBEBBCSerials
            EVLEDEX.SaveImage(Filename, GetMainImage, "EVLEDEX-SAVE-KEY-PLACEHOLDER")
            DrawGraphics = Graphics.FromImage(DrawBitmap)

        ElseIf Filename.EndsWith(".ico") Then

            GetMainImage.Save(Filename, Imaging.ImageFormat.Icon)

        Else

            ' .bmp, .gif, .jpg, .png, .emf, .tiff and any other name, such as "a.PNG" or "a.jpeg",
            ' as OpenFile reads them.
            GetMainImage.Save(Filename)

        End If

        mModified = False

    End Sub

    ''' <summary>
    ''' Sets the main image (not efficiently)
    ''' </summary>
    ''' <param name="ImageIn">The image to set to the main image</param>
    ''' <remarks></remarks>
    Public Sub SetMainImage(ByVal ImageIn As Image, Optional ByVal Efficiently As Boolean = False)

        DrawBitmap = New Bitmap(ImageIn)
        DrawGraphics = Graphics.FromImage(DrawBitmap)

        If Efficiently = False Then
            DrawBitmap.SetResolution(96, 96)
            DrawGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            DrawGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        End If

        MainImage.Image = DrawBitmap

        Me.Size = New Size(MainImage.Image.Size.Width, MainImage.Image.Size.Height)

        mModified = True

    End Sub

    ''' <summary>
    ''' Rebuilds DrawGraphics over the current DrawBitmap and reapplies the 96 dpi and quality
    ''' settings without copying pixels or resizing, unlike SetMainImage. Smoothing and compositing
    ''' go back to their defaults.
    ''' </summary>
    Public Sub SetGraphics()

        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawBitmap.SetResolution(96, 96)
        DrawGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        DrawGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        MainImage.Image = DrawBitmap

    End Sub

    Public Sub TagArea(ByVal AreaName As String)

        Dim NewListItem As New ListViewItem
        ' Example: area "Eye" at (10, 20) of 30 by 40 gives the Name "Eye,10,20,30,40" and
        ' displays "Eye". With no viewer, nothing is stored and Modified is unchanged.
        NewListItem.Name = AreaName & "," & CropP.X & "," & CropP.Y & "," & _
                           cropWidth & "," & cropHeight
        NewListItem.Text = AreaName

        If LinkedTagViewer Is Nothing Then
        Else

            DirectCast(LinkedTagViewer, ListView).Items.Add(NewListItem)

            mModified = True

        End If

    End Sub

    Public Sub DrawImageOnCrop(ByVal Image As Image)

        ' Drawn at natural size at the selection's top-left corner with the current compositing
        ' mode; no undo step is recorded.
        DrawGraphics.DrawImage(Image, New Point(CropP.X, CropP.Y))
        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Dashed grey lines every 40 pixels are drawn onto a copy of DrawBitmap and painted directly
    ''' onto MainImage's screen. The grid is not part of the picture, and the next repaint removes
    ''' it; any error is ignored.
    ''' </summary>
    Public Sub RefreshGrid()

        Try

            Dim GridP As New Point(0, 0)
            Dim GridLines As New Pen(Color.Gray)
            Dim DashedLines As System.Drawing.Drawing2D.DashStyle
            DashedLines = Drawing2D.DashStyle.Dash
            GridLines.DashStyle = DashedLines

            'Create a bitmap to make the grid lines on but keep the main image
            Dim GridBitmap As New Bitmap(Me.Width, Me.Height)
            GridBitmap = New Bitmap(DrawBitmap)
            Dim GraphicsGrid As Graphics
            GraphicsGrid = Graphics.FromImage(GridBitmap)

            Dim HorzLines As Integer = 0
            While HorzLines < Me.Height

                ' The step comes before drawing, so lines start at 40 and the last one may fall on
                ' or past the edge: a height of 100 draws rows at 40, 80 and 120.
                HorzLines += 40
                GraphicsGrid.DrawLine(GridLines, 0, HorzLines, Me.Width, HorzLines)

            End While

            Dim VertLines As Integer = 0
            While VertLines < Me.Width

                VertLines += 40
                GraphicsGrid.DrawLine(GridLines, VertLines, 0, VertLines, Me.Height)

            End While

            MainImage.CreateGraphics.DrawImage(GridBitmap, GridP)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Makes two independent attempts: first the lasso path, then the rectangle at CropP with
    ''' cropBitmap's size. Each records its own undo step, so one delete can add two entries. An
    ''' attempt whose object is Nothing still records its step before it fails.
    ''' </summary>
    Public Sub DeleteSelection()

        'Clear the bitmap within the selection
        'Will be clear if there is no selection because the object will = Nothing
        Try

            AddToUndo()
            GPath.CloseAllFigures()
            DrawGraphics.FillPath(Drawing.Brushes.Transparent, GPath)

        Catch ex As Exception

        End Try

        Try

            AddToUndo()
            ' SourceCopy makes the transparent brush write transparent pixels instead of blending
            ' to no change. Reassigning DrawingControlCompositingMode then puts mCompMode back on
            ' DrawGraphics.
            DrawGraphics.CompositingMode = Drawing2D.CompositingMode.SourceCopy
            DrawGraphics.FillRectangle(Drawing.Brushes.Transparent, New Rectangle(CropP, cropBitmap.Size))
            DrawingControlCompositingMode = DrawingControlCompositingMode

        Catch ex As Exception

        End Try

        ' SetMainImage copies and rebinds the bitmap, so the cleared pixels are shown.
        SetMainImage(DrawBitmap)

    End Sub

    Public Sub SkewImage(ByVal Percentage1 As Integer, ByVal Percentage2 As Integer)

        UndoAdd(DrawBitmap)

        ' Both percentages are clamped to 0 through 99.
        If Percentage1 < 0 Then

            Percentage1 = 0

        ElseIf Percentage1 > 99 Then

            Percentage1 = 99

        End If

        If Percentage2 < 0 Then

            Percentage2 = 0

        ElseIf Percentage2 > 99 Then

            Percentage2 = 99

        End If

        Dim DestinationPoint As Point
        Dim PointCollection As New Generic.List(Of Point)

        ' DrawImage with three points maps the picture's top-left, top-right and bottom-left
        ' corners to them. Example: 400 by 300 with 25 and 10 gives (100, -30), (400, -30) and (0,
        ' 300). A 0 makes 100 / 0 Infinity under floating division, and dividing by Infinity gives
        ' an offset of 0.
        DestinationPoint.X = DrawBitmap.Width / (100 / Percentage1)
        DestinationPoint.Y = -(DrawBitmap.Height / (100 / Percentage2))
        PointCollection.Add(DestinationPoint)

        DestinationPoint.X = DrawBitmap.Width
        DestinationPoint.Y = -(DrawBitmap.Height / (100 / Percentage2))
        PointCollection.Add(DestinationPoint)

        DestinationPoint.X = 0
        DestinationPoint.Y = DrawBitmap.Height
        PointCollection.Add(DestinationPoint)

        ' Clear empties DrawBitmap, so the picture is copied first and drawn back from the copy.
        Dim tmpImg As New Bitmap(DrawBitmap)

        DrawGraphics.Clear(Color.Transparent)
        DrawGraphics.DrawImage(tmpImg, PointCollection.ToArray)
        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' With Dynamically True, the picture is stretched to the new size. Otherwise it is drawn at
    ''' natural size at the top-left, cropped when the new size is smaller and padded with
    ''' transparency when it is larger. No undo step is recorded here; a press in the resize modes
    ''' records one.
    ''' </summary>
    Public Sub ResizeImage(ByVal SizeIn As Drawing.Size, ByVal Dynamically As Boolean)

        Dim NewBitmap As New Bitmap(SizeIn.Width, SizeIn.Height)
        Dim NewGraphics As Graphics
        NewGraphics = Graphics.FromImage(NewBitmap)
        Dim tmpImg As Image = DrawBitmap

        If Dynamically = True Then

            NewGraphics.DrawImage(tmpImg, 0, 0, SizeIn.Width, SizeIn.Height)

        Else

            NewGraphics.DrawImage(tmpImg, 0, 0)

        End If

        SetMainImage(NewBitmap)

    End Sub

    ''' <summary>
    ''' In Paste mode the pending clip is turned; otherwise the selection is turned if there is one,
    ''' else the whole picture. A rotated selection is drawn over the original at CropP without
    ''' erasing it, and cropBitmap itself stays unrotated.
    ''' </summary>
    Public Sub RotateImage(ByVal r As System.Drawing.RotateFlipType, ByVal UseAutoSize As Boolean)

        If Mode = ModeType.Paste Then

            ImgClip = RotateImage(ImgClip, r, False)

        Else

            If ReturnCroppedBitmap() Is Nothing Then

                SetMainImage(RotateImage(DrawBitmap, r, UseAutoSize))

            Else

                Dim ImageToRotate As New Bitmap(ReturnCroppedBitmap)

                ImageToRotate.RotateFlip(r)
                DrawImageOnCrop(ImageToRotate)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reapplies 96 dpi and antialiased text on each call, so font sizes in points convert at 96
    ''' dpi. No undo step is recorded.
    ''' </summary>
    Public Sub DrawText(ByVal Text As String, ByVal Position As Point, ByVal Font As Font, ByVal Colour As Color)

        DrawBitmap.SetResolution(96, 96)
        DrawGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        DrawGraphics.InterpolationMode = Drawing2D.InterpolationMode.Bicubic

        Dim PointF As New PointF(Position.X, Position.Y)

        DrawGraphics.DrawString(Text, Font, New SolidBrush(Colour), PointF)

        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Draws any image specified onto the main image
    ''' </summary>
    ''' <param name="Image">The image to draw onto the main image</param>
    ''' <remarks>The standard format of calling this function is DrawImage(image)</remarks>
    Public Sub DrawImage(ByVal Image As Image, Optional ByVal Width As Integer = 1, Optional ByVal Height As Integer = 1)

        ' A Width or Height of 1, the default, stretches the image over the whole picture, so
        ' DrawImage(img, 1, 50) also fills everything.
        If Width = 1 Or Height = 1 Then

            Width = DrawBitmap.Width
            Height = DrawBitmap.Height

        End If

        ' SourceOver is used for this one call so the image's alpha blends over the picture; the
        ' chosen compositing mode is restored straight after.
        DrawGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
        DrawGraphics.DrawImage(Image, 0, 0, Width, Height)
        DrawGraphics.CompositingMode = DrawingControlCompositingMode
        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Draws any image specified onto the main image
    ''' </summary>
    ''' <param name="Image">The image to draw onto the main image</param>
    ''' <remarks>The standard format of calling this function is DrawImage(image)</remarks>
    Public Sub DrawImageAtPoint(ByVal Image As Image, ByVal ImageRectangle As System.Drawing.Rectangle)

        ' Scales the image into the rectangle, with the same temporary SourceOver as DrawImage.
        DrawGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
        DrawGraphics.DrawImage(Image, ImageRectangle)
        DrawGraphics.CompositingMode = DrawingControlCompositingMode
        MainImage.Image = DrawBitmap

    End Sub

    ''' <summary>
    ''' Draws any image specified onto the main image
    ''' </summary>
    ''' <param name="Image">The image to draw onto the main image</param>
    ''' <remarks>The standard format of calling this function is DrawImage(image)</remarks>
    Public Sub DrawImageAtCenter(ByVal Image As Image)

        ' Example: a 100 by 50 image on a 640 by 480 picture lands at (270, 215). The halves are
        ' Doubles narrowed to Integer with round-half-to-even.
        Dim DrawRec As New Rectangle((DrawBitmap.Width / 2) - (Image.Width / 2), (DrawBitmap.Height / 2) - (Image.Height / 2), Image.Width, Image.Height)

        DrawGraphics.CompositingMode = Drawing2D.CompositingMode.SourceOver
        DrawGraphics.DrawImage(Image, DrawRec)
        DrawGraphics.CompositingMode = DrawingControlCompositingMode
        MainImage.Image = DrawBitmap

    End Sub

    Public Sub FillSelection(ByVal Colour As Color)

        ' Records an undo step, then fills the last dragged selection rectangle, not the clipped
        ' one that SetSelection copies, using the current compositing mode.
        AddToUndo()
        DrawGraphics.FillRectangle(New SolidBrush(Colour), cropRectangle)
        MainImage.Image = DrawBitmap

    End Sub

    Public Sub DebugScript()

        ' Hands the whole DocumentMacros text, rectangle parts included, to a new interpreter in
        ' procedural mode.
        Dim rabbit As RalvaTro.RalvaTroInterpreter = New RalvaTroInterpreter
        rabbit.RunMacroInProceduralMode(DocumentMacros, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Sets the MainImages background image to Image
    ''' </summary>
    ''' <param name="ImageIn">The image to set to the background of the main image</param>
    ''' <remarks></remarks>
    Public Sub SetupBackgroundImage(ByVal ImageIn As Image)

        ' Shown behind DrawBitmap's transparent pixels, and the eyedropper samples it where the
        ' picture is fully transparent; NewImage clears it.
        MainImage.BackgroundImage = ImageIn

    End Sub

    ''' <summary>
    ''' Crops the image using PreviewImage
    ''' </summary>
    ''' <param name="cropPoint"></param>
    ''' <param name="cropSize"></param>
    ''' <remarks></remarks>
    Public Sub SetSelection(ByVal cropPoint As Point, ByVal cropSize As Size)
        'Crop point can be set as a rectangle and size can be defined from within
        'the crop point rectangle.

        'Prevents image from stopping
        If cropSize.Width < 1 Then
            ' Only the width is checked; a height below 1 reaches the Bitmap constructor, which
            ' throws.
            Exit Sub
        End If

        'If out of bounds, computes the necessary size of the selection to fix these problems
        If cropPoint.X + cropSize.Width > MainImage.Width Then

            ' Example: with MainImage 640 wide, X 600 and width 100 give width 40. Only one fix
            ' applies per axis: an overflowing selection keeps a negative X, and a negative X that
            ' fits is moved to 0 without shrinking, so X -10 with width 50 becomes X 0 with width
            ' 50.
            cropSize.Width = MainImage.Width - cropPoint.X

        Else

            If cropPoint.X < 0 Then

                cropPoint.X = 0

            End If

        End If

        'If out of bounds, computes the necessary size of the selection to fix these problems
        If cropPoint.Y + cropSize.Height > MainImage.Height Then

            cropSize.Height = MainImage.Height - cropPoint.Y

        Else

            If cropPoint.Y < 0 Then

                cropPoint.Y = 0

            End If

        End If

        Dim sourceRectangle As New Rectangle(cropPoint.X, cropPoint.Y, _
                                             cropSize.Width, cropSize.Height)

        'New bitmap with the minimum of width and length becomes the source object
        Dim sourceBitmap As New Bitmap(MainImage.Image, MainImage.Width, MainImage.Height)

        ' The pixels come from MainImage.Image scaled to MainImage's size. When PasteWhere calls
        ' this, that image is still the paste preview with the clip drawn on it.
        cropBitmap = New Bitmap(cropSize.Width, cropSize.Height)
        Dim graphicsCrop As Graphics = Graphics.FromImage(cropBitmap)

        graphicsCrop.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        graphicsCrop.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        graphicsCrop.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        'Draws the image into the cropBitmap
        graphicsCrop.DrawImage(sourceBitmap, 0, 0, sourceRectangle, GraphicsUnit.Pixel)

        ' Goes through nPreviewImage, so PreviewImageHasChanged fires and Copy and Cut see the new
        ' selection; cropBitmap and the preview are the same object.
        nPreviewImage = cropBitmap

    End Sub


    Public Sub DrawLine(ByVal p1 As Point, ByVal p2 As Point, ByVal c As Color)

        ' Draws a line of width ElipsisWidth through SYVERELDrawShapes.DrawLineShape and passes
        ' the result to SetMainImage with Efficiently True, skipping the 96 dpi and quality
        ' settings. BrushAtPoint uses this to join brush points.
        SetMainImage(EvdeNia.SYVERELDrawShapes.DrawLineShape(DrawBitmap, New Pen(c, ElipsisWidth), p1, p2), True)

    End Sub

    Public Sub DrawCurve(ByVal p1 As Point, ByVal p2 As Point, ByVal p3 As Point)

        ' Draws a curve through three points in the primary colour at width ElipsisWidth, followed
        ' by a full SetMainImage.
        SetMainImage(EvdeNia.SYVERELDrawShapes.DrawCurveShape(DrawBitmap, New Pen(PrimaryColor, ElipsisWidth), New Point() {p1, p2, p3}))

    End Sub

#Region " Bitmap save & load procedures "

    ''' <summary>
    ''' Draws the input onto a fresh bitmap of the same pixel size, so the stored copy has no tie to
    ''' the source, then saves it as PNG, which keeps alpha without loss. On any error it returns
    ''' Nothing, and UndoAdd stores that as it is.
    ''' </summary>
    Private Function SaveImg(ByVal inp As Image) As IO.Stream

        Try

            Dim tmpStream As New IO.MemoryStream
            Dim GraphicsNew As Graphics
            Dim ImgNew As Image = New Bitmap(inp.Width, inp.Height)
            GraphicsNew = Graphics.FromImage(ImgNew)

            GraphicsNew.DrawImage(inp, 0, 0, ImgNew.Width, ImgNew.Height)
            ImgNew.Save(tmpStream, System.Drawing.Imaging.ImageFormat.Png)
            ImgNew.Dispose()

            GraphicsNew.Dispose()
            ImgNew = Nothing
            GraphicsNew = Nothing

            Return tmpStream

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

#End Region

    ''' <summary>
    ''' Rotates the image using specified options.
    ''' </summary>
    ''' <param name="r">A rotate flip type which defines the particular type of rotation</param>
    ''' <param name="UseAutoSize">Applies change in dynamic mode.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RotateImage(ByVal ImageIn As Bitmap, ByVal r As System.Drawing.RotateFlipType, ByVal UseAutoSize As Boolean) As Image

        If UseAutoSize Then

            ImageIn.RotateFlip(r)

            Dim MaxLength As Integer

            If ImageIn.Height >= ImageIn.Width Then

                MaxLength = ImageIn.Height

            Else

                MaxLength = ImageIn.Width

            End If

            Dim TemporaryBitmap As New Bitmap(MaxLength, MaxLength)
            Dim GraphicsBitmap As Graphics = Graphics.FromImage(TemporaryBitmap)

            GraphicsBitmap.DrawImage(ImageIn, 0, 0)

            TemporaryBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)

            ResizeImage(New Size(ImageIn.Width, ImageIn.Height), False)

            'Needed to prevent errors on the image
            Dim NewGraphicsObject As Graphics = Graphics.FromImage(ImageIn)
            NewGraphicsObject = Graphics.FromImage(ImageIn)

        Else

            ImageIn.RotateFlip(r)

        End If

        Return ImageIn

    End Function

    ''' <summary>
    ''' Returns the live bitmap, not a copy, so drawing on it changes the control's picture.
    ''' </summary>
    Public Function GetMainImage() As Image

        Return DrawBitmap

    End Function

    ''' <summary>
    ''' Nothing while there is no selection.
    ''' </summary>
    Public Function ReturnCroppedBitmap() As Image

        Return cropBitmap

    End Function

    ''' <summary>
    ''' Draws the clip one pixel up and left of the pointer, the same offset PasteWhere stamps at,
    ''' onto a full copy of the picture, so the preview matches the result. The parameter hides the
    ''' DrawBitmap field. If drawing fails, for example with no clip, the input picture is returned
    ''' unchanged.
    ''' </summary>
    Private Function DrawImageLocation(ByVal DrawBitmap As Bitmap, ByVal e As Point, ByVal pasteImage As Image) As Image

        Try

            Dim NewBitmap = New Bitmap(DrawBitmap)
            Dim NewGraphics As Graphics = Graphics.FromImage(NewBitmap)

            NewGraphics.DrawImage(pasteImage, e.X - 1, e.Y - 1)

            Return NewBitmap

        Catch ex As Exception

            Dim NewBit As New Bitmap(1, 1)

            Return DrawBitmap

        End Try

    End Function

#End Region

    ''' <summary>
    ''' Each call creates a new Cursor from the resource bitmap's handle. Shape and the other modes
    ''' without a case keep their current cursor; MainImage_MouseMove sets the arrow for Shape.
    ''' </summary>
    Friend Sub RefreshCursors()

        Select Case Mode

            Case ModeType.Pencil
                MainImage.Cursor = New Cursor(My.Resources.Pencil.Handle)

            Case ModeType.Brush
                MainImage.Cursor = New Cursor(My.Resources.Paintbrush.Handle)

            Case ModeType.Hatching
                MainImage.Cursor = New Cursor(My.Resources.Paintbrush.Handle)

            Case ModeType.Gradient
                MainImage.Cursor = New Cursor(My.Resources.Paintbrush.Handle)

            Case ModeType.AlphaBrush
                MainImage.Cursor = New Cursor(My.Resources.Eraser.Handle)

            Case ModeType.Paste
                MainImage.Cursor = New Cursor(My.Resources.PasteCursor.Handle)

            Case ModeType.SprayCan
                MainImage.Cursor = New Cursor(My.Resources.Spraycan.Handle)

            Case ModeType.TextInput
                MainImage.Cursor = Cursors.IBeam

            Case ModeType.Selection
                MainImage.Cursor = Cursors.Cross

            Case ModeType.ColorThief
                MainImage.Cursor = New Cursor(My.Resources.Eyedrops.Handle)

            Case ModeType.Lasso
                MainImage.Cursor = Cursors.Cross
                Try

                    ' Clearing markers on a Nothing path throws, and the error is ignored.
                    GPath.ClearMarkers()

                Catch ex As Exception

                End Try

            Case ModeType.ResizeMode
                MainImage.Cursor = Cursors.SizeAll

            Case ModeType.ResizeDynamicallyMode
                MainImage.Cursor = Cursors.SizeAll


            Case Else

        End Select

    End Sub

#Region " Event Handlers "

    ''' <summary>
    ''' Handles three controls; taking focus lets the Delete key reach MeKeyPress.
    ''' </summary>
    Private Sub MainImage_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, MainImage.MouseEnter, ContainerPanel.MouseEnter

        RefreshCursors()

        Me.Focus()

    End Sub

    ''' <summary>
    ''' Replaces DrawBitmap with a bitmap of the control's new size and copies the old picture to
    ''' its top-left, so growing adds a transparent margin and shrinking crops. The new Graphics has
    ''' default settings. If creation fails, for example at a zero size, the old bitmap is kept.
    ''' </summary>
    Private Sub EVLEDEXDrawingControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Try

            Dim TmpImg As Image = DrawBitmap
            DrawBitmap = New Bitmap(Me.Width, Me.Height)
            DrawGraphics = Graphics.FromImage(DrawBitmap)
            DrawGraphics.DrawImage(TmpImg, 0, 0)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Loading() Handles MyBase.Load

        'Set up a base image
        NewImage(Me.Size)

        ' The designer size has just become the blank picture. When AddBasicContextButtons is True
        ' and a menu exists, the four items are appended here as well as in that setter.
        If AddBasicContextButtons And Not Me.ContextMenuStrip Is Nothing Then

            MainImage.ContextMenuStrip = Me.ContextMenuStrip
            MainImage.ContextMenuStrip.Items.Add(ToolStripSeparator1)
            MainImage.ContextMenuStrip.Items.Add(CutToolStripMenuItem)
            MainImage.ContextMenuStrip.Items.Add(CopyToolStripMenuItem)
            MainImage.ContextMenuStrip.Items.Add(PasteToolStripMenuItem)

        End If

        ' Lets listeners pick up the starting primary colour.
        RaiseEvent PrimaryColourHasChanged()

    End Sub

    Private Sub MainImage_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseClick

        If Mode = ModeType.Paste Then

            ' Each click toggles the armed flag, and MainImage_MouseDoubleClick pastes while it is
            ' True. Without DoubleClickPaste, one click stamps the clip.
            If DoubleClickPaste = True Then

                If pasteTrue = True Then

                    pasteTrue = False

                Else

                    pasteTrue = True

                End If

            Else

                PasteWhere(e.Location)

            End If

        ElseIf Mode = ModeType.Pencil Then

            If e.Button = Windows.Forms.MouseButtons.Left Then

                ' A 1 by 1 outline at the pen-tip offset, 12 pixels left of and below the pointer,
                ' matching the guide lines. A left click uses the primary colour and any other
                ' button the secondary; the undo step was recorded on the press.
                DrawGraphics.DrawRectangle(New Pen(PrimaryColor), New Rectangle(e.Location.X - 12, e.Location.Y + 12, 1, 1))

            Else

                DrawGraphics.DrawRectangle(New Pen(SecondaryColor), New Rectangle(e.Location.X - 12, e.Location.Y + 12, 1, 1))

            End If

            MainImage.Image = DrawBitmap

        ElseIf Mode = ModeType.ColorThief Then

            ' Mode is restored first, so the dropper ends even when the click misses the picture
            ' or uses the middle button.
            Mode = lastMode
            ' The dropper picks 12 pixels left of and below the pointer, as the pencil draws; a tip
            ' off the picture picks nothing.
            If Not New Rectangle(Point.Empty, DrawBitmap.Size).Contains(e.X - 12, e.Y + 12) Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'Take into account if the pixel is transparent
                Dim tmpColour As Color = DrawBitmap.GetPixel(e.X - 12, e.Y + 12)

                ' A fully transparent pixel takes the colour of MainImage's background image at
                ' the same point when one is set, otherwise the transparent colour itself. Writing
                ' the field skips PrimaryColourHasChanged, so only PrimaryColourHasBeenUserChanged
                ' fires; the right-button branch does the same for the secondary colour.
                If tmpColour.A = 0 Then
                    If MainImage.BackgroundImage Is Nothing Then

                        mPrimaryColor = tmpColour

                    Else

                        'Draw the loaded background first
                        Dim loadedImg As New Bitmap(MainImage.BackgroundImage)
                        mPrimaryColor = loadedImg.GetPixel(e.X - 12, e.Y + 12)

                    End If
                Else
                    mPrimaryColor = tmpColour
                End If
                RaiseEvent PrimaryColourHasBeenUserChanged()

            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                'Take into account transparency
                Dim tmpColour As Color = DrawBitmap.GetPixel(e.X - 12, e.Y + 12)

                If tmpColour.A = 0 Then
                    If MainImage.BackgroundImage Is Nothing Then

                        mSecondaryColor = tmpColour

                    Else

                        'Draw the loaded background first
                        Dim loadedImg As New Bitmap(MainImage.BackgroundImage)
                        mSecondaryColor = loadedImg.GetPixel(e.X - 12, e.Y + 12)

                    End If
                Else
                    mSecondaryColor = tmpColour
                End If
                RaiseEvent SecondaryColourHasBeenUserChanged()
            End If


        ElseIf Mode = ModeType.AlphaBrush Then

            ' In AlphaBrush mode, a click only records an undo step.
            UndoAdd(DrawBitmap)

        Else

            ' Every other mode goes to DrawingRoutine with True as its second argument.
            DrawingRoutine(e, True)

        End If

    End Sub

    Private Sub MainImage_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, MainImage.MouseLeave

        ' Refresh repaints MainImage and wipes guide lines drawn with CreateGraphics; it is
        ' skipped in the modes listed here so their on-screen overlay or preview stays. Linked
        ' rulers are then reset to 0.
        If Mode = ModeType.Selection Or Mode = ModeType.Lasso _
        Or Mode = ModeType.RalvaTroDetector Or Mode = ModeType.Paste Or Mode = ModeType.ColorThief Then

        Else

            MainImage.Refresh()

        End If

        If Not LinkedRulerHorizontal Is Nothing Then LinkedRulerHorizontal.MoveCursorPosition(0)
        If Not LinkedRulerVertical Is Nothing Then LinkedRulerVertical.MoveCursorPosition(0)

    End Sub

    Private Sub MainImage_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseDoubleClick

        If Mode = ModeType.Lasso Then

            If e.Button = Windows.Forms.MouseButtons.Left Then


            End If

        ElseIf Mode = ModeType.Paste Then

            ' Pastes only when the preceding click armed it, and only in DoubleClickPaste mode.
            If pasteTrue = True Then

                If DoubleClickPaste = True Then

                    PasteWhere(e.Location)

                End If

            End If

        End If

    End Sub

    Private Sub MainImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseDown

        Dim drawR As New Rectangle(e.X, e.Y, ElipsisWidth, ElipsisWidth)

        If mouseIsDown = False Then

            If e.Button = Windows.Forms.MouseButtons.Left Then
                GradientBrush = New Drawing2D.LinearGradientBrush(drawR, mPrimaryColor, mSecondaryColor, GradientDrawMode)

            Else

                GradientBrush = New Drawing2D.LinearGradientBrush(drawR, mSecondaryColor, mPrimaryColor, GradientDrawMode)

            End If

        End If

        mouseIsDown = True
        lPoint = e.Location

        If mMode = ModeType.Shape Then

            If e.Button = Windows.Forms.MouseButtons.Left Then

                If ShapeStyle = ShapeType.Curve Then

                    ' Only the first press of a curve sets the anchor; later presses keep it.
                    If CurveLinePos = 0 Then

                        InitialPoint = e.Location
                        CurveLinePos = 1

                    Else
                    End If

                Else

                    InitialPoint = e.Location

                End If

                ' Refresh clears any earlier overlay.
                MainImage.Refresh()

            End If

        ElseIf mMode = ModeType.SprayCan Then

            Dim SprayCanColor As Color
            If e.Button = Windows.Forms.MouseButtons.Left Then

                SprayCanColor = PrimaryColor

            Else

                SprayCanColor = SecondaryColor

            End If

            If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right Then

                ' Sprays 20 dots per press in the button's colour. A middle press selects the
                ' secondary colour but sprays nothing.
                SprayCan(e.Location, 20, SprayCanColor)
                MainImage.Image = DrawBitmap

            End If

        ElseIf mMode = ModeType.Selection Then

            If e.Button = Windows.Forms.MouseButtons.Left Then

                Try

                    If e.Button = Windows.Forms.MouseButtons.Left Then

                        ' The anchor of the drag; MainImage_MouseMove measures the rectangle from
                        ' here.
                        cropX = e.X
                        cropY = e.Y
                        cropPen = New Pen(cropPenColor, cropPenSize)
                        cropPen.DashStyle = Drawing2D.DashStyle.Solid
                        Me.Cursor = Cursors.Cross

                    End If

                    MainImage.Refresh()

                Catch ex As Exception

                End Try

            End If

        ElseIf mMode = ModeType.Pencil Or mMode = ModeType.Brush Then

            ' One snapshot per press, so one undo removes a whole stroke.
            UndoAdd(DrawBitmap)

        ElseIf mMode = ModeType.ResizeMode Or mMode = ModeType.ResizeDynamicallyMode Then

            UndoAdd(DrawBitmap)

        ElseIf Mode = ModeType.GraphicsPathMode Then

            Try

                'In the future, the old drawing should be drawn
                Dim ImageSetMain As New Bitmap(DrawBitmap)
                Dim ImageSetGraphics As Graphics = Graphics.FromImage(ImageSetMain)

                Dim PointArray(2) As Point

                ' Example: pathPos 2 reads index 6 for both the start and the middle point, and
                ' the pointer gives the end. After a Mode change the list is empty, so the index
                ' throws and the preview is skipped.
                PointArray(0) = LastGraphicsPath((pathPos * 3))
                PointArray(1) = LastGraphicsPath((pathPos * 3))
                PointArray(2) = e.Location

                Dim GraphicsPen As New Pen(PrimaryColor, ElipsisWidth)

                GraphicsPen.EndCap = LineEndCap
                GraphicsPen.StartCap = LineStartCap

                ' Drawn on a copy and shown without touching DrawBitmap.
                ImageSetGraphics.DrawCurve(GraphicsPen, PointArray)

                MainImage.Image = ImageSetMain

            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub MainImage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseMove

        ' GetColour reads this position.
        mPos = e.Location

        If ShowGridReferrenceLines = True Then
            'Mode options to add & take off 12 units for the grip of the pen on the pencil
            If Mode = ModeType.Pencil Then
                ' Example: pointer (100, 50) draws guides to (88, 62), the pencil tip.
                Dim positioningModePencil As Point = New Point(e.Location.X - 12, e.Location.Y + 12)

                ' Refresh first erases the previous guide lines.
                MainImage.Refresh()
                MainImage.CreateGraphics.DrawLine(Pens.Red, New Point(positioningModePencil.X, 0), New Point(positioningModePencil.X, positioningModePencil.Y))
                MainImage.CreateGraphics.DrawLine(Pens.Red, New Point(0, positioningModePencil.Y), New Point(positioningModePencil.X, positioningModePencil.Y))

                'If the horizontal ruler is linked it will move the cursor tracker on it
                If Not LinkedRulerHorizontal Is Nothing Then
                    LinkedRulerHorizontal.MoveCursorPosition(positioningModePencil.X)
                End If

                'If the vertical ruler is linked it will move the cursor tracker on it
                If Not LinkedRulerVertical Is Nothing Then
                    LinkedRulerVertical.MoveCursorPosition(positioningModePencil.Y)
                End If

            ElseIf Mode = ModeType.Selection Or Mode = ModeType.Lasso _
            Or Mode = ModeType.RalvaTroDetector Or Mode = ModeType.Paste Or Mode = ModeType.ColorThief Then

            Else

                MainImage.Refresh()
                MainImage.CreateGraphics.DrawLine(Pens.Red, New Point(e.X, 0), New Point(e.X, e.Y))
                MainImage.CreateGraphics.DrawLine(Pens.Red, New Point(0, e.Y), New Point(e.X, e.Y))

            End If

        End If

        'Cropping rectangle functions
        If mMode = ModeType.Selection Then

            Try

                If MainImage.Image Is Nothing Then Exit Sub

                If e.Button = Windows.Forms.MouseButtons.Left Then

                    MainImage.Refresh()

                    ' Normalises the drag: anchor (50, 80) and pointer (20, 100) give CropP (20,
                    ' 80), width 30 and height 20.
                    If e.X > cropX Then

                        cropWidth = e.X - cropX
                        CropP.X = cropX

                    Else

                        cropWidth = cropX - e.X
                        CropP.X = e.X

                    End If

                    If e.Y > cropY Then

                        cropHeight = e.Y - cropY
                        CropP.Y = cropY

                    Else

                        cropHeight = cropY - e.Y
                        CropP.Y = e.Y

                    End If

                    cropRectangle.X = CropP.X
                    cropRectangle.Y = CropP.Y
                    cropRectangle.Width = cropWidth
                    cropRectangle.Height = cropHeight

                    ' A translucent fill (alpha 40) and a solid outline, drawn on screen only.
                    ' This handler records the rectangle; SetSelection is what copies pixels.
                    MainImage.CreateGraphics.FillRectangle(New SolidBrush(Color.FromArgb(40, 51, 153, 255)), CropP.X, CropP.Y, cropWidth, cropHeight)
                    MainImage.CreateGraphics.DrawRectangle(New Pen(Color.FromArgb(255, 51, 153, 255)), CropP.X, CropP.Y, cropWidth, cropHeight)

                End If

            Catch ex As Exception

                If Err.Number = 5 Then

                    Exit Sub

                Else

                End If

            End Try

            MainImage.Cursor = Cursors.Cross

        ElseIf mMode = ModeType.Shape Then

            'Reset the main ambigous code
            MainImage.Cursor = Cursors.Arrow
            ' Each move renders the chosen shape from InitialPoint to the pointer through
            ' SYVERELDrawShapes and shows the returned bitmap in MainImage.
            If e.Button = Windows.Forms.MouseButtons.Left Then

                Select Case ShapeStyle

                    Case Is = ShapeType.Star

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawStarShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Arrow

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawArrowShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Rectangle

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawRectangleShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Triangle

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawTriangleShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.RoundRectangle

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawRoundedRectangleShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Circle

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawCircleShape(DrawBitmap, ElipsisWidth, InitialPoint, e.Location, New SolidBrush(PrimaryColor), New SolidBrush(mSecondaryColor), Drawing2D.SmoothingMode.HighSpeed)
                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Line

                        Dim p1 As New Pen(PrimaryColor, ElipsisWidth)
                        p1.EndCap = LineEndCap
                        p1.StartCap = LineStartCap

                        Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawLineShape(DrawBitmap, p1, InitialPoint, e.Location)

                        MainImage.Image = tmpImg

                    Case Is = ShapeType.Curve

                        Dim p1 As New Pen(PrimaryColor, ElipsisWidth)
                        p1.EndCap = LineEndCap
                        p1.StartCap = LineStartCap

                        CurveLinePoints(0) = InitialPoint

                        ' At step 1 a straight line is previewed. At step 2 the pointer sets point
                        ' 2 while points 0 and 1 stay fixed, and DrawCurveShape gets them in the
                        ' order 0, 2, 1.
                        If CurveLinePos = 1 Then

                            CurveLinePoints(1) = e.Location
                            Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawLineShape(DrawBitmap, p1, CurveLinePoints(0), CurveLinePoints(1))
                            MainImage.Image = tmpImg

                        ElseIf CurveLinePos = 2 Then

                            CurveLinePoints(2) = e.Location
                            Dim tmpImg As Bitmap = EvdeNia.SYVERELDrawShapes.DrawCurveShape(DrawBitmap, p1, CurveLinePoints(0), CurveLinePoints(2), CurveLinePoints(1))
                            MainImage.Image = tmpImg

                        End If

                End Select

            Else

            End If

        ElseIf mMode = ModeType.Paste Then

            ' The preview follows the pointer whether or not a button is down.
            Dim tmpImg As Bitmap = DrawImageLocation(DrawBitmap, e.Location, ImgClip)
            MainImage.Image = tmpImg

        ElseIf mMode = ModeType.RalvaTroDetector Then

            ' Macros run again for every move inside their rectangle.
            MelriDexDetector(e.Location)

        Else

            ' All remaining modes are handed to DrawingRoutine.
            DrawingRoutine(e)

        End If

    End Sub

    ''' <summary>
    ''' KeyUp of Delete from either the control or MainImage deletes the selection in any mode, then
    ''' raises ImageChanged.
    ''' </summary>
    Private Sub MeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp, MainImage.KeyUp

        If e.KeyCode = Keys.Delete Then

            DeleteSelection()
            RaiseEvent ImageChanged()

        End If

    End Sub

#Region " Paste Routines "

    ''' <summary>
    ''' Pastes at the e.location point
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PasteWhere(ByVal e As Point)

        ' Cleared first, so the Mode assignment below, which checks this flag, does not paste a
        ' second time.
        pasteTrue = False
        UndoAdd(DrawBitmap)
        ' Stamped one pixel up and left of the point, as DrawImageLocation previews it, at the
        ' clip's pixel size.
        DrawGraphics.DrawImage(ImgClip, e.X - 1, e.Y - 1, ImgClip.Width, ImgClip.Height)

        ' Makes the pasted area the preview image that Copy and Cut use.
        SetSelection(e, ImgClip.Size)

        MainImage.Image = DrawBitmap

        ' Holding Shift keeps Paste mode for another stamp; otherwise the previous mode returns.
        If My.Computer.Keyboard.ShiftKeyDown Then

        Else

            Mode = lastMode
            RefreshCursors()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Mirrors the menu onto MainImage. In Pencil or Brush mode this brings the menu back until the
    ''' next Mode change removes it.
    ''' </summary>
    Private Sub ContextChange() Handles Me.ContextMenuChanged

        MainImage.ContextMenuStrip = Me.ContextMenuStrip

    End Sub

#End Region

#Region "Middleman"
    ''' <summary>
    ''' Each middleman call draws on DrawBitmap, then SetMainImage copies the whole picture, resizes
    ''' the control and marks it modified. No undo step is recorded.
    ''' </summary>
    Public Sub DrawLine(ByVal pen As Pen, ByVal pt1 As Point, ByVal pt2 As Point)
        DrawGraphics.DrawLine(pen, pt1, pt2)
        SetMainImage(DrawBitmap)
    End Sub

    Public Sub DrawEllipse(ByVal pen As Pen, ByVal rect As Rectangle)
        DrawGraphics.DrawEllipse(pen, rect)
        SetMainImage(DrawBitmap)
    End Sub

    Public Sub FillEllipse(ByVal brush As SolidBrush, ByVal rect As Rectangle)
        DrawGraphics.FillEllipse(brush, rect)
        SetMainImage(DrawBitmap)
    End Sub
#End Region

End Class
