''' <summary>
''' Shows a dialog in which the user picks a value with a track bar and sees it in a label followed
''' by an optional suffix. The label is filled from the bar and the suffix when the form loads, and
''' again on every scroll. OK and Cancel set the dialog result before closing. When Aero is enabled,
''' the top panel's paint extends glass to the border panels' sizes and draws the lowercased title
''' on it; otherwise those panels are hidden.
''' </summary>
Friend Class PRILANEXInputBoxTrack
    Public Property LabelText As Object
        Get
            Return LabelDisplay.Text
        End Get
        Set(ByVal value As Object)
            LabelDisplay.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Set before the form loads so the first label text includes it; Nothing yields just the
    ''' number.
    ''' </summary>
    Private _LblExtra As String
    Public Property LblExtra() As String
        Get
            Return _LblExtra
        End Get
        Set(ByVal value As String)
            _LblExtra = value
        End Set
    End Property
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With value 5 and suffix " ms" the label reads "5 ms".
        Me.lblValue.Text = TrackBarMain.Value & Me.LblExtra
    End Sub

    Private Sub TopPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
        Dim [Interface] As New SYVERELInterfaces()
        If ([Interface].IsWindowsAeroEnabled) Then
            [Interface] = New SYVERELInterfaces()
            [Interface].MakeWindowGlass(Me.Handle, Me.LeftPanel.Width, Me.RightPanel.Width, Me.TopPanel.Height, Me.BottomPanel.Height)
            Using MeasureFont As New Drawing.Font("Segoe UI", 22), TitleFont As New Drawing.Font("Segoe UI", 22, FontStyle.Regular)
            Dim TextRequiredArea As Drawing.Size = SYVERELConversion.ReturnSizeOfString(LCase(Me.Text), MeasureFont)
            ' Right-aligns the title, e.g. width 400, text 120, right panel 8 gives x =
            ' 400-120-10-8 = 262.
            [Interface].DrawTextOnGlass(Me.TopPanel.Handle, LCase(Me.Text), TitleFont, New Drawing.Rectangle(Me.Size.Width - TextRequiredArea.Width - 10 - Me.RightPanel.Width, 0, Me.TopPanel.Width, Me.TopPanel.Height), 50)
            End Using
        Else
            Me.TopPanel.Visible = False
            Me.LeftPanel.Visible = False
            Me.RightPanel.Visible = False
            Me.BottomPanel.Visible = False
        End If
    End Sub

    Private Sub TrackBarMain_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarMain.Scroll
        Me.lblValue.Text = TrackBarMain.Value & Me.LblExtra
    End Sub
End Class
