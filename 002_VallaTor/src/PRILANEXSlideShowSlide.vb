' Wraps one embedded slide control and forwards opening, saving and adding controls to it. It also
' returns a snapshot image of the slide for preview.
Imports EvdeNia

Public Class PRILANEXSlideShowSlide
    Private Sub PRILANEXSlideShowSlide_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Public Sub OpenFile(ByVal Filename As String)
        EvledexSlideControl1.LoadSlide(Filename)

    End Sub
    Public Sub SaveSlide(ByVal Filename As String)
        EvledexSlideControl1.SaveSlide(Filename)
    End Sub
    Public Sub AddButton()
        EvledexSlideControl1.AddButton()
    End Sub
    Public Sub AddPictureBox()
        EvledexSlideControl1.AddPictureBox()
    End Sub
    ' Return the current form image.
    Public Function ReturnPreview() As System.Drawing.Image
        SYVERELRennerexsBusiness.Delay(100)
        ' Passing True returns the uncropped image, borders included.
        Return EvledexSlideControl1.GetFormImage(True)
    End Function
End Class
