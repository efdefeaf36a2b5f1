' Stand-in for the i00SpellCheck library (not served by NuGet): the members EvdeNia calls. It checks
' the words of a text box, rich text box or grid against a word-list dictionary and offers a dialog
' that changes, ignores or adds each misspelt word.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

''' <summary>What a control's spell check allows and shows.</summary>
Public Class SpellCheckSettings
    Public Property DoSubforms As Boolean
    Public Property AllowAdditions As Boolean
    Public Property AllowIgnore As Boolean
    Public Property AllowRemovals As Boolean
    Public Property AllowInMenuDefs As Boolean
    Public Property AllowChangeTo As Boolean
    Public Property ShowMistakes As Boolean
End Class

''' <summary>A dictionary kept as a text file of words, one a line.</summary>
Public Class FlatFileDictionary
    Private ReadOnly Words As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Property Filename As String

    Public Sub New(ByVal Filename As String, Optional ByVal Load As Boolean = True)
        Me.Filename = Filename
        If Load AndAlso File.Exists(Filename) Then
            For Each word As String In File.ReadAllLines(Filename)
                If word.Trim <> "" Then Words.Add(word.Trim)
            Next
        End If
    End Sub

    Public Function Contains(ByVal Word As String) As Boolean
        Return Words.Contains(Word) OrElse (Word.EndsWith("'s") AndAlso Words.Contains(Word.Substring(0, Word.Length - 2)))
    End Function

    ''' <summary>Adds a word to the dictionary and its file.</summary>
    Public Sub Add(ByVal Word As String)
        If Words.Add(Word) Then File.AppendAllText(Filename, Word & Environment.NewLine)
    End Sub

    ''' <summary>The dictionary's words closest to Word (at most two letters apart), nearest first.</summary>
    Public Function Suggestions(ByVal Word As String) As List(Of String)
        Dim found As New List(Of KeyValuePair(Of Integer, String))
        For Each candidate As String In Words
            If Math.Abs(candidate.Length - Word.Length) > 2 Then Continue For
            Dim distance As Integer = EditDistance(Word.ToLowerInvariant, candidate.ToLowerInvariant)
            If distance <= 2 Then found.Add(New KeyValuePair(Of Integer, String)(distance, candidate))
        Next
        Return found.OrderBy(Function(f) f.Key).ThenBy(Function(f) f.Value).Take(10).Select(Function(f) f.Value).ToList
    End Function

    Private Shared Function EditDistance(ByVal a As String, ByVal b As String) As Integer
        Dim previous(b.Length) As Integer, current(b.Length) As Integer
        For j As Integer = 0 To b.Length : previous(j) = j : Next
        For i As Integer = 1 To a.Length
            current(0) = i
            For j As Integer = 1 To b.Length
                current(j) = Math.Min(Math.Min(current(j - 1), previous(j)) + 1, previous(j - 1) + If(a(i - 1) = b(j - 1), 0, 1))
            Next
            Dim swap As Integer() = previous : previous = current : current = swap
        Next
        Return previous(b.Length)
    End Function
End Class

