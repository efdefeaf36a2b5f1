' Hosts a slide made of buttons, list boxes and picture boxes, which are serialized one line per
' control and rebuilt from those lines. SaveSlide writes the same fields, in the same order, that
' LoadSlide reads back. The line list and the background image both go through
' BBESlideAwaySlideExtension. GetFormImage renders the control to a bitmap for previews.
Imports EvdeNia
Imports ObneTor

Friend Class EVLEDEXSlideControl

    Public Property FileToOpen As String

    Private Sub EVLEDEXSlide_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' VB's = Nothing comparison also matches an empty string, so no load is attempted when the
        ' path is empty.
        If FileToOpen = Nothing Then

        Else
            LoadSlide(FileToOpen)
        End If
    End Sub

    Public Sub LoadSlide(ByVal Filename As String)
        ' LoadSlide adds to the current Controls without clearing them, so calling it twice stacks
        ' both slides.
        Dim BBESlideAwaySlideExtensionObject As New BBESlideAwaySlideExtension
        Dim SlideList1 As New List(Of Object)
        ' Each entry is one space-separated line: type name, width, height, x, y, then for buttons
        ' the text (which may hold spaces) and an ARGB integer, for list and picture boxes the ARGB
        ' integer.
        BBESlideAwaySlideExtensionObject.OpenSlide(Filename, SlideList1, BackgroundImage)
        For Each LineArray As String In SlideList1
            Dim Split1() As String = LineArray.Split(" "c)
            Dim SlideControl As Control
            ' Button, list box and picture box lines are rebuilt; lines with other type names are
            ' skipped.
            Select Case LCase(Split1(0))
                Case "system.windows.forms.button"
                    SlideControl = ReturnStringAsControl(Split1(0))
                    ' CInt throws on a non-numeric field, which aborts the rest of the load.
                    Dim SlideSize = New System.Drawing.Size(CInt(Split1(1)), CInt(Split1(2)))
                    Dim SlideLocation = New System.Drawing.Point(CInt(Split1(3)), CInt(Split1(4)))
                    SlideControl.Size = SlideSize
                    SlideControl.Location = SlideLocation
                    ' The text is every field between index 5 and the last field. For example,
                    ' "System.Windows.Forms.Button 100 25 0 0 Click me -16777216" splits into 8
                    ' parts, giving the text "Click me" and the colour from part 7. Empty text
                    ' saves as a double space, which splits to one empty element, so the text
                    ' comes back as "".
                    SlideControl.Text = String.Join(" ", Split1, 5, Split1.Length - 6)
                    SlideControl.BackColor = Color.FromArgb(CInt(Split1(Split1.Length - 1)))
                    Controls.Add(SlideControl)
                Case "system.windows.forms.listbox", "system.windows.forms.picturebox"
                    SlideControl = ReturnStringAsControl(Split1(0))
                    SlideControl.Size = New System.Drawing.Size(CInt(Split1(1)), CInt(Split1(2)))
                    SlideControl.Location = New System.Drawing.Point(CInt(Split1(3)), CInt(Split1(4)))
                    SlideControl.BackColor = Color.FromArgb(CInt(Split1(5)))
                    Controls.Add(SlideControl)
            End Select
        Next
    End Sub
    Public Sub SaveSlide(ByVal Filename As String)
        Dim BBESlideAwaySlideExtensionObject As New BBESlideAwaySlideExtension
        Dim SlideList1 As New List(Of Object)
        For Each Slidething As Control In Controls
            ' GetType.ToString gives the full type name, such as System.Windows.Forms.Button.
            ' Derived control types therefore match no case and are not saved.
            Select Case LCase(Slidething.GetType.ToString)
                Case "system.windows.forms.button"
                    SlideList1.Add(Slidething.GetType.ToString & " " & Slidething.Size.Width & " " & Slidething.Size.Height & " " & Slidething.Location.X & " " & Slidething.Location.Y & " " & Slidething.Text & " " & Slidething.BackColor.ToArgb)
                Case "system.windows.forms.listbox", "system.windows.forms.picturebox"
                    SlideList1.Add(Slidething.GetType.ToString & " " & Slidething.Size.Width & " " & Slidething.Size.Height & " " & Slidething.Location.X & " " & Slidething.Location.Y & " " & Slidething.BackColor.ToArgb)
            End Select
        Next
        BBESlideAwaySlideExtensionObject.SaveSlide(Filename, SlideList1, BackgroundImage)
    End Sub


    Public Sub AddButton()
        Dim controlmade As New Button()
        controlmade.Size = New Size(100, 25)
        controlmade.Text = "button1"
        controlmade.Visible = True
        Controls.Add(controlmade)
    End Sub
    Public Sub AddPictureBox()
        Dim controlmade As New PictureBox()
        controlmade.BackColor = Color.Black
        controlmade.Size = New Size(100, 100)
        Controls.Add(controlmade)
    End Sub


    ''' <summary>
    ''' Any unrecognised name yields a TextBox. The richtextbox case is never reached from
    ''' LoadSlide, which filters on type before calling this.
    ''' </summary>
    Public Shared Function ReturnStringAsControl(ByVal StringIn As String) As Control
        Select Case LCase(StringIn)
            Case "system.windows.forms.button"
                Return New Button()
            Case "system.windows.forms.listbox"
                Return New ListBox()
            Case "system.windows.forms.picturebox"
                Return New PictureBox()
            Case "system.windows.forms.richtextbox"
                Return New RichTextBox()
            Case Else
                Return New TextBox()
        End Select
    End Function

    Public Function GetFormImage(ByVal include_borders As Boolean) As Bitmap
        ' Make a Bitmap with the form's image.
        Dim wid As Integer = Me.Width
        Dim hgt As Integer = Me.Height
        Dim bm As New Bitmap(wid, hgt)
        Me.DrawToBitmap(bm, New Rectangle(0, 0, wid, hgt))

        ' Crop if desired.
        If include_borders Then Return bm

        wid = Me.ClientSize.Width
        hgt = Me.ClientSize.Height
        Dim cropped_bm As New Bitmap(wid, hgt)

        ' Find the upper left corner of the cropped area.
        Dim point1 As New Point(0, 0)
        ' The client origin in screen coordinates, minus the control's own corner on the screen,
        ' gives the source rectangle's origin within bm.
        point1 = Me.PointToScreen(point1)
        ' Location is relative to the parent, so it is converted through the parent to screen
        ' coordinates. With no parent, Location is used as it stands.
        Dim corner As Point = If(Me.Parent Is Nothing, Me.Location, Me.Parent.PointToScreen(Me.Location))

        ' Crop.
        Dim dx As Integer = point1.X - corner.X
        ' For example, a client origin at screen (108,131) and a corner at (100,100) give dx 8 and
        ' dy 31. This skips the border and title area drawn into bm.
        Dim dy As Integer = point1.Y - corner.Y
        Dim gr As Graphics = Graphics.FromImage(cropped_bm)
        gr.DrawImage(bm, 0, 0,
            New Rectangle(dx, dy, wid, hgt),
            GraphicsUnit.Pixel)

        Return cropped_bm
    End Function

End Class
