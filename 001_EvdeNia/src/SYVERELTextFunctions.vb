' Collects string, date, time and drawing helpers. Most instance methods read the current clock
' through DateString (month-day-year, separators at positions 2 and 5) and TimeString (24-hour
' hours:minutes:seconds), pick characters by position and build display text.
' GetDateInSpecialFormat and its zero-dropping variant combine the day, month and year helpers.
' SetTextToScriptRTF and ReturnAllWords are shared and need no instance: the first recolours RTF
' inside a temporary RichTextBox and returns new RTF, and the second splits text into words.
' WordArt renders a string filled with a texture taken from a supplied image.
Imports System.Drawing
Imports System.Windows.Forms

Public Class SYVERELTextFunctions

    Public Function AutoCorrectAllSentences(ByVal Text As String) 'Please note that when you call the 'AutoCorrectAllSentences' sub it will return a value type 'Object'. Don't ever assign this return value to a value with a type of 'Object'.
        Try
            ' Each piece is upper-cased whole and prefixed with ". ", so the result begins with ".
            ' ": "ab. cd" becomes ". AB. CD", and an empty input gives one empty piece and the
            ' result ". ".
            Dim TextSplitIntoSentences() As String = Split(Text, ". ")
            Dim OutputString As String = Nothing
            For index = 0 To TextSplitIntoSentences.Length - 1
                Try
                    OutputString = OutputString + ". " + UCase(TextSplitIntoSentences(index))
                Catch
                End Try
            Next
            Return OutputString
        Catch ex As Exception
            ' Any failure shows a message box and returns an empty string instead of throwing.
            MsgBox("An error occured here.")
            Return ""
        End Try
    End Function
    Public Function CorrectCaseWord(ByVal Text As String) As String
        ' Lower-cases only the first character and keeps the rest, so "Hello" becomes "hello" but
        ' "HELLO" becomes "hELLO". An empty string throws because index 0 does not exist.
        Return LCase(Text(0)) & Text.Substring(1, Text.Length - 1)
    End Function
    Public Function GetMonth() As String
        Dim MonthInString As String = Nothing
        ' Characters 0 and 1 of DateString are the two-digit month, so "07" maps to "July".
        Dim FormattedMonth As String = DateString(0) & DateString(1)
        Select Case FormattedMonth
            Case "01"
                MonthInString = "January"
            Case "02"
                MonthInString = "February"
            Case "03"
                MonthInString = "March"
            Case "04"
                MonthInString = "April"
            Case "05"
                MonthInString = "May"
            Case "06"
                MonthInString = "June"
            Case "07"
                MonthInString = "July"
            Case "08"
                MonthInString = "August"
            Case "09"
                MonthInString = "September"
            Case "10"
                MonthInString = "October"
            Case "11"
                MonthInString = "November"
            Case "12"
                MonthInString = "December"
        End Select
        Return MonthInString
    End Function
    Public Function GetDayOfMonthWithExtension() As String
        ' Characters 3 and 4 of DateString are the day, always two digits with a leading zero
        ' below 10. The default "th" covers 11 to 13 and every day not listed, so "12" gives
        ' "12th" while "22" gives "22nd".
        Dim FormattedDay As String = CStr(DateString(3) & DateString(4) & "th")
        Dim DayWithoutExtension As String = DateString(3) & DateString(4)
        Select Case DayWithoutExtension
            Case "1"
                FormattedDay = CStr(DateString(3) & DateString(4) & "st")
            Case "21", "31"
                FormattedDay = CStr(DateString(3) & DateString(4) & "st")
            Case "01"
                FormattedDay = CStr(DateString(3) & DateString(4) & "st")
            Case "2"
                FormattedDay = CStr(DateString(3) & DateString(4) & "nd")
            Case "22"
                FormattedDay = CStr(DateString(3) & DateString(4) & "nd")
            Case "02"
                FormattedDay = CStr(DateString(3) & DateString(4) & "nd")
            Case "3"
                FormattedDay = CStr(DateString(3) & DateString(4) & "rd")
            Case "23"
                FormattedDay = CStr(DateString(3) & DateString(4) & "rd")
            Case "03"
                FormattedDay = CStr(DateString(3) & DateString(4) & "rd")
            Case Else
                FormattedDay = CStr(DateString(3) & DateString(4) & "th")
        End Select
        Return FormattedDay
    End Function
    Public Function GetDateInSpecialFormatIgnoringZeros() As String
        Dim Day As String
        ' Drops a leading zero from the suffixed day, so "05th" becomes "5th" and the result reads
        ' "5th, July, " followed by the four-digit year.
        If GetDayOfMonthWithExtension.StartsWith("0") Then
            Day = GetDayOfMonthWithExtension.Remove(0, 1)
        Else
            Day = GetDayOfMonthWithExtension()
        End If
        Return Day & ", " & GetMonth() & ", " & GetYear()
    End Function
    Public Function GetYear() As String
        ' Characters 6 to 9 of DateString hold the four-digit year.
        Dim FormattedYear As String = CStr(DateString(6) & DateString(7) & DateString(8) & DateString(9))
        Return FormattedYear
    End Function
    Public Function GetDateInSpecialFormat() As String
        Return GetDayOfMonthWithExtension() & ", " & GetMonth() & ", " & GetYear()
    End Function
    Public Function GetDateInBritishFormat() As String
        ' Swaps the month (characters 0-1) and the day (3-4) and keeps the separators at positions
        ' 2 and 5, turning month-day-year into day-month-year.
        Return DateString(3) & DateString(4) & DateString(5) & DateString(0) & DateString(1) & DateString(2) & DateString(6) & DateString(7) & DateString(8) & DateString(9)
    End Function
    Public Function GetTimeWithAmOrPm() As String
        Dim Hour12HourFormattedFirst As String = Nothing
        Dim Am_Or_Pm As Object = Nothing
        ' Hours 12 to 23 map to 12-hour form with "pm". The Else branch keeps hours 00 to 11
        ' unchanged with "am", so 15:42 gives "03:42pm" and 00:10 gives "00:10am".
        Dim FormattedHour As String = DateAndTime.TimeString(0) & DateAndTime.TimeString(1)
        Select Case FormattedHour
            Case "12"
                Hour12HourFormattedFirst = "12"
                Am_Or_Pm = ("pm")
            Case "13"
                Hour12HourFormattedFirst = "01"
                Am_Or_Pm = ("pm")
            Case "14"
                Hour12HourFormattedFirst = "02"
                Am_Or_Pm = ("pm")
            Case "15"
                Hour12HourFormattedFirst = "03"
                Am_Or_Pm = ("pm")
            Case "16"
                Hour12HourFormattedFirst = "04"
                Am_Or_Pm = ("pm")
            Case "17"
                Hour12HourFormattedFirst = "05"
                Am_Or_Pm = ("pm")
            Case "18"
                Hour12HourFormattedFirst = "06"
                Am_Or_Pm = ("pm")
            Case "19"
                Hour12HourFormattedFirst = "07"
                Am_Or_Pm = ("pm")
            Case "20"
                Hour12HourFormattedFirst = "08"
                Am_Or_Pm = ("pm")
            Case "21"
                Hour12HourFormattedFirst = "09"
                Am_Or_Pm = ("pm")
            Case "22"
                Hour12HourFormattedFirst = "10"
                Am_Or_Pm = ("pm")
            Case "23"
                Hour12HourFormattedFirst = "11"
                Am_Or_Pm = ("pm")
            Case Else
                Hour12HourFormattedFirst = CStr(DateAndTime.TimeString(0) & DateAndTime.TimeString(1))
                Am_Or_Pm = ("am")
        End Select
        ' Characters 3 and 4 of TimeString are the minutes. Seconds are dropped, and no space
        ' comes before the suffix.
        Return CStr(Hour12HourFormattedFirst & ":" & DateAndTime.TimeString(3) & DateAndTime.TimeString(4) & Am_Or_Pm)
    End Function
    Public Function ReverseWord(ByVal Word As String, ByVal CorrectCapitalization As Boolean) As String
        Dim ReversedWord As String = Nothing
        ' Walks indexes from the last character down to 0 and appends each one, so "Hello" becomes
        ' "olleH". With CorrectCapitalization it then becomes "Olleh".
        Dim LettersInReverse As Integer = Word.Length - 1
        Do Until LettersInReverse = -1
            ReversedWord += CStr(Word(LettersInReverse))
            LettersInReverse -= 1
        Loop
        ' An empty word leaves ReversedWord as Nothing, so the capitalization step would throw on
        ' it.
        If CorrectCapitalization = True Then
            ReversedWord = UCase(ReversedWord.Substring(0, 1)) & LCase(ReversedWord.Substring(1, (ReversedWord.Length - 1)))
        End If
        Return ReversedWord
    End Function
    Public Shared Function SetTextToScriptRTF(ByVal RTF As String, ByVal FontIn As Font, ByVal ScriptDefaultForeColour As Color, ByVal ScriptCommentsForeColour As Color, ByVal ScriptSpeechMarkForeColour As Color, ByVal ScriptPointedBracketForeColour As Color, ByVal ScriptBracesForeColour As Color, ByVal ScriptSquareBracketsForeColour As Color, Optional ByVal ScriptKeywordForeColour As Color = Nothing, Optional ByVal Keywords As List(Of String) = Nothing, Optional ByVal KeywordsAreCaseSensitive As Boolean = False) As String
        ' The work happens in an off-screen RichTextBox that is disposed after its RTF is read.
        Dim HelperRichTextBox As New RichTextBox
        Dim RichTextBoxFindOption As RichTextBoxFinds 'we need to be able to force case sensitivity on or off depending on the 'KeywordsAreCaseSensitive' setting.
        If KeywordsAreCaseSensitive = True Then
            RichTextBoxFindOption = RichTextBoxFinds.MatchCase
        Else
            RichTextBoxFindOption = RichTextBoxFinds.None
        End If
        HelperRichTextBox.Rtf = RTF 'set the text.
        HelperRichTextBox.Font = FontIn
        HelperRichTextBox.ForeColor = ScriptDefaultForeColour
        Dim CurrentDefaultColour As Color = ScriptDefaultForeColour
        Dim LineStart As Integer = 0
        Dim CurrentLetterColour As Color = ScriptDefaultForeColour
        HelperRichTextBox.SelectionStart = 0
        ' LineStart tracks the offset of each line inside the control's Text. Adding the line
        ' length plus one steps over the single line-break character between lines.
        For Each LineOfText As String In HelperRichTextBox.Lines
            ' A line starting with // or ' is coloured whole as a comment and skips all
            ' per-character rules, including the quote toggle.
            If LineOfText.StartsWith("//") Or LineOfText.StartsWith("'") Then
                HelperRichTextBox.Select(LineStart, LineOfText.Length)
                HelperRichTextBox.SelectionColor = ScriptCommentsForeColour
            Else
                For TextPos = 0 To LineOfText.Length - 1
                    Dim CurrentLetter As Char = LineOfText(TextPos)
                    ' Braces and square brackets get their own colours and leave the running
                    ' colour used for other characters unchanged.
                    If CStr(CurrentLetter) = "{" Or CurrentLetter = "}" Or CurrentLetter = "[" Or CurrentLetter = "]" Then
                        If CStr(CurrentLetter) = "{" Then
                            HelperRichTextBox.Select(LineStart + TextPos, 1)
                            HelperRichTextBox.SelectionColor = ScriptBracesForeColour
                        End If
                        If CStr(CurrentLetter) = "}" Then
                            HelperRichTextBox.Select(LineStart + TextPos, 1)
                            HelperRichTextBox.SelectionColor = ScriptBracesForeColour
                        End If
                        If CStr(CurrentLetter) = "[" Then
                            HelperRichTextBox.Select(LineStart + TextPos, 1)
                            HelperRichTextBox.SelectionColor = ScriptSquareBracketsForeColour
                        End If
                        If CStr(CurrentLetter) = "]" Then
                            HelperRichTextBox.Select(LineStart + TextPos, 1)
                            HelperRichTextBox.SelectionColor = ScriptSquareBracketsForeColour
                        End If
                    Else
                        ' CurrentLetterColour carries across characters and lines. An opening
                        ' quote, itself included, starts the speech colour for everything after it
                        ' until the next quote, which switches back and is drawn in the default
                        ' colour.
                        If CurrentLetter = """" Then
                            If CurrentLetterColour = ScriptSpeechMarkForeColour Then
                                CurrentLetterColour = ScriptDefaultForeColour
                            Else
                                CurrentLetterColour = ScriptSpeechMarkForeColour
                            End If
                        End If
                        ' After a <, characters take the pointed-bracket colour until a > appears.
                        ' The > itself is drawn in the default colour.
                        If CStr(CurrentLetter) = "<" Then
                            CurrentLetterColour = ScriptPointedBracketForeColour
                            CurrentDefaultColour = ScriptPointedBracketForeColour
                        End If
                        If CStr(CurrentLetter) = ">" Then
                            CurrentLetterColour = ScriptDefaultForeColour
                            CurrentDefaultColour = ScriptDefaultForeColour
                        End If
                        HelperRichTextBox.Select(LineStart + TextPos, 1)
                        HelperRichTextBox.SelectionColor = CurrentLetterColour
                    End If
                Next
            End If
            LineStart += LineOfText.Length + 1
        Next
        ' Keywords are coloured only when a list is given and the keyword colour is not
        ' Color.Empty, which is the value an omitted Color argument holds.
        If Keywords Is Nothing = False And ScriptKeywordForeColour <> Nothing Then
            Dim LowerCaseRichTextBoxText As String = LCase(HelperRichTextBox.Text)
            For Each Keyword As String In Keywords
                HelperRichTextBox.SelectionStart = 0
                ' The case-insensitive Split gives one more piece than there are occurrences. That
                ' count bounds how many Find calls are tried for this keyword.
                Dim NumberOfMatches() As String = Split(LowerCaseRichTextBoxText, LCase(Keyword))
                For PositionOfWords = 0 To NumberOfMatches.Length
                    ' Each Find starts one character before the end of the previous selection and
                    ' counts only whole-word matches. Case follows KeywordsAreCaseSensitive, and a
                    ' miss (-1) leaves the colour unchanged.
                    If HelperRichTextBox.Find(Keyword, HelperRichTextBox.SelectionStart + HelperRichTextBox.SelectionLength - 1, RichTextBoxFindOption Or RichTextBoxFinds.WholeWord) >= 0 Then
                        HelperRichTextBox.SelectionColor = ScriptKeywordForeColour
                    End If
                Next
            Next
        End If
        Dim ResultRtf As String = HelperRichTextBox.Rtf
        HelperRichTextBox.Dispose()
        Return ResultRtf
    End Function
    Private Function SingleToInt(ByVal SingleIn As Single) As Integer
        ' CInt rounds to the nearest integer with halves going to the even number, so 2.5 gives 2
        ' and 3.5 gives 4. Values beyond the Integer range throw OverflowException.
        Dim TempInyVariable As Integer = CInt(SingleIn)
        Return TempInyVariable
    End Function
    Public Shared Function ReturnAllWords(ByVal Words As String) As List(Of String)
        ' Splits on line feeds, then on single spaces, and removes round brackets from each piece:
        ' "f(x) y", a line feed and "z" give "fx", "y", "z". Consecutive spaces yield empty
        ' strings, and a carriage return before a line feed stays on the last word of that line.
        Dim WordsInLines() As String = Split(Words, vbLf)
        Dim WordsInExtremetyList As New List(Of String)
        For Each Line As String In WordsInLines
            For Each Word As String In Line.Split(CChar(" "))
                WordsInExtremetyList.Add(Word.Replace("(", "").Replace(")", ""))
            Next
        Next
        Return WordsInExtremetyList
    End Function
    Public Function WordArt(ByVal WordIn As String, ByVal Font As Font, ByVal BitmapForUse As Image, ByVal BackColour As Color) As Image
        Dim Processer As Graphics
        ' The source image's Graphics is used only to measure the text at the same rendering hint,
        ' which gives the size of the new bitmap.
        Processer = Graphics.FromImage(BitmapForUse)
        Processer.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Dim Size As Size = Processer.MeasureString(WordIn, Font).ToSize
        Dim NewBitmap As New Bitmap(Size.Width, Size.Height)
        ' The brush tiles the source image, so the drawn glyphs show that image through them over
        ' BackColour.
        Dim NewuTexture As New TextureBrush(BitmapForUse)
        Processer.Dispose()
        Processer = Graphics.FromImage(NewBitmap)
        Processer.Clear(BackColour)
        Processer.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Processer.DrawString(WordIn, Font, NewuTexture, New Point(0, 0)) 'draw the string.
        NewuTexture.Dispose()
        Processer.Dispose()
        ' The caller owns the returned bitmap and is responsible for disposing it.
        Return NewBitmap
    End Function

End Class
