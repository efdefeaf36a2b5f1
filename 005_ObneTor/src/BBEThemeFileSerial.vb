Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' A theme of the suite's windows (.bbt).
''' </summary>
<Serializable()> Public Class BBEThemeFileSerial
    Friend Property ThemeName As String
    Friend Property TopImage As Image
    Friend Property BottomImage As Image
    Friend Property ForeColour As Color
    Friend Property HoverColour As Color
    Friend Property BackgroundColour As Color
    Friend Property Layout As ImageLayout
    Friend Property TopColour As Color
    Friend Property BottomColour As Color

    Public Sub SaveThemeFile(ByVal Filename As String, ByVal ThemeName As String, ByVal TopImage As Image, ByVal BottomImage As Image,
                             ByVal ForeColour As Color, ByVal HoverColour As Color, ByVal BackgroundColour As Color,
                             ByVal Layout As ImageLayout, ByVal TopColour As Color, ByVal BottomColour As Color)
        Dim theme As New BBEThemeFileSerial
        theme.ThemeName = ThemeName
        theme.TopImage = TopImage
        theme.BottomImage = BottomImage
        theme.ForeColour = ForeColour
        theme.HoverColour = HoverColour
        theme.BackgroundColour = BackgroundColour
        theme.Layout = Layout
        theme.TopColour = TopColour
        theme.BottomColour = BottomColour
        IO.File.Delete(Filename)
        SYVERELSerialize.Serialize(Filename, theme)
    End Sub

    Public Sub OpenThemeFile(ByVal Filename As String, ByRef ThemeName As String, ByRef TopImage As Image, ByRef BottomImage As Image,
                             ByRef ForeColour As Color, ByRef HoverColour As Color, ByRef BackgroundColour As Color,
                             ByRef Layout As ImageLayout, ByRef TopColour As Color, ByRef BottomColour As Color)
        Dim theme As BBEThemeFileSerial = DirectCast(SYVERELSerialize.Deserialize(Filename), BBEThemeFileSerial)
        ThemeName = theme.ThemeName
        TopImage = theme.TopImage
        BottomImage = theme.BottomImage
        ForeColour = theme.ForeColour
        HoverColour = theme.HoverColour
        BackgroundColour = theme.BackgroundColour
        Layout = theme.Layout
        TopColour = theme.TopColour
        BottomColour = theme.BottomColour
    End Sub
End Class
