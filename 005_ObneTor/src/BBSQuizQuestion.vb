''' <summary>
''' Holds one quiz question; CheckAnswer compares the given option with Answer only, ignoring
''' OptionsList.
''' </summary>
<Serializable()> Public Structure BBSQuizQuestion
    Public Property QuestionString As String
    Public Property OptionsList As List(Of String)
    Public Property Answer As String
    Public Function CheckAnswer(ByVal OptionIn As String) As Boolean
        Return OptionIn = Answer
    End Function

End Structure
