' Menu click handlers that build script commands by typing them into the Document editor at its
' current selection, colouring each part as they go. Each handler works in the same order: it
' first collects any values through BBTextInputBox, BBComboInputBox or a folder dialog, then
' writes the keyword and opening bracket, then the colour-coded arguments, then a black closing
' bracket or brace. The code relies on each SelectedText write leaving the selection after the
' inserted text, so the order of the SelectionColor and SelectedText assignments decides both the
' command text and which part gets which colour. Shared form state read here is the
' UseCommandLines flag, the mColour1 and mColour2 values passed to every prompt, and Document
' itself.
Imports EvdeNia.SYVERELDisplays
Imports EvdeNia.SYVERELMelriDex

Partial Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

#Region "Event Handles"

    ''' <summary>
    ''' Writes a Run command for this program. With command lines enabled and the answer "-x", the
    ''' result is "Run [Cobweb Internet Browser, " followed by the green text DoChecks returns for
    ''' "-x" and a black "]". With the flag off, it is just "Run [Cobweb Internet Browser]".
    ''' </summary>
    Private Sub CobwebInternetBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobwebInternetBrowserToolStripMenuItem.Click
        ' No prompt on this branch. The opening text gets no colour of its own, so it takes
        ' whatever colour is in effect at the selection. Only the closing bracket is forced to
        ' black.
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Cobweb Internet Browser"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            ' The prompt runs before anything is written, so the command text is never left
            ' half-typed while the dialog is open.
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Cobweb Internet Browser"
            Document.SelectionColor = Color.Black
            ' In Visual Basic a Nothing string compares equal to "", so both tests catch the same
            ' blank answer. A blank answer adds no ", " separator and no argument part.
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                ' The arguments are not written as typed. The green text is whatever DoChecks
                ' returns for them.
                Document.SelectedText = DoChecks(mArguments)
            End If
            ' Switching back to black here keeps the green argument colour from spreading onto the
            ' closing bracket.
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern as the browser entry. It writes "Run [Data Project Ultra]", adding ", " and
    ''' the green DoChecks result before the bracket when command lines are on and an argument is
    ''' given.
    ''' </summary>
    Private Sub DataProjectUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataProjectUltraEditionToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Data Project Ultra"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Data Project Ultra"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for the "Painter Pro 1.2" name. The arguments prompt appears only when
    ''' UseCommandLines is True.
    ''' </summary>
    Private Sub PainterProUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PainterProUltraEditionToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Painter Pro 1.2"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Painter Pro 1.2"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for "Quick Quiz 2011". A blank answer in command-line mode yields the same
    ''' text as command-line mode being off.
    ''' </summary>
    Private Sub QuickQuiz2011ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickQuiz2011ToolStripMenuItem2.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Quick Quiz 2011"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Quick Quiz 2011"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for "Tutorial Master".
    ''' </summary>
    Private Sub TutorialMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutorialMasterToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Tutorial Master"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Tutorial Master"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for "VUEBB 2011".
    ''' </summary>
    Private Sub VUEBBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VUEBBToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [VUEBB 2011"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [VUEBB 2011"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for "Wonderword Black".
    ''' </summary>
    Private Sub WonderwordBlackEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WonderwordBlackEditionToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Wonderword Black"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Wonderword Black"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Same Run pattern, for "Wonderword Ultra". To change how every Run command is built, each of
    ''' these handlers must be edited, since none of them shares a helper.
    ''' </summary>
    Private Sub WonderwordUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WonderwordUltraEditionToolStripMenuItem.Click
        If UseCommandLines = False Then
            Document.SelectedText = "Run [Wonderword Ultra"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Dim mArguments As String = BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2, "Input Box")
            Document.SelectedText = "Run [Wonderword Ultra"
            Document.SelectionColor = Color.Black
            If mArguments = Nothing Or mArguments = "" Then

            Else
                Document.SelectionColor = Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Color.Green
                Document.SelectedText = DoChecks(mArguments)
            End If
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Asks for a process name and writes an End command for it, wrapped in quotes and coloured
    ''' red. Typing notepad gives End ["notepad"]. An empty answer is not checked, so it gives End
    ''' [""].
    ''' </summary>
    Private Sub ApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationToolStripMenuItem.Click
        Dim mProcessName As String = BBTextInputBox("Insert the process name of the application that will be terminated", mColour1, mColour2, "Input Box")
        ' "End [" takes the current colour, and the switch to red comes after it, so only the
        ' quoted name is red.
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = """" & mProcessName & """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' The fixed-name End entries write the program name in red without quotes. This differs from
    ''' the user-typed process name above, which is quoted.
    ''' </summary>
    Private Sub MelriDex2011ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MelriDex2011ToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "MelriDex 2011"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Cobweb Internet Browser". The name is red and the brackets are in the
    ''' surrounding colours.
    ''' </summary>
    Private Sub CobwebInternetBrowserToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobwebInternetBrowserToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Cobweb Internet Browser"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Data Project Ultra".
    ''' </summary>
    Private Sub DataProjectUltraEditionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataProjectUltraEditionToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Data Project Ultra"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Painter Pro 1.2".
    ''' </summary>
    Private Sub PainterProUltraEditionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PainterProUltraEditionToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Painter Pro 1.2"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Quick Quiz 2011".
    ''' </summary>
    Private Sub QuickQuiz2011ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickQuiz2011ToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Quick Quiz 2011"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Tutorial Master".
    ''' </summary>
    Private Sub TutorialMasterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutorialMasterToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Tutorial Master"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "VUEBB 2011".
    ''' </summary>
    Private Sub VUEBBToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VUEBBToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "VUEBB 2011"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Wonderword Black".
    ''' </summary>
    Private Sub WonderwordBlackEditionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WonderwordBlackEditionToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Wonderword Black"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Fixed End command for "Wonderword Ultra".
    ''' </summary>
    Private Sub WonderwordUltraEditionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WonderwordUltraEditionToolStripMenuItem1.Click
        Document.SelectedText = "End ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = "Wonderword Ultra"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Writes a Get input command whose single argument is the prompt text, quoted and in red.
    ''' Answering "Your name?" gives Get input ["Your name?"].
    ''' </summary>
    Private Sub GetInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetInputToolStripMenuItem.Click
        Dim mInput As String = BBTextInputBox("Insert what will be displayed in the input box", mColour1, mColour2, "Input Box")
        Document.SelectedText = "Get input ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = """" & mInput & """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"

    End Sub

    ''' <summary>
    ''' Builds Get yes no with a required message and an optional title. "Continue?" with a blank
    ''' title gives Get yes no ["Continue?"]. Adding the title "Ask" gives Get yes no ["Continue?",
    ''' "Ask"], with both quoted parts red.
    ''' </summary>
    Private Sub GetAYesOrNoInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetAYesOrNoInputToolStripMenuItem.Click
        Dim mInput As String = BBTextInputBox("Insert what will be displayed in the output box", mColour1, mColour2, "Input Box")
        Dim mTitle As String = BBTextInputBox("Insert what will be displayed as the title to the output box", mColour1, mColour2, "Input Box")
        Document.SelectedText = "Get yes no ["
        Document.SelectionColor = Color.Red
        Document.SelectedText = """" & mInput & """"
        ' Comparing to Nothing also matches an empty string, so a blank title drops the ", " and
        ' the second quoted part entirely. The message is written even when blank.
        If mTitle = Nothing Then

        Else
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" & mTitle & """"
        End If
        ' The colour is reset to black on both branches, because the branch without a title leaves
        ' the selection red after the message.
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' Asks three questions in a fixed order: the text, the volume, then the speed. The speed is
    ''' the only optional part.
    ''' </summary>
    Private Sub ReadOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadOutToolStripMenuItem.Click
        Dim mSpeak As String = BBTextInputBox("Insert what is to be read out", mColour1, mColour2, "Input Box")
        Dim mVolume As String = BBTextInputBox("Now insert the volume at which it will be read at", mColour1, mColour2, "Input Box")
        Dim mSpeed As String = BBTextInputBox("Finally, insert the speed at which it will be read at", mColour1, mColour2, "Input Box")
        ' Only the speed is tested. A blank volume is still written as "". Text "hello", volume
        ' "5" and a blank speed give read ["hello", "5"], while speed "2" gives read ["hello",
        ' "5", "2"].
        If mSpeed = Nothing Then
            ' The whole command goes in one write with no colour set, so it is all in whatever
            ' colour is current at the selection.
            Document.SelectedText = "read [" & """" & mSpeak & """" & ", " & """" & mVolume & """" & "]"
        Else
            Document.SelectedText = "read [" & """" & mSpeak & """" & ", " & """" & mVolume & """" & ", " & """" & mSpeed & """" & "]"
        End If
    End Sub

    ''' <summary>
    ''' Variable commands use braces instead of square brackets. Answering x gives Get variable
    ''' {"x"}, with the quoted name in red.
    ''' </summary>
    Private Sub GetVariableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVariableToolStripMenuItem.Click
        Dim mVariable As String = BBTextInputBox("Insert the name of the variable you wish to get the value of", mColour1, mColour2, "Input Box")
        Document.SelectedText = "Get variable {"
        Document.SelectionColor = Color.Red
        Document.SelectedText = """" & mVariable & """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "}"
    End Sub

    ''' <summary>
    ''' Writes Set variable with a quoted red name and an unquoted value. Name x and value 10 give
    ''' Set variable {"x", 10}.
    ''' </summary>
    Private Sub SetVariableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetVariableToolStripMenuItem.Click
        Dim mVariable As String = BBTextInputBox("Insert the name of the variable you wish to get the value of", mColour1, mColour2, "Input Box")
        Dim mValue As String = BBTextInputBox("Now insert the value that will be stored in the variable", mColour1, mColour2, "Input Box")
        Document.SelectedText = "Set variable {"
        Document.SelectionColor = Color.Red
        Document.SelectedText = """" & mVariable & """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = ", "
        Document.SelectionColor = Color.Black
        ' The value and the closing brace share one black write, so the value is never quoted. A
        ' value containing quotes or braces goes in unchanged.
        Document.SelectedText = mValue & "}"

    End Sub

    ''' <summary>
    ''' Builds an Output command from a message, a title and a style chosen from a combo box.
    ''' Message "Hi", a blank title and the choice Error give Output ["Hi", "", Error], with Error
    ''' in green.
    ''' </summary>
    Private Sub OutputMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputMessageToolStripMenuItem.Click
        Dim mMessage As String = BBTextInputBox("Insert the message that will be displayed to the user", mColour1, mColour2, "Input Box")
        Dim mTitle As String = BBTextInputBox("Now insert the title of the message box. You can leave this blank to use the default title", mColour1, mColour2, "Input Box")
        ' The nine choices offered are the same names as the members of the MessageBoxIcon
        ' enumeration, in alphabetical order apart from None, which comes last.
        Dim mInputs As List(Of String) = New List(Of String)
        mInputs.Add("Asterisk")
        mInputs.Add("Error")
        mInputs.Add("Exclamation")
        mInputs.Add("Hand")
        mInputs.Add("Information")
        mInputs.Add("Question")
        mInputs.Add("Stop")
        mInputs.Add("Warning")
        mInputs.Add("None")
        Dim mStyle As String = BBComboInputBox("Please insert an integer to determine the appearance of the box. " & vbCrLf & vbCrLf & "The message box can support multiple different appearances. Go to the blog for more information on this.", mColour1, mColour2, mInputs, "Input Box")
        ' The message and title are always quoted, so a blank title is written as "" rather than
        ' left out.
        Document.SelectedText = "Output [" & """" & mMessage & """" & ", " & """" & mTitle & """" & ", "
        Document.SelectionColor = Color.Green
        ' The chosen style is written unquoted and in green, which sets it apart from the quoted
        ' red or black string arguments.
        Document.SelectedText = mStyle
        ' Reset to black so the closing bracket does not inherit the green style colour.
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    ''' <summary>
    ''' BBOutput takes the same message and title questions as Output but has no style. Everything
    ''' goes in one uncoloured write, for example BBOutput ["Hi", ""].
    ''' </summary>
    Private Sub OutputBBMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputBBMessageToolStripMenuItem.Click
        Dim mMessage As String = BBTextInputBox("Insert the message that will be displayed to the user", mColour1, mColour2, "Input Box")
        Dim mTitle As String = BBTextInputBox("Now insert the title of the message box. You can leave this blank to use the default title", mColour1, mColour2, "Input Box")
        Document.SelectedText = "BBOutput [" & """" & mMessage & """" & ", " & """" & mTitle & """" & "]"
    End Sub

    ''' <summary>
    ''' No prompts are needed. The command is written with an empty argument list.
    ''' </summary>
    Private Sub ColourDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourDialogToolStripMenuItem.Click
        Document.SelectedText = "Colour Dialog []"
    End Sub

    ''' <summary>
    ''' Collects a filter string, then a folder from a FolderBrowserDialog, and writes both
    ''' unquoted. "*.txt" and the folder C:\Data give Open Dialog [*.txt, C:\Data].
    ''' </summary>
    Private Sub OpenDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDialogToolStripMenuItem.Click
        Dim mDialog As String = BBTextInputBox("Please insert the dialog filter", mColour1, mColour2, "Input Box")
        Dim mFolderDialog As System.Windows.Forms.FolderBrowserDialog = New FolderBrowserDialog
        ' Text is written only when the folder dialog returns OK. Cancelling writes nothing, and
        ' the filter answer already given is discarded.
        If mFolderDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Document.SelectedText = "Open Dialog [" & mDialog & ", " & mFolderDialog.SelectedPath & "]"
        End If
        ' Dispose runs after the dialog on both the OK and the cancel paths, so each click creates
        ' and releases its own dialog.
        mFolderDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as the Open Dialog entry but writes a Save Dialog command. The filter is asked
    ''' before the folder, and nothing is written unless the folder dialog returns OK.
    ''' </summary>
    Private Sub SaveDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDialogToolStripMenuItem.Click
        Dim mDialog As String = BBTextInputBox("Please insert the dialog filter", mColour1, mColour2, "Input Box")
        Dim mFolderDialog As System.Windows.Forms.FolderBrowserDialog = New FolderBrowserDialog
        If mFolderDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Document.SelectedText = "Save Dialog [" & mDialog & ", " & mFolderDialog.SelectedPath & "]"
        End If
        mFolderDialog.Dispose()
    End Sub

#End Region

End Class
