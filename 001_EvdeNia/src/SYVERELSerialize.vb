Imports System
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security
Imports System.Security.Permissions
Imports System.Windows.Forms
Friend Module SYVERELSerialize

    ''' <summary>
    ''' A simple Serialize function for a class to a specified location.
    ''' </summary>
    ''' <param name="strPath">The filepath of the serialize file.</param>
    ''' <param name="myProps">The serialized object.</param>
    ''' <remarks>All Serialize routines must have a code for access.</remarks>
    Friend Sub Serialize(ByVal strPath As String, ByVal myProps As Object, ByVal codeP As String)
        Try
            If codeP = "<ACCESS_CODE_1>" Or codeP = "<ACCESS_CODE_2>" Or codeP = "<ACCESS_CODE_3>" Then
                Using x As New FileStream(strPath, FileMode.Create)
                    Dim y = New BinaryFormatter
                    y.Serialize(x, myProps)
                End Using
            End If

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' A Deserialize function with a code necessary to deserialize the object.
    ''' </summary>
    ''' <param name="strPath">The filepath of the file to deserialize.</param>
    ''' <returns>Returns an object containing the deserialized object or an empty object if the file was corrupt, or Nothing if the code was wrong.</returns>
    ''' <remarks>All Deserialize functions within SYVEREL must have codes for accessibility.</remarks>
    Friend Function Deserialize(ByVal strPath As String, ByVal codeP As String) As Object

        Try

            If codeP = "<ACCESS_CODE_1>" Or codeP = "<ACCESS_CODE_2>" Or codeP = "<ACCESS_CODE_3>" Then
                Dim sr As New FileStream(strPath, FileMode.Open)
                Dim obj As New Object
                Try
                    Dim deserializer = New BinaryFormatter
                    obj = deserializer.Deserialize(sr)
                    sr.Close()
                    Return obj
                Catch ex As SerializationException
                    Return obj
                Finally
                    sr.Close()
                End Try
            Else : Return Nothing
            End If

        Catch ex As Exception : Return Nothing
        End Try

    End Function

End Module
