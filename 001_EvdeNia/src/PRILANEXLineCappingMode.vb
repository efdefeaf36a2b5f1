''' <summary>
''' Dialog for choosing the start and end caps of a line, previewed on a thick diagonal line. Two
''' converters map combo-box text to LineCap values and back. On load the preview is drawn from
''' sMode and eMode and both boxes are filled from them. Each selection change re-reads both boxes
''' into those properties and redraws, and OK re-reads them once more before closing.
''' </summary>
Friend Class PRILANEXLineCappingMode
    Property eMode As System.Drawing.Drawing2D.LineCap = Drawing2D.LineCap.ArrowAnchor
    Property sMode As System.Drawing.Drawing2D.LineCap = Drawing2D.LineCap.Triangle
    ''' <summary>
    ''' Only the six listed names produce a cap; any other text, including "None" or an empty
    ''' selection, falls to NoAnchor.
    ''' </summary>
    Function StringToLineCap(StringIn As String) As System.Drawing.Drawing2D.LineCap
        Select Case StringIn
            Case "Arrow"
                Return System.Drawing.Drawing2D.LineCap.ArrowAnchor
            Case "Diamond"
                Return System.Drawing.Drawing2D.LineCap.DiamondAnchor
            Case "Flat"
                Return System.Drawing.Drawing2D.LineCap.Flat
            Case "Round"
                Return System.Drawing.Drawing2D.LineCap.Round
            Case "Square"
                Return System.Drawing.Drawing2D.LineCap.Square
            Case "Triangle"
                Return System.Drawing.Drawing2D.LineCap.Triangle
            Case Else
                Return System.Drawing.Drawing2D.LineCap.NoAnchor
        End Select
    End Function
    ''' <summary>
    ''' Every cap outside the six named ones, such as RoundAnchor, becomes "None", which
    ''' StringToLineCap turns into NoAnchor, so those caps do not survive a round trip.
    ''' </summary>
    Function LineCapToString(LineCapIn As System.Drawing.Drawing2D.LineCap) As String
        Select Case LineCapIn
            Case Drawing2D.LineCap.ArrowAnchor
                Return "Arrow"
            Case System.Drawing.Drawing2D.LineCap.DiamondAnchor
                Return "Diamond"
            Case System.Drawing.Drawing2D.LineCap.Flat
                Return "Flat"
            Case System.Drawing.Drawing2D.LineCap.Round
                Return "Round"
            Case System.Drawing.Drawing2D.LineCap.Square
                Return "Square"
            Case System.Drawing.Drawing2D.LineCap.Triangle
                Return "Triangle"
            Case Else
                Return "None"
        End Select
    End Function
    ''' <summary>
    ''' Closes with an OK result after taking both caps from the boxes.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.eMode = StringToLineCap(Me.EndCapComboBox.SelectedItem)
        Me.sMode = StringToLineCap(Me.StartCapComboBox.SelectedItem)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXGradientMode_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The preview uses the incoming property values before the boxes are set.
        RefreshLines()
        Dim startText As String = LineCapToString(sMode)
        Dim endText As String = LineCapToString(eMode)
        StartCapComboBox.Text = startText
        EndCapComboBox.Text = endText
    End Sub
    Private Sub RefreshLines()
        Dim b As New Bitmap(Me.imageDisp.Width, Me.imageDisp.Height) 'Not a good way to do this!
        Dim g As Graphics = Graphics.FromImage(b)
        ' An 8-pixel pen makes the caps visible; the line from (10,10) to (90,90) fits a box of
        ' about 100 pixels.
        Dim p1 As New Pen(Brushes.Blue, 8)
        p1.EndCap = Me.eMode
        p1.StartCap = Me.sMode
        g.DrawLine(p1, 10, 10, 90, 90)
        p1.Dispose()
        g.Dispose()
        ' The new bitmap is assigned before the old one is disposed, so the picture box never
        ' holds a disposed image.
        Dim oldImage As Image = Me.imageDisp.Image
        Me.imageDisp.Image = b
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' One handler serves both boxes and re-reads both, keeping both properties and the preview in
    ''' step.
    ''' </summary>
    Private Sub StartCapComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StartCapComboBox.SelectedIndexChanged, EndCapComboBox.SelectedIndexChanged
        Me.eMode = StringToLineCap(Me.EndCapComboBox.SelectedItem)
        Me.sMode = StringToLineCap(Me.StartCapComboBox.SelectedItem)
        RefreshLines()
    End Sub
End Class
