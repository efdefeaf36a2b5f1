''' <summary>
''' A modal prompt dialog: the caller sets the prompt text through LabelText, shows the form, and
''' reads the choice from DialogResult after it closes. On load, focus goes to InsertTextHere. Each
''' paint of the top panel extends glass over the four border panels when Aero is reported enabled
''' and draws the lowercased caption on it; otherwise those panels are hidden.
''' </summary>
Friend Class PRILANEXInputBoxCombo
    Public Property LabelText()
        Get
            Return Me.LabelDisplay.Text
        End Get
        Set(ByVal value)
            Me.LabelDisplay.Text = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close, so ShowDialog returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXInputBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus lands on the input control, so the user can type at once.
        Me.InsertTextHere.Select()
    End Sub

    Private Sub TopPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
        Dim syverel As New SYVERELInterfaces
        If syverel.IsWindowsAeroEnabled = True Then
            Dim syverel2 As New SYVERELInterfaces
            syverel2.MakeWindowGlass(Me.Handle, Me.LeftPanel.Width, Me.RightPanel.Width, Me.TopPanel.Height, Me.BottomPanel.Height)
            Using measureFont As New System.Drawing.Font("Segoe UI", 22), drawFont As New System.Drawing.Font("Segoe UI", 22, System.Drawing.FontStyle.Regular)
            ' The measured width right-aligns the caption: with a 400-pixel form, 120-pixel text
            ' and a 20-pixel right panel, drawing starts at 400 - 120 - 10 - 20 = 250.
            Dim sz As Size = SYVERELConversion.ReturnSizeOfString(LCase(Me.Text), measureFont)
            syverel2.DrawTextOnGlass(Me.TopPanel.Handle, LCase(Me.Text), drawFont, New Rectangle(Me.Size.Width - sz.Width - 10 - Me.RightPanel.Width, 0, Me.TopPanel.Width, Me.TopPanel.Height), 50)
            End Using
        Else
            ' Without Aero the glass frame panels serve no purpose, so all four are hidden.
            Me.TopPanel.Visible = False
            Me.LeftPanel.Visible = False
            Me.RightPanel.Visible = False
            Me.BottomPanel.Visible = False
        End If
    End Sub
End Class
