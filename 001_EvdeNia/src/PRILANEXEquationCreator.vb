''' <summary>
''' Dialog for an equation (Document) plus a note on what it is for (EvledexCobraRichTextBox1); both are
''' saved together as one equation file.
''' </summary>
Friend Class PRILANEXEquationCreator

    ''' <summary>
    ''' Each formatting handler sends the change to the note box only when that box has focus. In
    ''' every other case, including when neither box has focus, the change goes to the equation
    ''' (Document). The handlers below follow the same rule.
    ''' </summary>
    Private Sub boldToolstripBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles boldToolstripBtn.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.MakeBold()
        Else
            Document.MakeBold()
        End If
    End Sub

    Private Sub italicToolstripBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles italicToolstripBtn.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.MakeItalic()
        Else
            Document.MakeItalic()
        End If
    End Sub

    Private Sub underlineToolstripBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles underlineToolstripBtn.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.MakeUnderline()
        Else
            Document.MakeUnderline()
        End If
    End Sub

    Private Sub strikeoutToolstripBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles strikeoutToolstripBtn.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.MakeStrikeout()
        Else
            Document.MakeStrikeout()
        End If
    End Sub

    Private Sub cmdChangeFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangeFont.Click
        Dim FontSelectBox As New FontDialog()
        ' The font dialog always starts from the equation's selection font, even when the chosen
        ' font will be applied to the note box.
        FontSelectBox.Font = Document.SelectionFont

        If FontSelectBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Nothing changes if the dialog is cancelled, and the focus check is made only after
            ' the dialog has closed.
            If EvledexCobraRichTextBox1.Focused Then
                EvledexCobraRichTextBox1.SelectionFont = FontSelectBox.Font
            Else
                Document.SelectionFont = FontSelectBox.Font
            End If
        End If
    End Sub

    ''' <summary>
    ''' The target box is chosen by which one has focus when the button is clicked, just as with the
    ''' style buttons.
    ''' </summary>
    Private Sub SubScriptButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubScriptButton.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.SubScript()
        Else
            Document.SubScript()
        End If
    End Sub

    Private Sub SuperScriptButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SuperScriptButton.Click
        If EvledexCobraRichTextBox1.Focused Then
            EvledexCobraRichTextBox1.SuperScript()
        Else
            Document.SuperScript()
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Dim saveTemplate As New System.Windows.Forms.SaveFileDialog
        saveTemplate.Filter = "Equation (*.equation)|*.equation"
        ' The dialog adds no extension itself, so ".equation" is added, if needed, when the save
        ' path is built below.
        saveTemplate.AddExtension = False
        saveTemplate.AutoUpgradeEnabled = True
        ' The Equations folder is created before the dialog opens so it can be the starting
        ' folder. Creating it when it already exists does not fail.
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business\Resources\Equations\")
        saveTemplate.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business\Resources\Equations\"
        If saveTemplate.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Only the picked name and extension are read from this FileInfo. For example,
            ' "Area.txt" becomes "Area.txt.equation", while "Area.EQUATION" is kept as it is
            ' because the comparison ignores case.
            Dim newFile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(saveTemplate.FileName)
            Dim BBEBBEquationExtension As New ObneTor.BBEBBEquationExtension
            ' The folder is always the Equations folder, whatever folder was picked in the dialog;
            ' only the chosen file name is kept, and ".equation" is appended to it unless it already
            ' ends with it. The equation's RTF is passed before the note's RTF.
            BBEBBEquationExtension.SaveEquation(My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\Rennerex's Business\Resources\Equations\" & If(newFile.Extension.Equals(".equation", StringComparison.OrdinalIgnoreCase), newFile.Name, newFile.Name & ".equation"), Document.Rtf, EvledexCobraRichTextBox1.Rtf)
            ' The form reports OK and closes only after a save. Cancelling the save dialog leaves
            ' this form open and its result unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
