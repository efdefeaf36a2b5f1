''' <summary>
''' Builds a quiz one question at a time. The question text sits in txtQuestion, each answer option
''' is a TextBox in FlowLayoutPanel1, and the correct answer is the text of OptionComboBox.
''' questionList holds the stored questions and questionPos is the index of the one on screen; a
''' position equal to questionList.Count stands for a new question that is not yet stored. Moving
''' forward or back first writes the visible question into the list at questionPos, then clears the
''' panel and rebuilds it from the neighbouring entry. Saving stores the visible question again and
''' passes the whole list and the title label's text to the quiz extension, while loading replaces
''' the list and shows entry 0.
''' </summary>
Public Class EVLEDEXStandardQuizCreator
    ''' <summary>
    ''' Each entry keeps question text, option strings and answer text, and the list order is the
    ''' order handed over for saving.
    ''' </summary>
    Private questionList As New List(Of ObneTor.BBSQuizQuestion)
    ''' <summary>
    ''' Zero-based index of the visible question, ranging from 0 to questionList.Count, where Count
    ''' means a new question.
    ''' </summary>
    Private questionPos As Integer = 0
    Private Sub txtQuestion_Button1Clicked() Handles txtQuestion.Button1Clicked
        NewOption()
    End Sub
    ''' <summary>
    ''' Adds one empty option box and gives it focus so typing goes straight into it; it is 30
    ''' pixels narrower than the panel.
    ''' </summary>
    Private Sub NewOption()
        Dim newTextbox As New TextBox
        newTextbox.Width = FlowLayoutPanel1.Width - 30
        FlowLayoutPanel1.Controls.Add(newTextbox)
        newTextbox.Select()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Filter = "Quick Quiz File (*.qqz)|*.qqz"
        If saveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The visible question is stored only after the dialog returns OK, so cancelling
            ' leaves questionList as it was, and edits still on screen are included in the save.
            StoreCurrentQuestion()
            Dim quickQuizExt As New ObneTor.BBEQuickQuizUltraExtension
            quickQuizExt.SaveStandardQuizFile(saveFileDialog.FileName, questionList, lblTitle.Text)
        End If
    End Sub
    Private Sub StoreCurrentQuestion()
        Dim options As New List(Of String)
        ' Every control in the panel is cast to TextBox, so the panel must hold only option boxes;
        ' option order follows control order.
        For Each optionTextBox As TextBox In FlowLayoutPanel1.Controls
            options.Add(optionTextBox.Text)
        Next
        Dim currentQuestion As New ObneTor.BBSQuizQuestion
        currentQuestion.Answer = OptionComboBox.Text
        currentQuestion.OptionsList = options
        currentQuestion.QuestionString = txtQuestion.Text
        ' With 3 stored questions, position 3 (a new question) appends and 0 to 2 replace in place.
        If questionPos >= questionList.Count Then
            questionList.Add(currentQuestion)
        Else ' Replaces the current question
            questionList(questionPos) = currentQuestion
        End If

    End Sub
    Private Sub txtQuestion_Button2Clicked() Handles txtQuestion.Button2Clicked
        NextQuestion()
    End Sub
    Public Sub NextQuestion()
        ' A position below 0 is brought back to 0 first.
        If questionPos < 0 Then
            questionPos = 0
        End If
        txtQuestion.Button3Enabled = True

        ' At a new position the question is appended and the editor emptied, and questionPos
        ' becomes the new Count: with 2 stored questions at position 2, the third is added and the
        ' position moves to 3, again a new question.
        If questionPos = questionList.Count Then ' This means that the user is making a new question
            Dim options As New List(Of String)
            For Each optionTextBox As TextBox In FlowLayoutPanel1.Controls
                options.Add(optionTextBox.Text)
            Next
            Dim currentQuestion As New ObneTor.BBSQuizQuestion
            currentQuestion.Answer = OptionComboBox.Text
            currentQuestion.OptionsList = options
            currentQuestion.QuestionString = txtQuestion.Text
            questionList.Add(currentQuestion)
            FlowLayoutPanel1.Controls.Clear()
            txtQuestion.Text = Nothing
            questionPos = questionList.Count
        Else
            'Store currently visible question in list
            Dim options1 As New List(Of String)
            For Each optionTextBox As TextBox In FlowLayoutPanel1.Controls
                options1.Add(optionTextBox.Text)
            Next
            Dim currentQuestion1 As New ObneTor.BBSQuizQuestion
            currentQuestion1.Answer = OptionComboBox.Text
            currentQuestion1.OptionsList = options1
            currentQuestion1.QuestionString = txtQuestion.Text
            questionList(questionPos) = currentQuestion1

            FlowLayoutPanel1.Controls.Clear()
            ' If the next index still holds a question, its text and options are loaded back;
            ' otherwise, as when going from position 2 of 3 to 3, the panel and question text are
            ' left empty for a new question.
            questionPos += 1
            If questionPos < questionList.Count Then
                txtQuestion.Text = questionList(questionPos).QuestionString
                For Each child As String In questionList(questionPos).OptionsList
                    Dim newTextbox As New TextBox
                    newTextbox.Text = child
                    newTextbox.Dock = DockStyle.Top
                    ' Items are appended here, and OptionComboBox_Click rebuilds them from the
                    ' panel later.
                    OptionComboBox.Items.Add(child)
                    FlowLayoutPanel1.Controls.Add(newTextbox)
                Next
                OptionComboBox.Text = questionList(questionPos).Answer
            Else
                txtQuestion.Text = Nothing
            End If
        End If
        ' Shows the zero-based position against the stored count, for example 3/3 while a fourth
        ' question is being written.
        lblQuizPos.Text = questionPos & "/" & questionList.Count
    End Sub
    Public Sub PreviousQuestion()
        ' At position 0 nothing is stored and the back button is disabled; NextQuestion enables it
        ' again.
        If questionPos <= 0 Then
            ' It is position 0 - don't try to load a question before it.
            txtQuestion.Button3Enabled = False
            questionPos = 0
        Else
            ' Captures the visible question exactly as StoreCurrentQuestion does, so edits survive
            ' stepping back.
            Dim options As New List(Of String)
            For Each optionTextBox As TextBox In FlowLayoutPanel1.Controls
                options.Add(optionTextBox.Text)
            Next
            Dim currentQuestion As New ObneTor.BBSQuizQuestion
            currentQuestion.Answer = OptionComboBox.Text
            currentQuestion.OptionsList = options
            currentQuestion.QuestionString = txtQuestion.Text
            If questionPos = questionList.Count Then ' This means that the user is making a new question
                questionList.Add(currentQuestion)
            Else
                questionList(questionPos) = currentQuestion
            End If

            FlowLayoutPanel1.Controls.Clear()
            ' The question shown is the one at the position the decrement below moves to.
            txtQuestion.Text = questionList(questionPos - 1).QuestionString
            For Each child As String In questionList(questionPos - 1).OptionsList
                Dim newTextbox As New TextBox
                newTextbox.Text = child
                newTextbox.Width = FlowLayoutPanel1.Width - 30
                OptionComboBox.Items.Add(child)
                FlowLayoutPanel1.Controls.Add(newTextbox)
            Next
            OptionComboBox.Text = questionList(questionPos - 1).Answer
            questionPos -= 1
        End If
        lblQuizPos.Text = questionPos & "/" & questionList.Count
    End Sub
    Private Sub txtQuestion_Button3Clicked() Handles txtQuestion.Button3Clicked
        PreviousQuestion()
    End Sub

    Private Sub OptionComboBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionComboBox.Click
        ' Rebuilds the choices from the current option boxes on each click, so the answer list
        ' reflects edits made since the question was loaded.
        OptionComboBox.Items.Clear()
        For Each optionTextBox As TextBox In FlowLayoutPanel1.Controls
            OptionComboBox.Items.Add(optionTextBox.Text)
        Next
    End Sub

    Private Sub lblTitle_Click(sender As System.Object, e As System.EventArgs) Handles lblTitle.Click
        ' The returned text becomes the title that cmdSave_Click passes when saving.
        lblTitle.Text = SYVERELDisplays.BBTextInputBox("Please insert a title for this quiz", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
    End Sub
    Public Sub OpenFile(ByVal Filename As String)
        Dim quickQuizExt As New ObneTor.BBEQuickQuizUltraExtension
        ' The loaded list replaces the current one entirely and the view jumps to index 0, which
        ' is read directly, so the file must yield at least one question.
        questionList = quickQuizExt.OpenStandardQuizFile(Filename, lblTitle.Text)
        questionPos = 0
        FlowLayoutPanel1.Controls.Clear()
        txtQuestion.Text = questionList(questionPos).QuestionString
        For Each child As String In questionList(questionPos).OptionsList
            Dim newTextbox As New TextBox
            newTextbox.Text = child
            OptionComboBox.Items.Add(child)
            FlowLayoutPanel1.Controls.Add(newTextbox)
        Next
        OptionComboBox.Text = questionList(questionPos).Answer
        lblQuizPos.Text = questionPos & "/" & questionList.Count

    End Sub

    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "Quick Quiz File (*.qqz)|*.qqz"
        ' Only an OK result loads the file; cancelling leaves the editor and questionList
        ' untouched.
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OpenFile(openFileDialog.FileName)
        End If
    End Sub

    Private Sub txtQuestion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQuestion.TextChanged

    End Sub
End Class
