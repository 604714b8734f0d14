Imports renveNix

''' <summary>
''' Holds only conversion functions and no fields, so no call changes what a later call returns, and
''' the methods can be called in any order. Ncrypt with Dcrypt, and BusNcrypt with BusDcrypt, are
''' encode and decode pairs built on fixed five-digit code tables. AlphaTrans joins per-character
''' numbers into one string. AlphaTranss, AlphaTranss2 and AlphaTranss3 add per-character numbers
''' into one total. SupportNcrypt writes six-character codes.
''' </summary>
Public Class NcryptDcrypt
    ''' <summary>
    ''' Turns a string of five-digit codes back into text. It slides a five-character window forward
    ''' one position at a time and appends the character whose code equals the window; a window that
    ''' matches no code adds nothing. Example: "1025814249" matches "10258" at position 1, giving
    ''' "h", and "14249" at position 6, giving "i". The windows in between, such as "02581", match
    ''' nothing, so the result is "hi".
    ''' </summary>
    Function Dcrypt(ByVal normalstring) As String
        ' A runtime error on any statement is skipped and execution goes on with the next one, so
        ' the method returns the text built so far instead of raising an exception to the caller.
        On Error Resume Next
        Dim mixedupstring As String
        Dim newstring As String = ""
        ' normalstring has no declared type, so it arrives as Object; this assignment converts it
        ' to String for the Mid calls, while the loop bound below is taken from the argument
        ' directly.
        mixedupstring = normalstring
        Dim fivesearch As String
        ' The window moves by one character rather than five, so a code is found wherever it
        ' starts. An empty argument has length 0, the loop body never runs, and "" is returned.
        For i = 1 To Len(normalstring) Step 1
            ' Mid counts from 1 and returns fewer than five characters near the end of the string,
            ' so the last four windows are too short to equal any case and add nothing.
            fivesearch = Mid(mixedupstring, i, 5)
            ' Cases are compared as exact strings, so leading zeros count and a window holding
            ' letters or spaces never matches.
            Select Case fivesearch
                ' This table pairs every code with the same character that Ncrypt writes it for,
                ' read in the other direction. Because Ncrypt lowercases first, letters always
                ' come back lowercase. Every match appends exactly one character.
                Case "10242"
                    newstring = newstring + " "
                Case "10247"
                    newstring = newstring + "a"
                Case "12242"
                    newstring = newstring + "b"
                Case "10443"
                    newstring = newstring + "c"
                Case "10254"
                    newstring = newstring + "d"
                Case "10245"
                    newstring = newstring + "e"
                Case "13246"
                    newstring = newstring + "f"
                Case "10447"
                    newstring = newstring + "g"
                Case "10258"
                    newstring = newstring + "h"
                Case "14249"
                    newstring = newstring + "i"
                Case "10540"
                    newstring = newstring + "j"
                Case "10263"
                    newstring = newstring + "k"
                Case "15246"
                    newstring = newstring + "l"
                Case "10645"
                    newstring = newstring + "m"
                Case "10276"
                    newstring = newstring + "n"
                Case "16247"
                    newstring = newstring + "o"
                Case "10748"
                    newstring = newstring + "p"
                Case "10289"
                    newstring = newstring + "q"
                Case "17240"
                    newstring = newstring + "r"
                Case "10841"
                    newstring = newstring + "s"
                Case "10292"
                    newstring = newstring + "t"
                Case "18243"
                    newstring = newstring + "u"
                Case "10944"
                    newstring = newstring + "v"
                Case "10205"
                    newstring = newstring + "w"
                Case "10246"
                    newstring = newstring + "x"
                Case "12247"
                    newstring = newstring + "y"
                Case "10342"
                    newstring = newstring + "z"
                Case "10249"
                    newstring = newstring + "1"
                Case "20240"
                    newstring = newstring + "2"
                Case "13241"
                    newstring = newstring + "3"
                Case "10442"
                    newstring = newstring + "4"
                Case "30243"
                    newstring = newstring + "5"
                Case "14244"
                    newstring = newstring + "6"
                Case "10545"
                    newstring = newstring + "7"
                Case "40246"
                    newstring = newstring + "8"
                Case "15247"
                    newstring = newstring + "9"
                Case "10648"
                    newstring = newstring + "0"
                Case "50249"
                    newstring = newstring + "!"
                Case "16240"
                    newstring = newstring + "@"
                Case "10741"
                    newstring = newstring + "#"
                Case "60242"
                    newstring = newstring + "$"
                Case "17243"
                    newstring = newstring + "%"
                Case "10844"
                    newstring = newstring + "^"
                Case "70245"
                    newstring = newstring + "&"
                Case "18246"
                    newstring = newstring + "*"
                Case "10947"
                    newstring = newstring + "("
                Case "80248"
                    newstring = newstring + ")"
                Case "19249"
                    newstring = newstring + "-"
                Case "10040"
                    newstring = newstring + "_"
                ' The code is a string literal, so its two leading zeros are part of it and it
                ' fills a five-character window like every other code; read as a number it would
                ' be 241.
                Case "00241"
                    newstring = newstring + "="
                Case "19242"
                    newstring = newstring + "+"
                Case "10843"
                    newstring = newstring + "["
                Case "90244"
                    newstring = newstring + "]"
                Case "18245"
                    newstring = newstring + "{"
                Case "10746"
                    newstring = newstring + "}"
                Case "80247"
                    newstring = newstring + "\"
                Case "17248"
                    newstring = newstring + "|"
                Case "10649"
                    newstring = newstring + ";"
                Case "70240"
                    newstring = newstring + ":"
                Case "16241"
                    newstring = newstring + "'"
                ' This code decodes to the control character Chr(22), not to a printable one;
                ' Ncrypt writes "10542" for that same character.
                Case "10542"
                    newstring = newstring + Chr(22)
                Case "60243"
                    newstring = newstring + "<"
                Case "15244"
                    newstring = newstring + ">"
                Case "10445"
                    newstring = newstring + ","
                Case "50246"
                    newstring = newstring + "."
                Case "14247"
                    newstring = newstring + "/"
                Case "10348"
                    newstring = newstring + "?"
                Case "40249"
                    newstring = newstring + "`"
                Case "13240"
                    newstring = newstring + "~"
                ' vbCr and vbLf have separate codes, so a vbCrLf line break is decoded from two
                ' codes in a row, "10241" then "30242", back into both characters.
                Case "10241"
                    newstring = newstring + vbCr
                Case "30242"
                    newstring = newstring + vbLf
            End Select
        Next
        ' The result holds only characters found in the table; digits that did not start a
        ' matching window are left out without any signal to the caller.
        Return newstring
    End Function
    ''' <summary>
    ''' Encodes text as a run of five-digit codes, one per recognized character, with no separators,
    ''' so the output is five times as long as the count of recognized characters. Example: "Hi" is
    ''' lowercased to "hi", then "10258" and "14249" are appended, giving "1025814249", which Dcrypt
    ''' turns back into "hi".
    ''' </summary>
    Function Ncrypt(ByVal normalstring) As String
        ' Errors are skipped statement by statement here as well, so a partial encoding can come
        ' back instead of an exception.
        On Error Resume Next
        Dim newstring As String = ""
        Dim makealphastring As String
        ' The table below has only lowercase letters, so lowercasing is what lets uppercase input
        ' be encoded at all; without it "A" to "Z" would match nothing and be left out.
        makealphastring = LCase(normalstring)
        ' The bound runs one past the length. At position Len+1, Mid returns an empty string,
        ' which matches no case, so the extra pass appends nothing.
        For i = 1 To Len(normalstring) + 1 Step 1
            ' Each position is read as a single character from the lowercased copy, not from the
            ' original argument.
            Select Case Mid(makealphastring, i, 1)
                ' A character with no case here, such as a tab, a double quote or a letter outside
                ' a to z, falls through the Select and leaves no trace in the output.
                Case " "
                    newstring = newstring + "10242"
                Case "a"
                    newstring = newstring + "10247"
                Case "b"
                    newstring = newstring + "12242"
                Case "c"
                    newstring = newstring + "10443"
                Case "d"
                    newstring = newstring + "10254"
                Case "e"
                    newstring = newstring + "10245"
                Case "f"
                    newstring = newstring + "13246"
                Case "g"
                    newstring = newstring + "10447"
                Case "h"
                    newstring = newstring + "10258"
                Case "i"
                    newstring = newstring + "14249"
                Case "j"
                    newstring = newstring + "10540"
                Case "k"
                    newstring = newstring + "10263"
                Case "l"
                    newstring = newstring + "15246"
                Case "m"
                    newstring = newstring + "10645"
                Case "n"
                    newstring = newstring + "10276"
                Case "o"
                    newstring = newstring + "16247"
                Case "p"
                    newstring = newstring + "10748"
                Case "q"
                    newstring = newstring + "10289"
                Case "r"
                    newstring = newstring + "17240"
                Case "s"
                    newstring = newstring + "10841"
                Case "t"
                    newstring = newstring + "10292"
                Case "u"
                    newstring = newstring + "18243"
                Case "v"
                    newstring = newstring + "10944"
                Case "w"
                    newstring = newstring + "10205"
                Case "x"
                    newstring = newstring + "10246"
                Case "y"
                    newstring = newstring + "12247"
                Case "z"
                    newstring = newstring + "10342"
                Case "1"
                    newstring = newstring + "10249"
                Case "2"
                    newstring = newstring + "20240"
                Case "3"
                    newstring = newstring + "13241"
                Case "4"
                    newstring = newstring + "10442"
                Case "5"
                    newstring = newstring + "30243"
                Case "6"
                    newstring = newstring + "14244"
                Case "7"
                    newstring = newstring + "10545"
                Case "8"
                    newstring = newstring + "40246"
                Case "9"
                    newstring = newstring + "15247"
                Case "0"
                    newstring = newstring + "10648"
                Case "!"
                    newstring = newstring + "50249"
                Case "@"
                    newstring = newstring + "16240"
                Case "#"
                    newstring = newstring + "10741"
                Case "$"
                    newstring = newstring + "60242"
                Case "%"
                    newstring = newstring + "17243"
                Case "^"
                    newstring = newstring + "10844"
                Case "&"
                    newstring = newstring + "70245"
                Case "*"
                    newstring = newstring + "18246"
                Case "("
                    newstring = newstring + "10947"
                Case ")"
                    newstring = newstring + "80248"
                Case "-"
                    newstring = newstring + "19249"
                Case "_"
                    newstring = newstring + "10040"
                Case "="
                    ' The leading zeros are kept because the code is appended as text, so every
                    ' block in the output stays exactly five characters long, which Dcrypt's fixed
                    ' window needs.
                    newstring = newstring + "00241"
                Case "+"
                    newstring = newstring + "19242"
                Case "["
                    newstring = newstring + "10843"
                Case "]"
                    newstring = newstring + "90244"
                Case "{"
                    newstring = newstring + "18245"
                Case "}"
                    newstring = newstring + "10746"
                Case "\"
                    newstring = newstring + "80247"
                Case "|"
                    newstring = newstring + "17248"
                Case ";"
                    newstring = newstring + "10649"
                Case ":"
                    newstring = newstring + "70240"
                Case "'"
                    newstring = newstring + "16241"
                ' Chr(22) is compared as a one-character string built from that code, and it gets
                ' the code that Dcrypt maps back to it.
                Case Chr(22)
                    newstring = newstring + "10542"
                Case "<"
                    newstring = newstring + "60243"
                Case ">"
                    newstring = newstring + "15244"
                Case ","
                    newstring = newstring + "10445"
                Case "."
                    newstring = newstring + "50246"
                Case "/"
                    newstring = newstring + "14247"
                Case "?"
                    newstring = newstring + "10348"
                Case "`"
                    newstring = newstring + "40249"
                Case "~"
                    newstring = newstring + "13240"
                ' vbCr and vbLf are matched one at a time, so each half of a vbCrLf pair gets its
                ' own code, in order.
                Case vbCr
                    newstring = newstring + "10241"
                Case vbLf
                    newstring = newstring + "30242"
            End Select
        Next
        ' For an empty argument only the pass past the end runs, so "" is returned.
        Return newstring
    End Function
    ''' <summary>
    ''' Replaces each recognized character with its place number in this table and joins the decimal
    ''' numbers with no separator. Space is 1, a to z are 2 to 27, the digits 1 to 9 then 0 are 28
    ''' to 37, and punctuation runs up to vbLf at 71. Numbers have one or two digits, so the result
    ''' cannot always be split back: "k" gives "12" and so does " a". Example: "Ab" is lowercased to
    ''' "ab" and gives "2" + "3" = "23".
    ''' </summary>
    Function AlphaTrans(ByVal normalstring) As String
        On Error Resume Next
        Dim newstring As String = ""
        Dim makealphastring As String
        ' Lowercasing first means "A" and "a" both give "2".
        makealphastring = LCase(normalstring)
        ' Unlike Ncrypt, this loop stops at the last character; an empty argument gives "".
        For i = 1 To Len(normalstring) Step 1
            Select Case Mid(makealphastring, i, 1)
                Case " "
                    newstring = newstring + "1"
                Case "a"
                    newstring = newstring + "2"
                Case "b"
                    newstring = newstring + "3"
                Case "c"
                    newstring = newstring + "4"
                Case "d"
                    newstring = newstring + "5"
                Case "e"
                    newstring = newstring + "6"
                Case "f"
                    newstring = newstring + "7"
                Case "g"
                    newstring = newstring + "8"
                Case "h"
                    newstring = newstring + "9"
                Case "i"
                    ' From "i" onward the numbers have two digits, so the output length is not a
                    ' fixed multiple of the input length.
                    newstring = newstring + "10"
                Case "j"
                    newstring = newstring + "11"
                Case "k"
                    newstring = newstring + "12"
                Case "l"
                    newstring = newstring + "13"
                Case "m"
                    newstring = newstring + "14"
                Case "n"
                    newstring = newstring + "15"
                Case "o"
                    newstring = newstring + "16"
                Case "p"
                    newstring = newstring + "17"
                Case "q"
                    newstring = newstring + "18"
                Case "r"
                    newstring = newstring + "19"
                Case "s"
                    newstring = newstring + "20"
                Case "t"
                    newstring = newstring + "21"
                Case "u"
                    newstring = newstring + "22"
                Case "v"
                    newstring = newstring + "23"
                Case "w"
                    newstring = newstring + "24"
                Case "x"
                    newstring = newstring + "25"
                Case "y"
                    newstring = newstring + "26"
                Case "z"
                    newstring = newstring + "27"
                Case "1"
                    newstring = newstring + "28"
                Case "2"
                    newstring = newstring + "29"
                Case "3"
                    newstring = newstring + "30"
                Case "4"
                    newstring = newstring + "31"
                Case "5"
                    newstring = newstring + "32"
                Case "6"
                    newstring = newstring + "33"
                Case "7"
                    newstring = newstring + "34"
                Case "8"
                    newstring = newstring + "35"
                Case "9"
                    newstring = newstring + "36"
                Case "0"
                    newstring = newstring + "37"
                Case "!"
                    newstring = newstring + "38"
                Case "@"
                    newstring = newstring + "39"
                Case "#"
                    newstring = newstring + "40"
                Case "$"
                    newstring = newstring + "41"
                Case "%"
                    newstring = newstring + "42"
                Case "^"
                    newstring = newstring + "43"
                Case "&"
                    newstring = newstring + "44"
                Case "*"
                    newstring = newstring + "45"
                Case "("
                    newstring = newstring + "46"
                Case ")"
                    newstring = newstring + "47"
                Case "-"
                    newstring = newstring + "48"
                Case "_"
                    newstring = newstring + "49"
                Case "="
                    newstring = newstring + "50"
                Case "+"
                    newstring = newstring + "51"
                Case "["
                    newstring = newstring + "52"
                Case "]"
                    newstring = newstring + "53"
                Case "{"
                    newstring = newstring + "54"
                Case "}"
                    newstring = newstring + "55"
                Case "\"
                    newstring = newstring + "56"
                Case "|"
                    newstring = newstring + "57"
                Case ";"
                    newstring = newstring + "58"
                Case ":"
                    newstring = newstring + "59"
                Case "'"
                    newstring = newstring + "60"
                Case Chr(22)
                    newstring = newstring + "61"
                Case "<"
                    newstring = newstring + "62"
                Case ">"
                    newstring = newstring + "63"
                Case ","
                    newstring = newstring + "64"
                Case "."
                    newstring = newstring + "65"
                Case "/"
                    newstring = newstring + "66"
                Case "?"
                    newstring = newstring + "67"
                Case "`"
                    newstring = newstring + "68"
                Case "~"
                    newstring = newstring + "69"
                Case vbCr
                    newstring = newstring + "70"
                Case vbLf
                    newstring = newstring + "71"
            End Select
        Next
        ' Characters outside the table add nothing: "a" & vbTab & "b" gives "23", the same as
        ' "ab".
        Return newstring
    End Function
    ''' <summary>
    ''' Adds up the same place numbers that AlphaTrans uses, instead of joining them, and returns
    ''' the total as decimal text. Addition ignores order, so "ab" and "ba" both give 2 + 3 = 5,
    ''' returned as "5". Uppercase letters count the same as lowercase ones after LCase.
    ''' </summary>
    Function AlphaTranss(ByVal normalstring) As String
        ' If an addition raises an error, such as an Int32 overflow on extremely long input, that
        ' statement is skipped and the total keeps its previous value instead of the method
        ' throwing.
        On Error Resume Next
        ' The total is held as an Int32 and becomes a String only through the implicit conversion
        ' at Return.
        Dim secretnewstring As Int32 = ""
        Dim makealphastring As String
        makealphastring = LCase(normalstring)
        ' Each recognized character adds between 1 and 71, so the total grows by at most 71 per
        ' character.
        For i = 1 To Len(normalstring) Step 1
            Select Case Mid(makealphastring, i, 1)
                Case " "
                    secretnewstring = secretnewstring + 1
                Case "a"
                    secretnewstring = secretnewstring + 2
                Case "b"
                    secretnewstring = secretnewstring + 3
                Case "c"
                    secretnewstring = secretnewstring + 4
                Case "d"
                    secretnewstring = secretnewstring + 5
                Case "e"
                    secretnewstring = secretnewstring + 6
                Case "f"
                    secretnewstring = secretnewstring + 7
                Case "g"
                    secretnewstring = secretnewstring + 8
                Case "h"
                    secretnewstring = secretnewstring + 9
                Case "i"
                    secretnewstring = secretnewstring + 10
                Case "j"
                    secretnewstring = secretnewstring + 11
                Case "k"
                    secretnewstring = secretnewstring + 12
                Case "l"
                    secretnewstring = secretnewstring + 13
                Case "m"
                    secretnewstring = secretnewstring + 14
                Case "n"
                    secretnewstring = secretnewstring + 15
                Case "o"
                    secretnewstring = secretnewstring + 16
                Case "p"
                    secretnewstring = secretnewstring + 17
                Case "q"
                    secretnewstring = secretnewstring + 18
                Case "r"
                    secretnewstring = secretnewstring + 19
                Case "s"
                    secretnewstring = secretnewstring + 20
                Case "t"
                    secretnewstring = secretnewstring + 21
                Case "u"
                    secretnewstring = secretnewstring + 22
                Case "v"
                    secretnewstring = secretnewstring + 23
                Case "w"
                    secretnewstring = secretnewstring + 24
                Case "x"
                    secretnewstring = secretnewstring + 25
                Case "y"
                    secretnewstring = secretnewstring + 26
                Case "z"
                    secretnewstring = secretnewstring + 27
                Case "1"
                    secretnewstring = secretnewstring + 28
                Case "2"
                    secretnewstring = secretnewstring + 29
                Case "3"
                    secretnewstring = secretnewstring + 30
                Case "4"
                    secretnewstring = secretnewstring + 31
                Case "5"
                    secretnewstring = secretnewstring + 32
                Case "6"
                    secretnewstring = secretnewstring + 33
                Case "7"
                    secretnewstring = secretnewstring + 34
                Case "8"
                    secretnewstring = secretnewstring + 35
                Case "9"
                    secretnewstring = secretnewstring + 36
                Case "0"
                    secretnewstring = secretnewstring + 37
                Case "!"
                    secretnewstring = secretnewstring + 38
                Case "@"
                    secretnewstring = secretnewstring + 39
                Case "#"
                    secretnewstring = secretnewstring + 40
                Case "$"
                    secretnewstring = secretnewstring + 41
                Case "%"
                    secretnewstring = secretnewstring + 42
                Case "^"
                    secretnewstring = secretnewstring + 43
                Case "&"
                    secretnewstring = secretnewstring + 44
                Case "*"
                    secretnewstring = secretnewstring + 45
                Case "("
                    secretnewstring = secretnewstring + 46
                Case ")"
                    secretnewstring = secretnewstring + 47
                Case "-"
                    secretnewstring = secretnewstring + 48
                Case "_"
                    secretnewstring = secretnewstring + 49
                Case "="
                    secretnewstring = secretnewstring + 50
                Case "+"
                    secretnewstring = secretnewstring + 51
                Case "["
                    secretnewstring = secretnewstring + 52
                Case "]"
                    secretnewstring = secretnewstring + 53
                Case "{"
                    secretnewstring = secretnewstring + 54
                Case "}"
                    secretnewstring = secretnewstring + 55
                Case "\"
                    secretnewstring = secretnewstring + 56
                Case "|"
                    secretnewstring = secretnewstring + 57
                Case ";"
                    secretnewstring = secretnewstring + 58
                Case ":"
                    secretnewstring = secretnewstring + 59
                Case "'"
                    secretnewstring = secretnewstring + 60
                Case Chr(22)
                    secretnewstring = secretnewstring + 61
                Case "<"
                    secretnewstring = secretnewstring + 62
                Case ">"
                    secretnewstring = secretnewstring + 63
                Case ","
                    secretnewstring = secretnewstring + 64
                Case "."
                    secretnewstring = secretnewstring + 65
                Case "/"
                    secretnewstring = secretnewstring + 66
                Case "?"
                    secretnewstring = secretnewstring + 67
                Case "`"
                    secretnewstring = secretnewstring + 68
                Case "~"
                    secretnewstring = secretnewstring + 69
                Case vbCr
                    secretnewstring = secretnewstring + 70
                Case vbLf
                    secretnewstring = secretnewstring + 71
            End Select
        Next
        ' The Int32 total is turned into its decimal text here; example: "hi" returns "19" (9 for
        ' "h" plus 10 for "i").
        Return secretnewstring
    End Function
    ''' <summary>
    ''' Uses the same summing scheme as AlphaTranss, but with a separate value table. Its values do
    ''' not follow the character order and range from 1 for space to 199 for the apostrophe, so
    ''' totals differ from AlphaTranss for the same text. Example: "ab" gives 7 + 32 = 39, returned
    ''' as "39", and "ba" gives the same total.
    ''' </summary>
    Function AlphaTranss2(ByVal normalstring) As String
        On Error Resume Next
        ' The total is an Int32 here too; with at most 199 added per character, it takes more than
        ' ten million characters to leave its range.
        Dim secretnewstring As Int32 = ""
        Dim makealphastring As String
        makealphastring = LCase(normalstring)
        For i = 1 To Len(normalstring) Step 1
            Select Case Mid(makealphastring, i, 1)
                Case " "
                    secretnewstring = secretnewstring + 1
                Case "a"
                    secretnewstring = secretnewstring + 7
                Case "b"
                    secretnewstring = secretnewstring + 32
                Case "c"
                    secretnewstring = secretnewstring + 33
                Case "d"
                    secretnewstring = secretnewstring + 34
                Case "e"
                    secretnewstring = secretnewstring + 35
                Case "f"
                    secretnewstring = secretnewstring + 36
                Case "g"
                    secretnewstring = secretnewstring + 37
                Case "h"
                    secretnewstring = secretnewstring + 38
                Case "i"
                    secretnewstring = secretnewstring + 39
                Case "j"
                    secretnewstring = secretnewstring + 52
                Case "k"
                    secretnewstring = secretnewstring + 53
                Case "l"
                    secretnewstring = secretnewstring + 54
                Case "m"
                    secretnewstring = secretnewstring + 55
                Case "n"
                    secretnewstring = secretnewstring + 56
                Case "o"
                    secretnewstring = secretnewstring + 57
                Case "p"
                    secretnewstring = secretnewstring + 58
                Case "q"
                    ' From "q" to "y" the values count down from 79 to 71, and the table keeps
                    ' switching between rising and falling runs, so the values must be read from
                    ' these cases; no formula gives them.
                    secretnewstring = secretnewstring + 79
                Case "r"
                    secretnewstring = secretnewstring + 78
                Case "s"
                    secretnewstring = secretnewstring + 77
                Case "t"
                    secretnewstring = secretnewstring + 76
                Case "u"
                    secretnewstring = secretnewstring + 75
                Case "v"
                    secretnewstring = secretnewstring + 74
                Case "w"
                    secretnewstring = secretnewstring + 73
                Case "x"
                    secretnewstring = secretnewstring + 72
                Case "y"
                    secretnewstring = secretnewstring + 71
                Case "z"
                    secretnewstring = secretnewstring + 49
                Case "1"
                    secretnewstring = secretnewstring + 48
                Case "2"
                    secretnewstring = secretnewstring + 47
                Case "3"
                    secretnewstring = secretnewstring + 46
                Case "4"
                    secretnewstring = secretnewstring + 45
                Case "5"
                    secretnewstring = secretnewstring + 44
                Case "6"
                    secretnewstring = secretnewstring + 43
                Case "7"
                    secretnewstring = secretnewstring + 127
                Case "8"
                    secretnewstring = secretnewstring + 126
                Case "9"
                    secretnewstring = secretnewstring + 125
                Case "0"
                    secretnewstring = secretnewstring + 124
                Case "!"
                    secretnewstring = secretnewstring + 123
                Case "@"
                    secretnewstring = secretnewstring + 122
                Case "#"
                    secretnewstring = secretnewstring + 120
                Case "$"
                    secretnewstring = secretnewstring + 137
                Case "%"
                    secretnewstring = secretnewstring + 138
                Case "^"
                    secretnewstring = secretnewstring + 139
                Case "&"
                    secretnewstring = secretnewstring + 140
                Case "*"
                    secretnewstring = secretnewstring + 141
                Case "("
                    secretnewstring = secretnewstring + 165
                Case ")"
                    secretnewstring = secretnewstring + 166
                Case "-"
                    secretnewstring = secretnewstring + 167
                Case "_"
                    secretnewstring = secretnewstring + 169
                Case "="
                    secretnewstring = secretnewstring + 170
                Case "+"
                    secretnewstring = secretnewstring + 171
                Case "["
                    secretnewstring = secretnewstring + 157
                Case "]"
                    secretnewstring = secretnewstring + 156
                Case "{"
                    secretnewstring = secretnewstring + 155
                Case "}"
                    secretnewstring = secretnewstring + 154
                Case "\"
                    secretnewstring = secretnewstring + 154
                Case "|"
                    secretnewstring = secretnewstring + 152
                Case ";"
                    secretnewstring = secretnewstring + 151
                Case ":"
                    secretnewstring = secretnewstring + 150
                Case "'"
                    secretnewstring = secretnewstring + 199
                Case Chr(22)
                    secretnewstring = secretnewstring + 198
                Case "<"
                    secretnewstring = secretnewstring + 197
                Case ">"
                    secretnewstring = secretnewstring + 196
                Case ","
                    secretnewstring = secretnewstring + 195
                Case "."
                    secretnewstring = secretnewstring + 194
                Case "/"
                    secretnewstring = secretnewstring + 193
                Case "?"
                    secretnewstring = secretnewstring + 192
                Case "`"
                    secretnewstring = secretnewstring + 191
                Case "~"
                    secretnewstring = secretnewstring + 190
                Case vbCr
                    secretnewstring = secretnewstring + 189
                Case vbLf
                    secretnewstring = secretnewstring + 188
            End Select
        Next
        ' Example: "Hi" is lowercased to "hi" and returns "77" (38 for "h" plus 39 for "i").
        Return secretnewstring
    End Function
    ''' <summary>
    ''' Works like Ncrypt but keeps case: it does not lowercase, and each uppercase letter has its
    ''' own five-digit code, so BusDcrypt can restore the exact letters. Digits, punctuation and
    ''' line breaks use the same codes as Ncrypt. Example: "Ab" gives "10246" for "A" and "12242"
    ''' for "b", so the result is "1024612242".
    ''' </summary>
    Function BusNcrypt(ByVal normalstring) As String
        On Error Resume Next
        Dim mixedupstring As String
        Dim newstring As String = ""
        ' The argument is used as given; with no LCase, uppercase letters reach their own cases
        ' below.
        mixedupstring = normalstring
        ' The loop stops at the last character, and an empty argument gives "".
        For i = 1 To Len(normalstring) Step 1
            Select Case Mid(mixedupstring, i, 1)
                Case " "
                    newstring = newstring + "10242"
                Case "a"
                    newstring = newstring + "10247"
                ' Uppercase codes sit close to the lowercase ones, often one higher ("B" 12243
                ' beside "b" 12242). That is not a fixed rule: "A" is one lower and "E" two lower,
                ' so only this table decides.
                Case "A"
                    newstring = newstring + "10246"
                Case "b"
                    newstring = newstring + "12242"
                Case "B"
                    newstring = newstring + "12243"
                Case "c"
                    newstring = newstring + "10443"
                Case "C"
                    newstring = newstring + "10444"
                Case "d"
                    newstring = newstring + "10254"
                Case "D"
                    newstring = newstring + "10255"
                Case "e"
                    newstring = newstring + "10245"
                Case "E"
                    newstring = newstring + "10243"
                Case "f"
                    newstring = newstring + "13246"
                Case "F"
                    newstring = newstring + "13247"
                Case "g"
                    newstring = newstring + "10447"
                Case "G"
                    newstring = newstring + "10448"
                Case "h"
                    newstring = newstring + "10258"
                Case "H"
                    newstring = newstring + "10259"
                Case "i"
                    newstring = newstring + "14249"
                Case "I"
                    newstring = newstring + "14240"
                Case "j"
                    newstring = newstring + "10540"
                Case "J"
                    newstring = newstring + "10541"
                Case "k"
                    newstring = newstring + "10263"
                Case "K"
                    newstring = newstring + "10264"
                Case "l"
                    newstring = newstring + "15246"
                Case "L"
                    newstring = newstring + "15245"
                Case "m"
                    newstring = newstring + "10645"
                Case "M"
                    newstring = newstring + "10646"
                Case "n"
                    newstring = newstring + "10276"
                Case "N"
                    newstring = newstring + "10277"
                Case "o"
                    newstring = newstring + "16247"
                Case "O"
                    newstring = newstring + "16248"
                Case "p"
                    newstring = newstring + "10748"
                Case "P"
                    newstring = newstring + "10749"
                ' Lowercase "q" and "x" here have codes that differ from Ncrypt's, because "10289"
                ' and "10246" are used for "Q" and "A" in this table, so this output must be read
                ' with BusDcrypt, not Dcrypt.
                Case "q"
                    newstring = newstring + "10280"
                Case "Q"
                    newstring = newstring + "10289"
                Case "r"
                    newstring = newstring + "17240"
                Case "R"
                    newstring = newstring + "17241"
                Case "s"
                    newstring = newstring + "10841"
                Case "S"
                    newstring = newstring + "10842"
                Case "t"
                    newstring = newstring + "10292"
                Case "T"
                    newstring = newstring + "10293"
                Case "u"
                    newstring = newstring + "18243"
                Case "U"
                    newstring = newstring + "18244"
                Case "v"
                    newstring = newstring + "10944"
                Case "V"
                    newstring = newstring + "10945"
                Case "w"
                    newstring = newstring + "10205"
                Case "W"
                    newstring = newstring + "10206"
                Case "x"
                    newstring = newstring + "11246"
                Case "X"
                    newstring = newstring + "11247"
                Case "y"
                    newstring = newstring + "12247"
                Case "Y"
                    newstring = newstring + "12248"
                Case "z"
                    newstring = newstring + "10342"
                Case "Z"
                    newstring = newstring + "10343"
                Case "1"
                    newstring = newstring + "10249"
                Case "2"
                    newstring = newstring + "20240"
                Case "3"
                    newstring = newstring + "13241"
                Case "4"
                    newstring = newstring + "10442"
                Case "5"
                    newstring = newstring + "30243"
                Case "6"
                    newstring = newstring + "14244"
                Case "7"
                    newstring = newstring + "10545"
                Case "8"
                    newstring = newstring + "40246"
                Case "9"
                    newstring = newstring + "15247"
                Case "0"
                    newstring = newstring + "10648"
                Case "!"
                    newstring = newstring + "50249"
                Case "@"
                    newstring = newstring + "16240"
                Case "#"
                    newstring = newstring + "10741"
                Case "$"
                    newstring = newstring + "60242"
                Case "%"
                    newstring = newstring + "17243"
                Case "^"
                    newstring = newstring + "10844"
                Case "&"
                    newstring = newstring + "70245"
                Case "*"
                    newstring = newstring + "18246"
                Case "("
                    newstring = newstring + "10947"
                Case ")"
                    newstring = newstring + "80248"
                Case "-"
                    newstring = newstring + "19249"
                Case "_"
                    newstring = newstring + "10040"
                Case "="
                    newstring = newstring + "00241"
                Case "+"
                    newstring = newstring + "19242"
                Case "["
                    newstring = newstring + "10843"
                Case "]"
                    newstring = newstring + "90244"
                Case "{"
                    newstring = newstring + "18245"
                Case "}"
                    newstring = newstring + "10746"
                Case "\"
                    newstring = newstring + "80247"
                Case "|"
                    newstring = newstring + "17248"
                Case ";"
                    newstring = newstring + "10649"
                Case ":"
                    newstring = newstring + "70240"
                Case "'"
                    newstring = newstring + "16241"
                Case Chr(22)
                    newstring = newstring + "10542"
                Case "<"
                    newstring = newstring + "60243"
                Case ">"
                    newstring = newstring + "15244"
                Case ","
                    newstring = newstring + "10445"
                Case "."
                    newstring = newstring + "50246"
                Case "/"
                    newstring = newstring + "14247"
                Case "?"
                    newstring = newstring + "10348"
                Case "`"
                    newstring = newstring + "40249"
                Case "~"
                    newstring = newstring + "13240"
                Case vbCr
                    newstring = newstring + "10241"
                Case vbLf
                    newstring = newstring + "30242"
            End Select
        Next
        ' Characters outside the table, such as a tab or an accented letter, are left out, as in
        ' Ncrypt.
        Return newstring
    End Function
    ''' <summary>
    ''' Reverses BusNcrypt. It slides a five-character window one position at a time and appends the
    ''' character whose code it equals, and it restores case because uppercase and lowercase letters
    ''' have distinct codes. Example: "1024612242" matches "10246" at position 1, giving "A", and
    ''' "12242" at position 6, giving "b". The windows between match nothing, so the result is "Ab".
    ''' </summary>
    Function BusDcrypt(ByVal normalstring) As String
        On Error Resume Next
        Dim mixedupstring As String
        Dim newstring As String = ""
        mixedupstring = normalstring
        Dim fivesearch As String
        ' Every start position is tried, as in Dcrypt, and the short windows in the last four
        ' positions never match.
        For i = 1 To Len(normalstring) Step 1
            fivesearch = Mid(mixedupstring, i, 5)
            Select Case fivesearch
                Case "10242"
                    newstring = newstring + " "
                Case "10247"
                    newstring = newstring + "a"
                ' "10246" decodes to "A" here but to "x" in Dcrypt, so the two decoders give
                ' different text for the same digits, and each must be paired with its own
                ' encoder.
                Case "10246"
                    newstring = newstring + "A"
                Case "12242"
                    newstring = newstring + "b"
                Case "12243"
                    newstring = newstring + "B"
                Case "10443"
                    newstring = newstring + "c"
                Case "10444"
                    newstring = newstring + "C"
                Case "10254"
                    newstring = newstring + "d"
                Case "10255"
                    newstring = newstring + "D"
                Case "10245"
                    newstring = newstring + "e"
                Case "10243"
                    newstring = newstring + "E"
                Case "13246"
                    newstring = newstring + "f"
                Case "13247"
                    newstring = newstring + "F"
                Case "10447"
                    newstring = newstring + "g"
                Case "10448"
                    newstring = newstring + "G"
                Case "10258"
                    newstring = newstring + "h"
                Case "10259"
                    newstring = newstring + "H"
                Case "14249"
                    newstring = newstring + "i"
                Case "14240"
                    newstring = newstring + "I"
                Case "10540"
                    newstring = newstring + "j"
                Case "10541"
                    newstring = newstring + "J"
                Case "10263"
                    newstring = newstring + "k"
                Case "10264"
                    newstring = newstring + "K"
                Case "15246"
                    newstring = newstring + "l"
                Case "15245"
                    newstring = newstring + "L"
                Case "10645"
                    newstring = newstring + "m"
                Case "10646"
                    newstring = newstring + "M"
                Case "10276"
                    newstring = newstring + "n"
                Case "10277"
                    newstring = newstring + "N"
                Case "16247"
                    newstring = newstring + "o"
                Case "16248"
                    newstring = newstring + "O"
                Case "10748"
                    newstring = newstring + "p"
                Case "10749"
                    newstring = newstring + "P"
                ' This follows BusNcrypt's table: lowercase "q" is "10280", and "10289", which
                ' Dcrypt reads as "q", means "Q" here.
                Case "10280"
                    newstring = newstring + "q"
                Case "10289"
                    newstring = newstring + "Q"
                Case "17240"
                    newstring = newstring + "r"
                Case "17241"
                    newstring = newstring + "R"
                Case "10841"
                    newstring = newstring + "s"
                Case "10842"
                    newstring = newstring + "S"
                Case "10292"
                    newstring = newstring + "t"
                Case "10293"
                    newstring = newstring + "T"
                Case "18243"
                    newstring = newstring + "u"
                Case "18244"
                    newstring = newstring + "U"
                Case "10944"
                    newstring = newstring + "v"
                Case "10945"
                    newstring = newstring + "V"
                Case "10205"
                    newstring = newstring + "w"
                Case "10206"
                    newstring = newstring + "W"
                Case "11246"
                    newstring = newstring + "x"
                Case "11247"
                    newstring = newstring + "X"
                Case "12247"
                    newstring = newstring + "y"
                Case "12248"
                    newstring = newstring + "Y"
                Case "10342"
                    newstring = newstring + "z"
                Case "10343"
                    newstring = newstring + "Z"
                Case "10249"
                    newstring = newstring + "1"
                Case "20240"
                    newstring = newstring + "2"
                Case "13241"
                    newstring = newstring + "3"
                Case "10442"
                    newstring = newstring + "4"
                Case "30243"
                    newstring = newstring + "5"
                Case "14244"
                    newstring = newstring + "6"
                Case "10545"
                    newstring = newstring + "7"
                Case "40246"
                    newstring = newstring + "8"
                Case "15247"
                    newstring = newstring + "9"
                Case "10648"
                    newstring = newstring + "0"
                Case "50249"
                    newstring = newstring + "!"
                Case "16240"
                    newstring = newstring + "@"
                Case "10741"
                    newstring = newstring + "#"
                Case "60242"
                    newstring = newstring + "$"
                Case "17243"
                    newstring = newstring + "%"
                Case "10844"
                    newstring = newstring + "^"
                Case "70245"
                    newstring = newstring + "&"
                Case "18246"
                    newstring = newstring + "*"
                Case "10947"
                    newstring = newstring + "("
                Case "80248"
                    newstring = newstring + ")"
                Case "19249"
                    newstring = newstring + "-"
                Case "10040"
                    newstring = newstring + "_"
                Case "00241"
                    newstring = newstring + "="
                Case "19242"
                    newstring = newstring + "+"
                Case "10843"
                    newstring = newstring + "["
                Case "90244"
                    newstring = newstring + "]"
                Case "18245"
                    newstring = newstring + "{"
                Case "10746"
                    newstring = newstring + "}"
                Case "80247"
                    newstring = newstring + "\"
                Case "17248"
                    newstring = newstring + "|"
                Case "10649"
                    newstring = newstring + ";"
                Case "70240"
                    newstring = newstring + ":"
                Case "16241"
                    newstring = newstring + "'"
                Case "10542"
                    newstring = newstring + Chr(22)
                Case "60243"
                    newstring = newstring + "<"
                Case "15244"
                    newstring = newstring + ">"
                Case "10445"
                    newstring = newstring + ","
                Case "50246"
                    newstring = newstring + "."
                Case "14247"
                    newstring = newstring + "/"
                Case "10348"
                    newstring = newstring + "?"
                Case "40249"
                    newstring = newstring + "`"
                Case "13240"
                    newstring = newstring + "~"
                Case "10241"
                    newstring = newstring + vbCr
                Case "30242"
                    newstring = newstring + vbLf
            End Select
        Next
        ' Returns "" when nothing matches, for example for empty input or text that holds no
        ' complete code.
        Return newstring
    End Function
    ''' <summary>
    ''' A third summing variant: each recognized character adds a value from this table and the
    ''' total is returned as decimal text. The values rise with table order, from 18 for space to
    ''' 716 for vbLf. Order is ignored, so "ab" and "ba" both give 23 + 38 = 61, returned as "61".
    ''' </summary>
    Function AlphaTranss3(ByVal normalstring) As String
        On Error Resume Next
        ' With at most 716 added per character, the Int32 total stays in range up to roughly three
        ' million characters.
        Dim secretnewstring As Int32 = ""
        Dim makealphastring As String
        ' Lowercasing first makes uppercase letters add the same amounts as lowercase ones.
        makealphastring = LCase(normalstring)
        For i = 1 To Len(normalstring) Step 1
            Select Case Mid(makealphastring, i, 1)
                Case " "
                    secretnewstring = secretnewstring + 18
                Case "a"
                    secretnewstring = secretnewstring + 23
                Case "b"
                    secretnewstring = secretnewstring + 38
                Case "c"
                    secretnewstring = secretnewstring + 49
                Case "d"
                    secretnewstring = secretnewstring + 56
                Case "e"
                    secretnewstring = secretnewstring + 63
                Case "f"
                    secretnewstring = secretnewstring + 72
                Case "g"
                    secretnewstring = secretnewstring + 81
                Case "h"
                    secretnewstring = secretnewstring + 95
                Case "i"
                    secretnewstring = secretnewstring + 108
                Case "j"
                    secretnewstring = secretnewstring + 110
                Case "k"
                    secretnewstring = secretnewstring + 126
                Case "l"
                    secretnewstring = secretnewstring + 134
                Case "m"
                    secretnewstring = secretnewstring + 142
                Case "n"
                    secretnewstring = secretnewstring + 151
                Case "o"
                    secretnewstring = secretnewstring + 161
                Case "p"
                    secretnewstring = secretnewstring + 173
                Case "q"
                    secretnewstring = secretnewstring + 185
                Case "r"
                    secretnewstring = secretnewstring + 199
                Case "s"
                    secretnewstring = secretnewstring + 206
                Case "t"
                    secretnewstring = secretnewstring + 217
                Case "u"
                    secretnewstring = secretnewstring + 224
                Case "v"
                    secretnewstring = secretnewstring + 233
                Case "w"
                    secretnewstring = secretnewstring + 249
                Case "x"
                    secretnewstring = secretnewstring + 257
                Case "y"
                    secretnewstring = secretnewstring + 265
                Case "z"
                    secretnewstring = secretnewstring + 273
                Case "1"
                    secretnewstring = secretnewstring + 285
                Case "2"
                    secretnewstring = secretnewstring + 299
                Case "3"
                    secretnewstring = secretnewstring + 306
                Case "4"
                    secretnewstring = secretnewstring + 312
                Case "5"
                    secretnewstring = secretnewstring + 323
                Case "6"
                    secretnewstring = secretnewstring + 334
                Case "7"
                    secretnewstring = secretnewstring + 348
                Case "8"
                    secretnewstring = secretnewstring + 355
                Case "9"
                    secretnewstring = secretnewstring + 362
                Case "0"
                    secretnewstring = secretnewstring + 375
                Case "!"
                    secretnewstring = secretnewstring + 380
                Case "@"
                    secretnewstring = secretnewstring + 397
                Case "#"
                    secretnewstring = secretnewstring + 408
                Case "$"
                    secretnewstring = secretnewstring + 416
                Case "%"
                    secretnewstring = secretnewstring + 428
                Case "^"
                    secretnewstring = secretnewstring + 439
                Case "&"
                    secretnewstring = secretnewstring + 445
                Case "*"
                    secretnewstring = secretnewstring + 456
                Case "("
                    secretnewstring = secretnewstring + 468
                Case ")"
                    secretnewstring = secretnewstring + 474
                Case "-"
                    secretnewstring = secretnewstring + 488
                Case "_"
                    secretnewstring = secretnewstring + 490
                Case "="
                    secretnewstring = secretnewstring + 506
                Case "+"
                    secretnewstring = secretnewstring + 514
                Case "["
                    secretnewstring = secretnewstring + 523
                Case "]"
                    secretnewstring = secretnewstring + 536
                Case "{"
                    secretnewstring = secretnewstring + 547
                Case "}"
                    secretnewstring = secretnewstring + 557
                Case "\"
                    secretnewstring = secretnewstring + 563
                Case "|"
                    secretnewstring = secretnewstring + 575
                Case ";"
                    secretnewstring = secretnewstring + 582
                Case ":"
                    secretnewstring = secretnewstring + 596
                Case "'"
                    secretnewstring = secretnewstring + 604
                Case Chr(22)
                    secretnewstring = secretnewstring + 612
                Case "<"
                    secretnewstring = secretnewstring + 626
                Case ">"
                    secretnewstring = secretnewstring + 638
                Case ","
                    secretnewstring = secretnewstring + 644
                Case "."
                    secretnewstring = secretnewstring + 653
                Case "/"
                    secretnewstring = secretnewstring + 667
                Case "?"
                    secretnewstring = secretnewstring + 679
                Case "`"
                    secretnewstring = secretnewstring + 686
                Case "~"
                    secretnewstring = secretnewstring + 694
                Case vbCr
                    secretnewstring = secretnewstring + 702
                Case vbLf
                    secretnewstring = secretnewstring + 716
            End Select
        Next
        ' Example: "Hi" is lowercased to "hi" and returns "203" (95 for "h" plus 108 for "i").
        Return secretnewstring
    End Function
    ''' <summary>
    ''' Encodes lowercased text much like Ncrypt, but each block is six characters: Ncrypt's five
    ''' digits for the character followed by one letter from this table. There is no case for space,
    ''' so spaces are left out. It is the only method here without On Error Resume Next, so a
    ''' runtime error reaches the caller. Example: "Ab" becomes "ab", then "10247z" + "12242x" =
    ''' "10247z12242x".
    ''' </summary>
    Function SupportNcrypt(ByVal normalstring) As String
        Dim makealphastring As String
        Dim newstring As String = ""
        makealphastring = LCase(normalstring)
        Dim i As Integer
        Dim newchar As String
        ' The loop stops at the last character, so the output is six times as long as the count of
        ' recognized characters.
        For i = 1 To Len(normalstring) Step 1
            ' The character is read from the lowercased copy, so uppercase input uses the
            ' lowercase entries.
            newchar = Mid(makealphastring, i, 1)
            Select Case newchar
                Case "a"
                    ' Trailing letters repeat across entries ("a" and "(" both end in "z"), so the
                    ' letter alone does not identify a character; the five digits before it do.
                    newstring = newstring + "10247z"
                Case "b"
                    newstring = newstring + "12242x"
                Case "c"
                    newstring = newstring + "10443c"
                Case "d"
                    newstring = newstring + "10254v"
                Case "e"
                    newstring = newstring + "10245b"
                Case "f"
                    newstring = newstring + "13246n"
                Case "g"
                    newstring = newstring + "10447m"
                Case "h"
                    newstring = newstring + "10258l"
                Case "i"
                    newstring = newstring + "14249k"
                Case "j"
                    newstring = newstring + "10540j"
                Case "k"
                    newstring = newstring + "10263h"
                Case "l"
                    newstring = newstring + "15246g"
                Case "m"
                    newstring = newstring + "10645f"
                Case "n"
                    newstring = newstring + "10276d"
                Case "o"
                    newstring = newstring + "16247s"
                Case "p"
                    newstring = newstring + "10748a"
                Case "q"
                    newstring = newstring + "10289q"
                Case "r"
                    newstring = newstring + "17240w"
                Case "s"
                    newstring = newstring + "10841e"
                Case "t"
                    newstring = newstring + "10292r"
                Case "u"
                    newstring = newstring + "18243t"
                Case "v"
                    newstring = newstring + "10944y"
                Case "w"
                    newstring = newstring + "10205u"
                Case "x"
                    newstring = newstring + "10246i"
                Case "y"
                    newstring = newstring + "12247o"
                Case "z"
                    newstring = newstring + "10342q"
                Case "1"
                    newstring = newstring + "10249w"
                Case "2"
                    newstring = newstring + "20240e"
                Case "3"
                    newstring = newstring + "13241r"
                Case "4"
                    newstring = newstring + "10442t"
                Case "5"
                    newstring = newstring + "30243y"
                Case "6"
                    newstring = newstring + "14244u"
                Case "7"
                    newstring = newstring + "10545i"
                Case "8"
                    newstring = newstring + "40246o"
                Case "9"
                    newstring = newstring + "15247p"
                Case "0"
                    newstring = newstring + "10648l"
                Case "!"
                    newstring = newstring + "50249k"
                Case "@"
                    newstring = newstring + "16240j"
                Case "#"
                    newstring = newstring + "10741h"
                Case "$"
                    newstring = newstring + "60242g"
                Case "%"
                    newstring = newstring + "17243f"
                Case "^"
                    newstring = newstring + "10844d"
                Case "&"
                    newstring = newstring + "70245s"
                Case "*"
                    newstring = newstring + "18246a"
                Case "("
                    newstring = newstring + "10947z"
                Case ")"
                    newstring = newstring + "80248x"
                Case "-"
                    newstring = newstring + "19249c"
                Case "_"
                    newstring = newstring + "10040v"
                Case "="
                    newstring = newstring + "00241b"
                Case "+"
                    newstring = newstring + "19242n"
                Case "["
                    newstring = newstring + "10843m"
                Case "]"
                    newstring = newstring + "90244g"
                Case "{"
                    newstring = newstring + "18245f"
                Case "}"
                    newstring = newstring + "10746d"
                Case "\"
                    newstring = newstring + "80247s"
                Case "|"
                    newstring = newstring + "17248s"
                Case ";"
                    newstring = newstring + "10649a"
                Case ":"
                    newstring = newstring + "70240w"
                Case "'"
                    newstring = newstring + "16241e"
                ' Chr(22) gets Ncrypt's code "10542" followed by "r".
                Case Chr(22)
                    newstring = newstring + "10542r"
                Case "<"
                    newstring = newstring + "60243t"
                Case ">"
                    newstring = newstring + "15244y"
                Case ","
                    newstring = newstring + "10445u"
                Case "."
                    newstring = newstring + "50246i"
                Case "/"
                    newstring = newstring + "14247o"
                Case "?"
                    newstring = newstring + "10348l"
                Case "`"
                    newstring = newstring + "40249k"
                Case "~"
                    newstring = newstring + "13240j"
                ' vbCr and vbLf each produce their own six-character block, so a vbCrLf pair
                ' becomes twelve characters.
                Case vbCr
                    newstring = newstring + "10241h"
                Case vbLf
                    newstring = newstring + "30242g"
            End Select
        Next
        ' Assigning to the function name sets the return value, with the same effect as Return in
        ' the other methods; an empty argument gives "".
        SupportNcrypt = newstring
    End Function
End Class
