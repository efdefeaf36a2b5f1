''' <summary>
''' Helpers for the MelriDex command menu.
''' </summary>
Public Class SYVERELMelriDex

    ''' <summary>
    ''' Makes a path or value fit to stand in a MelriDex statement: a path in one of the user's
    ''' folders is written with its path token (docs\, pics\, music\, temp\, desktop\, bbfolder\,
    ''' dpout\, dpvid\, programfiles\), which the interpreter turns back into the folder on the
    ''' computer that runs the script.
    ''' </summary>
    Public Shared Function DoChecks(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Dim folders As String()() = {
            New String() {My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business", "bbfolder\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.Temp & "\DPOut", "dpout\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.Temp & "\DPVid", "dpvid\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.MyDocuments, "docs\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.MyPictures, "pics\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.MyMusic, "music\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.Temp, "temp\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.Desktop, "desktop\"},
            New String() {My.Computer.FileSystem.SpecialDirectories.ProgramFiles, "programfiles\"}}
        Dim plain As String = Value.Replace("/"c, "\"c)
        For Each folder As String() In folders
            Dim prefix As String = folder(0).Replace("/"c, "\"c).TrimEnd("\"c) & "\"
            If prefix.Length > 1 AndAlso plain.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then
                Return folder(1) & plain.Substring(prefix.Length)
            End If
        Next
        Return Value
    End Function
End Class
