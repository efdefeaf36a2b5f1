''' <summary>
''' Converts text to and from a fixed code in which each letter A–Z, a–z and each digit 1–9 becomes
''' a distinct seven-character string of digits, while every other character, including 0, is copied
''' unchanged. Encrypt and Decrypt use the same table in opposite directions, and neither keeps
''' state between calls. Each encoded code begins with 0, 1 or 2, and Decrypt relies on that leading
''' digit to tell a code from a copied character. For example, Encrypt("Ab1") gives "0000001" &amp;
''' "1100000" &amp; "2999999", and Decrypt turns that 21-character string back into "Ab1".
''' </summary>
Class EVLEDEXPeldeDorAlgorithm
    ''' <summary>
    ''' Walks the input left to right with a variable step: seven characters for a recognised code
    ''' start, one for anything else.
    ''' </summary>
    Function Decrypt(ByVal passwordin As String) As String
        ' In Visual Basic an empty string compares equal to vbNullString, so both Nothing and ""
        ' return Nothing rather than an empty string.
        If passwordin = vbNullString Then Return vbNullString
        ' Both are Object so that &= on the initial Nothing yields a String; value builds the
        ' output and temp carries one decoded character per pass.
        Dim value As Object = Nothing
        Dim temp As Object = Nothing
        Dim current As Integer
        ' The loop stops only when current lands exactly on Length, so every step must stay inside
        ' the string.
        Do Until current = passwordin.Length
            ' Any 0, 1 or 2 is taken as the start of a seven-character code, even one that was a
            ' plain character copied through by Encrypt.
            If passwordin.Chars(current) = "0" Or passwordin.Chars(current) = "1" Or passwordin.Chars(current) = "2" Then
                ' Substring needs at least seven characters from current onward; otherwise it
                ' throws ArgumentOutOfRangeException. For "0000001-" at index 0, holder is
                ' "0000001".
                Dim holder As String = passwordin.Substring(current, 7)
                If holder = "0000001" Then
                    temp = "A"
                ElseIf holder = "0000011" Then
                    temp = "a"
                ElseIf holder = "1000000" Then
                    temp = "B"
                ElseIf holder = "1100000" Then
                    temp = "b"
                ElseIf holder = "0100000" Then
                    temp = "C"
                ElseIf holder = "0110000" Then
                    temp = "c"
                ElseIf holder = "0010000" Then
                    temp = "D"
                ElseIf holder = "0011000" Then
                    temp = "d"
                ElseIf holder = "1010000" Then
                    temp = "E"
                ElseIf holder = "1110000" Then
                    temp = "e"
                ElseIf holder = "1011000" Then
                    temp = "F"
                ElseIf holder = "1110100" Then
                    temp = "f"
                ElseIf holder = "1010100" Then
                    temp = "G"
                ElseIf holder = "1101000" Then
                    temp = "g"
                ElseIf holder = "2000000" Then
                    temp = "H"
                ElseIf holder = "2100000" Then
                    temp = "h"
                ElseIf holder = "2010000" Then
                    temp = "I"
                ElseIf holder = "2010006" Then
                    temp = "i"
                ElseIf holder = "2200000" Then
                    temp = "J"
                ElseIf holder = "2020000" Then
                    temp = "j"
                ElseIf holder = "2001000" Then
                    temp = "K"
                ElseIf holder = "2002000" Then
                    temp = "k"
                ElseIf holder = "2300000" Then
                    temp = "L"
                ElseIf holder = "2210000" Then
                    temp = "l"
                ElseIf holder = "2220000" Then
                    temp = "M"
                ElseIf holder = "2221000" Then
                    temp = "m"
                ElseIf holder = "2322000" Then
                    temp = "N"
                ElseIf holder = "2323000" Then
                    temp = "n"
                ElseIf holder = "2320000" Then
                    temp = "O"
                ElseIf holder = "2321000" Then
                    temp = "o"
                ElseIf holder = "2120000" Then
                    temp = "P"
                ElseIf holder = "2230000" Then
                    temp = "p"
                ElseIf holder = "2200001" Then
                    temp = "Q"
                ElseIf holder = "2000002" Then
                    temp = "q"
                ElseIf holder = "2000003" Then
                    temp = "R"
                ElseIf holder = "2000004" Then
                    temp = "r"
                ElseIf holder = "2000013" Then
                    temp = "S"
                ElseIf holder = "2000023" Then
                    temp = "s"
                ElseIf holder = "2000033" Then
                    temp = "T"
                ElseIf holder = "2000113" Then
                    temp = "t"
                ElseIf holder = "2000123" Then
                    temp = "U"
                ElseIf holder = "2000133" Then
                    temp = "u"
                ElseIf holder = "2000213" Then
                    temp = "V"
                ElseIf holder = "2000223" Then
                    temp = "v"
                ElseIf holder = "2000212" Then
                    temp = "W"
                ElseIf holder = "2000222" Then
                    temp = "w"
                ElseIf holder = "2000224" Then
                    temp = "X"
                ElseIf holder = "2000214" Then
                    temp = "x"
                ElseIf holder = "2000234" Then
                    temp = "Y"
                ElseIf holder = "2000244" Then
                    temp = "y"
                ElseIf holder = "2001211" Then
                    temp = "Z"
                ElseIf holder = "2001111" Then
                    temp = "z"
                ElseIf holder = "2999999" Then
                    temp = "1"
                ElseIf holder = "2999998" Then
                    temp = "2"
                ElseIf holder = "2999997" Then
                    temp = "3"
                ElseIf holder = "2999996" Then
                    temp = "4"
                ElseIf holder = "2999995" Then
                    temp = "5"
                ElseIf holder = "2999994" Then
                    temp = "6"
                ElseIf holder = "2999993" Then
                    temp = "7"
                ElseIf holder = "2999992" Then
                    temp = "8"
                ElseIf holder = "2999991" Then
                    temp = "9"
                End If
                ' Skips past the whole code so the next pass starts at the following code or plain
                ' character, for example from index 0 to 7 in "00000011100000".
                current += 7
            Else
                ' A character outside 0–2 cannot begin a code, so it is copied as is, as with "-"
                ' in "0000001-".
                temp = passwordin.Chars(current)
                current += 1
            End If
            ' Appends the character worked out on this pass, either decoded from a code or copied
            ' from the input.
            value &= temp
        Loop
        ' Returns the built-up string, or Nothing if the loop never ran.
        Return value
    End Function
    ''' <summary>
    ''' Swaps each character for its code from the same table Decrypt reads, one input character per
    ''' pass.
    ''' </summary>
    Function Encrypt(ByVal passwordin As String) As String
        ' As in Decrypt, empty or Nothing input returns Nothing.
        If passwordin = vbNullString Then Return vbNullString
        Dim temp As Object = Nothing
        Dim value As Object = Nothing
        Dim current As Integer
        ' Always advances by one character, so the output is six characters longer per mapped
        ' character. "Ab1" (3 characters) becomes 21 characters.
        Do Until current = passwordin.Length
            ' Select Case compares single characters exactly, so case matters: "A" and "a" get
            ' different codes.
            Select Case passwordin.Chars(current)
                Case "A"
                    value = "0000001"
                Case "a"
                    value = "0000011"
                Case "B"
                    value = "1000000"
                Case "b"
                    value = "1100000"
                Case "C"
                    value = "0100000"
                Case "c"
                    value = "0110000"
                Case "D"
                    value = "0010000"
                Case "d"
                    value = "0011000"
                Case "E"
                    value = "1010000"
                Case "e"
                    value = "1110000"
                Case "F"
                    value = "1011000"
                Case "f"
                    value = "1110100"
                Case "G"
                    value = "1010100"
                Case "g"
                    value = "1101000"
                Case "H"
                    value = "2000000"
                Case "h"
                    value = "2100000"
                Case "I"
                    value = "2010000"
                Case "i"
                    value = "2010006"
                Case "J"
                    value = "2200000"
                Case "j"
                    value = "2020000"
                Case "K"
                    value = "2001000"
                Case "k"
                    value = "2002000"
                Case "L"
                    value = "2300000"
                Case "l"
                    value = "2210000"
                Case "M"
                    value = "2220000"
                Case "m"
                    value = "2221000"
                Case "N"
                    value = "2322000"
                Case "n"
                    value = "2323000"
                Case "O"
                    value = "2320000"
                Case "o"
                    value = "2321000"
                Case "P"
                    value = "2120000"
                Case "p"
                    value = "2230000"
                Case "Q"
                    value = "2200001"
                Case "q"
                    value = "2000002"
                Case "R"
                    value = "2000003"
                Case "r"
                    value = "2000004"
                Case "S"
                    value = "2000013"
                Case "s"
                    value = "2000023"
                Case "T"
                    value = "2000033"
                Case "t"
                    value = "2000113"
                Case "U"
                    value = "2000123"
                Case "u"
                    value = "2000133"
                Case "V"
                    value = "2000213"
                Case "v"
                    value = "2000223"
                Case "W"
                    value = "2000212"
                Case "w"
                    value = "2000222"
                Case "X"
                    value = "2000224"
                Case "x"
                    value = "2000214"
                Case "Y"
                    value = "2000234"
                Case "y"
                    value = "2000244"
                Case "Z"
                    value = "2001211"
                Case "z"
                    value = "2001111"
                Case "1"
                    value = "2999999"
                Case "2"
                    value = "2999998"
                Case "3"
                    value = "2999997"
                Case "4"
                    value = "2999996"
                Case "5"
                    value = "2999995"
                Case "6"
                    value = "2999994"
                Case "7"
                    value = "2999993"
                Case "8"
                    value = "2999992"
                Case "9"
                    value = "2999991"
                ' Characters not listed, including "0", spaces and punctuation, are written out
                ' unchanged.
                Case Else : value = passwordin.Chars(current)
            End Select
            ' temp starts as Nothing, so the first &= turns it into a String holding the first
            ' code or character.
            temp &= value
            current += 1

        Loop
        ' Holds the joined codes and copied characters that Decrypt reads back.
        Return temp
    End Function
End Class
