Imports System.Drawing

''' <summary>
''' Serializable holder for a named text style, made up of a name string, a Font and a Color, saved
''' to and read from one file.
''' </summary>
<Serializable()> Public Class BBEQuickStyleSerials
    Friend stringName As String
    Friend stringFont As Font
    Friend colorOfString As Color


    Friend Property NameString() As String
        Get
            Return stringName
        End Get
        Set(ByVal Value As String)
            stringName = Value
        End Set
    End Property

    Friend Property FontName() As Font
        Get
            Return stringFont
        End Get
        Set(ByVal Value As Font)
            stringFont = Value
        End Set
    End Property

    Friend Property ColorFont() As Color
        Get
            Return colorOfString
        End Get
        Set(ByVal Value As Color)
            colorOfString = Value
        End Set
    End Property

    ''' <summary>
    ''' Deserializes the file, returns the colour and font through the ByRef arguments, and gives
    ''' back the style name as the function result.
    ''' </summary>
    Public Function OpenStyle(ByVal Filename As String, ByRef ColorText As Color, ByRef FontStyle As Font) As String

        Dim bp As New BBEQuickStyleSerials
        bp = New BBEQuickStyleSerials
        bp = SYVERELSerialize.Deserialize(Filename)
        ColorText = bp.ColorFont
        FontStyle = bp.FontName
        Return bp.NameString

    End Function

    ''' <summary>
    ''' Packs colour, font and name into a new instance and serializes it to Filename, leaving the
    ''' current instance's fields unchanged.
    ''' </summary>
    Public Sub SaveStyle(ByVal Filename As String, ByVal ColorText As Color, ByVal FontStyle As Font, ByVal TextString As String)
        Dim bp As New BBEQuickStyleSerials
        bp = New BBEQuickStyleSerials
        bp.ColorFont = ColorText
        bp.FontName = FontStyle
        bp.NameString = TextString
        SYVERELSerialize.Serialize(Filename, bp)



    End Sub

End Class
