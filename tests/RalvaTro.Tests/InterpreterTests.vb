Imports System.IO
Imports Microsoft.Win32

Public Class InterpreterTests
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "MelriDexTests" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Folder)
    End Sub

    Private Shared Function Run(script As String, ByRef faulty As String) As String
        Dim console As New RichTextBox
        Call New RalvaTroInterpreter().RunMacroInProceduralMode(script, faulty, console)
        Return console.Text
    End Function

    <Fact>
    Public Sub ScriptKeepsVariablesBranchesOnReturnAndOutputsLines()
        Dim faulty As String = "not set"
        Dim shown As String = Run(
            "Set variable {""name"", ""Ann""};" & vbNewLine &
            "Add [2, 3, 4]" & vbNewLine &
            "{Start Output Lines}" & vbNewLine &
            "Multiply [mReturn, 2]" & vbNewLine &
            "Divide [mathPi, mathPi]; Reverse String [""abc""]" & vbNewLine &
            "{End Output Lines};" & vbNewLine &
            "// a comment" & vbNewLine &
            "Get variable {""name""}" & vbNewLine &
            "<If return [""Ann""]>" & vbNewLine &
            "  BBOutput [""matched"", ""t""]" & vbNewLine &
            "<Else>" & vbNewLine &
            "  BBOutput [""missed"", ""t""]" & vbNewLine &
            "<End If>" & vbNewLine &
            "<If not return [Ann]>" & vbNewLine &
            "  Output [""wrong branch"", ""t"", Information]" & vbNewLine &
            "<Else>" & vbNewLine &
            "  Output [""second"", ""t"", Information]" & vbNewLine &
            "<End If>", faulty)

        Assert.Null(faulty)
        Assert.Equal({"18", "1", "cba", "matched", "second"}, shown.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub FaultyLinesAreReportedAndTheScriptGoesOn()
        Dim faulty As String = Nothing
        Dim shown As String = Run("Fly [away]" & vbNewLine & "Divide [1]; Root [abc]" & vbNewLine & "Root [16]; BBOutput [mReturn]", faulty)

        Assert.Equal({"Fly [away]", "Root [abc]"}, faulty.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        Assert.Equal("4", shown.Trim)
    End Sub

    <Fact>
    Public Sub FileCommandsWorkInAFolderAndSaveLines()
        Dim source As String = Path.Combine(Folder, "a.txt")
        File.WriteAllText(source, "hello")
        Using picture As New Bitmap(2, 1)
            picture.SetPixel(0, 0, Color.Red)
            picture.Save(Path.Combine(Folder, "red.png"))
        End Using
        Dim faulty As String = Nothing
        Run("Change dir [""" & Folder & """]" & vbNewLine &
            "Copy File [""a.txt"", """ & Path.Combine(Folder, "b.txt") & """]" & vbNewLine &
            "Write to file [""b.txt"", "" world""]" & vbNewLine &
            "Grayscale [""red.png"", gray.png]" & vbNewLine &
            "{Start Saving Lines [""" & Path.Combine(Folder, "log.txt") & """]>" & vbNewLine &
            "Read file [""b.txt""]" & vbNewLine &
            "List files []" & vbNewLine &
            "{End Saving Lines};", faulty)

        Assert.Null(faulty)
        Dim log As String = File.ReadAllText(Path.Combine(Folder, "log.txt"))
        Assert.StartsWith("hello world", log)
        Assert.Contains("a.txt" & vbNewLine & "b.txt" & vbNewLine & "gray.png", log)
        Using gray As New Bitmap(Path.Combine(Folder, "gray.png"))
            Dim c As Color = gray.GetPixel(0, 0)
            Assert.True(c.R = c.G AndAlso c.G = c.B AndAlso c.R > 50 AndAlso c.R < 100, c.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub RegistryValuesAreWrittenAndReadBack()
        Dim faulty As String = Nothing
        Dim shown As String = Run(
            "Reverse String [""eulav""]" & vbNewLine &
            "Write Registry [Current user, ""Software\MelriDexTest"", ""kept""]" & vbNewLine &
            "Read Registry [Current user, ""Software\MelriDexTest"", ""kept""]; BBOutput [mReturn]", faulty)

        Assert.Null(faulty)
        Assert.Equal("value", shown.Trim)
        Assert.Equal("value", Registry.CurrentUser.OpenSubKey("Software\MelriDexTest").GetValue("kept"))
    End Sub

    <Fact>
    Public Sub MacroLinksRunTheirStatementsAndReportWhatFails()
        Registry.CurrentUser.CreateSubKey("Software\Rennerex's Business\Elements Office Ultra\Tutorial Master").SetValue("exepath location", "/bin/true")
        Dim interpreter As New RalvaTroInterpreter

        Assert.Equal("Started application successfully", interpreter.RunMacros("Run [Tutorial Master]"))
        Assert.Null(interpreter.RunMacros("Write Registry [HKCU, ""Software\MelriDexTest"", ""macro"", ""ran""]"))
        Assert.Equal("ran", Registry.CurrentUser.OpenSubKey("Software\MelriDexTest").GetValue("macro"))
        Assert.Contains("Unknown [x]", interpreter.RunMacros("Unknown [x]"))
    End Sub
End Class
