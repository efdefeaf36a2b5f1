''' <summary>
''' Keeps a shared, ordered table of script command prefixes with their help text, and looks entries
''' up by case-insensitive prefix match. The shared constructor fills the table once. The returning
''' GetCommand gives back the first entry whose prefix begins the searched text, so specific
''' prefixes such as "run [wonderword ultra" must come before the general "run [". The other
''' GetCommand overload shows every matching entry in a message box instead. ReturnAllCommands
''' returns a fixed list of bare names that is built separately from the table. BRCommand is the
''' plain record that holds one prefix and its description.
''' </summary>
Public Class MelriDexCommandList
    ''' <summary>
    ''' Shared by all instances and read by both GetCommand overloads, so entry order decides which
    ''' entry a search returns.
    ''' </summary>
    Private Shared CommandList As New List(Of BRCommand)
    ''' <summary>
    ''' Runs once, before the class is first used. Each block makes a new BRCommand before setting
    ''' it, so every list slot holds its own object; reusing one object would leave every slot
    ''' showing the last values set.
    ''' </summary>
    Shared Sub New()
        Dim Command As New BRCommand
        Command = New BRCommand
        Command.Command = "rebug ["
        Command.Description = "Forces the script to run over and over until the capacity of this command has been reached."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [wonderword ultra"
        Command.Description = "Runs Wonderword Ultra."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [wonderword black"
        Command.Description = "Runs Wonderword Black."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [painter pro 1.2"
        Command.Description = "Runs Painter Pro 1.2."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [cobweb internet browser"
        Command.Description = "Runs Cobweb Internet Browser."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [Quick Quiz 2011"
        Command.Description = "Runs Quick Quiz 2011."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [melridex 2011"
        Command.Description = "Runs MelriDex 2011."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [vuebb 2011"
        Command.Description = "Runs VUEBB (Virtually Understands Everything Rennerex's Business)."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [data project ultra"
        Command.Description = "Runs Data Project Ultra."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "run [tutorial master"
        Command.Description = "Runs Tutorial Master."
        CommandList.Add(Command)
        ' This general prefix comes after every specific "run [" entry. For example, "Run [Painter
        ' Pro 1.2]" lowercases to "run [painter pro 1.2]", which matches the earlier "run [painter
        ' pro 1.2" entry before this one is reached.
        Command = New BRCommand
        Command.Command = "run ["
        Command.Description = "Runs an application with an arbritary filename."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "read script ["
        Command.Description = "Reads another MelriDex Script."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "get input ["
        Command.Description = "Gets a user input through a BBInputBox."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "get yes no ["
        Command.Description = "Gets the user to give a Yes or No answer by use of buttons."
        CommandList.Add(Command)
        Command = New BRCommand
        ' This prefix ends in a brace rather than a square bracket, so a search written as "get
        ' variable [" matches no entry.
        Command.Command = "get variable {"
        Command.Description = "Gets a variable with a name specified."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "quick question ["
        Command.Description = "Built with the Quick Quiz 2012 engine, MelriDex askes a question with infinite parameters, with the last representing the answer"
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "quiz question ["
        Command.Description = "Asks a question from a Quick Quiz file which has a integer value representing which question to look at"
        CommandList.Add(Command)
        Command = New BRCommand
        ' There is no overlap with "root [" further down, because "root input [..." does not start
        ' with "root [". The same holds for "read script [" and "read file [" against "read [".
        Command.Command = "root input ["
        Command.Description = "Gets the square root of a value which is requested through a BBInputBox"
        CommandList.Add(Command)
        Command = New BRCommand
        ' The concatenation gives "sine input []", so only text that begins with empty brackets
        ' matches this entry. The cosine and tangent input entries below are built the same way.
        Command.Command = "sine input [" + "]"
        Command.Description = "Gets the sine value of a value which is requested through a BBInputBox"
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "cosine input [" + "]"
        Command.Description = "Gets the cosine value of a value which is requested through a BBInputBox"
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "tangent input [" + "]"
        Command.Description = "Gets the tangent value of a value which is requested through a BBInputBox"
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "add ["
        Command.Description = "Adds two or more numbers together. Using mathPi uses the value PI."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "subtract ["
        Command.Description = "Subtracts two or more numbers from each other. Using mathPi uses the value PI."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "multiply ["
        Command.Description = "Multiplies two or more numbers together. Using mathPi uses the value PI."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "divide ["
        Command.Description = "Divides two or more numbers by each other. It follows the pattern Number1 / Number2 / Number3... and so on. Using mathPi uses the value PI."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "root ["
        Command.Description = "Gets the square root of a value."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "sine ["
        Command.Description = "Gets the sine of a value."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "cosine ["
        Command.Description = "Gets the cosine of a value."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "tangent ["
        Command.Description = "Gets the tangent of a value."
        CommandList.Add(Command)
        Command = New BRCommand
        ' "bboutput [" further down does not start with "output [", so the two entries never match
        ' the same text.
        Command.Command = "output ["
        Command.Description = "Displays message through the Win32 message box. The message is the first string. The title is the second string. The third string represents the type of message box. Using values such as asterisk and error produce different types of message boxes."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "bboutput ["
        Command.Description = "Displays a message through the EvdeNia BBMsgBox. The first string is the message and the second string represents the title."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "read ["
        Command.Description = "Reads out a message using speech synthesis."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "beep ["
        Command.Description = "Creates a system beep at a specified frequency. The first parameter is the frequency whilst the second parameter is the duration."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "delay beep ["
        Command.Description = "Creates a system beep at a specified frequency with an initial delay. The first parameter is the delay length, whilst the second parameter is the frequency and the third parameter is the duration."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "play sound ["
        Command.Description = "Plays an WAV arbritary file."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "shutdown ["
        Command.Description = "Shuts down the whole system."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "restart ["
        Command.Description = "Restarts the whole system."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "logoff ["
        Command.Description = "Logs the user out of the system."
        CommandList.Add(Command)

        Command = New BRCommand
        Command.Command = "copy file ["
        Command.Description = "Copies a file from parameter 1 to parameter 2."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "write to file ["
        Command.Description = "Appends to a file."
        CommandList.Add(Command)
        Command = New BRCommand
        Command.Command = "read file ["
        Command.Description = "Reads all text from a file and sets as the return value."
        CommandList.Add(Command)
    End Sub
    ''' <summary>
    ''' Builds a new list on every call, so a caller can change the result without touching the
    ''' shared table. The 20 names carry no brackets and are not drawn from CommandList. "end"
    ''' appears here but has no table entry, and a name added to the table does not show up here.
    ''' </summary>
    Public Shared Function ReturnAllCommands() As List(Of String)
        Dim Result As New List(Of String)
        Result.Add("run")
        Result.Add("rebug")
        Result.Add("end")
        Result.Add("read script")
        Result.Add("get input")
        Result.Add("get yes no")
        Result.Add("get variable")
        Result.Add("quick question")
        Result.Add("quiz question")
        Result.Add("sine input")
        Result.Add("cosine input")
        Result.Add("tangent input")
        Result.Add("add")
        Result.Add("multiply")
        Result.Add("subtract")
        Result.Add("divide")
        Result.Add("root")
        Result.Add("sine")
        Result.Add("cosine")
        Result.Add("tangent")
        Return Result
    End Function
    ''' <summary>
    ''' Does a linear scan in table order and returns the first match. It never returns Nothing:
    ''' text that matches no prefix gets a new BRCommand instead. An empty search is one example,
    ''' because "" starts with none of the prefixes.
    ''' </summary>
    Public Function GetCommand(ByVal CommandSearch As String) As BRCommand
        For Each Command As BRCommand In CommandList
            ' The test is whether the search text starts with the prefix, not the other way round.
            ' The text must therefore contain the whole prefix, including its bracket: "run" alone
            ' matches nothing, while "RUN [x" matches "run [". Both sides are lowercased first, so
            ' case is ignored.
            If LCase(CommandSearch).StartsWith(LCase(Command.Command)) Then
                Return Command
            End If
        Next
        ' This fallback echoes the caller's text back as the command, so a caller can show it next
        ' to "Not specified" without a null check.
        Dim Result As New BRCommand
        Result.Command = CommandSearch
        Result.Description = "Not specified"
        Return Result
    End Function
    ''' <summary>
    ''' Unlike the function above, this loop does not stop at the first match. "run [wonderword
    ''' ultra]" matches both its own entry and "run [", so the user sees two message boxes, in table
    ''' order.
    ''' </summary>
    Public Sub GetCommand(ByVal CommandSearch As String, ByVal ShowParams As Boolean)
        Dim Found As Boolean = False
        For Each Command As BRCommand In CommandList
            If LCase(CommandSearch).StartsWith(LCase(Command.Command)) Then
                MsgBox(Command.Command + vbNewLine + vbNewLine + Command.Description)
                Found = True
            End If
        Next
        ' Found stays False only when no entry matched at all, so this box and the per-command
        ' boxes never both appear.
        If Found = False Then
            MsgBox("The command was not specified")
        End If
    End Sub
End Class
''' <summary>
''' Plain holder for one prefix and its description. Both the shared table and the lookup fallback
''' create these. Its fields stay Nothing until they are set.
''' </summary>
Public Class BRCommand
    Private _Command As String
    Private _Description As String
    Public Property Command() As String
        Get
            Return _Command
        End Get
        Set(ByVal value As String)
            _Command = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
End Class
