' Menu handlers that write script commands into the form's rich text Document at the caret, each
' as a keyword followed by bracketed arguments. Most handlers ask for values through
' SYVERELDisplays.BBTextInputBox, using the shared mColour1 and mColour2 colours, and insert the
' answers between black separators in red or fuchsia. The Commands menu rebuilds its More Commands
' list from the .txt files in a folder under My Documents each time it opens. Clicking one of
' those items pastes that file's contents. Two further handlers reformat the whole script: one
' through Document.SetToScriptFormat, and one that first swaps absolute special-folder paths for
' short prefixes.
Imports EvdeNia
Imports RalvaTro.MelriDexCommand
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms

Partial Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

#Region "Members"
    ' ------------------
    '   Members
    ' ------------------

#End Region

#Region "Menu Items and Actions"
    ''' <summary>
    ''' Asks about each installed serial port in turn and keeps the first one the user accepts. If
    ''' no port is accepted, or none exist, "COM1" is used.
    ''' </summary>
    Private Sub SendSerialPortDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendSerialPortDataToolStripMenuItem.Click
        Dim BaudRate, PortName, SerialData As String
        PortName = "COM1"
        For Each port As String In System.IO.Ports.SerialPort.GetPortNames
            If MsgBox("Use this serial port? " + ControlChars.NewLine + port, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                PortName = port
                Exit For
            End If
        Next
        ' Neither answer is checked, so empty or non-numeric text is inserted as typed.
        SerialData = SYVERELDisplays.BBTextInputBox("Please insert the data for the RS232 to receive.", mColour1, mColour2, "Serial data", False, False, False, FormStartPosition.CenterScreen, "")
        BaudRate = SYVERELDisplays.BBTextInputBox("Please insert a baud rate", mColour1, mColour2, "Serial baud rate", False, False, False, FormStartPosition.CenterScreen, "")

        ' Each SelectedText assignment inserts at the caret, and each SelectionColor assignment
        ' sets the colour of the next insertion. Colour and text must therefore alternate in this
        ' order.
        Document.SelectedText = "Send Serial ["
        Document.SelectionColor = Color.Fuchsia
        Document.SelectedText = PortName
        Document.SelectionColor = Color.Black
        Document.SelectedText = ", "
        Document.SelectionColor = Color.Red
        Document.SelectedText = SerialData
        Document.SelectionColor = Color.Black
        Document.SelectedText = ", "
        Document.SelectionColor = Color.Red
        Document.SelectedText = BaudRate
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub ReverseTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReverseTextToolStripMenuItem.Click
        Dim InputValue As String = SYVERELDisplays.BBTextInputBox("Please insert the data for the text to reverse.", mColour1, mColour2, "Text data", False, False, False, FormStartPosition.CenterScreen, "")

        ' The inner doubled quotes put a literal quote on each side of the value, so "abc" becomes
        ' Reverse String ["abc"].
        Document.SelectedText = "Reverse String ["""
        Document.SelectionColor = Color.Fuchsia
        Document.SelectedText = InputValue
        Document.SelectionColor = Color.Black
        Document.SelectedText = """]"
    End Sub

    Private Sub MoreCommandsToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MoreCommandsToolStripMenuItem.DropDownItemClicked

        ' Item Name holds the full file path, set when the menu was built. The file's whole text
        ' replaces the current selection.
        Document.SelectedText = My.Computer.FileSystem.ReadAllText(e.ClickedItem.Name)

    End Sub

    Private Sub CommandsToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsToolStripMenuItem.DropDownClosed
        ' Restores the normal menu colour that DropDownOpened changed.
        CommandsToolStripMenuItem.ForeColor = DropDownColour
    End Sub

    Private Sub CommandsToolStripMenuItem_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsToolStripMenuItem.DropDownOpened
        CommandsToolStripMenuItem.ForeColor = SelectedDropDownColour
        ' The list is made afresh at every opening, from the Commands folder (made if missing).
        MoreCommandsToolStripMenuItem.DropDownItems.Clear()
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Rennerex's Business\MelriDex 2011\Commands")
        ' Only .txt files directly in the folder are listed, not those in subfolders.
        For Each file As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Rennerex's Business\MelriDex 2011\Commands", FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
            Dim item As New ToolStripMenuItem()
            ' The path is stored in Name so the DropDownItemClicked handler can read the file
            ' back.
            item.Name = file

            Dim tfi As IO.FileInfo
            tfi = My.Computer.FileSystem.GetFileInfo(file)
            ' Removes the last four characters, the ".txt" extension, so "Ping.txt" is shown as
            ' "Ping".
            item.Text = tfi.Name.Substring(0, tfi.Name.Length - 4)
            MoreCommandsToolStripMenuItem.DropDownItems.Add(item)
        Next
    End Sub

    Private Sub ChangeDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDirectoryToolStripMenuItem.Click
        Dim toInsert As String = SYVERELDisplays.BBTextInputBox("If you wish to change the directory to a specific directory unrelated to the current, do not start it with \. Otherwise, if you wish to continue using the current directory, place a \ before to indicate this", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        Document.SelectedText = "Change dir ["
        Document.SelectionColor = Color.Red
        ' The answer is always wrapped in quotes, so blank input yields Change dir [""].
        Document.SelectedText = """" + toInsert + """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub ListFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFilesToolStripMenuItem.Click
        Dim toInsert As String = SYVERELDisplays.BBTextInputBox("If you wish to list files in the current directory, leave this blank. Otherwise insert the directory now.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        Document.SelectedText = "List files ["
        Document.SelectionColor = Color.Red
        ' Blank input gives List files [""], which the prompt describes as the current directory.
        Document.SelectedText = """" + toInsert + """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub ListDirectoriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDirectoriesToolStripMenuItem.Click
        Dim toInsert As String = SYVERELDisplays.BBTextInputBox("If you wish to list directories in the current directory, leave this blank. Otherwise insert the directory now.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        Document.SelectedText = "List directories ["
        Document.SelectionColor = Color.Red
        ' Blank input gives List directories [""], which the prompt describes as the current
        ' directory.
        Document.SelectedText = """" + toInsert + """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub FocusOnWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FocusOnWindowToolStripMenuItem.Click
        Dim toInsert As String = SYVERELDisplays.BBTextInputBox("Insert the name of the window to give focus to.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        Document.SelectedText = "Hint at window ["
        Document.SelectionColor = Color.Red
        ' Inserts the text under the "Hint at window" keyword.
        Document.SelectedText = """" + toInsert + """"
        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub SelectARandomValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectARandomValueToolStripMenuItem.Click
        Dim toInsert As String = SYVERELDisplays.BBTextInputBox("Insert the name of the window to give focus to.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

        Document.SelectedText = "Random list ["
        ' Keeps asking until an empty answer arrives, and each value is preceded by a comma.
        ' Entering a, then b, then nothing gives Random list [, "a", "b"]. An empty first answer
        ' gives Random list [].
        While toInsert <> ""
            Document.SelectionColor = Color.Black
            Document.SelectedText = ", "
            Document.SelectionColor = Color.Red
            Document.SelectedText = """" + toInsert + """"
            toInsert = SYVERELDisplays.BBTextInputBox("Insert the name of the window to give focus to.", mColour1, mColour2, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
        End While

        Document.SelectionColor = Color.Black
        Document.SelectedText = "]"
    End Sub

    Private Sub GetCommandInformationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GetCommandInformationToolStripMenuItem.Click
        Dim commandList As New MelriDexCommandList
        ' Looks up the command written in the currently selected text.
        commandList.GetCommand(Document.SelectedText, True)
    End Sub

    Private Sub FormatScriptToBRToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatScriptToBRToolStripMenuItem.Click
        Document.SetToScriptFormat()
    End Sub

    Private Sub StaticPathsToDynamicPathsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StaticPathsToDynamicPathsToolStripMenuItem.Click
        ' A scratch box is loaded with the document's RTF, so the replacements below work on its
        ' plain Text before the result is copied back.
        Dim temp As New EVLEDEXCobraRichTextBox
        temp.Rtf = Document.Rtf
        ' Each absolute special-folder path with a trailing backslash becomes a short prefix. For
        ' example, My Documents\a.txt becomes docs\a.txt.
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\", "docs\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.MyPictures + "\", "pics\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.MyMusic + "\", "music\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.Temp + "\", "temp\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.Desktop + "\", "desktop\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Rennerex's Business\\", "bbfolder\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.Temp + "\DPOut\", "dpout\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.Temp + "\DPVid\", "dpvid\")
        temp.Text = temp.Text.Replace(My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\", "programfiles\")

        ' Assigning Text resets the scratch box's formatting, so the copied-back RTF carries no
        ' script colours.
        Document.Rtf = temp.Rtf

        ' Reapplies script formatting after the replacement.
        Document.SetToScriptFormat()
    End Sub

#End Region
End Class
