Public Class CommandMenuTests
    Private Shared Function Item(menu As ToolStripMenuItem, name As String) As ToolStripMenuItem
        For Each child As ToolStripMenuItem In menu.DropDownItems.OfType(Of ToolStripMenuItem)
            If child.Name = name Then Return child
            Dim found As ToolStripMenuItem = Item(child, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub MenuItemsInsertTheirStatementsAtTheCaret()
        Using host As New Form
            Dim document As New EVLEDEXCobraRichTextBox
            host.Controls.Add(document)
            host.Show()
            Dim commands As ToolStripMenuItem = MelriDexCommands.AddMelriDexCommands(document, False, Color.Black, Color.White)
            Assert.Equal("&Commands", commands.Text)

            document.Text = "Add [1, 2]"
            document.SelectAll()
            Item(commands, "OutputReturnValuesToolStripMenuItem").PerformClick()
            document.Select(0, 0)
            Item(commands, "RequiredReadScriptToolStripMenuItem").PerformClick()
            document.Select(document.TextLength, 0)
            Item(commands, "ClearTextToolStripMenuItem").PerformClick()

            Assert.Equal("{Required};{Start Output Lines}" & vbLf & "Add [1, 2]" & vbLf & "{End Output Lines};Clear Text []",
                         document.Text.Replace(vbCr, ""))
            ' What the menu writes is a script the interpreter runs.
            Dim faulty As String = "not run", console As New RichTextBox
            Call New RalvaTroInterpreter().RunMacroInProceduralMode(document.Text.Replace("Clear Text []", ""), faulty, console)
            Assert.Null(faulty)
            Assert.Equal("3", console.Text.Trim)

            ' Ending the list at once still closes the bracket that Add opened.
            document.Text = ""
            Answer("")
            Item(commands, "AddToolStripMenuItem").PerformClick()
            Assert.Equal("Add []", document.Text)

            ' A blank range inserts nothing.
            Answer("")
            Item(commands, "RandomNumberToolStripMenuItem").PerformClick()
            Assert.Equal("Add []", document.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CommandHelpPrefersTheSpecificEntry()
        Dim list As New MelriDexCommandList
        Assert.Equal("Runs Tutorial Master.", list.GetCommand("Run [Tutorial Master]").Description)
        Assert.Equal("Runs an application with an arbritary filename.", list.GetCommand("run [""/bin/ls""]").Description)
        Assert.Equal("Not specified", list.GetCommand("Fly [away]").Description)
    End Sub
End Class
