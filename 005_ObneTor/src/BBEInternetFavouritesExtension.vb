Imports System.Drawing

''' <summary>
''' A web favourite of the favourites panel (.bbfavourite).
''' </summary>
<Serializable()> Public Class BBEInternetFavouritesExtension
    Friend Property Title As String
    Friend Property Address As String
    Friend Property Icon As Image
    Friend Property AverageColour As Color
    Friend Property Description As String

    Public Sub OpenFavourite(ByVal Filename As String, ByRef Title As String, ByRef Address As String, ByRef Icon As Image,
                             ByRef AverageColour As Color, ByRef Description As String)
        Dim favourite As BBEInternetFavouritesExtension = DirectCast(SYVERELSerialize.Deserialize(Filename), BBEInternetFavouritesExtension)
        Title = favourite.Title
        Address = favourite.Address
        Icon = favourite.Icon
        AverageColour = favourite.AverageColour
        Description = favourite.Description
    End Sub
End Class
