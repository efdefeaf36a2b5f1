''' <summary>
''' One clickable segment of the address bar, created and set up by
''' EVLEDEXAddressBox.RefreshAddress. It sizes itself to its text plus padding and to its owner's
''' height, and on click writes its stored prefix address back to the owner and raises the owner's
''' SubButtonClicked.
''' </summary>
Class EVLEDEXAddressBoxSection
    Public Sub New()

        REM This call is required by the designer.
        InitializeComponent()

        REM Add any initialization after the InitializeComponent() call.

    End Sub

    Private mMyText As String
    Public Property MyAddress As String
    Public Property LinkedAddressBox As EVLEDEXAddressBox
    Public Property MyText() As String
        Get
            Return mMyText
        End Get
        Set(value As String)
            mMyText = value
            RefreshInformation()
        End Set
    End Property
    Public Property MyFont As Font
    Public Property MyForeColour As Color
    Private sizeOfString As Size


    Public Sub RefreshInformation()
        Try
            Using NewSizeOfString As New Bitmap(Me.Size.Width, Me.Size.Height)
                Using g As Graphics = Graphics.FromImage(NewSizeOfString)
                    ' When called from the MyText setter, before MyFont and LinkedAddressBox are
                    ' assigned, this ends in the Catch; the Load handler repeats it once they are
                    ' set.
                    sizeOfString = g.MeasureString(MyText, MyFont).ToSize
                End Using
            End Using
            ' Width is the measured text plus 8 pixels; height is two pixels less than the owning
            ' box.
            Me.Size = New Size(sizeOfString.Width + 8, LinkedAddressBox.Height - 2)
            Label1.Font = MyFont
            Label1.Text = MyText
            Label1.ForeColor = MyForeColour
        Catch ex As Exception

        End Try

    End Sub

    Private Sub EVLEDEXAddressBoxSection_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        RefreshInformation()
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        ' The address is changed first, so SubButtonClicked listeners already see the new
        ' AddressLocation.
        LinkedAddressBox.AddressChanger = MyAddress
        LinkedAddressBox.ButtonClicked = 1
    End Sub

    Private Sub EVLEDEXAddressBoxSection_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Label1.MouseEnter
        Dim previousImage As Image = Label1.Image
        Using glowBitmap As Bitmap = My.Resources.Resources.GlowEffectOrange.ToBitmap
            Label1.Image = glowBitmap.GetThumbnailImage(Label1.Width, Label1.Height, New Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), IntPtr.Zero)
        End Using
        If previousImage IsNot Nothing Then previousImage.Dispose()
        ' The border shows only while the pointer is over the label and is removed again on
        ' MouseLeave.
        Me.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub EVLEDEXAddressBoxSection_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Label1.MouseLeave
        Dim previousImage As Image = Label1.Image
        Label1.Image = Nothing
        If previousImage IsNot Nothing Then previousImage.Dispose()
        Me.BorderStyle = BorderStyle.None
    End Sub
End Class
