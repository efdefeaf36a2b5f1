''' <summary>
''' Plugin contract: given a host, exposes a name and computes a double from two integers.
''' </summary>
Public Interface IPlugin

    Sub Initialize(Host As IHost)

    ReadOnly Property Name() As String

    Function Calculate(int1 As Integer, int2 As Integer) As Double
End Interface
