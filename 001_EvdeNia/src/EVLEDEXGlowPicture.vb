' Wraps an inner picture named MainPicture. The public Image and SizeMode properties map onto its
' background image and layout, which leaves its foreground Image free for a hover glow. Entering
' the picture draws the orange glow bitmap over the background, and leaving removes and disposes
' it. Click and double-click events from MainPicture are re-raised with MainPicture as the sender.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' DefaultEvent makes Click the handler the designer creates when the control is double-clicked.
''' </summary>
<DefaultEvent("Click")> _
Public Class EVLEDEXGlowPicture

    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Properties"
    Public Property Image() As Image
        Get
            Return MainPicture.BackgroundImage
        End Get
        Set(ByVal value As Image)

            MainPicture.BackgroundImage = value

        End Set
    End Property

    Public Property SizeMode() As ImageLayout
        Get
            Return MainPicture.BackgroundImageLayout
        End Get
        Set(ByVal value As ImageLayout)
            MainPicture.BackgroundImageLayout = value
        End Set
    End Property

#End Region

#Region "Events"
    Private Sub MainPicture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainPicture.DoubleClick
        RaiseEvent DoubleClick(sender, e)
    End Sub

    Private Sub MainPicture_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPicture.MouseClick
        RaiseEvent MouseClick(sender, e)
    End Sub

    Private Sub MainPicture_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainPicture.MouseEnter
        ' The icon is disposed after ToBitmap; MainPicture keeps the separate bitmap that ToBitmap
        ' produced until MouseLeave.
        Using glowIcon As Icon = My.Resources.GlowEffectOrange
            MainPicture.Image = glowIcon.ToBitmap
        End Using
    End Sub

    Private Sub MainPicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainPicture.MouseLeave
        Dim oldGlow As Image = MainPicture.Image
        ' The image is cleared before Dispose so the picture never paints a disposed bitmap.
        MainPicture.Image = Nothing
        If oldGlow IsNot Nothing Then oldGlow.Dispose()
    End Sub

    Private Sub MainPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainPicture.Click
        RaiseEvent Click(sender, e)
    End Sub

    Private Sub MainPicture_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPicture.MouseDoubleClick
        RaiseEvent MouseDoubleClick(sender, e)
    End Sub


#End Region

End Class
