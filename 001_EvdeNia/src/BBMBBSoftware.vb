''' <summary>
''' Launches a fixed set of external programs, and tests whether they are installed, by looking up
''' each program's executable path in a per-user registry value. Every Run method reads a key and
''' value name through SYVERELRegistryActions.RegistryRead, converts the result with CStr, and hands
''' it to Process.Start with the caller's arguments, discarding any exception. Every Check method
''' reads the same key and value as its Run partner and returns whether a file exists at that path.
''' All members are Shared and keep no state, so no call order is required, but a Check call is the
''' only way a caller learns beforehand whether a launch can find its file, because Run reports
''' nothing.
''' </summary>
Public Class BBMBBSoftware
    ''' <summary>
    ''' Arguments defaults to Nothing, which ProcessStartInfo treats as an empty argument string, so
    ''' a call with no parameter starts the program bare; for example a stored path of
    ''' C:\Tools\app.exe with Arguments "notes.txt" starts that executable with notes.txt as its
    ''' command line.
    ''' </summary>
    Public Shared Sub RunMelriDex2011Editor(Optional ByVal Arguments As String = Nothing)
        ' Any exception in the lookup or the launch, such as an empty FileName or a missing
        ' executable, is caught and ignored, so a failed launch looks the same to the caller as a
        ' successful one.
        Try
            ' A new ProcessStartInfo is built on each call, so nothing from one launch carries
            ' over to the next.
            Dim pStartInfo As New ProcessStartInfo
            ' Whatever RegistryRead returns becomes the FileName through CStr; this key and value
            ' name are repeated literally in CheckMelriDex2011EditorInstalled, and the two must be
            ' changed together.
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\MelriDex Editor", "exepath location"))
            pStartInfo.Arguments = Arguments
            ' The Process object returned here is discarded, so the caller cannot wait on the
            ' started program or read its exit code.
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other Run methods, this one reads a key outside the path the others share, so
    ''' renaming that shared path leaves this launch unaffected.
    ''' </summary>
    Public Shared Sub RunMelriDex2011Interpreter(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            ' This program is read from a different vendor key and a value named "exepath" rather
            ' than "exepath location". CheckMelriDex2011InterpreterInstalled reads the same
            ' pair, so a change to one must be made to both.
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Pat Example\MelriDex Interpreter", "exepath"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same read-and-start steps as the editor launcher, with its own subkey; the key string must
    ''' stay equal to the one in CheckCobwebInternetBrowserInstalled.
    ''' </summary>
    Public Shared Sub RunCobwebInternetBrowser(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This key sits one level higher than most, directly under the vendor key rather than inside
    ''' the suite subkey, so a change to the suite path does not reach it.
    ''' </summary>
    Public Shared Sub RunComputerSystem2009(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Computer System 2009", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each remaining Run method differs only in the subkey it reads; the read, the start and the
    ''' silent catch are the same.
    ''' </summary>
    Public Shared Sub RunDataProjectUltraEdition(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Data Project Ultra Edition", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub RunPainterProUltraEdition(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub RunQuickQuiz2011(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Quick Quiz 2011", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' As elsewhere, the key and value name are duplicated literally in
    ''' CheckRecordCheckerUltraEditionInstalled, and no shared constant keeps the pair in step.
    ''' </summary>
    Public Shared Sub RunRecordCheckerUltraEdition(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Record Checker Ultra Edition", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub RunTutorialMaster(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Tutorial Master", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub RunVUEBB(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\VUEBB", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads from a different suite subkey than RunWonderwordUltraEdition, so the two editions are
    ''' located and launched independently even though both use the value name "exepath location".
    ''' </summary>
    Public Shared Sub RunWonderwordBlackEdition(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Octagonal Office Black\Wonderword Black Edition", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The Ultra Edition path is read from the same suite subkey as most other programs here, not
    ''' from the one used by the Black Edition above.
    ''' </summary>
    Public Shared Sub RunWonderwordUltraEdition(Optional ByVal Arguments As String = Nothing)
        Try
            Dim pStartInfo As New ProcessStartInfo
            pStartInfo.FileName = CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Wonderword Ultra Edition", "exepath location"))
            pStartInfo.Arguments = Arguments
            Process.Start(pStartInfo)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only confirms that a file exists at the stored path, not that it can run, so
    ''' RunMelriDex2011Editor can still fail silently after this returns True.
    ''' </summary>
    Public Shared Function CheckMelriDex2011EditorInstalled() As Boolean
        ' There is no Try here, unlike the Run methods, so an exception thrown while reading the
        ' registry reaches the caller instead of becoming False.
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\MelriDex Editor", "exepath location")))
    End Function
    Public Shared Function CheckMelriDex2011InterpreterInstalled() As Boolean
        ' This must match the key and value name read by RunMelriDex2011Interpreter.
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Pat Example\MelriDex Interpreter", "exepath")))
    End Function
    ''' <summary>
    ''' Returns True only when the stored value names an existing file; a stale path left after the
    ''' program is removed gives False.
    ''' </summary>
    Public Shared Function CheckCobwebInternetBrowserInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser", "exepath location")))
    End Function
    ''' <summary>
    ''' Reads the shallower key that RunComputerSystem2009 uses, directly under the vendor key.
    ''' </summary>
    Public Shared Function CheckComputerSystem2009Installed() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Computer System 2009", "exepath location")))
    End Function
    Public Shared Function CheckDataProjectUltraEditionInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Data Project Ultra Edition", "exepath location")))
    End Function
    Public Shared Function CheckPainterProUltraEditionInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "exepath location")))
    End Function
    Public Shared Function CheckQuickQuiz2011Installed() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Quick Quiz 2011", "exepath location")))
    End Function
    ''' <summary>
    ''' Each remaining Check method pairs with the Run method of the same name and differs only in
    ''' the subkey it reads.
    ''' </summary>
    Public Shared Function CheckRecordCheckerUltraEditionInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Record Checker Ultra Edition", "exepath location")))
    End Function
    Public Shared Function CheckTutorialMasterInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Tutorial Master", "exepath location")))
    End Function
    Public Shared Function CheckVUEBBInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\VUEBB", "exepath location")))
    End Function
    ''' <summary>
    ''' Reads the separate suite subkey used by RunWonderwordBlackEdition, so a True result here
    ''' says nothing about whether the Ultra Edition is present.
    ''' </summary>
    Public Shared Function CheckWonderwordBlackEditionInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Octagonal Office Black\Wonderword Black Edition", "exepath location")))
    End Function
    ''' <summary>
    ''' Shares its key and value name with RunWonderwordUltraEdition; editing one string without the
    ''' other would let this report True while the launch looks elsewhere.
    ''' </summary>
    Public Shared Function CheckWonderwordUltraEditionInstalled() As Boolean
        Return My.Computer.FileSystem.FileExists(CStr(SYVERELRegistryActions.RegistryRead(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Wonderword Ultra Edition", "exepath location")))
    End Function
End Class
