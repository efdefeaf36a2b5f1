Imports System.IO
Imports Microsoft.Win32

Public Class PainterProTests
    Private Const Key As String = "HKEY_CURRENT_USER\Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"

    ' Mono keeps a registry key it has read in memory for the rest of the domain, so what another
    ' process writes is read in a new domain each time.
    Private Shared Function ReadFromDisk(name As String) As String
        Dim domain As AppDomain = AppDomain.CreateDomain("registry", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            domain.SetData("name", name)
            domain.DoCallBack(AddressOf ReadValue)
            Return CStr(domain.GetData("value"))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Function

    Private Shared Sub ReadValue()
        AppDomain.CurrentDomain.SetData("value", Registry.GetValue(Key, CStr(AppDomain.CurrentDomain.GetData("name")), Nothing))
    End Sub

    <Fact>
    Public Sub StartedWithAPictureOpensItAsTheRecentImage()
        Dim picture As String = NewPicture(50, 40, Color.Red)
        Registry.CurrentUser.DeleteSubKeyTree(Key.Substring(Key.IndexOf("\") + 1), False)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PainterProUltraEdition.exe")
        Dim info As New ProcessStartInfo("mono", Chr(34) & exe & Chr(34) & " " & Chr(34) & picture & Chr(34))
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program As Process = Process.Start(info)
            Try
                Dim recent As String = Nothing
                For i As Integer = 1 To 60
                    recent = ReadFromDisk("recentImage1")
                    If recent IsNot Nothing OrElse program.WaitForExit(1000) Then Exit For
                Next
                Assert.Equal(picture, recent)
                Assert.False(program.HasExited, "Painter Pro ended instead of showing the picture")
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NewChildWithAFileAddsAnImageTabShowingIt()
        Dim picture As String = NewPicture(50, 40, Color.Blue)
        Using main As New PainterProUltraMain
            ShowMainWindow(main)
            Dim tabs As Integer = main.MainMDITabControl.TabPages.Count

            main.NewChild(picture)

            Assert.Equal(tabs + 1, main.MainMDITabControl.TabPages.Count)
            Dim image As PainterProUltraImage = main.MainMDITabControl.TabPages.Last.Form
            Dim shown As Bitmap = CType(image.DrawingControl.GetMainImage, Bitmap)
            Assert.Equal(New Size(50, 40), shown.Size)
            Assert.Equal(Color.Blue.ToArgb, shown.GetPixel(25, 20).ToArgb)
        End Using
    End Sub
End Class
