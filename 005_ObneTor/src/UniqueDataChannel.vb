''' <summary>
''' Holds a named value of any type plus a PinPass string.
''' </summary>
<Serializable()> Public Structure UniqueDataChannel
    Public Property Name() As String
    Public Property Value() As Object
    Public Property PinPass() As String
End Structure
