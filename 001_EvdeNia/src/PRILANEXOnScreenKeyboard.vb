''' <summary>
''' The on-screen keyboard as a window of its own, kept above the others (BBOnScreenKeyboard and the
''' document editor's keyboard).
''' </summary>
Friend Class PRILANEXOnScreenKeyboard
End Class
