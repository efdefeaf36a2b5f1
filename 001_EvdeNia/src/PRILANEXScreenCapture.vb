Friend Class PRILANEXScreenCapture

    Private cropX As Integer
    Private cropY As Integer
    Private cropWidth As Integer
    Private cropHeight As Integer
    Private oCropX As Integer
    Private oCropY As Integer
    Private cropBitmap As Bitmap

    Public cropPen As Pen
    Public cropPenSize As Integer = 5
    Public cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public cropPenColor As Color = Color.Silver

    Private tmppoint As Point
    Private _ImageToReturn As Image
    Public Property ImageToReturn() As Image
        Get
            Return _ImageToReturn
        End Get
        Set(ByVal value As Image)
            _ImageToReturn = value
        End Set
    End Property

    'take a full screen screenshot
    Private Sub PRILANEXScreenCapture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden during the capture so this form is not part of the screenshot, and shown again
        ' once the image is set.
        Me.Opacity = 0
        Dim b As New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)
        Dim g As Graphics = Graphics.FromImage(b)

        ' Copies from the screen origin at the bitmap's size, which is the primary screen's
        ' bounds.
        g.CopyFromScreen(0, 0, 0, 0, b.Size)
        g.Dispose()
        Me.MainImage.Image = b
        Me.Opacity = 1
    End Sub

    'register the down click of the mouse - set the x and y coordinates of the mouse, set the cursor to a cross
    Private Sub MainImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                If e.Button = Windows.Forms.MouseButtons.Left Then

                    'set the start point x and y
                    cropX = e.X
                    cropY = e.Y

                    If cropPen IsNot Nothing Then
                        cropPen.Dispose()
                    End If
                    cropPen = New Pen(cropPenColor, cropPenSize)
                    cropPen.DashStyle = Drawing2D.DashStyle.Solid

                    'set the cursor
                    Me.Cursor = Cursors.Cross

                End If
                MainImage.Refresh()
            Catch ex As Exception

            End Try
        End If
    End Sub

    'register the mouse move
    Private Sub MainImage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseMove
        Try
            If MainImage.Image Is Nothing Then
                Exit Sub
            End If
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Repainting the picture box wipes the rectangle from the previous move, because
                ' shapes drawn with CreateGraphics are not kept.
                MainImage.Refresh()
                ' These are negative when dragging left or up from the start point.
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY

                ' An alpha of 40 out of 255 keeps the fill translucent so the screenshot stays
                ' visible underneath.
                Using overlay As Graphics = MainImage.CreateGraphics(), fillBrush As New SolidBrush(Color.FromArgb(40, 51, 153, 255)), borderPen As New Pen(Color.FromArgb(255, 51, 153, 255))
                    overlay.FillRectangle(fillBrush, cropX, cropY, cropWidth, cropHeight)
                    overlay.DrawRectangle(borderPen, cropX, cropY, cropWidth, cropHeight)
                End Using

            End If
        Catch ex As Exception
            If Err.Number = 5 Then
                Exit Sub
            End If
        End Try
    End Sub

    'register the up click of the mouse
    Private Sub MainImage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainImage.MouseUp
        Try
            '--------------------
            'set the cursor back
            '------------------
            Me.Cursor = Cursors.Default

            Try
                'if the width or height of the screenshot is less than 1 then exit the sub
                If cropWidth < 1 OrElse cropHeight < 1 Then
                    Exit Sub
                End If

                'create the crop rectangle
                Dim cropRectangle As New Rectangle(cropX, cropY, cropWidth, cropHeight)

                'create a new bitmap with the property of the main image width and height
                Dim currentMainImage As New Bitmap(MainImage.Image, MainImage.Width, MainImage.Height)

                'create a new bitmap with the width and height of the crop just now
                cropBitmap = New Bitmap(cropWidth, cropHeight)
                ' The selection is drawn at the crop bitmap's top-left: a selection at (100,50)
                ' sized 200x80 takes source pixels x 100–299, y 50–129.
                Dim cropGraphics As Graphics = Graphics.FromImage(cropBitmap)

                cropGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                cropGraphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                cropGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                'draw the image on the graphics object from 0, 0 with the rectangle just created
                cropGraphics.DrawImage(currentMainImage, 0, 0, cropRectangle, GraphicsUnit.Pixel)
                cropGraphics.Dispose()
                currentMainImage.Dispose()
                ' The copy is made first so the returned image outlives the disposed crop bitmap.
                ImageToReturn = New Bitmap(cropBitmap)
                cropBitmap.Dispose()

                ' Set before Close so ShowDialog returns OK to the caller.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()

            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
