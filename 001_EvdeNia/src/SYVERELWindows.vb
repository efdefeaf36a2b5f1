''' <summary>
''' Controls the Windows session by launching system commands as separate processes. The taskbar is
''' hidden by force-ending explorer.exe through an awaited, hidden taskkill, and is restored by
''' starting explorer.exe again. Shutdown, restart and log-off pass /s, /r or /l to the shutdown
''' command without waiting.
''' </summary>
Public Class SYVERELWindows

    Public Shared Sub HideWindowsTaskbar()
        Dim Info As New System.Diagnostics.ProcessStartInfo("taskkill", "/F /IM explorer.exe")
        Info.WindowStyle = ProcessWindowStyle.Hidden
        Dim Proc As New System.Diagnostics.Process
        Proc.StartInfo = Info
        Proc.Start()
        Proc.WaitForExit()
    End Sub
    Public Shared Sub ShowWindowsTaskbar()
        Process.Start("explorer.exe")
    End Sub
    Public Shared Sub Shutdown()
        Process.Start("ShutDown", "/s")
    End Sub
    Public Shared Sub Restart()
        Process.Start("ShutDown", "/r")
    End Sub
    Public Shared Sub LogOff()
        Process.Start("ShutDown", "/l")
    End Sub
End Class
