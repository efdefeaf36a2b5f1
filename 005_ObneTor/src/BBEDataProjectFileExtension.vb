Imports System.Drawing

''' <summary>
''' A page of a data project notebook (.dpf, and Welcome.dpw for its welcome image).
''' </summary>
<Serializable()> Public Class BBEDataProjectFileExtension
    Public Enum DataTypes
        RTF
        Image
    End Enum

    Friend Property Password As String
    Friend Property Data As Object
    Friend Property DataType As DataTypes
    Friend Property Title As String
    Friend Property Colour As Color
    Friend Property RalvaTro As String
    Friend Property DocumentMacros As String
    Friend Property Bookmarks As String

    Private Shared Function Read(ByVal Filename As String) As BBEDataProjectFileExtension
        Return DirectCast(SYVERELSerialize.Deserialize(Filename), BBEDataProjectFileExtension)
    End Function

    Public Sub SaveDataProjectFile(ByVal Filename As String, ByVal Password As String, ByVal Data As Object, ByVal DataType As DataTypes,
                                   ByVal Title As String, ByVal Colour As Color, ByVal RalvaTro As String, ByVal DocumentMacros As String, ByVal Bookmarks As String)
        Dim page As New BBEDataProjectFileExtension
        page.Password = Password
        page.Data = Data
        page.DataType = DataType
        page.Title = Title
        page.Colour = Colour
        page.RalvaTro = RalvaTro
        page.DocumentMacros = DocumentMacros
        page.Bookmarks = Bookmarks
        SYVERELSerialize.Serialize(Filename, page)
    End Sub

    ''' <summary>
    ''' Reads a page. Nothing is filled in when the password is not the page's.
    ''' </summary>
    Public Sub OpenDataProjectFile(ByVal Filename As String, ByVal Password As String, ByRef RTF As String, ByRef Image As Image,
                                   ByRef Title As String, ByRef Colour As Color, ByRef RalvaTro As String, ByRef DocumentMacros As String, ByRef Bookmarks As String)
        Dim page As BBEDataProjectFileExtension = Read(Filename)
        If page Is Nothing OrElse Not page.Password = Password Then Exit Sub
        If page.DataType = DataTypes.RTF Then
            RTF = CStr(page.Data)
        Else
            Image = CType(page.Data, Image)
        End If
        Title = page.Title
        Colour = page.Colour
        RalvaTro = page.RalvaTro
        DocumentMacros = page.DocumentMacros
        Bookmarks = page.Bookmarks
    End Sub

    Public Function ReturnTitle(ByVal Filename As String) As String
        Return Read(Filename).Title
    End Function

    Public Function ReturnColour(ByVal Filename As String) As Color
        Return Read(Filename).Colour
    End Function

    Public Function CheckIfDPFHasPassword(ByVal Filename As String) As Boolean
        Return Not Read(Filename).Password = Nothing
    End Function

    Public Function CheckDPFPassword(ByVal Filename As String, ByVal Password As String) As Boolean
        Return Read(Filename).Password = Password
    End Function
End Class
