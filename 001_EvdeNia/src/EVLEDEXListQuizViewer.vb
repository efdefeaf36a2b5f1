''' <summary>
''' Its ListContainer takes focus whenever the pointer enters a linked quiz item.
''' </summary>
Friend Class EVLEDEXListQuizViewer
End Class
