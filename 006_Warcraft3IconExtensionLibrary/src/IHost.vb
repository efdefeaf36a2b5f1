''' <summary>
''' Contract a host implements so plugins can show it feedback text.
''' </summary>
Public Interface IHost

    Sub ShowFeedback(strFeedback As String)
End Interface
