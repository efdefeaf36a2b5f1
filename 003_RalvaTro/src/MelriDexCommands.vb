Public Class MelriDexCommands
    'This class makes the commands accessible to programmers who use the control.
    Public Shared Function AddMelriDexCommands(ByVal Document As EvdeNia.EVLEDEXCobraRichTextBox, ByVal UseCommandLinesByDefault As Boolean, ByVal DropDownForeColour As Color, ByVal DropDownForeColourOpened As Color, Optional ByVal SetFormattingAfterEachCommand As Boolean = True) As ToolStripMenuItem
        'This sets the menu parameters.
        Dim DropDownMenuPRILANEX As New PRILANEXControlForm() 'This gets the right element of the PRILANEX Form to use as its visual.
        DropDownMenuPRILANEX.UseCommandLines = UseCommandLinesByDefault
        DropDownMenuPRILANEX.SetFormat = SetFormattingAfterEachCommand
        DropDownMenuPRILANEX.Document = Document
        DropDownMenuPRILANEX.SelectedDropDownColour = DropDownForeColourOpened
        DropDownMenuPRILANEX.DropDownColour = DropDownForeColour
        ' The menu starts in the closed colour. The opened colour is only stored here, so
        ' DropDownColour must be set before this line.
        DropDownMenuPRILANEX.CommandsToolStripMenuItem.ForeColor = DropDownMenuPRILANEX.DropDownColour
        Return DropDownMenuPRILANEX.CommandsToolStripMenuItem 'The resulting return is the menu.
    End Function
End Class
