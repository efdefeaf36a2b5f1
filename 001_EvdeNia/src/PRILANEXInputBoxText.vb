''' <summary>
''' A text-entry dialog with a caption label that closes with OK or Cancel as its DialogResult.
''' Multiline mode can be set before the form is shown; turning it on lengthens the form by 55
''' pixels and the textbox by 50. Load applies the mode again only if the textbox is not yet
''' multiline, so the enlargement from the setter is not repeated. When Aero is enabled, painting
''' the top panel turns the border panels into glass and draws the lowercased title on it; otherwise
''' it hides those panels. The textbox's Button1Clicked event toggles password masking.
''' </summary>
Friend Class PRILANEXInputBoxText
    ''' <summary>
    ''' Backing field for IsMultiline, which Load reads, so it must be set before the form is shown.
    ''' </summary>
    Dim MLine As Boolean

    Public Property LabelText()
        Get
            Return LabelDisplay.Text
        End Get
        Set(value)
            LabelDisplay.Text = value
        End Set
    End Property

    Public Property IsMultiline As Boolean
        Get
            Return MLine
        End Get
        Set(ByVal value As Boolean)
            MLine = value
            ' Turning multiline off does not undo any earlier enlargement.
            If IsMultiline = False Then
                InsertTextHere.Multiline = False
            Else
                InsertTextHere.Multiline = True
                Size = New Size(Width, Height + 55)
                InsertTextHere.Size = New Size(InsertTextHere.Width, InsertTextHere.Height + 50)
            End If
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PRILANEXInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsMultiline = False Then
            InsertTextHere.Multiline = False
        ElseIf Not InsertTextHere.Multiline Then
            InsertTextHere.Multiline = True
            Size = New Size(Width, Height + 55)
            InsertTextHere.Size = New Size(InsertTextHere.Width, InsertTextHere.Height + 50)
        End If

        InsertTextHere.Select()
    End Sub

    Private Sub TopPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
        Dim MyNewSYVERELInterface As New SYVERELInterfaces

        If MyNewSYVERELInterface.IsWindowsAeroEnabled Then
            Dim [Interface] As New SYVERELInterfaces
            [Interface].MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanel.Height, BottomPanel.Height)
            Dim aSize As System.Drawing.Size

            Using measureFont As New System.Drawing.Font("Segoe UI", 22)
                ' The measured width right-aligns the title: x = form width − text width − 10 −
                ' right panel width, so 400 − 120 − 10 − 8 = 262.
                aSize = SYVERELConversion.ReturnSizeOfString(LCase(Me.Text), measureFont)
            End Using
            Using drawFont As New Font("Segoe UI", 22, FontStyle.Regular)
                [Interface].DrawTextOnGlass(TopPanel.Handle, LCase(Me.Text), drawFont, New Rectangle(Me.Size.Width - aSize.Width - 10 - RightPanel.Width, 0, TopPanel.Width, TopPanel.Height), 50)
            End Using
        Else
            TopPanel.Visible = False
            LeftPanel.Visible = False
            RightPanel.Visible = False
            BottomPanel.Visible = False
        End If
    End Sub

    Private Sub InsertTextHere_Button1Clicked() Handles InsertTextHere.Button1Clicked
        ' A mask other than U+25CF, including no mask at all, is switched to U+25CF; only that
        ' exact character is cleared to show plain text.
        If InsertTextHere.PasswordChar = ChrW(&H25CF) Then
            InsertTextHere.PasswordChar = Nothing
        Else
            InsertTextHere.PasswordChar = ChrW(&H25CF)
        End If
    End Sub

End Class
