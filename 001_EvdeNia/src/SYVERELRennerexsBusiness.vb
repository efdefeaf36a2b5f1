Imports Microsoft.Win32

''' <summary>
''' What every program of the suite does on opening and closing its main window, and the shared
''' waits. SYVERELZenlatorBusiness is the same under its older name.
''' </summary>
Public Class SYVERELRennerexsBusiness

    ''' <summary>Waits the given milliseconds while the window goes on handling its messages.</summary>
    Public Shared Sub Delay(ByVal Milliseconds As Integer)
        ObneTor.RennerexsBusiness.Delay(Milliseconds)
    End Sub

    ''' <summary>Blocks the thread for the given milliseconds.</summary>
    Public Shared Sub Sleep(ByVal Milliseconds As Integer)
        Threading.Thread.Sleep(Milliseconds)
    End Sub

    ''' <summary>
    ''' Records where the program is installed (its "exepath location", which FileWizard and the
    ''' launchers read) and its version, and gives the window back the opacity, size and state it
    ''' was left with.
    ''' </summary>
    Public Shared Sub OpeningCommands(ByVal FormIn As Form, ByVal RegistryType As SYVERELRegistryActions.RegistryType, ByVal RegistryLocation As String, ByVal Version As Integer)
        Dim reg As New SYVERELRegistryActions
        reg.WriteRegistry(RegistryType, RegistryLocation, "exepath location", Application.ExecutablePath)
        reg.WriteRegistry(RegistryType, RegistryLocation, "revision", Version)
        Dim opacity As Object = reg.ReadRegistry(RegistryType, RegistryLocation, "opacity")
        If opacity IsNot Nothing AndAlso Val(opacity) > 0 Then FormIn.Opacity = Val(opacity)
        Dim bounds As String = CStr(reg.ReadRegistry(RegistryType, RegistryLocation, "windowBounds"))
        If bounds <> Nothing Then
            Dim part As String() = bounds.Split(","c)
            FormIn.StartPosition = FormStartPosition.Manual
            FormIn.Bounds = New Rectangle(CInt(part(0)), CInt(part(1)), CInt(part(2)), CInt(part(3)))
        End If
        If CStr(reg.ReadRegistry(RegistryType, RegistryLocation, "windowState")) = FormWindowState.Maximized.ToString Then
            FormIn.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Closes the forms of the window's tabs (one that refuses cancels the closing) and records the
    ''' window's size and state for OpeningCommands.
    ''' </summary>
    Public Shared Sub ClosingFormCommands(ByVal FormIn As Form, ByVal RegistryType As SYVERELRegistryActions.RegistryType, ByVal RegistryLocation As String, ByVal e As FormClosingEventArgs, ByVal TabControl As EVLEDEXTabControlWithOrb)
        If TabControl IsNot Nothing Then
            For Each page As EVLEDEXTabPage In TabControl.TabPages.ToArray
                page.Form.Close()
                If Not page.Form.IsDisposed AndAlso page.Form.Visible Then
                    e.Cancel = True
                    Exit Sub
                End If
            Next
        End If
        Dim reg As New SYVERELRegistryActions
        reg.WriteRegistry(RegistryType, RegistryLocation, "windowState", FormIn.WindowState.ToString)
        If FormIn.WindowState = FormWindowState.Normal Then
            Dim b As Rectangle = FormIn.Bounds
            reg.WriteRegistry(RegistryType, RegistryLocation, "windowBounds", b.X & "," & b.Y & "," & b.Width & "," & b.Height)
        End If
    End Sub

    ''' <summary>
    ''' Shows this computer's StickyEncrypt ID (the code that files sticky-encrypted to it carry) and
    ''' puts it on the clipboard.
    ''' </summary>
    Public Shared Sub GetStickyEncryptID()
        Dim id As String = New SYVERELNetworking().MacAddress
        Clipboard.SetText(id)
        MsgBox("The StickyEncrypt ID of this computer is " & id & ". It has been copied to the clipboard.", MsgBoxStyle.Information, "StickyEncrypt ID")
    End Sub

    ''' <summary>
    ''' Associates the suite's file types with its installed programs by running the File Wizard
    ''' beside this program.
    ''' </summary>
    Public Shared Sub FileAssociation()
        Try
            Process.Start(IO.Path.Combine(Application.StartupPath, "FileWizard.exe"))
        Catch ex As Exception
            MsgBox("The File Wizard could not be started: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class

''' <summary>
''' SYVERELRennerexsBusiness under its older name.
''' </summary>
Public Class SYVERELZenlatorBusiness
    Inherits SYVERELRennerexsBusiness
End Class
