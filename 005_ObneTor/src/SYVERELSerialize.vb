Option Strict On
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.IO
''' <summary>
''' Writes an object graph to a file with BinaryFormatter and reads it back. Both sides install
''' BBMPageSettingsSurrogate.Selector, so a file must be read with the same selector it was written
''' with.
''' </summary>
Friend Module SYVERELSerialize
	Friend Sub Serialize(ByVal strPath As String, ByVal myProps As Object)
		Try
			' FileMode.Create overwrites an existing file. Any failure is swallowed, leaving the
			' caller no sign of it.
			Using sfs As New FileStream(strPath, FileMode.Create)
			Dim bf As New BinaryFormatter
			bf.SurrogateSelector = BBMPageSettingsSurrogate.Selector
			bf.Serialize(sfs, myProps)
			End Using
		Catch ex As Exception
		End Try
	End Sub 'Serialize

	''' <summary>
	''' Returns the deserialized object for the caller to cast, or Nothing if opening fails or the
	''' data is not a valid graph. The Finally closes the stream on both paths.
	''' </summary>
	Friend Function Deserialize(ByVal strPath As String) As Object

		Try
			Dim sfs As New FileStream(strPath, FileMode.Open)
			Dim myProps As New Object

			Try
				Dim bf As New BinaryFormatter
				bf.SurrogateSelector = BBMPageSettingsSurrogate.Selector
				myProps = bf.Deserialize(sfs)

				Return myProps
			Catch ifue As SerializationException
				Return Nothing
			Finally
				sfs.Close()
			End Try

		Catch
			' Something happened, so return nothing
			Return Nothing
		End Try
	End Function 'Deserialize

End Module
