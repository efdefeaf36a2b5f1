''' <summary>
''' Saves a ListBox's items to a text file and loads them back. SaveList writes each item followed
''' by CRLF and overwrites the file. OpenList appends each line it reads to the current items
''' without clearing them.
''' </summary>
Public Class EVLEDEXSaveableListBox
    Inherits System.Windows.Forms.ListBox

    Public Sub New()
    End Sub

    Public Sub SaveList(ByVal Location As String)
        Dim GetContents As String = Nothing

        For I = 0 To MyBase.Items.Count - 1
            GetContents = GetContents & MyBase.Items(I) & vbCrLf
        Next

        My.Computer.FileSystem.WriteAllText(Location, GetContents, False)
    End Sub

    Public Sub OpenList(ByVal Location As String)
        Dim ReadSave As String = My.Computer.FileSystem.ReadAllText(Location)

        ' An empty file compares equal to Nothing, so no items are added.
        If ReadSave = Nothing Then
        Else
            Dim myStrReader As IO.StringReader
            myStrReader = New System.IO.StringReader(ReadSave)
            Dim strLine As String = ""

            Do
                strLine = myStrReader.ReadLine()
                If Not strLine Is Nothing Then
                    MyBase.Items.Add(strLine)
                End If
            Loop While Not strLine Is Nothing
            myStrReader.Close()

        End If
    End Sub

End Class
