' Wraps a regular-expression match of an encoder's progress line and exposes its capture groups as
' properties. The group numbers follow the patterns in the comments below. Numeric properties
' convert group text implicitly, so an empty or non-numeric group throws when read.
Imports System.Text.RegularExpressions
Class SYVERELLameProgress

    ' (%?\d+)/(\d+)\s+\((\d+)%(?:\|.{21}\|\s+){4}(?:\[(\d\d:\d\d)\s+\=\s+(\d\d:\d\d)\]\s+){2}([\d\.]+)x\s+(?:(\d\d:\d\d)\]|(\d+\+)x\s+(?:\-\s+\,\s+)?ETA:\s+(|\d+:\d\d:\d\d|\?|\-all frames\sdone\!))
    ' (%?\d+)/(\d+)\s+\((\d+)%(?:\|.{21}\|\s+){4}(?:\[(\d\d:\d\d)\s+\=\s+(\d\d:\d\d)\]\s+){2}([\d\.]+)x\s+(?:(\d\d:\d\d)\]|(\d+\+)x\s+(?:\-\s+\,\s+)?ETA:\s+(|\d+:\d\d:\d\d|\?))

    Private _m As Match
    Public ReadOnly Property FrameCurrent() As Integer
        Get
            Return _m.Groups(1).Value
        End Get
    End Property
    Public ReadOnly Property FrameMax() As Integer
        Get
            Return _m.Groups(2).Value
        End Get
    End Property
    Public ReadOnly Property PercentDone() As Integer
        Get
            Return _m.Groups(3).Value
        End Get
    End Property
    Public ReadOnly Property CPUTime() As String
        Get
            Return _m.Groups(4).Value
        End Get
    End Property
    Public ReadOnly Property CPUEstimate() As String
        Get
            Return _m.Groups(5).Value
        End Get
    End Property
    Public ReadOnly Property REALTime() As String
        Get
            ' Group 4 sits inside the bracket block that repeats twice, so it holds one capture
            ' per repetition. Index 1 is the second block.
            Return _m.Groups(4).Captures(1).Value
        End Get
    End Property
    Public ReadOnly Property REALEstimate() As String
        Get
            ' Groups 7 and 9 are alternative branches. Whichever branch did not match yields "".
            Return _m.Groups(7).Value
        End Get
    End Property
    Public ReadOnly Property PlayCPU() As Single
        Get
            Return _m.Groups(6).Value
        End Get
    End Property
    Public ReadOnly Property ETA() As String
        Get
            Return _m.Groups(9).Value
        End Get
    End Property

    'Make the class instances
    Sub New(ByVal m As Match)
        ' The properties read this match lazily on each access.
        _m = m
    End Sub

End Class
