' Groups the enums and the four-channel structure used to name colours, channels, gradient
' directions and image file types.
#Region "Imports"

Imports System.ComponentModel
Imports i00SpellCheck
Imports System.Speech
Imports System.Xml.XPath
Imports System

#End Region

Public Class SYVERELStylesAndTypes



#Region "Enums and structures"

    Public Enum ColourChoice
        None
        Red
        Green
        Blue
        Alpha
    End Enum

    Public Enum ColourComponent


        Red
        Green
        Blue
    End Enum

    ''' <summary>
    ''' None is last, with value 6, so an unset ColourType defaults to Red (0), not None.
    ''' </summary>
    Public Enum ColourType
        Red
        Green
        Blue
        Yellow
        Magenta
        Cyan
        None
    End Enum

    Public Enum DiagonalGradientType
        Backwards
        Forwards
    End Enum


    Public Enum FileTypeExtension
        JPG
        BMP
        BIF
        PNG
    End Enum



#End Region


#Region "Classes to pickup on changes in component values in colour editor"

    ''' <summary>
    ''' The properties have no As clause, so each is typed Object and boxes any value assigned to
    ''' it.
    ''' </summary>
    Public Structure ColourComponents
        Public Property Red
        Public Property Green
        Public Property Blue
        Public Property Alpha
    End Structure


#End Region


End Class
