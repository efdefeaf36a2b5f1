''' <summary>
''' Shows one multiple-choice question as radio buttons and reports whether the checked choice
''' matches the stored answer. Load enables startTimer, and its first tick builds the question
''' either from QuizQuestionList (when QuizFile is Nothing) or by reading QuizFile and picking index
''' QuizQuestion. Submitting compares the checked button's text with Answer, sets DialogResult to
''' Yes or No, restarts turnOffStatus and raises AnswerGiven. The properties are read on that first
''' tick, so they must be set before then.
''' </summary>
Friend Class PRILANEXQuickQuizQuestion
    Public Property QuizFile As String
    Public Property QuizQuestionList As String
    Public Property QuizQuestion As Integer
    Public Property ReadQuestionCommand As Boolean


    Dim qPos As Integer
    Dim Answer As String
#Region "Events"
    Public Event AnswerGiven()
#End Region

    Private Sub CheckAnswer()
        Dim UserAnswer As String = Nothing

        ' With no button checked, UserAnswer stays Nothing, which VB string comparison treats as
        ' an empty string.
        For Each rButton As RadioButton In FlowLayoutPanel1.Controls
            If rButton.Checked Then
                UserAnswer = rButton.Text
            End If
        Next

        If Answer = UserAnswer Then
            ' Stop then Start restarts turnOffStatus's interval from zero in either branch.
            turnOffStatus.Stop()
            turnOffStatus.Start()
            turnOffStatus.Enabled = True

            DialogResult = Windows.Forms.DialogResult.Yes
        Else
            turnOffStatus.Stop()
            turnOffStatus.Start()
            turnOffStatus.Enabled = True

            DialogResult = Windows.Forms.DialogResult.No
        End If
        RaiseEvent AnswerGiven()
    End Sub

#Region "Buttons"

    Private Sub cmdSubmitAnswer_Click(sender As Object, e As System.EventArgs) Handles cmdSubmitAnswer.Click
        CheckAnswer()
    End Sub
#End Region

    Private Sub startTimer_Tick(sender As System.Object, e As System.EventArgs) Handles startTimer.Tick
        ' Disabling the timer first makes this setup run only once.
        startTimer.Enabled = False

        Dim iQuestion As ObneTor.BBSQuizQuestion
        If QuizFile Is Nothing Then
            ' QuizQuestionList: Question, Answer#Answer#Answer#correct
            Dim Parts() As String = QuizQuestionList.Split(New Char() {","c}, 2)
            Dim Items As New List(Of String)(Parts(1).Trim.Split("#"c))
            iQuestion.QuestionString = Parts(0)
            iQuestion.Answer = Items(Items.Count - 1)
            Items.RemoveAt(Items.Count - 1)
            iQuestion.OptionsList = Items
        Else
            Dim Questions As New List(Of ObneTor.BBSQuizQuestion)
            Dim qExtension As New ObneTor.BBEQuickQuizUltraExtension

            Questions = qExtension.OpenStandardQuizFile(QuizFile, Text)
            ' QuizQuestion is a zero-based index into the loaded list.
            iQuestion = Questions(QuizQuestion)
        End If
        questionLbl.Text = iQuestion.QuestionString
        Answer = iQuestion.Answer

        For Each item In iQuestion.OptionsList
            Dim rButton As New RadioButton
            rButton.Text = item
            FlowLayoutPanel1.Controls.Add(rButton)
        Next
    End Sub

    Private Sub PRILANEXQuickQuizQuestion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
            startTimer.Enabled = True
    End Sub
End Class
