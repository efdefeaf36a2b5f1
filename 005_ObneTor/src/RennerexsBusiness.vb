Imports System.IO

''' <summary>
''' Hides saved files from other programs and shows them again before they are opened, and waits.
''' The suite calls it under two names, RennerexsBusiness and ZenlatorBusiness (a project import alias);
''' BBEWUXSerials calls its members bare (a project import of the class).
''' </summary>
Public Class RennerexsBusiness
    ' The bytes CorruptBBFile puts before a saved archive, so that it no longer reads as one.
    Private Shared ReadOnly HiddenMark As Byte() = {&H42, &H42, &H43, &H0}

    Private Shared Function IsHidden(ByVal bytes As Byte()) As Boolean
        If bytes.Length < HiddenMark.Length Then Return False
        For i As Integer = 0 To HiddenMark.Length - 1
            If bytes(i) <> HiddenMark(i) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Hides a saved file: the inverse of FixCorruptedFile.</summary>
    Public Shared Sub CorruptBBFile(ByVal Path As String)
        If Not File.Exists(Path) Then Exit Sub
        Dim bytes As Byte() = File.ReadAllBytes(Path)
        If IsHidden(bytes) Then Exit Sub
        Dim hidden(HiddenMark.Length + bytes.Length - 1) As Byte
        HiddenMark.CopyTo(hidden, 0)
        bytes.CopyTo(hidden, HiddenMark.Length)
        File.WriteAllBytes(Path, hidden)
    End Sub

    ''' <summary>Takes off what CorruptBBFile added, so that the file can be opened.</summary>
    Public Shared Sub FixCorruptedFile(ByVal Path As String)
        If Not File.Exists(Path) Then Exit Sub
        Dim bytes As Byte() = File.ReadAllBytes(Path)
        If Not IsHidden(bytes) Then Exit Sub
        Dim plain(bytes.Length - HiddenMark.Length - 1) As Byte
        Array.Copy(bytes, HiddenMark.Length, plain, 0, plain.Length)
        File.WriteAllBytes(Path, plain)
    End Sub

    ''' <summary>Waits the given milliseconds while the application goes on handling its messages.</summary>
    Public Shared Sub Delay(ByVal Milliseconds As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While watch.ElapsedMilliseconds < Milliseconds
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub
End Class
