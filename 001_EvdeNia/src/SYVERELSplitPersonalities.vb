' Produces split-effect images. Each shared function cuts the input bitmap into a left and a right
' vertical strip with SYVERELImageFunctions.ReturnSectionOfImage. It runs one strip through an
' effect: colour inversion, grayscale, sepia or washout from SYVERELImageEffects, or SetIntensity.
' It then draws both strips side by side onto a new bitmap the size of the input. "Left" functions
' change the left strip and "Right" functions change the right strip, and the other strip is drawn
' as cut. The functions keep no state and don't call one another, so they can be called in any
' order.
Imports ObneTor.SYVERELFileClass
Imports EvdeNia.SYVERELStylesAndtypes
''' <summary>
''' Only shared functions are declared, and the constructor and property regions are empty, so the
''' class is used without creating an instance.
''' </summary>
Public Class SYVERELSplitPersonalities

#Region "Constructors"
#End Region

#Region "Properties"
#End Region

#Region "Methods"

    ''' <summary>
    ''' Inverts the colours of the left strip. tempHalf2 holds the left section only long enough to
    ''' be the effect's input. It is then reused for the untouched right section.
    ''' </summary>
    Public Shared Function SplitLeftInverted(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        ' The \ operator divides as Integer and rounds down. Width 800 gives 400, width 5 gives 2
        ' and width 7 gives 3. The left half uses this width and the right half takes the
        ' remaining columns, so together they cover the whole image for odd widths too.
        Dim xWidth As Integer = ImageIn.Width \ 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' This call must come before tempHalf2 is reassigned below. If it came after, the
        ' inversion would be applied to the right section instead of the left.
        tempHalf1 = SYVERELImageEffects.InvertColouring(tempHalf2, False)
        tempRect = New Rectangle(xWidth, 0, ImageIn.Width - xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' A new Bitmap created with only a width and height uses the 32bpp ARGB format and starts
        ' fully transparent. The two DrawImage calls below together cover all of it.
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        ' Passing a width and height makes DrawImage scale each half into a box of its section's
        ' width by xHeight, whatever size the section or effect returned.
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, ImageIn.Width - xWidth, xHeight)
        ' Only the Graphics is disposed here. tempNewBMP stays valid and becomes the caller's
        ' result.
        newGraphics.Dispose()
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Draws the left section unchanged and replaces the right section in place with its inverted
    ''' copy.
    ''' </summary>
    Public Shared Function SplitRightInverted(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        ' Unlike the \ in SplitLeftInverted, / divides as Double, and the assignment to Integer
        ' rounds to the nearest whole number, with halves going to the even number. Width 800
        ' gives 400, width 5 gives 2 (from 2.5) and width 7 gives 4 (from 3.5).
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf1 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' The right section starts at xWidth and has the same width as the left one. For even
        ' widths, the two sections meet at the middle and end exactly at the image's right edge.
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempHalf2 = SYVERELImageEffects.InvertColouring(tempHalf2, False)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        ' Both sections are drawn scaled into boxes of xWidth by xHeight, so the composed image
        ' keeps the full input height.
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Same cut-and-redraw sequence as SplitLeftInverted, but with MakeGrayscale on the left
    ''' section and / for halving, which rounds as described in SplitRightInverted.
    ''' </summary>
    Public Shared Function SplitLeftGray(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' As in the other Left functions, the effect reads tempHalf2 before the next line
        ' overwrites it with the right section.
        tempHalf1 = SYVERELImageEffects.MakeGrayscale(tempHalf2, False)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Grayscale counterpart of SplitRightInverted: the left section keeps its original colours and
    ''' only the right one is converted.
    ''' </summary>
    Public Shared Function SplitRightGray(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf1 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempHalf2 = SYVERELImageEffects.MakeGrayscale(tempHalf2, False)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Applies MakeSepia to the left section and leaves the right section as it is. The step order
    ''' is the same as in SplitLeftGray.
    ''' </summary>
    Public Shared Function SplitLeftSepia(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempHalf1 = SYVERELImageEffects.MakeSepia(tempHalf2, False)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Sepia counterpart of SplitRightGray: the right section is cut first and then replaced by its
    ''' sepia version.
    ''' </summary>
    Public Shared Function SplitRightSepia(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf1 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' Reassigning tempHalf2 to the effect's result means the second DrawImage draws the sepia
        ' copy, not the raw section.
        tempHalf2 = SYVERELImageEffects.MakeSepia(tempHalf2, False)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Applies WashoutImage to the left section and follows the same cut, effect and draw order as
    ''' the other Left functions.
    ''' </summary>
    Public Shared Function SplitLeftWashout(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempHalf1 = SYVERELImageEffects.WashoutImage(tempHalf2, False)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Applies WashoutImage to the right section only, and draws the left section as it was cut.
    ''' </summary>
    Public Shared Function SplitRightWashout(ByVal ImageIn As Bitmap) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf1 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempHalf2 = SYVERELImageEffects.WashoutImage(tempHalf2, False)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Three caller values go straight to SetIntensity: the ColourType, the high-point flag and the
    ''' white tolerance. Only the left section receives the change.
    ''' </summary>
    Public Shared Function SplitLeftIntensity(ByVal ImageIn As Bitmap, ByVal IntensityType As ColourType, ByVal UseHighPoints As Boolean, ByVal WhiteTolerance As Integer) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' The four zero arguments between UseHighPoints and WhiteTolerance are fixed here, so
        ' callers of this function cannot vary them. SetIntensity comes from
        ' SYVERELImageFunctions, not from SYVERELImageEffects like the other effects.
        tempHalf1 = SYVERELImageFunctions.SetIntensity(tempHalf2, IntensityType, UseHighPoints, 0, 0, 0, 0, WhiteTolerance)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        Return tempNewBMP
    End Function
    ''' <summary>
    ''' Right-half version of SplitLeftIntensity. It takes the same three caller parameters and the
    ''' same fixed zero arguments.
    ''' </summary>
    Public Shared Function SplitRightIntensity(ByVal ImageIn As Bitmap, ByVal IntensityType As ColourType, ByVal UseHighPoints As Boolean, ByVal WhiteTolerance As Integer) As Image
        Dim tempHalf1 As Image
        Dim tempHalf2 As Image
        Dim tempRect As Rectangle
        Dim tempNewBMP As Bitmap
        Dim newGraphics As Graphics
        Dim xWidth As Integer = ImageIn.Width / 2
        Dim xHeight As Integer = ImageIn.Height
        tempRect = New Rectangle(0, 0, xWidth, ImageIn.Height)
        tempHalf1 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        tempRect = New Rectangle(xWidth, 0, xWidth, ImageIn.Height)
        tempHalf2 = SYVERELImageFunctions.ReturnSectionOfImage(ImageIn, tempRect)
        ' The result replaces tempHalf2, so only the right section passes through SetIntensity
        ' before drawing.
        tempHalf2 = SYVERELImageFunctions.SetIntensity(tempHalf2, IntensityType, UseHighPoints, 0, 0, 0, 0, WhiteTolerance)
        tempNewBMP = New Bitmap(ImageIn.Width, ImageIn.Height)
        newGraphics = Graphics.FromImage(tempNewBMP)
        newGraphics.DrawImage(tempHalf1, 0, 0, xWidth, xHeight)
        newGraphics.DrawImage(tempHalf2, xWidth, 0, xWidth, xHeight)
        ' The result is a Bitmap returned as Image, so callers that need Bitmap members must cast
        ' it.
        Return tempNewBMP
    End Function

#End Region

End Class
