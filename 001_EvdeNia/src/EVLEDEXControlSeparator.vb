''' <summary>
''' Declares the class with an empty body that adds no fields or methods.
''' </summary>
Public Class EVLEDEXControlSeparator

End Class
