' Loads a list of quiz questions from a file and shows them one at a time, each option as a radio
' button, keeping a running score. OpenFile resets the score and position and shows the first
' question. Each click of the next button scores the checked option against the stored answer,
' then advances. When the position moves past the last question, FinishedQuiz is raised. Position,
' Answer and Correct are the state shared between these steps.
Imports ObneTor

<System.ComponentModel.DefaultEvent("FinishedQuiz")> Public Class EVLEDEXStandardQuizViewer
    Private _UseFinishButton As Boolean
    Private _UseTimer As Boolean = False
    Private _FileToOpen As String
    Private _Time As Integer = 120
    Private _QuestionNumberToStart As Integer = 0
    ''' <summary>
    ''' Count of questions answered right so far; OpenFile resets it to zero.
    ''' </summary>
    Private Correct As Integer

    Private QuestionList As New List(Of BBSQuizQuestion)

    ''' <summary>
    ''' Zero-based index of the question on screen; it equals QuestionList.Count once the quiz has
    ''' moved past its last question.
    ''' </summary>
    Private Position As Integer
    ''' <summary>
    ''' Answer text of the current question, compared with the checked radio button's text.
    ''' </summary>
    Private Answer As String = ""

    Public Event FinishedQuiz()
    Public Property UseFinishButton() As Boolean
        Get
            Return _UseFinishButton
        End Get
        Set(ByVal value As Boolean)
            _UseFinishButton = value
        End Set
    End Property
    Public Property UseTimer() As Boolean
        Get
            Return _UseTimer
        End Get
        Set(ByVal value As Boolean)
            _UseTimer = value
        End Set
    End Property
    Public Property FileToOpen() As String
        Get
            Return _FileToOpen
        End Get
        Set(ByVal value As String)
            _FileToOpen = value
        End Set
    End Property
    Public Property Time() As Integer
        Get
            Return _Time
        End Get
        Set(ByVal value As Integer)
            _Time = value
        End Set
    End Property
    Public Property QuestionNumberToStart() As Integer
        Get
            Return _QuestionNumberToStart
        End Get
        Set(ByVal value As Integer)
            _QuestionNumberToStart = value
        End Set
    End Property
    Public Property ShowPositionInQuizLabel() As Boolean
        Get
            Return lblPosition.Visible
        End Get
        Set(ByVal value As Boolean)
            lblPosition.Visible = value
        End Set
    End Property
    Public Property DefaultText() As String
        Get
            Return QuestionText.Text
        End Get
        Set(ByVal value As String)
            QuestionText.Text = value
        End Set
    End Property

    Public Sub OpenFile(ByVal Filename As String)
        Dim BBTQU As New BBEQuickQuizUltraExtension


        QuestionList = BBTQU.OpenStandardQuizFile(Filename, titleLabel.Text)
        ' Set one below the start index because NextQuestion adds one first; with
        ' QuestionNumberToStart 0, Position becomes -1 and question 0 is shown.
        Position = QuestionNumberToStart - 1
        cmdNext.Text = "Next"

        Correct = 0
        lblCorrect.Text = 0 & "/" & QuestionList.Count

        NextQuestion()
    End Sub
    Public Sub NextQuestion()
        'Add 1 to position counter
        Position += 1

        'Check if new position is valid
        If Position < QuestionList.Count Then
            FlowLayoutPanel1.Controls.Clear()

            For Each [Option] As String In QuestionList.Item(Position).OptionsList
                Dim RadioButton As New RadioButton
                RadioButton.Text = [Option]
                FlowLayoutPanel1.Controls.Add(RadioButton)
            Next

            QuestionText.Text = QuestionList.Item(Position).QuestionString

            Answer = QuestionList.Item(Position).Answer
            lblPosition.Text = Position + 1 & "/" & QuestionList.Count
        End If

        ' With 3 questions, Position 2 gives 3 >= 3, so the button reads Finish while the last
        ' question is shown.
        If Position + 1 >= QuestionList.Count Then
            cmdNext.Text = "Finish"
        End If
    End Sub

    Private Sub CheckAnswer()
        ' Every control in the panel is a radio button added by NextQuestion. Only an exact text
        ' match scores, and no selection scores nothing.
        For Each Control As RadioButton In FlowLayoutPanel1.Controls
            'Check if checked = true and text = answer if so do action
            If Control.Checked = True Then
                If Control.Text = Answer Then
                    Correct += 1
                End If
            End If
        Next

        lblCorrect.Text = Correct & "/" & QuestionList.Count
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Once Position reaches the count, further clicks do nothing, so the last answer is scored
        ' and FinishedQuiz is raised only once.
        If Position < QuestionList.Count Then
            CheckAnswer()
            NextQuestion()
            If Position >= QuestionList.Count Then RaiseEvent FinishedQuiz()
        End If
    End Sub
End Class