''' <summary>The spell check of one control.</summary>
Public Class SpellCheckControlBase
    Implements SpellCheckControlBase.iSpellCheckDialog

    ''' <summary>A spell check that can show its dialog.</summary>
    Public Interface iSpellCheckDialog
        Sub ShowDialog()
    End Interface

    Private Shared ReadOnly WordPattern As New Regex("[A-Za-z]+(?:'[A-Za-z]+)*")
    Private Shared ReadOnly AllChecks As New List(Of SpellCheckControlBase)
    Private ReadOnly Ignored As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Property Control As Control
    Public Property Settings As SpellCheckSettings
    Public Property CurrentDictionary As FlatFileDictionary

    Friend Sub New(ByVal Control As Control, ByVal Settings As SpellCheckSettings)
        Me.Control = Control
        Me.Settings = Settings
        AllChecks.Add(Me)
    End Sub

    ''' <summary>The texts the control holds: its text, or the cells of a grid.</summary>
    Private Function Texts() As List(Of KeyValuePair(Of Func(Of String), Action(Of String)))
        Dim found As New List(Of KeyValuePair(Of Func(Of String), Action(Of String)))
        Dim grid As DataGridView = TryCast(Control, DataGridView)
        If grid Is Nothing Then
            found.Add(New KeyValuePair(Of Func(Of String), Action(Of String))(Function() Control.Text, Sub(t) Control.Text = t))
        Else
            For Each row As DataGridViewRow In grid.Rows
                For Each cell As DataGridViewCell In row.Cells
                    Dim c As DataGridViewCell = cell
                    If TypeOf c.Value Is String Then found.Add(New KeyValuePair(Of Func(Of String), Action(Of String))(Function() CStr(c.Value), Sub(t) c.Value = t))
                Next
            Next
        End If
        Return found
    End Function

    ''' <summary>The misspelt words of the control, in the order they stand.</summary>
    Public Function Mistakes() As List(Of String)
        Dim found As New List(Of String)
        If CurrentDictionary Is Nothing Then Return found
        For Each text As KeyValuePair(Of Func(Of String), Action(Of String)) In Texts()
            For Each m As Match In WordPattern.Matches(If(text.Key.Invoke(), ""))
                If Not CurrentDictionary.Contains(m.Value) AndAlso Not Ignored.Contains(m.Value) AndAlso Not found.Contains(m.Value) Then found.Add(m.Value)
            Next
        Next
        Return found
    End Function

    ''' <summary>Replaces a misspelt word everywhere in the control.</summary>
    Public Sub ChangeTo(ByVal Word As String, ByVal Replacement As String)
        Dim rich As RichTextBox = TryCast(Control, RichTextBox)
        If rich IsNot Nothing Then
            ' Keep the formatting: replace each occurrence in place.
            For Each m As Match In Regex.Matches(rich.Text, "\b" & Regex.Escape(Word) & "\b").Cast(Of Match).Reverse
                rich.Select(m.Index, m.Length)
                rich.SelectedText = Replacement
            Next
            Exit Sub
        End If
        For Each text As KeyValuePair(Of Func(Of String), Action(Of String)) In Texts()
            text.Value.Invoke(Regex.Replace(If(text.Key.Invoke(), ""), "\b" & Regex.Escape(Word) & "\b", Replacement))
        Next
    End Sub

    Public Sub Ignore(ByVal Word As String)
        Ignored.Add(Word)
    End Sub

    ''' <summary>Redraws every control checked with this control's dictionary.</summary>
    Public Sub InvalidateAllControlsWithSameDict(ByVal IncludeThis As Boolean)
        For Each check As SpellCheckControlBase In AllChecks
            If check.CurrentDictionary Is CurrentDictionary AndAlso (IncludeThis OrElse check IsNot Me) Then check.Control.Invalidate()
        Next
    End Sub

    ''' <summary>Goes through the misspelt words, offering to change, ignore or add each.</summary>
    Public Sub ShowDialog() Implements iSpellCheckDialog.ShowDialog
        Using dialog As New SpellCheckDialog(Me)
            dialog.ShowDialog()
        End Using
    End Sub
End Class

''' <summary>The spell check dialog: one misspelt word at a time.</summary>
Public Class SpellCheckDialog
    Inherits Form
    Private ReadOnly Check As SpellCheckControlBase
    Private ReadOnly Queue As Queue(Of String)
    Public ReadOnly WordLabel As New Label With {.Dock = DockStyle.Top, .Height = 24}
    Public ReadOnly ChangeToBox As New TextBox With {.Dock = DockStyle.Top}
    Public ReadOnly SuggestionList As New ListBox With {.Dock = DockStyle.Fill}
    Public ReadOnly ChangeButton As New Button With {.Text = "Change"}
    Public ReadOnly IgnoreButton As New Button With {.Text = "Ignore"}
    Public ReadOnly AddButton As New Button With {.Text = "Add"}

    Public Sub New(ByVal Check As SpellCheckControlBase)
        Me.Check = Check
        Text = "Spell check"
        Size = New Size(320, 300)
        StartPosition = FormStartPosition.CenterScreen
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
        buttons.Controls.AddRange({ChangeButton, IgnoreButton, AddButton})
        Controls.AddRange({SuggestionList, ChangeToBox, WordLabel, buttons})
        ChangeButton.Enabled = Check.Settings Is Nothing OrElse Check.Settings.AllowChangeTo
        IgnoreButton.Enabled = Check.Settings Is Nothing OrElse Check.Settings.AllowIgnore
        AddButton.Enabled = Check.Settings Is Nothing OrElse Check.Settings.AllowAdditions
        AddHandler ChangeButton.Click, Sub() Answer(Sub(w) Check.ChangeTo(w, ChangeToBox.Text))
        AddHandler IgnoreButton.Click, Sub() Answer(Sub(w) Check.Ignore(w))
        AddHandler AddButton.Click, Sub() Answer(Sub(w) Check.CurrentDictionary.Add(w))
        AddHandler SuggestionList.SelectedIndexChanged, Sub() If SuggestionList.SelectedItem IsNot Nothing Then ChangeToBox.Text = CStr(SuggestionList.SelectedItem)
        Queue = New Queue(Of String)(Check.Mistakes)
        ShowNext()
    End Sub

    Private Sub Answer(ByVal Action As Action(Of String))
        Action(Queue.Dequeue)
        ShowNext()
    End Sub

    Private Sub ShowNext()
        If Queue.Count = 0 Then
            Close()
            Exit Sub
        End If
        WordLabel.Text = "Not in the dictionary: " & Queue.Peek
        SuggestionList.Items.Clear()
        SuggestionList.Items.AddRange(Check.CurrentDictionary.Suggestions(Queue.Peek).ToArray)
        ChangeToBox.Text = If(SuggestionList.Items.Count > 0, CStr(SuggestionList.Items(0)), Queue.Peek)
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        If Queue.Count = 0 Then Close()
    End Sub
End Class

''' <summary>The spell check calls that every control gets.</summary>
Public Module SpellCheckExtensions
    Private ReadOnly Checks As New Dictionary(Of Control, SpellCheckControlBase)

    <Extension()> Public Sub EnableSpellCheck(ByVal Control As Control, Optional ByVal Settings As SpellCheckSettings = Nothing)
        If Checks.ContainsKey(Control) Then
            Checks(Control).Settings = If(Settings, Checks(Control).Settings)
        Else
            Checks(Control) = New SpellCheckControlBase(Control, If(Settings, New SpellCheckSettings))
        End If
    End Sub

    <Extension()> Public Function IsSpellCheckEnabled(ByVal Control As Control) As Boolean
        Return Checks.ContainsKey(Control)
    End Function

    <Extension()> Public Function SpellCheck(ByVal Control As Control) As SpellCheckControlBase
        Dim check As SpellCheckControlBase = Nothing
        Checks.TryGetValue(Control, check)
        Return check
    End Function
End Module
