' Each menu handler here builds one line of script command text and inserts it into the Document
' rich text box at the caret. The handlers gather their arguments from text and combo input boxes,
' yes/no message boxes, and file, folder, registry and date dialogs. Each then writes the result
' in the form Name [arg, arg] by assigning SelectedText, which replaces the current selection and
' leaves the caret after the new text. Several handlers alternate SelectedText with SelectionColor
' so that paths and registry values appear in red and punctuation in black. The colour set before
' each insertion applies to the next piece, so the order of these assignments matters. Every
' prompt uses the form's mColour1 and mColour2 colours, and none of these handlers carries out the
' commands.
Option Explicit On

''' <summary>
''' A custom GUI for scriptmanipulation
''' </summary>
Partial Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

    Private Sub BeepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeepToolStripMenuItem.Click
        'Add the frequency and duration after to the list
        'This will be exactly the same as the previous example

        Dim mFrequency As String = SYVERELDisplays.BBTextInputBox("Insert the frequency at which the beep will be played", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        Dim mDuration As String = SYVERELDisplays.BBTextInputBox("Now insert the duration for how long it should beep", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        ' In Visual Basic, comparing a string with = Nothing also matches "", so a blank duration
        ' takes this branch. A frequency of 800 with a blank duration gives Beep [800], while a
        ' duration of 200 gives Beep [800, 200].
        If mDuration = Nothing Then
            Document.SelectedText = "Beep ["
            ' Setting SelectionColor on the empty selection at the caret sets the colour of the
            ' next inserted piece, so every argument after the command word is written in black.
            Document.SelectionColor = Color.Black
            Document.SelectedText = mFrequency
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Document.SelectedText = "Beep ["
            Document.SelectionColor = Color.Black
            Document.SelectedText = mFrequency
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Black
            Document.SelectedText = mDuration
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    Private Sub DelayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayToolStripMenuItem.Click
        'This is what pauses the system before it carries on with the next command
        'All we need to do is ask the user how long they want the delay for
        Dim mTime As String = SYVERELDisplays.BBTextInputBox("Insert the duration to delay for", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        ' The answer is inserted unchecked, so a blank answer produces Delay [].
        Document.SelectedText = "Delay ["
        Document.SelectionColor = Color.Black
        Document.SelectedText = mTime
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"

    End Sub

    Private Sub DelayBeepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayBeepToolStripMenuItem.Click
        'Ask the user for frequency and duration
        Dim mFrequency As String = SYVERELDisplays.BBTextInputBox("Insert the frequency at which the beep will be played", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        ' This second answer is written between the frequency and the duration in the output.
        Dim mDelay As String = SYVERELDisplays.BBTextInputBox("Insert the frequency at which the beep will be played", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        Dim mDuration As String = SYVERELDisplays.BBTextInputBox("Now insert the duration for how long it should beep", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        ' Only the duration decides the branch; the frequency and delay are always written.
        ' Answers of 800 and 100 with a blank duration give Delay Beep [800, 100], and a duration
        ' of 300 adds it as a third argument.
        If mDuration = Nothing Then
            Document.SelectedText = "Delay Beep ["
            Document.SelectionColor = Color.Black
            Document.SelectedText = mFrequency
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Black
            Document.SelectedText = mDelay
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        Else
            Document.SelectedText = "Delay Beep ["
            Document.SelectionColor = Color.Black
            Document.SelectedText = mFrequency
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Black
            Document.SelectedText = mDelay
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Black
            Document.SelectedText = mDuration
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    Private Sub CopyAFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAFileToolStripMenuItem.Click
        'Create a dialog for the original file "FROM"
        Dim mOpenFileDialog As New OpenFileDialog
        ' Both dialogs are created here, but the save dialog is shown only after a source file has
        ' been accepted, so cancelling the first dialog inserts nothing.
        Dim mSaveFileDialog As New SaveFileDialog
        ' Any file can be picked as the source, and its extension then limits the save dialog. For
        ' example, a source named notes.txt produces the save filter Selected extension
        ' (*.txt)|*.txt.
        mOpenFileDialog.Filter = "All files (*.*)|*.*"
        'Now we want to show the dialog and if they clicked ok "continue"
        If mOpenFileDialog.ShowDialog() = DialogResult.OK Then
            'This is the file info class it holds in information about the file such as its extension
            Dim mFromInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(mOpenFileDialog.FileName)
            'Now we filter for the save dialog to only allow the same file extension
            mSaveFileDialog.Filter = "Selected extension (*" & mFromInfo.Extension & ")|*" & mFromInfo.Extension
            'Again we want to show the dialog to acquire the file name and file path to save to
            'Check if they selected a file name and didnt cancel it
            If mSaveFileDialog.ShowDialog = DialogResult.OK Then
                'This is qhat we need to save the file location
                'From file
                Dim mFromPath As String = mOpenFileDialog.FileName
                'To file
                Dim mToPath As String = mSaveFileDialog.FileName
                ' The opening quote is written before the colour change, so only the path text
                ' between the black quotes is red. The result looks like Copy File ["a.txt",
                ' "b.txt"].
                Document.SelectedText = "Copy File [" & """"
                Document.SelectionColor = Color.Red
                Document.SelectedText = mFromPath
                Document.SelectionColor = Color.Black
                Document.SelectedText = """" & ", " & """"
                Document.SelectionColor = Color.Red
                Document.SelectedText = mToPath
                Document.SelectionColor = Color.Black
                ' The closing quote and bracket are black because the colour was reset after the
                ' second path was written.
                Document.SelectedText = """" & "]"
            End If
        End If
    End Sub

    Private Sub ReadRegistryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRegistryToolStripMenuItem.Click
        ' The same selector form is used for both reading and writing. Its Registry property
        ' supplies the first argument, and the two text prompts appear only after the form returns
        ' OK, so cancelling the form inserts nothing.
        Dim mRegistry As New PRILANEXRegistryWriteSelector

        If mRegistry.ShowDialog = DialogResult.OK Then
            Dim mLocation As String = SYVERELDisplays.BBTextInputBox("Please insert the location to search", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            Dim mValueName As String = SYVERELDisplays.BBTextInputBox("Please insert the value name to get the value of", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            ' The registry choice is inserted in red without quotes, while the location and value
            ' name are wrapped in quotes. A blank answer still produces an empty pair of quotes in
            ' its position.
            Document.SelectedText = "Read Registry ["
            Document.SelectionColor = Color.Red
            Document.SelectedText = mRegistry.Registry
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" & mLocation & """"
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" & mValueName & """"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If

    End Sub

    Private Sub WriteRegistryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteRegistryToolStripMenuItem.Click
        Dim mRegistry As New PRILANEXRegistryWriteSelector

        ' This follows the same steps as the read handler, so the inserted line differs from Read
        ' Registry only in its command word.
        If mRegistry.ShowDialog = DialogResult.OK Then
            Dim mLocation As String = SYVERELDisplays.BBTextInputBox("Please insert the location to search", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            Dim mValue As String = SYVERELDisplays.BBTextInputBox("Please insert the valuename to set the value of", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)

            ' Both arguments are quoted, and only the text inside the quotes is red.
            Document.SelectedText = "Write Registry ["
            Document.SelectionColor = Color.Red
            Document.SelectedText = mRegistry.Registry
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" & mLocation & """"
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" & mValue & """"
            Document.SelectionColor = Color.Black
            Document.SelectedText = "]"
        End If
    End Sub

    ''' <summary>
    ''' Commands that take no arguments keep their empty brackets. Because no colour is set, they
    ''' take whatever colour is active at the caret.
    ''' </summary>
    Private Sub LogOffSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOffSystemToolStripMenuItem.Click
        'Logout the user
        Document.SelectedText = "Logoff []"
    End Sub

    Private Sub RestartSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestartSystemToolStripMenuItem.Click
        'Restart the computer
        Document.SelectedText = "Restart []"
    End Sub

    Private Sub ShutdownSystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownSystemToolStripMenuItem.Click
        Document.SelectedText = "Shutdown []"
    End Sub

    Private Sub SendKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendKeyToolStripMenuItem.Click
        ' mKey starts as a single space rather than Nothing, so Do Until shows the prompt at least
        ' once. mKeys starts as the same space to mark that no key has been collected yet.
        Dim mKey As String = " "
        Dim mKeys As String = " "
        Do Until mKey = Nothing
            mKey = SYVERELDisplays.BBTextInputBox("Please insert the key value in the format required. Leave this blank or press Cancel to end collecting keycodes", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            ' The first answer replaces the marker instead of being joined with a comma. Inputs A,
            ' B and then a blank give A, then A, B, and finally Keystroke [A, B]. A blank first
            ' answer leaves mKeys empty and gives Keystroke []. A single space as the first answer
            ' still equals the marker, so the next key replaces it.
            If mKeys = " " Then
                mKeys = mKey
            ElseIf mKey = Nothing Then

            Else
                ' Later keys are joined with a comma and a space, and a blank answer is skipped
                ' because it also ends the loop.
                mKeys = mKeys & ", " & mKey
            End If
        Loop
        ' The whole command is inserted in one assignment, so it takes the caret's current colour.
        Document.SelectedText = "Keystroke [" & mKeys & "]"
    End Sub

    Private Sub OpenDriveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDriveToolStripMenuItem.Click
        'Open the CD Drive
        Document.SelectedText = "Open CD []"
    End Sub

    ''' <summary>
    ''' This is a fixed command with no arguments, like the other system commands above.
    ''' </summary>
    Private Sub CloseDriveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseDriveToolStripMenuItem.Click
        'Close the CD Drive
        Document.SelectedText = "Close CD []"
    End Sub

