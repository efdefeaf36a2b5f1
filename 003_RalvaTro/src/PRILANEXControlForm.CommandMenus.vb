' Builds script text in an editor from menu choices. Each Click handler composes one statement and
' writes it into the Document rich text box at the caret, first prompting through SYVERELDisplays
' input boxes or file dialogs where it needs values. Handlers that wrap the current selection read
' SelectedText first, because the first write replaces it. They then write in several pieces and
' change SelectionIndent or SelectionColor between pieces, so each later piece takes on the new
' paragraph indent or colour. UseCommandLines decides whether the run handlers also ask for
' arguments.
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.ComponentModel.Design
Imports EvdeNia

Partial Friend Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

    'Some settings use to control form
    Property UseCommandLines As Boolean
    ''' <summary>
    ''' Passed as the first colour argument of every SYVERELDisplays prompt in this file, with
    ''' mColour2 always beside it as the second.
    ''' </summary>
    Property mColour1 As Color
    Property mColour2 As Color
    ''' <summary>
    ''' Every menu handler writes into this box, so it has to be assigned before any command is
    ''' used.
    ''' </summary>
    ''' <summary>
    ''' Every menu handler writes at this document's caret through SelectedText, so any selected text
    ''' is replaced by the new statement.
    ''' </summary>
    Property Document As EVLEDEXCobraRichTextBox
    Property SelectedDropDownColour As Color
    Property DropDownColour As Color
    Property SetFormat As Boolean

    '#############################################################################
    '                  File Operations Sub Menu Methods Starts Here              |
    '#############################################################################
    Private Sub RequiredReadScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequiredReadScriptToolStripMenuItem.Click
        ' Writes a fixed statement with no prompt, replacing any selected text.
        Document.SelectedText = "{Required};"
    End Sub

    '#############################################################################
    '                  Commands Sub Menu Methods Starts Here                     |
    '#############################################################################
    Private Sub OutputReturnValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputReturnValuesToolStripMenuItem.Click
        ' The selection is read before the first write, because assigning SelectedText replaces it
        ' and the wrapped text would otherwise be lost.
        Dim selectedText As String = Document.SelectedText
        Dim line As Integer
        ' The whole block goes in with one write, so afterwards the caret sits just after the end
        ' marker, on the end marker's own line.
        Document.SelectedText = "{Start Output Lines}" & vbCrLf & selectedText & vbCrLf & "{End Output Lines};"
        line = Document.GetLineFromCharIndex(Document.SelectionStart)
        ' Moving to the start of the line above the end marker with an empty selection makes the
        ' indent change below apply to that one paragraph only. For a three-line selection, only
        ' its third line gains 20 pixels, and the caret is left there rather than after the block.
        Document.Select(Document.GetFirstCharIndexFromLine(line - 1), 0)
        Document.SelectionIndent = Document.SelectionIndent + 20
    End Sub

    ''' <summary>
    ''' Wraps the selection in a save block that names a chosen .txt file, and inserts nothing if
    ''' the dialog is cancelled.
    ''' </summary>
    Private Sub SaveReturnValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveReturnValuesToolStripMenuItem.Click
        Dim selectedText As String = Document.SelectedText
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Text files (*.txt)|*.txt"

        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The start marker ends in a line break, so the caret is then on a new paragraph and
            ' the +20 below indents the body that follows. The chosen path is placed inside double
            ' quotes.
            Document.SelectedText = "{Start Saving Lines [""" & sfd.FileName & """]>" & vbCrLf
            Document.SelectionIndent = Document.SelectionIndent + 20
            Document.SelectedText = selectedText
            ' The end marker goes on its own paragraph, and lowering the indent after writing it
            ' moves only that line back, leaving the body 20 pixels in from both markers.
            Document.SelectedText = vbCrLf & "{End Saving Lines};"
            Document.SelectionIndent = Document.SelectionIndent - 20
        End If
    End Sub

    Private Sub IfStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IfStatementToolStripMenuItem.Click
        Dim selectedText As String = Document.SelectedText
        ' The reply is inserted exactly as typed, so an empty reply gives "<If return []>".
        Dim input As String = SYVERELDisplays.BBTextInputBox("Insert the value that you wish the If Statement to check to run the routine. Use mReturn to get the last return value.", mColour1, mColour2, , False, False, False, FormStartPosition.CenterScreen, "")
        Document.SelectedText = "<If return [" & input & "]>" & vbCrLf
        Document.SelectionIndent = Document.SelectionIndent + 20
        Document.SelectedText = selectedText
        Document.SelectedText = vbCrLf & "<Else>"
        Document.SelectionIndent = Document.SelectionIndent - 20
        Document.SelectedText = vbCrLf
        Document.SelectionIndent = Document.SelectionIndent + 20
        Document.SelectedText = vbCrLf & "<End If>"
        Document.SelectionIndent = Document.SelectionIndent - 20
    End Sub

    Private Sub IfNotStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IfNotStatementToolStripMenuItem.Click
        ' Uses the same layout and indent steps as IfStatement; only the keyword in the first line
        ' differs.
        Dim selectedText As String = Document.SelectedText
        Dim input As String = SYVERELDisplays.BBTextInputBox("Insert the value that you wish the If Statement to check to run the routine. Use mReturn to get the last return value.", mColour1, mColour2, , False, False, False, FormStartPosition.CenterScreen, "")
        Document.SelectedText = "<If not return [" & input & "]>" & vbCrLf
        Document.SelectionIndent = Document.SelectionIndent + 20
        Document.SelectedText = selectedText
        Document.SelectedText = vbCrLf & "<Else>"
        Document.SelectionIndent = Document.SelectionIndent - 20
        Document.SelectedText = vbCrLf
        Document.SelectionIndent = Document.SelectionIndent + 20
        Document.SelectedText = vbCrLf & "<End If>"
        Document.SelectionIndent = Document.SelectionIndent - 20
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        ' Any exception raised during prompting is caught and ignored. Because the insert is the
        ' last step, nothing is written in that case.
        Try
            Dim input As String
            Dim addCommand As String = "Add ["
            ' Seeded with a space so the While test passes the first time; after that the loop
            ' runs until a reply is empty. Replies of "3", "4" and "" give "Add [3, 4, " before
            ' the trim below.
            input = " "

            While input <> ""
                input = SYVERELDisplays.BBTextInputBox("Please insert the next number to add. Use mReturn to get the last return value. Use mathPi to get utilise Pi. Insert nothing or press Cancel to end the list of numbers.", mColour1, mColour2)
                If input = "" Then
                Else
                    addCommand &= input & ", "
                End If
            End While

            ' Every value is followed by ", ", so those two characters are cut before closing
            ' the bracket. For example, "Add [3, 4, " becomes "Add [3, 4]", and "Add [" "Add []".
            addCommand = If(addCommand.EndsWith(", "), addCommand.Substring(0, addCommand.Length - 2), addCommand) & "]"

            Document.SelectedText = addCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SubtractToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubtractToolStripMenuItem.Click
        ' Uses the same collection loop, trim and silent catch as Add; only the keyword differs.
        Try
            Dim input As String
            Dim subtractCommand As String = "Subtract ["
            input = " "

            While input <> ""
                input = SYVERELDisplays.BBTextInputBox("Please insert the next number to subtract. Use mReturn to get the last return value. Use mathPi to get utilise Pi. Insert nothing or press Cancel to end the list of numbers.", mColour1, mColour2)
                If input = "" Then
                Else
                    subtractCommand &= input & ", "
                End If
            End While

            subtractCommand = If(subtractCommand.EndsWith(", "), subtractCommand.Substring(0, subtractCommand.Length - 2), subtractCommand) & "]"

            Document.SelectedText = subtractCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MultiplyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiplyToolStripMenuItem.Click
        ' Uses the same collection loop, trim and silent catch as Add, with the Multiply keyword.
        Try
            Dim input As String
            Dim multiplyCommand As String = "Multiply ["
            input = " "

            While input <> ""
                input = SYVERELDisplays.BBTextInputBox("Please insert the next number to multiply. Use mReturn to get the last return value. Use mathPi to get utilise Pi. Insert nothing or press Cancel to end the list of numbers.", mColour1, mColour2)
                If input = "" Then
                Else
                    multiplyCommand &= input & ", "
                End If
            End While

            multiplyCommand = If(multiplyCommand.EndsWith(", "), multiplyCommand.Substring(0, multiplyCommand.Length - 2), multiplyCommand) & "]"

            Document.SelectedText = multiplyCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DivideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DivideToolStripMenuItem.Click
        ' Uses the same collection loop, trim and silent catch as Add, with the Divide keyword.
        Try
            Dim input As String
            Dim divideCommand As String = "Divide ["
            input = " "

            While input <> ""
                input = SYVERELDisplays.BBTextInputBox("Please insert the next number to divide. Use mReturn to get the last return value. Use mathPi to get utilise Pi. Insert nothing or press Cancel to end the list of numbers.", mColour1, mColour2)
                If input = "" Then
                Else
                    divideCommand &= input & ", "
                End If
            End While

            divideCommand = If(divideCommand.EndsWith(", "), divideCommand.Substring(0, divideCommand.Length - 2), divideCommand) & "]"

            Document.SelectedText = divideCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RootToolStripMenuItem.Click
        Try
            Dim inputNumber As String
            Dim rootCommand As String
            ' A single reply is inserted as typed, with no check, so an empty reply gives "Root
            ' []".
            inputNumber = SYVERELDisplays.BBTextInputBox("Please insert the next number to root. Use mathPi to get utilise Pi. Use mReturn to get the last return value.", mColour1, mColour2)
            rootCommand = "Root [" & inputNumber & "]"

            Document.SelectedText = rootCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SineToolStripMenuItem.Click
        Try
            Dim inputNumber As String
            Dim sineCommand As String
            ' Works like Root: one unchecked reply, with an empty reply giving "Sine []".
            inputNumber = SYVERELDisplays.BBTextInputBox("Please insert the next number to get the sine value of. Use mReturn to get the last return value. Use mathPi to get utilise Pi.", mColour1, mColour2)
            sineCommand = "Sine [" & inputNumber & "]"

            Document.SelectedText = sineCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CosineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CosineToolStripMenuItem.Click
        Try
            Dim inputNumber As String
            Dim cosineCommand As String
            ' Works like Root: one unchecked reply placed inside the brackets.
            inputNumber = SYVERELDisplays.BBTextInputBox("Please insert the next number to get the cossine value of. Use mReturn to get the last return value. Use mathPi to get utilise Pi.", mColour1, mColour2)
            cosineCommand = "Cosine [" & inputNumber & "]"

            Document.SelectedText = cosineCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TangentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TangentToolStripMenuItem.Click
        Try
            Dim inputNumber As String
            Dim tangentCommand As String
            ' Works like Root: one unchecked reply placed inside the brackets.
            inputNumber = SYVERELDisplays.BBTextInputBox("Please insert the next number to get the tangent value of. Use mReturn to get the last return value. Use mathPi to get utilise Pi.", mColour1, mColour2)
            tangentCommand = "Tangent [" & inputNumber & "]"

            Document.SelectedText = tangentCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RootInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RootInputToolStripMenuItem.Click
        Try
            ' No prompt is shown, and every click inserts the same statement with empty brackets.
            Dim RootInputCommand As String = "Root Input []"

            Document.SelectedText = RootInputCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SineInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SineInputToolStripMenuItem.Click
        Try
            ' Fixed text with empty brackets, as for Root Input.
            Dim SineInputCommand As String = "Sine Input []"

            Document.SelectedText = SineInputCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CosineInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CosineInputToolStripMenuItem.Click
        Try
            ' Fixed text with empty brackets, as for Root Input.
            Dim CosineInputCommand As String = "Cosine Input []"

            Document.SelectedText = CosineInputCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TangentInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TangentInputToolStripMenuItem.Click
        Try
            ' Fixed text with empty brackets, as for Root Input.
            Dim TangentInputCommand As String = "Tangent Input []"

            Document.SelectedText = TangentInputCommand
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RandomNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomNumberToolStripMenuItem.Click
        Try
            Dim randomCommand As String
            ' CInt throws on a blank or non-numeric reply, and then nothing is inserted. A fractional
            ' reply is rounded, using banker's rounding, so "2.5" becomes 2. The minimum and maximum
            ' are written in the order they were entered, without comparing them.
            Dim start As Integer = CInt(SYVERELDisplays.BBTextInputBox("Please insert the minimum number.", mColour1, mColour2))
            Dim finish As Integer = CInt(SYVERELDisplays.BBTextInputBox("Please insert the maximum number.", mColour1, mColour2))
            ' The integers are written in decimal, so a minimum of -3 and a maximum of 10 give
            ' "random [-3, 10]".
            randomCommand = "random [" & start & ", " & finish & "]"

            Document.SelectedText = randomCommand
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the arithmetic handlers, this handler catches no exceptions, and the statement is
    ''' written only after all six prompts have been answered.
    ''' </summary>
    Private Sub BuiltInQuestionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuiltInQuestionToolStripMenuItem.Click
        Dim questionCommand As String
        ' Holds the four options so that the same list can be offered in the combo box that picks
        ' the correct answer.
        Dim option1 As New List(Of String)

        questionCommand = "Quick Question ["

        ' Each reply is appended with ", " after it, so the finished statement has six
        ' comma-separated entries, for example "Quick Question [Capital?, Rome, Paris, Oslo, Bern,
        ' Paris]".
        questionCommand &= SYVERELDisplays.BBTextInputBox("Please insert a question to be asked", mColour1, mColour2) & ", "

        option1.Add(SYVERELDisplays.BBTextInputBox("Please the first option", mColour1, mColour2))
        questionCommand &= option1.Item(0) & ", "
        option1.Add(SYVERELDisplays.BBTextInputBox("Please the second option", mColour1, mColour2))
        questionCommand &= option1.Item(1) & ", "
        option1.Add(SYVERELDisplays.BBTextInputBox("Please the third option", mColour1, mColour2))
        questionCommand &= option1.Item(2) & ", "
        option1.Add(SYVERELDisplays.BBTextInputBox("Please the fourth option", mColour1, mColour2))
        questionCommand &= option1.Item(3) & ", "

        ' Whatever the combo box returns is appended as the last entry, just before the closing
        ' bracket.
        questionCommand &= SYVERELDisplays.BBComboInputBox("Please select the correct answer", mColour1, mColour2, option1) & "]"

        Document.SelectedText = questionCommand
    End Sub

    ''' <summary>
    ''' Inserts a reference to one question in a chosen .qiz file, and inserts nothing if the dialog
    ''' is cancelled.
    ''' </summary>
    Private Sub QuickQuizLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickQuizLinkToolStripMenuItem.Click
        Dim QuizQuizFile As New OpenFileDialog
        QuizQuizFile.Filter = "Quick Quiz 2011 files (*.qiz)|*.qiz"
        If QuizQuizFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim questionNumber As String = SYVERELDisplays.BBTextInputBox("Now insert the question number to use", mColour1, mColour2)
            ' In Visual Basic an empty string compares equal to Nothing, so both Nothing and an
            ' empty reply fall back to question 1.
            If questionNumber = Nothing Then questionNumber = CStr(1)

            Document.SelectedText = "Quiz Question ["
            ' Each SelectionColor assignment colours the text written next, so the quoted path and
            ' the question number come out red, while the brackets and separator come out black.
            Document.SelectionColor = Drawing.Color.Red
            ' The chosen path is passed through DoChecks before it is wrapped in double quotes.
            Document.SelectedText = """" & SYVERELMelriDex.DoChecks(QuizQuizFile.FileName) & """"
            Document.SelectionColor = Drawing.Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Drawing.Color.Red
            Document.SelectedText = questionNumber
            Document.SelectionColor = Drawing.Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    Private Sub ApplicationOrFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationOrFileToolStripMenuItem.Click
        Dim fileName As New OpenFileDialog
        fileName.Filter = "All files (*.*)|*.*"
        If fileName.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' When UseCommandLines is False, the statement is "run [" with the path unquoted and
            ' no argument prompt. When it is True, the statement is "Run [" with the path in
            ' quotes and an optional argument list.
            If Not UseCommandLines Then
                Document.SelectedText = "run ["
                Document.SelectionColor = Drawing.Color.Red
                Document.SelectedText = SYVERELMelriDex.DoChecks(fileName.FileName)
                Document.SelectionColor = Drawing.Color.Black
                Document.SelectedText = "]"
            Else
                Dim inputBox As String = SYVERELDisplays.BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2)
                Document.SelectedText = "Run ["
                Document.SelectionColor = Drawing.Color.Red
                Document.SelectedText = """" & SYVERELMelriDex.DoChecks(fileName.FileName) & """"
                ' Both tests are true for an empty reply, so with no arguments the statement ends
                ' right after the quoted path, as in "Run ["a.exe"]". A reply of "-v" gives "Run
                ' ["a.exe", -v]".
                If inputBox = Nothing Or inputBox = "" Then

                Else
                    Document.SelectionColor = Drawing.Color.Black
                    Document.SelectedText = ", "
                    Document.SelectionColor = Drawing.Color.Green
                    ' The arguments are passed through DoChecks and written in green.
                    Document.SelectedText = SYVERELMelriDex.DoChecks(inputBox)
                End If
                ' Black is restored in both branches, so the closing bracket and any text typed
                ' after it are not left red or green.
                Document.SelectionColor = Drawing.Color.Black
                Document.SelectedText = "]"
            End If

        End If
    End Sub

    Private Sub MelriDexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MelriDex2011ToolStripMenuItem.Click
        ' No file dialog is used here. The program name is written as fixed, unquoted text, in
        ' whatever colour the caret already has.
        If Not UseCommandLines Then
            Document.SelectedText = "Run [MelriDex 2011"

            Document.SelectionColor = Drawing.Color.Black
            Document.SelectedText = "]"
        Else
            ' As in ApplicationOrFile, the argument prompt appears only when UseCommandLines is
            ' True.
            Dim inputBox As String = SYVERELDisplays.BBTextInputBox("Now insert the arguments that will be used by the application", mColour1, mColour2)
            Document.SelectedText = "Run [MelriDex 2011"

            Document.SelectionColor = Drawing.Color.Black
            ' An empty reply leaves the statement as "Run [MelriDex 2011]". Otherwise the checked
            ' arguments follow a comma, in green, before the black closing bracket.
            If inputBox = Nothing Or inputBox = "" Then

            Else
                Document.SelectionColor = Drawing.Color.Black
                Document.SelectedText = ", "
                Document.SelectionColor = Drawing.Color.Green
                Document.SelectedText = SYVERELMelriDex.DoChecks(inputBox)
            End If
            Document.SelectionColor = Drawing.Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

End Class
