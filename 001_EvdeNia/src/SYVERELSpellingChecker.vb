' Turns on i00SpellCheck checking for a Windows Forms control, using a flat-file English
' dictionary in the application's startup folder that is created from an embedded resource the
' first time. Both public methods run the same steps in order: make sure the file exists, enable
' checking with settings that allow additions, ignores, removals and changes, attach a dictionary
' loaded from that file, then redraw every control sharing it. Only SpellCheckerWithDialog also
' opens the library's check dialog. DictionaryLocation is recomputed on each call.
Imports System.Windows.Forms
Imports i00SpellCheck

Public Class SYVERELSpellingChecker

    Private DictionaryLocation As String

    Public Sub SpellCheckerWithDialog(ControlIn As Control)
        Dim SPSettings As New SpellCheckSettings()
        Dim SPChecker As FlatFileDictionary
        Dim Completed As Boolean

        ' The bundled dictionary is written only when the file is missing (False means overwrite, not
        ' append). Words saved to the file by an earlier session are kept, and a read-only
        ' startup folder throws to the caller.
        DictionaryLocation = Application.StartupPath & "\en-US.dic"
        If Not My.Computer.FileSystem.FileExists(DictionaryLocation) Then
            My.Computer.FileSystem.WriteAllText(DictionaryLocation, My.Resources.enUS, False)
        End If
        SPChecker = New FlatFileDictionary(DictionaryLocation, False)

        SPSettings.DoSubforms = True
        SPSettings.AllowAdditions = True
        SPSettings.AllowIgnore = True
        SPSettings.AllowRemovals = True
        SPSettings.AllowInMenuDefs = True
        SPSettings.AllowChangeTo = True

        ControlIn.EnableSpellCheck(SPSettings)

        Completed = ControlIn.IsSpellCheckEnabled
        ' These flags go on the settings object now held by the control, and ShowMistakes is set
        ' only here.
        ControlIn.SpellCheck().Settings.AllowAdditions = True
        ControlIn.SpellCheck().Settings.AllowIgnore = True
        ControlIn.SpellCheck().Settings.AllowRemovals = True
        ControlIn.SpellCheck().Settings.ShowMistakes = True

        SPChecker = New FlatFileDictionary(DictionaryLocation)
        ControlIn.SpellCheck().CurrentDictionary = SPChecker


        ' TryCast gives Nothing when the control's checker lacks the dialog interface, and ?. then
        ' skips ShowDialog, so no dialog appears and nothing is thrown.
        TryCast(ControlIn.SpellCheck(), SpellCheckControlBase.iSpellCheckDialog)?.ShowDialog()

        ' Redraws every control bound to the same dictionary, so words changed in the dialog show
        ' at once.
        ControlIn.SpellCheck().InvalidateAllControlsWithSameDict(True)

    End Sub
    ''' <summary>
    ''' Runs the same setup as SpellCheckerWithDialog but opens no dialog.
    ''' </summary>
    Public Sub SpellCheckerAutoCheck(ControlIn As Control)
        Dim SPSettings As New SpellCheckSettings()
        Dim SPChecker As FlatFileDictionary


        DictionaryLocation = Application.StartupPath & "\en-US.dic"
        If Not My.Computer.FileSystem.FileExists(DictionaryLocation) Then
            My.Computer.FileSystem.WriteAllText(DictionaryLocation, My.Resources.enUS, False)
        End If
        SPChecker = New FlatFileDictionary(DictionaryLocation, False)

        SPSettings.DoSubforms = True
        SPSettings.AllowAdditions = True
        SPSettings.AllowIgnore = True
        SPSettings.AllowRemovals = True
        SPSettings.AllowInMenuDefs = True
        SPSettings.AllowChangeTo = True

        ControlIn.EnableSpellCheck(SPSettings)

        Dim Completed = ControlIn.IsSpellCheckEnabled
        ControlIn.SpellCheck().Settings.AllowAdditions = True
        ControlIn.SpellCheck().Settings.AllowIgnore = True
        ControlIn.SpellCheck().Settings.AllowRemovals = True
        ControlIn.SpellCheck().Settings.ShowMistakes = True

        SPChecker = New FlatFileDictionary(DictionaryLocation)
        ControlIn.SpellCheck().CurrentDictionary = SPChecker

        ControlIn.SpellCheck().InvalidateAllControlsWithSameDict(True)
    End Sub

End Class
