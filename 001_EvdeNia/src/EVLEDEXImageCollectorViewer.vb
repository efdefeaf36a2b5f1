' Fills FlowLayoutPanel1 with EVLEDEXImageCollectorPicture tiles for files that match Extension
' under LocationString and all its subdirectories, and raises ImageHasBeenClicked when a tile
' reports a left click. RefreshImages takes one page of the file list, starting at StartPos and
' holding at most MaximumImageCount files. It builds each tile and labels it with the lowercase
' name, the size in megabytes and the pixel dimensions. InformationLabelColor picks the color used
' behind the labels. Tiles keep a reference to this viewer and call back through GetFileClicked
' and LastFile.
Option Explicit On

''' <summary>
''' Double-clicking the control in the designer creates a handler for ImageHasBeenClicked.
''' </summary>
<System.ComponentModel.DefaultEvent("ImageHasBeenClicked")> _
Public Class EVLEDEXImageCollectorViewer
    Inherits System.Windows.Forms.UserControl

#Region " Enumerations "
    Public Enum SelectionLabelColor
        Green = 0
        Blue = 1
        Red = 2
        Orange = 3
        Magenta = 4
        Black = 5
    End Enum
#End Region

#Region " Declarations "
    Private xPos As Integer                                                                                         'X Position of the Control
    Private yPos As Integer                                                                                         'Y Position of The Control
    Private iPoint As Integer
    Private rSize As Integer = 200                                                                                  ' Thumbnail Size Intially Holds 200
    Private l As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments                                     'Location of the files
    Private ob As ObjectModel.ReadOnlyCollection(Of String)                                                         ' File Collection
    ''' <summary>
    ''' Starts at the same value as the Green case below, so it matches the default
    ''' mInformationLabelColor.
    ''' </summary>
    Private Color As Color = Color.FromArgb(255, 120, 188, 39)
    Private mInformationLabelColor As SelectionLabelColor = SelectionLabelColor.Green                               'Holds the selected color to strip the text.
    Event ImageHasBeenClicked(ByRef Filename As String)
#End Region

#Region " Properties and Events "
    Public Property LocationString() As String
        Get
            Return l
        End Get
        Set(ByVal value As String)
            l = value
        End Set
    End Property

    Public Property InformationLabelColor() As SelectionLabelColor
        Get
            Return mInformationLabelColor
        End Get
        Set(ByVal value As SelectionLabelColor)
            mInformationLabelColor = value
            Select Case value
                Case SelectionLabelColor.Green
                    Color = Color.FromArgb(255, 120, 188, 39)
                Case SelectionLabelColor.Blue
                    Color = Color.FromArgb(255, 54, 163, 219)
                Case SelectionLabelColor.Red
                    Color = Color.FromArgb(255, 236, 8, 0)
                Case SelectionLabelColor.Orange
                    Color = Color.FromArgb(255, 255, 101, 1)
                Case SelectionLabelColor.Magenta
                    Color = Color.FromArgb(255, 207, 0, 106)
                ' Black, and any value outside the enumeration, gives Color.Black.
                Case Else
                    Color = Color.Black
            End Select
        End Set
    End Property

    Public Property ResizedSize As Integer
        Get
            Return rSize
        End Get
        Set(ByVal value As Integer)
            ' Values below 200 are raised to 200, so 150 becomes 200 and 300 stays 300.
            If value < 200 Then
                rSize = 200
            Else
                rSize = value
            End If
        End Set
    End Property

    Public Property ShowDetails As Boolean

    Public Property LastFile As String

    Public Property UseColorOnSecondaryInfoLabels As Boolean = False

    Public Property MaximumImageCount As Integer = 150
    Public Property GapBetweenImage As Integer = 20

    Public Property Extension As String = "*.bmp"

    Public Property StartPos As Integer = 0
    Public WithEvents ContextStrip As ContextMenuStrip

    ''' <summary>
    ''' Worked out once at construction from the initial values, 0 + 150 = 150; later changes to
    ''' StartPos or MaximumImageCount do not update it.
    ''' </summary>
    Private oPos As Integer = StartPos + MaximumImageCount

#End Region

#Region "Main Processes"

    ''' <summary>
    ''' The event gets this method's own copy of the name, so a handler that changes the ByRef
    ''' argument does not change the tile's file.
    ''' </summary>
    Friend Sub GetFileClicked(ByVal Filename As String)
        RaiseEvent ImageHasBeenClicked(Filename)
    End Sub

    Public Sub MouseEnters(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        Me.Focus()
    End Sub

    Public Sub RefreshImages()

        Dim Temp As New Size
        ' Reads the whole matching list again on every call, using the current LocationString and
        ' Extension wildcard.
        ob = My.Computer.FileSystem.GetFiles(LocationString, FileIO.SearchOption.SearchAllSubDirectories, Extension)


        ' Both ends are inclusive, so the end value is one less than StartPos + MaximumImageCount.
        ' VB evaluates the end value once per call, using the current StartPos and count.
        For I As Integer = StartPos To StartPos + MaximumImageCount - 1                                                      'For Loop To Get All Images
            ' Ends the page early when the list runs out; for example, 40 files with StartPos 0
            ' give 40 tiles.
            If I >= ob.Count Then Exit For

            Dim iFile As String = ob.Item(I)

            Dim DistPic As New EVLEDEXImageCollectorPicture
            ' Every tile is 100 by 100 whatever ResizedSize is, so larger thumbnails are scaled
            ' down to fit.
            With Temp
                .Width = 100
                .Height = 100
            End With
            DistPic.ResizedSize = ResizedSize
            ' The tile builds its thumbnail here, using the ResizedSize passed on above.
            DistPic.ImageName = iFile
            DistPic.Size = Temp
            DistPic.Cursor = Cursors.Hand
            DistPic.ContextMenuStrip = ContextStrip
            DistPic.OwnerCtrl = Me

            With DistPic.TopLabel
                Dim F As New SYVERELFileInformation
                .ForeColor = Color.White
                .BackColor = Color
                ' Only the name without its extension is shown, in lowercase.
                .Text = LCase(F.ReturnFilenameWithoutExtension(iFile))
                .AutoEllipsis = True
            End With

            With DistPic.MiddleLabel
                Dim F As New SYVERELFileInformation
                .ForeColor = Color.White
                If UseColorOnSecondaryInfoLabels = True Then .BackColor = Color
                .AutoEllipsis = True

                ' Bytes are divided by 1024 twice and shown to two decimals, so 3,145,728 bytes
                ' give "3.00mb" and 524,288 bytes give "0.50", which shows "less than one mb".
                If Format((F.ReturnFileSize(iFile) / 1024 / 1024), "0.00") < 1 Then
                    .Text = "less than one mb"
                Else
                    .Text = Format((F.ReturnFileSize(iFile) / 1024 / 1024), "0.00") + "mb"
                End If
            End With

            With DistPic.BottomLabel
                .ForeColor = Color.White
                If UseColorOnSecondaryInfoLabels = True Then .BackColor = Color
                .AutoEllipsis = True
                ' Sizes was filled when ImageName was set; if loading failed it keeps its default
                ' and shows "0 x 0".
                .Text = DistPic.Sizes.Width & " x " & DistPic.Sizes.Height
            End With

            ' Tiles already in the panel are not removed, so each call adds its page after the
            ' existing tiles.
            FlowLayoutPanel1.Controls.Add(DistPic)

            ' The grown value is not used as the loop bound.
            oPos = oPos + MaximumImageCount

        Next


    End Sub

#End Region

    Private Sub EVLEDEXImageCollectorViewer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
