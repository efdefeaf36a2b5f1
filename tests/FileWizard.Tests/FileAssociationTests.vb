Imports System.IO
Imports Microsoft.Win32

Public Class FileAssociationTests
    Private Const Products As String = "Software\Rennerex's Business\Elements Office Ultra\"

    ''' <summary>Records a product's path as the product does; closing the key lets Mono write it to disk for FileWizard.</summary>
    Private Shared Sub Record(product As String, exe As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Products & product)
            key.SetValue("exepath location", exe)
        End Using
    End Sub

    Private Shared Sub RunFileWizard(ParamArray args As String())
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FileWizard.exe")
        Dim info As New ProcessStartInfo("mono", Chr(34) & exe & Chr(34) & " " & String.Join(" ", args))
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(info)
            Assert.True(p.WaitForExit(60000), "FileWizard did not end")
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Private Shared Function OpenCommand(extension As String) As String
        Dim ext As RegistryKey = Registry.ClassesRoot.OpenSubKey("." & extension)
        If ext Is Nothing Then Return Nothing
        Dim command As RegistryKey = Registry.ClassesRoot.OpenSubKey(CStr(ext.GetValue("")) & "\shell\open\command")
        If command Is Nothing Then Return Nothing
        Return CStr(command.GetValue(""))
    End Function

    <Fact>
    Public Sub SilentRunAssociatesOnlyInstalledProducts()
        For Each ext As String In {"BIF", "BBA", "EVLEDEX", "RUX", "CSV", "TMX", "JPG"}
            Registry.ClassesRoot.DeleteSubKeyTree("." & ext, False)
            Registry.ClassesRoot.DeleteSubKeyTree(ext, False)
        Next
        Registry.CurrentUser.DeleteSubKeyTree(Products & "Tutorial Master", False)
        Record("VUEBB", "/opt/vuebb.exe")
        Record("Painter Pro Ultra Edition", "/opt/painter.exe")
        Record("Record Checker Ultra Edition", "/opt/records.exe")

        RunFileWizard("-silent")

        For Each ext As String In {"BIF", "BBA", "EVLEDEX"}
            Assert.Equal("/opt/painter.exe ""%l"" ", OpenCommand(ext))
        Next
        Assert.Equal("/opt/records.exe ""%l"" ", OpenCommand("RUX"))
        ' optional types only with -o, VUEBB's only with -vuebb, and Tutorial Master has no path
        Assert.Null(OpenCommand("CSV"))
        Assert.Null(OpenCommand("JPG"))
        Assert.Null(OpenCommand("TMX"))
    End Sub

    <Fact>
    Public Sub OptionalSwitchAlsoAssociatesCommonTypes()
        Registry.ClassesRoot.DeleteSubKeyTree(".CSV", False)
        Record("Record Checker Ultra Edition", "/opt/records.exe")

        RunFileWizard("-silent", "-o")

        Assert.Equal("/opt/records.exe ""%l"" ", OpenCommand("CSV"))
    End Sub
End Class
