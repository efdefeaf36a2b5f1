Friend Class PRILANEXEditMacros

    Private _SenderControl As Object
    ''' <summary>
    ''' Set this before the form is shown: Load reads it, and Nothing closes the dialog at once.
    ''' Because it is typed as Object, DocumentMacros is resolved late, so an object without that
    ''' member fails only at run time.
    ''' </summary>
    Public Property SenderControl() As Object
        Get
            Return Me._SenderControl
        End Get
        Set(ByVal value As Object)
            Me._SenderControl = value
        End Set
    End Property


    Private Sub EVLEDEXEditMacros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.SenderControl Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        Me.EvledexCobraRichTextBox1.Text = Me.SenderControl.DocumentMacros
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Same write-back as the Save menu item; keep both in step.
        Me.SenderControl.DocumentMacros = Me.EvledexCobraRichTextBox1.Text
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closes without writing back, so unsaved edits are lost.
        Me.Close()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.NewFile()
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If Me.SenderControl Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' Replaces the box text with the caller's current value and discards any unsaved edits.
        Me.EvledexCobraRichTextBox1.Text = Me.SenderControl.DocumentMacros
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Me.SenderControl.DocumentMacros = Me.EvledexCobraRichTextBox1.Text
        Me.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.Undo()
    End Sub
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.Redo()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.Cut()
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.Copy()
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.Paste()
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Me.EvledexCobraRichTextBox1.SelectAll()
    End Sub
    Private Sub WordWrapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordWrapToolStripMenuItem.Click
        If Me.EvledexCobraRichTextBox1.WordWrap Then
            Me.EvledexCobraRichTextBox1.WordWrap = False
        Else
            Me.EvledexCobraRichTextBox1.WordWrap = True
        End If
        ' Reads the state back from the box so the check mark matches it; both start off.
        WordWrapToolStripMenuItem.Checked = Me.EvledexCobraRichTextBox1.WordWrap
    End Sub

End Class