#Region "Image Editor"
    Private Sub BatchEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchEditorToolStripMenuItem.Click
        Dim mFolderDialog As New FolderBrowserDialog
        ' Cancelling the folder dialog inserts nothing. After OK, every prompt below runs in a
        ' fixed order. The arguments carry no names, so their position in the final concatenation
        ' is all that identifies each one.
        If mFolderDialog.ShowDialog = DialogResult.OK Then
            Dim mPath As String = mFolderDialog.SelectedPath
            Dim mInput As String = SYVERELDisplays.BBTextInputBox("Insert the file extension to be used for the search", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            Dim mOutput As String
            ' Each yes/no reply is passed through SYVERELConversion.ReturnBooleanFromDialogResult
            ' and stored as a string, which is later written into the command without quotes.
            Dim mGrayscale As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want use grayscale?", MsgBoxStyle.YesNo))
            Dim mSepia As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want to use sepia?", MsgBoxStyle.YesNo))
            Dim mCartoon As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want to make it cartoon?", MsgBoxStyle.YesNo))
            Dim mIntensity As String
            Dim mNegate As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want the colours inverted?", MsgBoxStyle.YesNo))
            Dim mRoundCorners As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want round corners?", MsgBoxStyle.YesNo))
            Dim mWidth As String
            Dim mHeight As String
            Dim mWashedOut As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want the image washedout?", MsgBoxStyle.YesNo))
            Dim mEmboss As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want the image white-black embosed?", MsgBoxStyle.YesNo))
            Dim mReflectMethod As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want image reflection?", MsgBoxStyle.YesNo))
            Dim mShowMessage As String = SYVERELConversion.ReturnBooleanFromDialogResult(MsgBox("Do you want to show a message at the end?", MsgBoxStyle.YesNo))
            ' The output extension is asked after all the yes/no questions even though it is
            ' declared earlier. It is written without quotes, unlike the input extension.
            mOutput = SYVERELDisplays.BBTextInputBox("Insert the file extension to be used for the output", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)

            ' This list supplies the choices shown in the combo box. The prompt also mentions
            ' none, which the code substitutes when the answer is blank.
            Dim HeightList As List(Of String) = New List(Of String)
            Dim mDateFrom As String = Nothing
            Dim mDateTo As String = Nothing

            HeightList.Add("Red")
            HeightList.Add("Green")
            HeightList.Add("Blue")
            mIntensity = SYVERELDisplays.BBComboInputBox("Now insert the intensity. You can use: red, green, blue or none. You can also leave it blank", mColour1, mColour2, HeightList, "Input Box", False, False, 0, FormStartPosition.CenterScreen)
            ' A blank intensity becomes none, so this position in the command is never empty.
            If mIntensity = Nothing Then
                mIntensity = "none"
            End If
            'Ask the user for the width input
            mWidth = SYVERELDisplays.BBTextInputBox("Insert the width to output the file in. Put nothing or press Cancel if you wish to leave it", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
            'This input is the same as the previous one
            mHeight = SYVERELDisplays.BBTextInputBox("Insert the height to output the file in. Put nothing or press Cancel if you wish to leave it", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)

            'Or better yet, if mWidth = Nothing thhrn we know that the user clicked cancel then assign it with nothing
            If mWidth = Nothing Then
                ' Width and height carry their own leading comma, which is why the final line
                ' joins mIntensity, mWidth and mHeight with no separator. A width of 640 with a
                ' blank height adds , 640, none after the intensity.
                mWidth = ", none"
            Else
                mWidth = ", " & mWidth
            End If
            'Do the same for the height
            If mHeight = Nothing Then
                mHeight = ", none"
            Else
                mHeight = ", " & mHeight
            End If

            'As a default we clear the variables and set them to nothing
            mDateFrom = Nothing
            mDateTo = Nothing
            ' Each date is optional. A cancelled date form leaves its variable as Nothing, which
            ' concatenates as empty text, so cancelling both forms ends the command with , , ].
            ' Day and month are not zero-padded, so day 5 of month 3 is written as 5/3/ followed
            ' by the year.
            Dim mDateForm As New PRILANEXDateSelector()
            'In the case they want to use date to then ask them for the range
            'Show the form
            If mDateForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Then select the date from the form and add a forware slash between month and year
                mDateFrom = mDateForm.RDate.Day & "/" & mDateForm.RDate.Month & "/" & mDateForm.RDate.Year
            End If
            'It's the same here only we want the output on to variable the mDateTo variable
            'reset form
            mDateForm = New PRILANEXDateSelector()
            'Again check if they used ok and not cancel
            If mDateForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Again same process as before
                mDateTo = mDateForm.RDate.Day & "/" & mDateForm.RDate.Month & "/" & mDateForm.RDate.Year
            End If
            'Write our syntax
            Document.SelectedText = "Batch Image Editor [" & """" & mPath & """" & ", " & """" & mInput & """" & ", " & mGrayscale & ", " & mSepia & ", " & mCartoon & ", " & mNegate & ", " & mRoundCorners & ", " & mWashedOut & ", " & mEmboss & ", " & mReflectMethod & ", " & mShowMessage & ", " & mOutput & ", " & mIntensity & mWidth & mHeight & ", " & mDateFrom & ", " & mDateTo & "]"
        End If
    End Sub


    Private Sub ReflectAnImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReflectAnImageToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        ' The text before the bar is the label and the text after it holds semicolon-separated
        ' patterns, so only .bmp, .jpg and .gif files are listed. The image handlers below use the
        ' same filter for both dialogs.
        mOpenFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        Dim mSaveFile As New SaveFileDialog
        mSaveFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        ' The percentage is asked before either file dialog; text that CType cannot convert, such
        ' as "" or "abc", ends the handler and no dialog is then shown.
        Dim mReflection As Integer
        Try
            mReflection = CType(SYVERELDisplays.BBTextInputBox("Please insert the reflection percentage", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen), Integer)
        Catch ex As Exception
            Exit Sub
        End Try
        ' And evaluates both sides, so the save dialog opens even after the open dialog is
        ' cancelled, and the command is inserted only when both return OK. The source path is
        ' quoted but the output path is not, giving for example Reflect Image ["in.jpg", out.jpg,
        ' 50] for a percentage of 50.
        If mOpenFile.ShowDialog = DialogResult.OK And mSaveFile.ShowDialog = DialogResult.OK Then
            Document.SelectedText = "Reflect Image [" & """" & mOpenFile.FileName & """" & ", " & mSaveFile.FileName & ", " & mReflection & "]"
        End If
    End Sub

    Private Sub GrayscaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrayscaleToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        Dim mSaveFile As New SaveFileDialog
        mSaveFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        ' This uses the same dialog pattern as the reflect handler but has no percentage. It
        ' inserts the line in one piece with no colour change.
        If mOpenFile.ShowDialog = DialogResult.OK And mSaveFile.ShowDialog = DialogResult.OK Then
            Document.SelectedText = "Grayscale [" & """" & mOpenFile.FileName & """" & ", " & mSaveFile.FileName & "]"
        End If
    End Sub

    Private Sub SepiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SepiaToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        Dim mSaveFile As New SaveFileDialog
        mSaveFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        ' This differs from the grayscale handler only in its command word.
        If mOpenFile.ShowDialog = DialogResult.OK And mSaveFile.ShowDialog = DialogResult.OK Then
            Document.SelectedText = "Sepia [" & """" & mOpenFile.FileName & """" & ", " & mSaveFile.FileName & "]"
        End If
    End Sub

    'Alright so now it's back to our image editor, these remaining functions are almost identital to the ones before

    Private Sub MirrorHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorHorizontalToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        Dim mSaveFile As New SaveFileDialog
        mSaveFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        ' Both mirror handlers follow the same pattern, and again only the source path is quoted.
        If mOpenFile.ShowDialog = DialogResult.OK And mSaveFile.ShowDialog = DialogResult.OK Then
            Document.SelectedText = "Mirror image horizontal [" & """" & mOpenFile.FileName & """" & ", " & mSaveFile.FileName & "]"
        End If
    End Sub

    Private Sub MirrorVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorVerticalToolStripMenuItem.Click
        Dim mOpenFile As New OpenFileDialog
        mOpenFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        Dim mSaveFile As New SaveFileDialog
        mSaveFile.Filter = "All supported (*.jpg, *.bmp, *.gif)|*.bmp; *.jpg; *.gif"
        If mOpenFile.ShowDialog = DialogResult.OK And mSaveFile.ShowDialog = DialogResult.OK Then
            Document.SelectedText = "Mirror image vertical [" & """" & mOpenFile.FileName & """" & ", " & mSaveFile.FileName & "]"
        End If
    End Sub
