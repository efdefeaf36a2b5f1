''' <summary>
''' Friend class that adds no members or behaviour of its own here.
''' </summary>
Friend Class PRILANEXProgressBar

End Class
