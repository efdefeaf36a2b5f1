''' <summary>
''' Converts text to ASCII bytes in EncryptString, and DecryptString turns a string into ASCII bytes
''' and straight back into a string.
''' </summary>
Public Class EVLEDEXRennerex2011ComplexAlgorithm
    Public Function EncryptString(ByVal StringIn As String) As Byte()
        Dim EncryptArray As Byte()
        Dim ASCIIEncodingObject As New System.Text.ASCIIEncoding
        EncryptArray = ASCIIEncodingObject.GetBytes(StringIn)
        Return EncryptArray
    End Function

    Public Function DecryptString(ByVal StringIn As String) As String
        Dim EncryptArray As Byte()
        Dim ASCIIEncodingObject As New System.Text.ASCIIEncoding
        ' ASCIIEncoding replaces any character above 127 with "?", so only pure-ASCII input comes
        ' back unchanged.
        EncryptArray = ASCIIEncodingObject.GetBytes(StringIn)
        Return ASCIIEncodingObject.GetString(EncryptArray)
    End Function

End Class
