Imports Microsoft.Win32
Imports System.Security.Principal
''' <summary>
''' Runs one file-association pass when the form loads. It reads executable paths that other
''' programs stored under HKEY_CURRENT_USER, and for each path it finds it writes HKEY_CLASSES_ROOT
''' entries so that a set of extensions opens with that executable. The process then ends through
''' EndTimer.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Set by any command-line argument containing "-o" or by a Yes to the first prompt. Once True,
    ''' each block that checks it also writes the commonly shared extensions (RTF, TXT, JPG, BMP,
    ''' PNG, GIF, CSV). Nothing in the form sets it back to False.
    ''' </summary>
    Private OptionalInstalls As Boolean
    ''' <summary>
    ''' Gates both blocks that read the VUEBB path. It is set by an argument containing "-vuebb" or
    ''' by a Yes to the second prompt. While it is False those two blocks write nothing, even if the
    ''' path exists.
    ''' </summary>
    Private VUEBB As Boolean
    ''' <summary>
    ''' Set only by an argument containing "-silent". When True, Load skips both MsgBox prompts, so
    ''' the command-line flags alone decide OptionalInstalls and VUEBB.
    ''' </summary>
    Private Silent As Boolean
    ''' <summary>
    ''' Returns the named value from SubKey under ParentKey, or an empty string if the subkey is
    ''' missing or any exception is raised. If the subkey exists but the value does not, GetValue
    ''' yields Nothing instead. Callers assign the result to a String and test it with = Nothing; in
    ''' Visual Basic an empty string compares equal to Nothing, so both not-found outcomes take the
    ''' skip branch.
    ''' </summary>
    Function ReadRegistry(ByVal ParentKey As RegistryKey, ByVal SubKey As String, ByVal ValueName As String) As Object
        Try
            Dim TestSubKey As RegistryKey
            ' The second argument True opens the subkey with write access even though only a read
            ' follows. If that open fails for any reason, the Catch turns it into the same "not
            ' installed" result as a missing key.
            TestSubKey = ParentKey.OpenSubKey(SubKey, True)
            If TestSubKey Is Nothing Then
                ' Thrown only to reach the Catch, so a missing subkey and a failed open both give
                ' "" to the caller.
                Throw New Exception("The registry key doesn't exist")
            End If
            ' The value comes back as Object. Load assigns it to a String, so a string value is
            ' used as-is and other kinds are converted implicitly at that assignment.
            Return TestSubKey.GetValue(ValueName)
        Catch ex As Exception
            ' Every exception ends here and becomes an empty string, so nothing from the registry
            ' read ever propagates into Load's own Try blocks.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' True only when the current Windows identity is in the built-in Administrators role. Under
    ''' User Account Control, a non-elevated process run by an administrator usually carries a
    ''' filtered token and reports False, so the program has to be started elevated. The function is
    ''' Shared, so it needs no form instance.
    ''' </summary>
    Public Shared Function CheckIfRunningAsAdmin() As Boolean
        ' using name space System.Security.Principal

        Dim AdminId As WindowsIdentity = WindowsIdentity.GetCurrent
        ' Wraps the current identity in a WindowsPrincipal so that role membership can be queried
        ' against the built-in group.
        Dim AdminPrincipal As New WindowsPrincipal(AdminId)
        Dim isAdmin As Boolean
        If AdminPrincipal.IsInRole(WindowsBuiltInRole.Administrator) Then
            isAdmin = True
        Else
            isAdmin = False
        End If
        Return isAdmin
    End Function
    ''' <summary>
    ''' Does all the work in one pass: check admin rights, collect flags from the arguments,
    ''' optionally prompt, run a fixed series of read-path-then-write blocks, and finally arm
    ''' EndTimer so the process ends. Block order matters because several blocks write the same
    ''' HKEY_CLASSES_ROOT keys, and the last write is the one that stays.
    ''' </summary>
    Private Sub FileWizardMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Res As Boolean
        ' Writes under HKEY_CLASSES_ROOT generally need administrator rights, so this check gates
        ' everything else. Without it, the first CreateSubKey would throw and the outer Catch
        ' would skip every remaining write without telling anyone.
        Res = CheckIfRunningAsAdmin()
        If Res Then
            Try
                Try
                    ' Each argument is tested by substring, not equality. An argument such as
                    ' "-options" therefore also sets OptionalInstalls, and one argument can set
                    ' several flags. This loop only ever turns flags on.
                    For Each arg As String In My.Application.CommandLineArgs
                        ' Example: arguments "-o" and "-silent" set OptionalInstalls and Silent
                        ' and leave VUEBB False. No dialogs appear, and neither VUEBB block writes
                        ' anything.
                        If arg.Contains("-o") Then
                            OptionalInstalls = True
                        End If
                        If arg.Contains("-vuebb") Then
                            VUEBB = True
                        End If
                        If arg.Contains("-silent") Then
                            Silent = True
                        End If
                    Next
                Catch ex As Exception

                End Try
                Me.Hide()
                If Silent = False Then
                    ' Res is reused here to hold the answer. A No leaves OptionalInstalls as the
                    ' arguments set it rather than clearing it; for example, a run with "-o" but
                    ' without "-silent" keeps the optional extensions even after a No.
                    Res = MsgBox("Would you like to associate other file types that may be already associated to other software?", MsgBoxStyle.YesNo, "File association") = MsgBoxResult.Yes
                    If Res = True Then OptionalInstalls = True
                    ' Follows the same rule as the first prompt: Yes turns VUEBB on, and No leaves
                    ' any command-line setting in place.
                    If MsgBox("Finally, would you like to associate files with VUEBB if it is installed already?", MsgBoxStyle.YesNo, "File association") = MsgBoxResult.Yes Then VUEBB = True
                End If

                Dim tmpStr As String
                tmpStr = Nothing
                ' Reads the same subkey and value as the final block of the sequence. When VUEBB
                ' is True and the path exists, these keys are therefore written both before and
                ' after the per-program blocks.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\VUEBB", "exepath location")
                ' Skips when the path is absent (an empty string counts as Nothing here) or when
                ' VUEBB is False. Both conditions are plain comparisons, so the Or evaluating both
                ' sides changes nothing.
                If tmpStr = Nothing Or VUEBB = False Then
                    'It does not exist, or the user chose not to use it, so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WBX").SetValue("", "WBX", RegistryValueKind.String)
                    ' Each extension gets two keys. ".EXT" has a default value naming a ProgID
                    ' equal to the extension without its dot, and "ProgID\shell\open\command" has
                    ' a default value holding the command the shell runs on open. Example: with
                    ' tmpStr = C:\App\x.exe the command becomes C:\App\x.exe "%l" plus a trailing
                    ' space, where Chr(34) supplies the quotes around the file-path placeholder.
                    ' CreateSubKey opens a key that already exists, so rerunning overwrites values
                    ' rather than duplicating keys.
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WBX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WEE").SetValue("", "WEE", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WEE\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WWF").SetValue("", "WWF", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WWF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WUXX").SetValue("", "WUXX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WUXX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    ' RTF and TXT are written only when OptionalInstalls is True; otherwise any
                    ' existing association for them is left untouched.
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".RTF").SetValue("", "RTF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("RTF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".TXT").SetValue("", "TXT", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("TXT\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                    ' DUX, BIF, BBA and EVLEDEX are written unconditionally within this block.
                    ' Later blocks overwrite them whenever their own paths exist.
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".DUX").SetValue("", "DUX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("DUX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BIF").SetValue("", "BIF", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BBA").SetValue("", "BBA", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BBA\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".EVLEDEX").SetValue("", "EVLEDEX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("EVLEDEX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    ' The image extensions are also limited to OptionalInstalls.
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".JPG").SetValue("", "JPG", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("JPG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".BMP").SetValue("", "BMP", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("BMP\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".PNG").SetValue("", "PNG", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("PNG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".GIF").SetValue("", "GIF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("GIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                    ' QIZ, QLS and TMX written here are replaced by the later blocks that handle
                    ' those extensions whenever their paths exist.
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".QIZ").SetValue("", "QIZ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("QIZ\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".QLS").SetValue("", "QLS", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("QLS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".TMX").SetValue("", "TMX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("TMX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Every block from here on repeats one pattern: clear tmpStr, read one value from
                ' a different subkey, skip on Nothing or empty, and otherwise write that program's
                ' extensions. Unlike the VUEBB blocks, this block depends only on the path
                ' existing.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Wonderword Black Edition", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WBX").SetValue("", "WBX", RegistryValueKind.String)
                    ' The WBX, WEE, WWF and WUXX written here replace what the first VUEBB block
                    ' wrote. The final VUEBB block replaces them again when it runs.
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WBX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WEE").SetValue("", "WEE", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WEE\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WWF").SetValue("", "WWF", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WWF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WUXX").SetValue("", "WUXX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WUXX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".RTF").SetValue("", "RTF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("RTF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".TXT").SetValue("", "TXT", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("TXT\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                End If

                tmpStr = Nothing
                ' Writes WUX instead of WBX and rewrites WEE, WWF and WUXX. When both this path
                ' and the previous one exist, this block ends up owning those three extensions
                ' while the previous one keeps WBX.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Wonderword Ultra Edition", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WUX").SetValue("", "WUX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WUX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WEE").SetValue("", "WEE", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WEE\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WWF").SetValue("", "WWF", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WWF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".WUXX").SetValue("", "WUXX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("WUXX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    ' Same optional RTF and TXT pair as before, now pointing at this block's
                    ' executable when OptionalInstalls is True.
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".RTF").SetValue("", "RTF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("RTF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".TXT").SetValue("", "TXT", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("TXT\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                End If

                tmpStr = Nothing
                ' Reads a value directly on the parent key, under a different value name, instead
                ' of an "exepath location" value in a dedicated subkey. The rest follows the same
                ' pattern for the single BRS extension.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business", "MelriDex Interpreter Exe")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BRS").SetValue("", "BRS", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BRS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Handles only the BRP extension, using the same read-then-write pattern.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\MelriDex Editor", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BRP").SetValue("", "BRP", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BRP\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Rewrites DUX, replacing the earlier VUEBB write; the final VUEBB block can
                ' replace it once more.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Data Project Ultra Edition", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".DUX").SetValue("", "DUX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("DUX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Writes BIF, BBA and EVLEDEX, plus the image extensions only when
                ' OptionalInstalls is True.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BIF").SetValue("", "BIF", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".BBA").SetValue("", "BBA", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("BBA\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".EVLEDEX").SetValue("", "EVLEDEX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("EVLEDEX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".JPG").SetValue("", "JPG", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("JPG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".BMP").SetValue("", "BMP", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("BMP\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".PNG").SetValue("", "PNG", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("PNG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".GIF").SetValue("", "GIF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("GIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                End If

                tmpStr = Nothing
                ' Writes QIZ, QLS and QQS, overriding the first VUEBB block's QIZ and QLS.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Quick Quiz 2011", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".QIZ").SetValue("", "QIZ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("QIZ\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".QLS").SetValue("", "QLS", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("QLS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".QQS").SetValue("", "QQS", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("QQS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Writes TMX, overriding the first VUEBB block's TMX.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Tutorial Master", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".TMX").SetValue("", "TMX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("TMX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' Writes HTML, HTM and a lowercase "website" extension. Registry key names are
                ' case-insensitive, so these match existing keys regardless of the case another
                ' installer used.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".HTML").SetValue("", "HTML", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("HTML\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".HTM").SetValue("", "HTM", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("HTM\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".website").SetValue("", "website", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("website\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                End If

                tmpStr = Nothing
                ' RUX is always written when the path exists; CSV is added only with
                ' OptionalInstalls.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\Record Checker Ultra Edition", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    'Write in the reg key to associate with exe
                    My.Computer.Registry.ClassesRoot.CreateSubKey(".RUX").SetValue("", "RUX", RegistryValueKind.String)
                    My.Computer.Registry.ClassesRoot.CreateSubKey("RUX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    If OptionalInstalls = True Then
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".CSV").SetValue("", "CSV", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("CSV\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                End If

                'Now for VUEBB
                tmpStr = Nothing
                ' This read runs last in the sequence, so when VUEBB is True and the path exists,
                ' every extension this block lists ends up pointing at this executable. Example:
                ' with the VUEBB path and the DUX-writing path both present and VUEBB True, DUX is
                ' written three times, and this final write is the one that stays.
                tmpStr = ReadRegistry(Registry.CurrentUser, "Software\Rennerex's Business\Elements Office Ultra\VUEBB", "exepath location")
                If tmpStr = Nothing Then
                    'It does not exist so just pass
                Else
                    ' Checks VUEBB inside the path test rather than combining both tests as the
                    ' first VUEBB block does; the result is the same.
                    If VUEBB = True Then
                        'Write in the reg key to associate with exe
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".WBX").SetValue("", "WBX", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("WBX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".WEE").SetValue("", "WEE", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("WEE\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".WWF").SetValue("", "WWF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("WWF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".WUXX").SetValue("", "WUXX", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("WUXX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        If OptionalInstalls = True Then
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".RTF").SetValue("", "RTF", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("RTF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".TXT").SetValue("", "TXT", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("TXT\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        End If
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".DUX").SetValue("", "DUX", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("DUX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".BIF").SetValue("", "BIF", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("BIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".BBA").SetValue("", "BBA", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("BBA\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".EVLEDEX").SetValue("", "EVLEDEX", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("EVLEDEX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        If OptionalInstalls = True Then
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".JPG").SetValue("", "JPG", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("JPG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".BMP").SetValue("", "BMP", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("BMP\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".PNG").SetValue("", "PNG", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("PNG\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey(".GIF").SetValue("", "GIF", RegistryValueKind.String)
                            My.Computer.Registry.ClassesRoot.CreateSubKey("GIF\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        End If
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".QIZ").SetValue("", "QIZ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("QIZ\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".QLS").SetValue("", "QLS", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("QLS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        ' QQS appears in this block, so with VUEBB on it also takes QQS away from
                        ' the block that wrote it earlier.
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".QQS").SetValue("", "QQS", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("QQS\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey(".TMX").SetValue("", "TMX", RegistryValueKind.String)
                        My.Computer.Registry.ClassesRoot.CreateSubKey("TMX\shell\open\command").SetValue("", tmpStr + " " + Chr(34) + "%l" + Chr(34) + " ", RegistryValueKind.String)
                    End If
                End If
            Catch ex As Exception

            End Try
            ' Exceptions in the argument loop are swallowed by the inner Try. Any exception during
            ' the prompts or the registry writes skips all remaining writes and lands here, while
            ' keys already written stay in place. Enabling EndTimer instead of calling End lets
            ' Load return first; the process then ends on the first Tick.
            EndTimer.Enabled = True
        Else
            ' On the non-admin path the user is told, and End terminates the process at once, so
            ' no registry work happens.
            MsgBox("This application requires admin rights")
            EndTimer.Enabled = False
            End
        End If

    End Sub

    ''' <summary>
    ''' Ends the whole application with End on the first Tick. End stops the process immediately,
    ''' without running the usual form-closing sequence. The timer is enabled only after Load has
    ''' finished its registry work.
    ''' </summary>
    Private Sub EndTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndTimer.Tick
        End
    End Sub
End Class
