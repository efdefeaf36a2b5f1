Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' Runs MelriDex scripts: the statements the MelriDex command menu writes into a document and
''' MelriDexCommandList describes. A statement is "Keyword [arguments]" (or "Keyword {arguments}"),
''' one a line or several split by ";". Keywords are case-insensitive; arguments are quoted strings,
''' plain numbers, mReturn (the last return value), mathPi and the path tokens docs\, pics\, music\,
''' temp\, desktop\, bbfolder\, dpout\, dpvid\ and programfiles\.
''' </summary>
Public Class RalvaTroInterpreter
    ''' <summary>The last return value (mReturn).</summary>
    Private mReturn As String = ""
    Private ReadOnly Variables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private Console As RichTextBox
    Private OutputLines As Boolean
    Private SavingLinesFile As String
    Private StartedApplication As Boolean

    ''' <summary>The suite's programs a script runs by name, with their registry keys (as BBMBBSoftware finds them).</summary>
    Private Shared ReadOnly SuitePrograms As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"wonderword ultra", "Software\Rennerex's Business\Elements Office Ultra\Wonderword Ultra Edition"},
        {"wonderword black", "Software\Rennerex's Business\Octagonal Office Black\Wonderword Black Edition"},
        {"painter pro 1.2", "Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition"},
        {"cobweb internet browser", "Software\Rennerex's Business\Elements Office Ultra\Cobweb Internet Browser"},
        {"quick quiz 2011", "Software\Rennerex's Business\Elements Office Ultra\Quick Quiz 2011"},
        {"melridex 2011", "Software\Rennerex's Business\Elements Office Ultra\MelriDex Editor"},
        {"vuebb 2011", "Software\Rennerex's Business\Elements Office Ultra\VUEBB"},
        {"data project ultra", "Software\Rennerex's Business\Elements Office Ultra\Data Project Ultra Edition"},
        {"tutorial master", "Software\Rennerex's Business\Elements Office Ultra\Tutorial Master"}}

    <DllImport("winmm.dll", EntryPoint:="mciSendStringA")>
    Private Shared Function mciSendString(ByVal Command As String, ByVal ReturnString As StringBuilder, ByVal ReturnLength As Integer, ByVal Callback As IntPtr) As Integer
    End Function

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Runs the macro of a "macro:" link.
    ''' </summary>
    ''' <returns>Nothing, or "Started application successfully" when it started a program; else what went wrong.</returns>
    Public Function RunMacros(ByVal Macro As String) As String
        Dim faulty As String = Nothing
        StartedApplication = False
        RunMacroInProceduralMode(Macro, faulty, Nothing)
        If faulty <> Nothing Then Return "The macro could not run: " & faulty
        If StartedApplication Then Return "Started application successfully"
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs one statement.
    ''' </summary>
    Public Sub RunMacro(ByVal Statement As String)
        RunMacroInProceduralMode(Statement, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs a whole script. Output comes back holding the lines that could not run (Nothing when all
    ''' ran); Console, if given, receives what the script outputs as it runs.
    ''' </summary>
    Public Sub RunMacroInProceduralMode(ByVal Script As String, ByRef Output As String, ByVal Console As RichTextBox)
        Me.Console = Console
        Dim statements As List(Of String) = SplitStatements(Script)
        Dim times As Integer = 1
        If statements.Count > 0 AndAlso Keyword(statements(0)) = "rebug" Then
            times = Math.Max(1, CInt(Val(Arguments(statements(0)).FirstOrDefault)))
            statements.RemoveAt(0)
        End If
        Dim faulty As New StringBuilder
        For i As Integer = 1 To times
            RunStatements(statements, faulty)
        Next
        Output = If(faulty.Length = 0, Nothing, faulty.ToString.TrimEnd)
    End Sub

#Region "Reading statements"

    ''' <summary>
    ''' Splits a script into statements: by line, and by ";" outside quotes and brackets. Comment lines
    ''' (// or ') and blank ones are left out.
    ''' </summary>
    Private Shared Function SplitStatements(ByVal Script As String) As List(Of String)
        Dim statements As New List(Of String)
        If Script Is Nothing Then Return statements
        For Each line As String In Script.Replace(vbCr, vbLf).Split(ControlChars.Lf)
            Dim trimmed As String = line.Trim
            If trimmed = "" OrElse trimmed.StartsWith("//") OrElse trimmed.StartsWith("'") Then Continue For
            Dim current As New StringBuilder
            Dim quoted As Boolean = False, depth As Integer = 0
            For Each c As Char In trimmed
                If c = """"c Then quoted = Not quoted
                If Not quoted AndAlso (c = "["c OrElse c = "{"c) Then depth += 1
                If Not quoted AndAlso (c = "]"c OrElse c = "}"c) Then depth -= 1
                If c = ";"c AndAlso Not quoted AndAlso depth <= 0 Then
                    If current.ToString.Trim <> "" Then statements.Add(current.ToString.Trim)
                    current.Clear()
                Else
                    current.Append(c)
                End If
            Next
            If current.ToString.Trim <> "" Then statements.Add(current.ToString.Trim)
        Next
        Return statements
    End Function

    ''' <summary>The lower-case keyword: the text before the argument bracket.</summary>
    Private Shared Function Keyword(ByVal Statement As String) As String
        Dim open As Integer = ArgumentsStart(Statement)
        Dim word As String = If(open < 0, Statement, Statement.Substring(0, open))
        Return String.Join(" ", word.Trim.ToLowerInvariant.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>
    ''' Where the argument bracket opens; a block marker such as {Start Saving Lines ["file"]> starts
    ''' with a brace of its own.
    ''' </summary>
    Private Shared Function ArgumentsStart(ByVal Statement As String) As Integer
        If Statement.StartsWith("{") Then Return Statement.IndexOf("["c)
        Return Statement.IndexOfAny({"["c, "{"c})
    End Function

    ''' <summary>The raw arguments between the statement's brackets, split on commas outside quotes.</summary>
    Private Shared Function Arguments(ByVal Statement As String) As List(Of String)
        Dim args As New List(Of String)
        Dim open As Integer = ArgumentsStart(Statement)
        Dim close As Integer = Statement.LastIndexOfAny({"]"c, "}"c})
        If open < 0 OrElse close < open Then Return args
        Dim inner As String = Statement.Substring(open + 1, close - open - 1)
        If inner.Trim = "" Then Return args
        Dim current As New StringBuilder
        Dim quoted As Boolean
        For Each c As Char In inner
            If c = """"c Then quoted = Not quoted
            If c = ","c AndAlso Not quoted Then
                args.Add(current.ToString.Trim)
                current.Clear()
            Else
                current.Append(c)
            End If
        Next
        args.Add(current.ToString.Trim)
        Return args
    End Function

    ''' <summary>An argument's value: quotes taken off, mReturn and mathPi put in, path tokens made paths.</summary>
    Private Function Value(ByVal Argument As String) As String
        If Argument.Length >= 2 AndAlso Argument.StartsWith("""") AndAlso Argument.EndsWith("""") Then
            Argument = Argument.Substring(1, Argument.Length - 2)
        ElseIf Argument.Equals("mReturn", StringComparison.OrdinalIgnoreCase) Then
            Return mReturn
        ElseIf Argument.Equals("mathPi", StringComparison.OrdinalIgnoreCase) Then
            Return Number(Math.PI)
        End If
        Dim tokens As String()() = {
            New String() {"bbfolder\", Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Rennerex's Business")},
            New String() {"docs\", My.Computer.FileSystem.SpecialDirectories.MyDocuments},
            New String() {"pics\", My.Computer.FileSystem.SpecialDirectories.MyPictures},
            New String() {"music\", My.Computer.FileSystem.SpecialDirectories.MyMusic},
            New String() {"temp\", My.Computer.FileSystem.SpecialDirectories.Temp},
            New String() {"desktop\", My.Computer.FileSystem.SpecialDirectories.Desktop},
            New String() {"dpout\", Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DPOut")},
            New String() {"dpvid\", Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DPVid")},
            New String() {"programfiles\", My.Computer.FileSystem.SpecialDirectories.ProgramFiles}}
        For Each token As String() In tokens
            If Argument.StartsWith(token(0), StringComparison.OrdinalIgnoreCase) Then
                Return Path.Combine(token(1), Argument.Substring(token(0).Length).Replace("\"c, Path.DirectorySeparatorChar))
            End If
        Next
        Return Argument
    End Function

    Private Shared Function Number(ByVal d As Double) As String
        Return d.ToString(CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ToNumber(ByVal s As String) As Double
        Return Double.Parse(s, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Running statements"

    Private Sub RunStatements(ByVal Statements As List(Of String), ByVal Faulty As StringBuilder)
        Dim i As Integer = 0
        While i < Statements.Count
            Dim statement As String = Statements(i)
            Dim lower As String = statement.ToLowerInvariant
            If lower.StartsWith("<if return [") OrElse lower.StartsWith("<if not return [") Then
                ' Find this block's <Else> and <End If>, passing over nested blocks.
                Dim depth As Integer = 0, elseAt As Integer = -1, endAt As Integer = -1
                For j As Integer = i + 1 To Statements.Count - 1
                    Dim inner As String = Statements(j).ToLowerInvariant
                    If inner.StartsWith("<if ") Then
                        depth += 1
                    ElseIf inner = "<end if>" Then
                        If depth = 0 Then endAt = j : Exit For
                        depth -= 1
                    ElseIf inner = "<else>" AndAlso depth = 0 Then
                        elseAt = j
                    End If
                Next
                If endAt < 0 Then
                    Faulty.AppendLine(statement)
                    Return
                End If
                Dim expected As String = Value(Arguments(statement).FirstOrDefault)
                Dim holds As Boolean = (mReturn = expected) Xor lower.StartsWith("<if not")
                Dim thenEnd As Integer = If(elseAt < 0, endAt, elseAt)
                If holds Then
                    RunStatements(Statements.GetRange(i + 1, thenEnd - i - 1), Faulty)
                ElseIf elseAt >= 0 Then
                    RunStatements(Statements.GetRange(elseAt + 1, endAt - elseAt - 1), Faulty)
                End If
                i = endAt + 1
                Continue While
            End If
            Try
                If RunStatement(statement) Then
                    If statement.StartsWith("{") Then
                        ' a block marker gives no value
                    ElseIf OutputLines Then
                        Write(mReturn)
                    End If
                    If SavingLinesFile IsNot Nothing AndAlso Not statement.StartsWith("{") Then File.AppendAllText(SavingLinesFile, mReturn & Environment.NewLine)
                Else
                    Faulty.AppendLine(statement)
                End If
            Catch ex As Exception
                Faulty.AppendLine(statement)
            End Try
            i += 1
        End While
    End Sub

    ''' <summary>Writes a line to the console, if there is one.</summary>
    Private Sub Write(ByVal Text As String)
        If Console IsNot Nothing Then Console.AppendText(Text & vbNewLine)
    End Sub

    ''' <summary>Shows a message on the console, or in a message box where there is none.</summary>
    Private Sub Show(ByVal Message As String, ByVal Title As String, Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None)
        If Console IsNot Nothing Then
            Write(Message)
        Else
            MessageBox.Show(Message, If(Title = "", "MelriDex", Title), MessageBoxButtons.OK, Icon)
        End If
    End Sub

    ''' <summary>
    ''' Runs one statement. Returns False where it is no statement the interpreter knows; a statement
    ''' that fails throws. A statement that gives a value leaves it in mReturn.
    ''' </summary>
    Private Function RunStatement(ByVal Statement As String) As Boolean
        Dim raw As List(Of String) = Arguments(Statement)
        Dim args As List(Of String) = raw.Select(Function(a) Value(a)).ToList
        Dim word As String = Keyword(Statement)
        Select Case word
            Case "{required}", "{end output lines}", "{end saving lines}", "rebug"
                If word = "{end output lines}" Then OutputLines = False
                If word = "{end saving lines}" Then SavingLinesFile = Nothing
                Return True
            Case "{start output lines}"
                OutputLines = True
                Return True
            Case "{start saving lines"
                SavingLinesFile = args(0)
                Return True
            Case "get variable"
                mReturn = If(Variables.ContainsKey(args(0)), Variables(args(0)), "")
            Case "set variable"
                Variables(args(0)) = args(1)
            Case "add", "subtract", "multiply", "divide"
                Dim total As Double = ToNumber(args(0))
                For Each n As String In args.Skip(1)
                    Select Case word
                        Case "add" : total += ToNumber(n)
                        Case "subtract" : total -= ToNumber(n)
                        Case "multiply" : total *= ToNumber(n)
                        Case Else : total /= ToNumber(n)
                    End Select
                Next
                mReturn = Number(total)
            Case "root", "sine", "cosine", "tangent"
                mReturn = Number(MathFunction(word, ToNumber(args(0))))
            Case "root input", "sine input", "cosine input", "cossine input", "tangent input"
                Dim reply As String = InputBox("Please insert the value to use", "MelriDex")
                mReturn = Number(MathFunction(word.Split(" "c)(0), ToNumber(reply)))
            Case "random"
                mReturn = CStr(New Random().Next(CInt(ToNumber(args(0))), CInt(ToNumber(args(1))) + 1))
            Case "random list"
                Dim choices As List(Of String) = args.Where(Function(a) a <> "").ToList
                mReturn = choices(New Random().Next(choices.Count))
            Case "get input", "input"
                mReturn = InputBox(If(args.Count > 0, args(0), ""), "MelriDex")
            Case "get yes no"
                mReturn = If(MsgBox(args(0), MsgBoxStyle.YesNo, If(args.Count > 1, args(1), "MelriDex")) = MsgBoxResult.Yes, "Yes", "No")
            Case "quick question"
                mReturn = CStr(AskQuestion(args(0), args.GetRange(1, args.Count - 2), args(args.Count - 1)))
            Case "quiz question"
                Dim title As String = Nothing
                Dim questions As List(Of ObneTor.BBSQuizQuestion) = New ObneTor.BBEQuickQuizUltraExtension().OpenStandardQuizFile(args(0), title)
                Dim question As ObneTor.BBSQuizQuestion = questions(CInt(ToNumber(args(1))) - 1)
                mReturn = CStr(AskQuestion(question.QuestionString, question.OptionsList, question.Answer))
            Case "read"
                Dim speaker As New System.Speech.Synthesis.SpeechSynthesizer
                If args.Count > 1 AndAlso args(1) <> "" Then speaker.Volume = CInt(Val(args(1)))
                If args.Count > 2 AndAlso args(2) <> "" Then speaker.Rate = CInt(Val(args(2)))
                speaker.SpeakAsync(args(0))
            Case "output"
                Dim icon As MessageBoxIcon = MessageBoxIcon.None
                If args.Count > 2 AndAlso args(2) <> "" Then icon = CType([Enum].Parse(GetType(MessageBoxIcon), args(2), True), MessageBoxIcon)
                Show(args(0), If(args.Count > 1, args(1), ""), icon)
            Case "bboutput"
                Show(args(0), If(args.Count > 1, args(1), ""))
            Case "colour dialog"
                Dim dialog As New ColorDialog
                If dialog.ShowDialog = DialogResult.OK Then mReturn = ColorTranslator.ToHtml(dialog.Color)
            Case "open dialog", "save dialog"
                Dim dialog As FileDialog = If(word = "open dialog", CType(New OpenFileDialog, FileDialog), New SaveFileDialog)
                If args.Count > 0 AndAlso args(0) <> "" Then dialog.Filter = args(0)
                If args.Count > 1 Then dialog.InitialDirectory = args(1)
                mReturn = If(dialog.ShowDialog = DialogResult.OK, dialog.FileName, "")
            Case "change dir"
                Dim folder As String = args(0)
                If folder.StartsWith("\") Then folder = Path.Combine(Directory.GetCurrentDirectory, folder.Substring(1))
                Directory.SetCurrentDirectory(folder)
            Case "list files", "list directories"
                Dim folder As String = If(args.Count = 0 OrElse args(0) = "", Directory.GetCurrentDirectory, args(0))
                Dim names As String() = If(word = "list files", Directory.GetFiles(folder), Directory.GetDirectories(folder))
                Array.Sort(names)
                mReturn = String.Join(vbNewLine, names.Select(Function(n) Path.GetFileName(n)))
            Case "copy file"
                File.Copy(args(0), args(1), True)
            Case "read file"
                mReturn = File.ReadAllText(args(0))
            Case "write to file"
                File.AppendAllText(args(0), If(args.Count > 1, args(1), mReturn) & Environment.NewLine)
            Case "beep"
                SoundBeep(CInt(ToNumber(args(0))), If(args.Count > 1, CInt(ToNumber(args(1))), 200))
            Case "delay"
                Threading.Thread.Sleep(CInt(ToNumber(args(0))))
            Case "delay beep"
                Threading.Thread.Sleep(CInt(ToNumber(args(1))))
                SoundBeep(CInt(ToNumber(args(0))), If(args.Count > 2, CInt(ToNumber(args(2))), 200))
            Case "read registry"
                mReturn = CStr(RegistryRoot(args(0)).OpenSubKey(args(1))?.GetValue(args(2)))
            Case "write registry"
                RegistryRoot(args(0)).CreateSubKey(args(1)).SetValue(args(2), If(args.Count > 3, args(3), mReturn))
            Case "logoff"
                Process.Start("shutdown", "/l")
            Case "restart"
                Process.Start("shutdown", "/r /t 0")
            Case "shutdown"
                Process.Start("shutdown", "/s /t 0")
            Case "keystroke"
                For Each key As String In args
                    SendKeys.SendWait(key)
                Next
            Case "open cd", "close cd"
                mciSendString("set cdaudio door " & If(word = "open cd", "open", "closed"), Nothing, 0, IntPtr.Zero)
            Case "grayscale", "sepia", "mirror image horizontal", "mirror image vertical"
                Using picture As New Bitmap(args(0))
                    SaveImage(EditImage(picture, word), args(1))
                End Using
            Case "reflect image"
                Using picture As New Bitmap(args(0))
                    SaveImage(Reflect(picture, CInt(ToNumber(args(2)))), args(1))
                End Using
            Case "batch image editor"
                BatchImageEditor(args)
            Case "clear text"
                If Console IsNot Nothing Then Console.Clear()
            Case "hint at window"
                AppActivate(args(0))
            Case "facebook like"
                Process.Start("http://www.facebook.com/" & args(0))
            Case "send serial"
                Using port As New IO.Ports.SerialPort(args(0), CInt(ToNumber(args(2))))
                    port.Open()
                    port.Write(args(1))
                End Using
            Case "reverse string"
                mReturn = StrReverse(args(0))
            Case "play sound"
                Using player As New Media.SoundPlayer(args(0))
                    player.PlaySync()
                End Using
            Case "read script"
                Dim faulty As String = Nothing
                Dim console As RichTextBox = Me.Console
                RunMacroInProceduralMode(File.ReadAllText(args(0)), faulty, console)
                If faulty <> Nothing Then Return False
            Case "run"
                RunProgram(raw, args)
            Case "end"
                Dim name As String = Path.GetFileNameWithoutExtension(If(SuitePrograms.ContainsKey(args(0)), ProgramPath(args(0)), args(0)))
                For Each running As Process In Process.GetProcessesByName(name)
                    running.Kill()
                Next
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Shared Function MathFunction(ByVal Name As String, ByVal X As Double) As Double
        Select Case Name
            Case "root" : Return Math.Sqrt(X)
            Case "sine" : Return Math.Sin(X)
            Case "cosine", "cossine" : Return Math.Cos(X)
            Case Else : Return Math.Tan(X)
        End Select
    End Function

    Private Shared Function AskQuestion(ByVal Question As String, ByVal Options As List(Of String), ByVal Answer As String) As Boolean
        Dim prompt As New StringBuilder(Question & vbNewLine)
        For i As Integer = 0 To Options.Count - 1
            prompt.AppendLine((i + 1) & ". " & Options(i))
        Next
        Dim reply As String = InputBox(prompt.ToString, "Question").Trim
        Dim chosen As Integer = CInt(Val(reply))
        If chosen >= 1 AndAlso chosen <= Options.Count Then reply = Options(chosen - 1)
        Return String.Equals(reply, Answer, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Sub SoundBeep(ByVal Frequency As Integer, ByVal Duration As Integer)
        Try
            System.Console.Beep(Frequency, Duration)
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    Private Shared Function RegistryRoot(ByVal Name As String) As RegistryKey
        Select Case Name.ToLowerInvariant.Replace(" ", "")
            Case "currentconfig", "hkcc" : Return Registry.CurrentConfig
            Case "classroot", "classesroot", "hkcr" : Return Registry.ClassesRoot
            Case "localmachine", "hklm" : Return Registry.LocalMachine
            Case Else : Return Registry.CurrentUser
        End Select
    End Function

    Private Shared Function ProgramPath(ByVal Name As String) As String
        Return CStr(Registry.CurrentUser.OpenSubKey(SuitePrograms(Name))?.GetValue("exepath location"))
    End Function

    ''' <summary>Runs one of the suite's programs by name, or a file or program by its path, with the arguments that follow.</summary>
    Private Sub RunProgram(ByVal Raw As List(Of String), ByVal Args As List(Of String))
        Dim target As String = Args(0)
        If SuitePrograms.ContainsKey(target) Then
            target = ProgramPath(target)
            If target = "" Then Throw New FileNotFoundException(Args(0) & " is not installed")
        End If
        Dim info As New ProcessStartInfo(target, String.Join(", ", Args.Skip(1)))
        info.UseShellExecute = True
        Process.Start(info)
        StartedApplication = True
        mReturn = "Started application successfully"
    End Sub

#End Region

#Region "Images"

    Private Shared Sub SaveImage(ByVal Picture As Image, ByVal Filename As String)
        Dim format As ImageFormat = ImageFormat.Png
        Select Case Path.GetExtension(Filename).ToLowerInvariant
            Case ".jpg", ".jpeg" : format = ImageFormat.Jpeg
            Case ".bmp" : format = ImageFormat.Bmp
            Case ".gif" : format = ImageFormat.Gif
        End Select
        Picture.Save(Filename, format)
        Picture.Dispose()
    End Sub

    Private Shared Function WithMatrix(ByVal Picture As Image, ByVal Matrix As Single()()) As Bitmap
        Dim result As New Bitmap(Picture.Width, Picture.Height)
        Using g As Graphics = Graphics.FromImage(result), attributes As New ImageAttributes
            attributes.SetColorMatrix(New ColorMatrix(Matrix))
            g.DrawImage(Picture, New Rectangle(0, 0, Picture.Width, Picture.Height), 0, 0, Picture.Width, Picture.Height, GraphicsUnit.Pixel, attributes)
        End Using
        Return result
    End Function

    Private Shared Function ChannelMatrix(ByVal R As Single(), ByVal G As Single(), ByVal B As Single(), Optional ByVal Offset As Single = 0) As Single()()
        Return {New Single() {R(0), G(0), B(0), 0, 0}, New Single() {R(1), G(1), B(1), 0, 0}, New Single() {R(2), G(2), B(2), 0, 0},
                New Single() {0, 0, 0, 1, 0}, New Single() {Offset, Offset, Offset, 0, 1}}
    End Function

    ''' <summary>The image commands that change every pixel the same way, and the mirrors.</summary>
    Private Shared Function EditImage(ByVal Picture As Image, ByVal Edit As String) As Bitmap
        Select Case Edit
            Case "grayscale"
                Return WithMatrix(Picture, ChannelMatrix({0.3F, 0.59F, 0.11F}, {0.3F, 0.59F, 0.11F}, {0.3F, 0.59F, 0.11F}))
            Case "sepia"
                Return WithMatrix(Picture, ChannelMatrix({0.393F, 0.769F, 0.189F}, {0.349F, 0.686F, 0.168F}, {0.272F, 0.534F, 0.131F}))
            Case "negate"
                Return WithMatrix(Picture, ChannelMatrix({-1, 0, 0}, {0, -1, 0}, {0, 0, -1}, 1))
            Case "washout"
                Return WithMatrix(Picture, ChannelMatrix({0.5F, 0, 0}, {0, 0.5F, 0}, {0, 0, 0.5F}, 0.5F))
            Case "red", "green", "blue"
                Dim boost As Single() = {If(Edit = "red", 1.5F, 1), If(Edit = "green", 1.5F, 1), If(Edit = "blue", 1.5F, 1)}
                Return WithMatrix(Picture, ChannelMatrix({boost(0), 0, 0}, {0, boost(1), 0}, {0, 0, boost(2)}))
            Case Else
                Dim result As New Bitmap(Picture)
                result.RotateFlip(If(Edit = "mirror image vertical", RotateFlipType.RotateNoneFlipY, RotateFlipType.RotateNoneFlipX))
                Return result
        End Select
    End Function

    ''' <summary>Each pixel made from a rule on its colour and the next pixel's (cartoon, white-black emboss).</summary>
    Private Shared Function EditPixels(ByVal Picture As Image, ByVal Edit As String) As Bitmap
        Dim source As New Bitmap(Picture)
        Dim result As New Bitmap(source.Width, source.Height)
        For x As Integer = 0 To source.Width - 1
            For y As Integer = 0 To source.Height - 1
                Dim c As Color = source.GetPixel(x, y)
                If Edit = "cartoon" Then
                    result.SetPixel(x, y, Color.FromArgb(c.A, c.R \ 64 * 64 + 32, c.G \ 64 * 64 + 32, c.B \ 64 * 64 + 32))
                Else
                    Dim n As Color = source.GetPixel(Math.Min(x + 1, source.Width - 1), Math.Min(y + 1, source.Height - 1))
                    Dim level As Integer = Math.Max(0, Math.Min(255, 128 + (CInt(c.R) + c.G + c.B - n.R - n.G - n.B) \ 3))
                    result.SetPixel(x, y, Color.FromArgb(c.A, level, level, level))
                End If
            Next
        Next
        source.Dispose()
        Return result
    End Function

    Private Shared Function RoundCorners(ByVal Picture As Image) As Bitmap
        Dim result As New Bitmap(Picture.Width, Picture.Height)
        Dim radius As Integer = Math.Max(2, Math.Min(Picture.Width, Picture.Height) \ 8)
        Using g As Graphics = Graphics.FromImage(result), shape As New Drawing2D.GraphicsPath
            shape.AddArc(0, 0, radius * 2, radius * 2, 180, 90)
            shape.AddArc(Picture.Width - radius * 2 - 1, 0, radius * 2, radius * 2, 270, 90)
            shape.AddArc(Picture.Width - radius * 2 - 1, Picture.Height - radius * 2 - 1, radius * 2, radius * 2, 0, 90)
            shape.AddArc(0, Picture.Height - radius * 2 - 1, radius * 2, radius * 2, 90, 90)
            shape.CloseFigure()
            g.SetClip(shape)
            g.DrawImage(Picture, 0, 0, Picture.Width, Picture.Height)
        End Using
        Return result
    End Function

    ''' <summary>The picture over its mirror image, the mirror Percentage of its height and fading out.</summary>
    Private Shared Function Reflect(ByVal Picture As Image, ByVal Percentage As Integer) As Bitmap
        Dim reflection As Integer = Picture.Height * Math.Max(0, Math.Min(100, Percentage)) \ 100
        Dim result As New Bitmap(Picture.Width, Picture.Height + reflection)
        Using g As Graphics = Graphics.FromImage(result), flipped As New Bitmap(Picture)
            g.DrawImage(Picture, 0, 0, Picture.Width, Picture.Height)
            flipped.RotateFlip(RotateFlipType.RotateNoneFlipY)
            For y As Integer = 0 To reflection - 1
                Using row As New ImageAttributes
                    Dim fade As New ColorMatrix With {.Matrix33 = 0.6F * (1 - CSng(y) / reflection)}
                    row.SetColorMatrix(fade)
                    g.DrawImage(flipped, New Rectangle(0, Picture.Height + y, Picture.Width, 1), 0, y, Picture.Width, 1, GraphicsUnit.Pixel, row)
                End Using
            Next
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Batch Image Editor ["folder", "extension", grayscale, sepia, cartoon, negate, round corners,
    ''' washed out, emboss, reflect, show message, output extension, intensity, width, height, from, to]:
    ''' edits each picture of the folder (last changed within the dates, where given) into "Batch Edited".
    ''' </summary>
    Private Sub BatchImageEditor(ByVal Args As List(Of String))
        Dim flag As Func(Of Integer, Boolean) = Function(i) Args(i).Equals("True", StringComparison.OrdinalIgnoreCase)
        Dim extension As String = "." & Args(1).TrimStart("*"c, "."c)
        Dim outputExtension As String = "." & Args(11).TrimStart("*"c, "."c)
        Dim dateFrom As Date = Date.MinValue, dateTo As Date = Date.MaxValue
        If Args.Count > 15 AndAlso Args(15) <> "" Then dateFrom = Date.ParseExact(Args(15), "d/M/yyyy", CultureInfo.InvariantCulture)
        If Args.Count > 16 AndAlso Args(16) <> "" Then dateTo = Date.ParseExact(Args(16), "d/M/yyyy", CultureInfo.InvariantCulture).AddDays(1)
        Dim target As String = Path.Combine(Args(0), "Batch Edited")
        Directory.CreateDirectory(target)
        Dim count As Integer
        For Each file As String In Directory.GetFiles(Args(0), "*" & extension)
            Dim changed As Date = IO.File.GetLastWriteTime(file)
            If changed < dateFrom OrElse changed >= dateTo Then Continue For
            Dim picture As Bitmap
            Using original As New Bitmap(file)
                picture = New Bitmap(original)
            End Using
            Dim steps As New List(Of Func(Of Bitmap, Bitmap))
            If flag(2) Then steps.Add(Function(p) EditImage(p, "grayscale"))
            If flag(3) Then steps.Add(Function(p) EditImage(p, "sepia"))
            If flag(4) Then steps.Add(Function(p) EditPixels(p, "cartoon"))
            If flag(5) Then steps.Add(Function(p) EditImage(p, "negate"))
            If flag(7) Then steps.Add(Function(p) EditImage(p, "washout"))
            If flag(8) Then steps.Add(Function(p) EditPixels(p, "emboss"))
            If {"red", "green", "blue"}.Contains(Args(12).ToLowerInvariant) Then steps.Add(Function(p) EditImage(p, Args(12).ToLowerInvariant))
            If Args(13) <> "none" OrElse Args(14) <> "none" Then
                steps.Add(Function(p) New Bitmap(p, If(Args(13) = "none", p.Width, CInt(ToNumber(Args(13)))), If(Args(14) = "none", p.Height, CInt(ToNumber(Args(14))))))
            End If
            If flag(6) Then steps.Add(Function(p) RoundCorners(p))
            If flag(9) Then steps.Add(Function(p) Reflect(p, 50))
            For Each edit As Func(Of Bitmap, Bitmap) In steps
                Dim edited As Bitmap = edit(picture)
                picture.Dispose()
                picture = edited
            Next
            SaveImage(picture, Path.Combine(target, Path.GetFileNameWithoutExtension(file) & outputExtension))
            count += 1
        Next
        mReturn = CStr(count)
        If flag(10) Then Show(count & " pictures were edited into " & target, "Batch Image Editor")
    End Sub

#End Region
End Class