#End Region

    Private Sub ClearTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTextToolStripMenuItem.Click
        ' The command is inserted as fixed text at the caret and takes the caret's current colour.
        Document.SelectedText = "Clear Text []"
    End Sub

    Private Sub LikeAFacebookPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LikeAFacebookPageToolStripMenuItem.Click
        ' The site name is written in red between black quotes, and a blank answer leaves an empty
        ' pair of quotes.
        Dim mFacebook As String = SYVERELDisplays.BBTextInputBox("Please insert the site name to be liked on Facebook", mColour1, mColour2, "Facebook", False, False, False, FormStartPosition.CenterScreen)
        Document.SelectedText = "Facebook Like [" & """"
        Document.SelectionColor = Color.Red
        Document.SelectedText = mFacebook
        Document.SelectionColor = Color.Black
        Document.SelectedText = """" & "]"
    End Sub

    Private Sub RandomFromListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomFromListToolStripMenuItem.Click
        ' An exception anywhere before the final assignment is caught and ignored, so in that case
        ' no text is inserted.
        Try
            ' mNext starts as a space so the loop asks at least once. A blank answer both ends the
            ' loop and is skipped, and Nothing compares equal to "" here.
            Dim mString As String = "Random List [", mNext As String = " "
            Do Until mNext = ""
                mNext = SYVERELDisplays.BBTextInputBox("Please insert the next value to randomise.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
                If mNext = "" Then
                Else
                    mString = mString & mNext & ", "
                End If
            Loop
            ' Each value is appended with a trailing comma and space, which is trimmed once at the
            ' end. Inputs a, b and then a blank build Random List [a, b, and that becomes Random
            ' List [a, b]. With no values, the text Random List [ does not end with a comma, so
            ' the result is Random List [].
            If mString.EndsWith(", ") Then
                mString = mString.Substring(0, mString.Length - 2)
            End If
            mString = mString & "]"
            Document.SelectedText = mString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RebugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RebugToolStripMenuItem.Click
        ' Select(0, 0) moves the caret to the very start of the document, so this command goes at
        ' the top of the script rather than at the caret. No newline is added, so it sits directly
        ' in front of whatever text was first.
        Document.Select(0, 0)
        Dim mNumber As String = SYVERELDisplays.BBTextInputBox("Please insert the number of times to rebug", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen)
        ' Val reads only the leading number and ignores the rest, so 12abc gives 12, while abc or
        ' a blank answer gives 0. The number is then converted back to a string for insertion.
        Document.SelectedText = "rebug [" & CType(Val(mNumber), String) & "]"

    End Sub
End Class
