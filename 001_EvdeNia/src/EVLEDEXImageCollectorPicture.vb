' Shows one file as a square thumbnail tile, remembers the full image's pixel size, and reports
' hovering and left clicks to the viewer that owns it. Setting ImageName picks a loader by file
' extension, stores the loaded image's size in Sizes, and puts a ResizedSize-square thumbnail,
' passed through SYVERELImageFunctions.CirculateWithoutFrame, into ImageDis. ResizedSize has to be
' set before ImageName, because the thumbnail is built inside that setter. OwnerCtrl has to be set
' before any mouse event arrives, because the click and enter handlers call into it.
Option Explicit On

Friend Class EVLEDEXImageCollectorPicture
    Inherits System.Windows.Forms.UserControl

#Region " Declarations"
    Private ImageFileLoc As String
    Public Property OriginalLocation As Point
    Public Property OwnerCtrl As EVLEDEXImageCollectorViewer
    ''' <summary>
    ''' Untyped, so it is Object; it is passed as the last argument of every LoadBIF call.
    ''' </summary>
    Friend Property ReadOnlyImage
#End Region

#Region "Image Name And Jumping Routine"
    Public Property ImageName() As String
        Get
            Return ImageFileLoc
        End Get
        Set(ByVal value As String)
            ' The extension checks ignore case, so ".BIF" is read as a .bif file. Any
            ' failure is swallowed, leaving Sizes and the old image unchanged.
            Try
                ' The thumbnail is stretched to fill the control, so a 200 by 200 thumbnail in a
                ' 100 by 100 tile is shown at half scale.
                ImageDis.SizeMode = PictureBoxSizeMode.StretchImage
                ImageFileLoc = value

                If ImageName.EndsWith(".bif", StringComparison.OrdinalIgnoreCase) = True Then
                    Dim objBIF As New ObneTor.BBEBIFSerials
                    Sizes = objBIF.LoadBIF(ImageName, Nothing, Nothing, Nothing, ReadOnlyImage).Size
                    ' The thumbnail is always ResizedSize by ResizedSize, whatever the aspect
                    ' ratio, so an 800 by 400 source becomes a 200 by 200 square.
                    ImageDis.Image = SYVERELImageFunctions.CirculateWithoutFrame(objBIF.LoadBIF(ImageName, Nothing, Nothing, Nothing, ReadOnlyImage).GetThumbnailImage(ResizedSize, ResizedSize, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero), New SolidBrush(Color.White))
                ElseIf ImageName.EndsWith(".bba", StringComparison.OrdinalIgnoreCase) = True Then
                    Dim objBBA As New ObneTor.BBEBBASerials
                    Sizes = objBBA.OpenBBAFile(ImageName).Size
                    ImageDis.Image = SYVERELImageFunctions.CirculateWithoutFrame(objBBA.OpenBBAFile(ImageName).GetThumbnailImage(ResizedSize, ResizedSize, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero), New SolidBrush(Color.White))
                ElseIf ImageName.EndsWith(".wux", StringComparison.OrdinalIgnoreCase) Then
                    Dim objCWUX As New ObneTor.BBEWUXSerials
                    Sizes = objCWUX.GetDocumentPreview(ImageName).Size
                    ImageDis.Image = SYVERELImageFunctions.CirculateWithoutFrame(objCWUX.GetDocumentPreview(ImageName).GetThumbnailImage(ResizedSize, ResizedSize, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero), New SolidBrush(Color.White))
                ElseIf ImageName.EndsWith(".wbx", StringComparison.OrdinalIgnoreCase) Then
                    Dim objCWBX As New ObneTor.BBEWBXSerials
                    Sizes = objCWBX.GetDocumentPreview(ImageName).Size
                    ImageDis.Image = SYVERELImageFunctions.CirculateWithoutFrame(objCWBX.GetDocumentPreview(ImageName).GetThumbnailImage(ResizedSize, ResizedSize, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero), New SolidBrush(Color.White))

                Else

                    ' Disposing the full image releases the lock that Image.FromFile holds on the
                    ' file; ImageDis keeps only the separate image that GetThumbnailImage returns.
                    Using fullImage As Image = Image.FromFile(ImageFileLoc)
                        Sizes = fullImage.Size
                        ImageDis.Image = SYVERELImageFunctions.CirculateWithoutFrame(fullImage.GetThumbnailImage(ResizedSize, ResizedSize, AddressOf SYVERELImageFunctions.ThumbnailCallback, IntPtr.Zero), New SolidBrush(Color.White))
                    End Using
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property
#End Region

    Public WithEvents ContextStrip As ContextMenuStrip

    ''' <summary>
    ''' Holds the source image's full dimensions, not the thumbnail's; the viewer writes them into
    ''' the bottom label.
    ''' </summary>
    Public Property Sizes As Size

    Public Property ResizedSize As Integer = 200

    Public Function GetImageName() As String
        Return ImageFileLoc
    End Function

#Region " User Initiated "

    Public Sub Clicked(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, ImageDis.MouseClick
        ' Only the left button is reported, so a right click is left to the ContextMenuStrip.
        If e.Button = Windows.Forms.MouseButtons.Left Then OwnerCtrl.GetFileClicked(ImageFileLoc)
    End Sub

    ''' <summary>
    ''' This handler and the leave handler cover the same five controls, so the labels show while
    ''' the pointer is over any part of the tile.
    ''' </summary>
    Public Sub MouseEnteredMe() Handles BottomLabel.MouseEnter, TopLabel.MouseEnter, ImageDis.MouseEnter, MiddleLabel.MouseEnter, Me.MouseEnter
        TopLabel.Visible = True
        MiddleLabel.Visible = True
        BottomLabel.Visible = True

        ' Tells the owner which file is under the pointer; the value stays there after the pointer
        ' leaves, until another tile is entered.
        OwnerCtrl.LastFile = ImageFileLoc
    End Sub

    Private Sub EVLEDEXImageCollectorPicture_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, ImageDis.MouseLeave, TopLabel.MouseLeave, MiddleLabel.MouseLeave, BottomLabel.MouseLeave
        TopLabel.Visible = False
        MiddleLabel.Visible = False
        BottomLabel.Visible = False
    End Sub

#End Region

End Class
