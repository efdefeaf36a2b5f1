' Lets the user pick a gradient direction for gMode with four radio buttons and previews it as a
' blue-to-red gradient in imageDisp. The caller sets gMode before showing the form. Load checks
' the matching button, restores gMode and draws the preview. Each button's CheckedChanged handler
' then sets gMode and redraws. OK and Cancel only set DialogResult and close, so gMode keeps the
' last selection after either button.
Imports System.Drawing.Drawing2D
Friend Class PRILANEXGradientMode

    Public Property gMode As LinearGradientMode = LinearGradientMode.Vertical

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXGradientMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Checks the button of the mode passed in. Each button's CheckedChanged also runs when it
        ' is unchecked, so gMode is put back afterwards.
        Dim PassedMode As LinearGradientMode = gMode
        Select Case PassedMode
            Case LinearGradientMode.Horizontal
                radioHorizontal.Checked = True
            Case LinearGradientMode.BackwardDiagonal
                radioDiag1.Checked = True
            Case LinearGradientMode.ForwardDiagonal
                radioDiag2.Checked = True
            ' Vertical and any value not listed above land here; because gMode is restored below,
            ' such a value stays in gMode even though the top-to-bottom button is the one shown
            ' checked.
            Case Else
                radioTopToBottom.Checked = True
        End Select
        gMode = PassedMode
        RefreshGradient()


    End Sub

    Private Sub RefreshGradient()
        Dim b As New Bitmap(imageDisp.Width, imageDisp.Height)
        Dim g As Graphics = Graphics.FromImage(b)
        ' The gradient fills a fixed 100 by 100 square whatever the bitmap size, so a larger
        ' imageDisp shows transparent space beyond it and a smaller one clips it.
        Dim rect As New Rectangle(0, 0, 100, 100)
        Using lgb As New LinearGradientBrush(rect, Color.Blue, Color.Red, gMode)
            g.FillRectangle(lgb, rect)
        End Using
        g.Dispose()
        ' The old image is swapped out before it is disposed, so the picture box never holds a
        ' disposed bitmap and each redraw frees the previous one.
        Dim oldImage As Image = imageDisp.Image
        imageDisp.Image = b
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    
    ''' <summary>
    ''' Each of the four handlers writes its own mode to gMode and redraws, whether its button is
    ''' being checked or unchecked.
    ''' </summary>
    Private Sub radioTopToBottom_CheckedChanged(sender As Object, e As EventArgs) Handles radioTopToBottom.CheckedChanged
        gMode = LinearGradientMode.Vertical
        RefreshGradient()
    End Sub

    Private Sub radioHorizontal_CheckedChanged(sender As Object, e As EventArgs) Handles radioHorizontal.CheckedChanged
        gMode = LinearGradientMode.Horizontal
        RefreshGradient()
    End Sub

    Private Sub radioDiag1_CheckedChanged(sender As Object, e As EventArgs) Handles radioDiag1.CheckedChanged
        gMode = LinearGradientMode.BackwardDiagonal
        RefreshGradient()
    End Sub

    ''' <summary>
    ''' This button maps to ForwardDiagonal, while radioDiag1 maps to BackwardDiagonal.
    ''' </summary>
    Private Sub radioDiag2_CheckedChanged(sender As Object, e As EventArgs) Handles radioDiag2.CheckedChanged
        gMode = LinearGradientMode.ForwardDiagonal
        RefreshGradient()
    End Sub
End Class
