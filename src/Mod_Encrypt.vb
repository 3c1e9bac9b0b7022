''' <summary>
''' Turns text into a one-character-for-one-character substitution and back again. Enc_Dec_String
''' stores the direction in EncryptFlag and calls Encrypt. Encrypt walks the input one character at
''' a time, looks each one up in one of two Select Case tables, and appends the result to the shared
''' Dev_String, which Enc_Dec_String then returns. Convert_To_Decrypt holds the forward table and
''' Convert_To_Encrypt holds its inverse, so despite their names a True flag uses
''' Convert_To_Decrypt. The two tables must be edited together: each forward output needs a matching
''' inverse case and must be unique. All calls share module-level state, so one call must return
''' before the next one starts.
''' </summary>
Module Mod_Encrypt

    ''' <summary>
    ''' Loop counter for Encrypt, declared at module level, so it is shared by every call rather
    ''' than local to one.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Output buffer that Encrypt rebuilds from empty on each call and Enc_Dec_String returns, so
    ''' it only ever holds the result of the most recent call.
    ''' </summary>
    Public Dev_String As String
    ''' <summary>
    ''' Direction switch that Encrypt reads for every character: True selects the forward table in
    ''' Convert_To_Decrypt, False selects the inverse in Convert_To_Encrypt.
    ''' </summary>
    Public EncryptFlag As Boolean
    ''' <summary>
    ''' Public entry point. With True, "Hi" becomes Chr(8) &amp; ChrW(143), and passing that result
    ''' back with False gives "Hi" again.
    ''' </summary>
    Public Function Enc_Dec_String(ByVal strMessage As String, ByVal blnEncrypt As Boolean) As String

        ' The flag has to be set before Encrypt runs, because Encrypt takes the direction from
        ' this field rather than from a parameter.
        If blnEncrypt = True Then 'Encryption Required
            EncryptFlag = True
        Else
            EncryptFlag = False
        End If
        ' Encrypt returns nothing itself; its result arrives through Dev_String.
        Call Encrypt(strMessage)
        ' Read straight after Encrypt, before any other call can overwrite the shared buffer.
        Enc_Dec_String = Dev_String

    End Function

    ''' <summary>
    ''' Serves both directions despite its name. An empty input, or Nothing (for which Len gives 0),
    ''' skips the loop and leaves Dev_String as "".
    ''' </summary>
    Sub Encrypt(ByVal F_String As String)
        ' Reset so that text from an earlier call is not carried into this result.
        Dev_String = ""
        ' Mid positions are 1-based, so the loop runs from 1 to Len inclusive, making one pass per
        ' character.
        For i = 1 To Len(F_String)
            Dim Dev_Letter As String
            Dim Cypher As String
            Dev_Letter = Mid(F_String, i, 1)
            ' True goes to the forward table; the names of the two lookup functions are the
            ' reverse of the direction each one serves.
            If EncryptFlag = True Then  'Encryption
                Cypher = Convert_To_Decrypt(Dev_Letter)
            Else                        'Decryption
                Cypher = Convert_To_Encrypt(Dev_Letter)
            End If
            ' A character with no case in the chosen table makes its lookup return Nothing, which
            ' this concatenation treats as empty, so the character is silently dropped. Examples
            ' are a tab or a lone line feed in plain text, or any letter when decoding, since
            ' letters are not keys in the inverse table.
            Dev_String = Dev_String + Cypher
        Next i
    End Sub

    ''' <summary>
    ''' Forward table mapping each known plain character to exactly one cipher character. It covers
    ''' carriage return, space, A to Z, a to z, 0 to 9 and the printable ASCII punctuation; anything
    ''' else finds no case and the function returns Nothing.
    ''' </summary>
    Public Function Convert_To_Decrypt(ByVal F_Letter As String) As String
        Select Case F_Letter
            ' Only the carriage return is a key here and a line feed is not, so a vbCrLf pair
            ' becomes the single character "Û" and the inverse restores the full pair. For
            ' example, "A" & vbCrLf encodes to Chr(1) & "Û" and decodes back to "A" & vbCrLf.
            Case vbCr
                Convert_To_Decrypt = "Û"
            Case " "
                Convert_To_Decrypt = "Ù"
            ' Capitals take Chr of their position in the alphabet, from A as 1 through Z as 26,
            ' with M as the only exception.
            Case "A"
                Convert_To_Decrypt = Chr(1)
            Case "B"
                Convert_To_Decrypt = Chr(2)
            Case "C"
                Convert_To_Decrypt = Chr(3)
            Case "D"
                Convert_To_Decrypt = Chr(4)
            Case "E"
                Convert_To_Decrypt = Chr(5)
            Case "F"
                Convert_To_Decrypt = Chr(6)
            Case "G"
                Convert_To_Decrypt = Chr(7)
            Case "H"
                Convert_To_Decrypt = Chr(8)
            Case "I"
                Convert_To_Decrypt = Chr(9)
            Case "J"
                Convert_To_Decrypt = Chr(10)
            Case "K"
                Convert_To_Decrypt = Chr(11)
            Case "L"
                Convert_To_Decrypt = Chr(12)
            ' M is the one capital that breaks the Chr sequence, so the inverse table must keep
            ' "Ú" as its key for M.
            Case "M"
                Convert_To_Decrypt = "Ú"
            Case "N"
                Convert_To_Decrypt = Chr(14)
            Case "O"
                Convert_To_Decrypt = Chr(15)
            Case "P"
                Convert_To_Decrypt = Chr(16)
            Case "Q"
                Convert_To_Decrypt = Chr(17)
            Case "R"
                Convert_To_Decrypt = Chr(18)
            Case "S"
                Convert_To_Decrypt = Chr(19)
            Case "T"
                Convert_To_Decrypt = Chr(20)
            Case "U"
                Convert_To_Decrypt = Chr(21)
            Case "V"
                Convert_To_Decrypt = Chr(22)
            Case "W"
                Convert_To_Decrypt = Chr(23)
            Case "X"
                Convert_To_Decrypt = Chr(24)
            Case "Y"
                Convert_To_Decrypt = Chr(25)
            Case "Z"
                Convert_To_Decrypt = Chr(26)
            ' The lower-case letters a to e continue the numeric run at 27 to 31, after which the
            ' table switches to other codes.
            Case "a"
                Convert_To_Decrypt = Chr(27)
            Case "b"
                Convert_To_Decrypt = Chr(28)
            Case "c"
                Convert_To_Decrypt = Chr(29)
            Case "d"
                Convert_To_Decrypt = Chr(30)
            Case "e"
                Convert_To_Decrypt = Chr(31)
            Case "f"
                ' After this case the codes go above 127 and are built with ChrW, which takes a
                ' Unicode code point directly, while every Chr call in the table stays at 127 or
                ' below.
                Convert_To_Decrypt = Chr(127)
            Case "g"
                Convert_To_Decrypt = ChrW(129)
            Case "h"
                Convert_To_Decrypt = ChrW(141)
            Case "i"
                Convert_To_Decrypt = ChrW(143)
            Case "j"
                Convert_To_Decrypt = ChrW(144)
            Case "k"
                Convert_To_Decrypt = ChrW(157)
            Case "l"
                Convert_To_Decrypt = ChrW(160)
            Case "m"
                ' From m onward the cipher characters are written as literals, and each must stay
                ' identical, character for character, to its key in Convert_To_Encrypt.
                Convert_To_Decrypt = "¡"
            Case "n"
                Convert_To_Decrypt = "¢"
            Case "o"
                Convert_To_Decrypt = "£"
            Case "p"
                Convert_To_Decrypt = "¤"
            Case "q"
                Convert_To_Decrypt = "¥"
            Case "r"
                Convert_To_Decrypt = "¦"
            Case "s"
                Convert_To_Decrypt = "§"
            Case "t"
                Convert_To_Decrypt = "¨"
            Case "u"
                Convert_To_Decrypt = "©"
            Case "v"
                Convert_To_Decrypt = "ª"
            Case "w"
                Convert_To_Decrypt = "«"
            Case "x"
                Convert_To_Decrypt = "¬"
            Case "y"
                Convert_To_Decrypt = ChrW(173)
            Case "z"
                Convert_To_Decrypt = "®"
            Case "0"
                Convert_To_Decrypt = "¯"
            Case "1"
                Convert_To_Decrypt = "°"
            Case "2"
                Convert_To_Decrypt = "±"
            Case "3"
                Convert_To_Decrypt = "²"
            Case "4"
                Convert_To_Decrypt = "³"
            Case "5"
                Convert_To_Decrypt = "´"
            Case "6"
                Convert_To_Decrypt = "µ"
            Case "7"
                Convert_To_Decrypt = "¶"
            Case "8"
                Convert_To_Decrypt = "·"
            Case "9"
                Convert_To_Decrypt = "¸"
            Case "!"
                Convert_To_Decrypt = "¹"
            Case """"
                Convert_To_Decrypt = "º"
            Case "#"
                Convert_To_Decrypt = "»"
            Case "$"
                Convert_To_Decrypt = "¼"
            Case "%"
                Convert_To_Decrypt = "½"
            Case "&"
                Convert_To_Decrypt = "¾"
            Case "'"
                Convert_To_Decrypt = "¿"
            Case "("
                Convert_To_Decrypt = "À"
            Case ")"
                Convert_To_Decrypt = "Á"
            Case "*"
                Convert_To_Decrypt = "Â"
            Case "+"
                Convert_To_Decrypt = "Ã"
            Case ","
                Convert_To_Decrypt = "Ä"
            Case "-"
                Convert_To_Decrypt = "Å"
            Case "."
                Convert_To_Decrypt = "Æ"
            Case "/"
                Convert_To_Decrypt = "Ç"
            Case ":"
                Convert_To_Decrypt = "È"
            Case ";"
                Convert_To_Decrypt = "É"
            Case "<"
                Convert_To_Decrypt = "Ê"
            Case "="
                Convert_To_Decrypt = "Ë"
            Case ">"
                Convert_To_Decrypt = "Ì"
            Case "?"
                Convert_To_Decrypt = "Í"
            Case "@"
                Convert_To_Decrypt = "Î"
            Case "["
                Convert_To_Decrypt = "Ï"
            Case "\"
                Convert_To_Decrypt = "Ð"
            Case "]"
                Convert_To_Decrypt = "Ñ"
            Case "^"
                Convert_To_Decrypt = "Ò"
            Case "_"
                Convert_To_Decrypt = "Ó"
            Case "`"
                Convert_To_Decrypt = "Ô"
            Case "{"
                Convert_To_Decrypt = "Õ"
            Case "|"
                Convert_To_Decrypt = "Ö"
            Case "}"
                Convert_To_Decrypt = "×"
            Case "~"
                Convert_To_Decrypt = "Ø"
        End Select
    End Function
    ''' <summary>
    ''' Inverse table, used when EncryptFlag is False, that maps each cipher character back to its
    ''' plain character. Its cases mirror Convert_To_Decrypt one for one, and with no Case Else any
    ''' other character returns Nothing and is dropped by Encrypt.
    ''' </summary>
    Public Function Convert_To_Encrypt(ByVal F_Letter As String) As String
        Select Case F_Letter
            ' The only case that yields two characters: the "Û" standing for a carriage return
            ' comes back as vbCrLf, so decoded text can be longer than its cipher text.
            Case "Û"
                Convert_To_Encrypt = vbCrLf
            Case "Ù"
                Convert_To_Encrypt = " "
            ' The parentheses around the key only group it; the case still compares the input with
            ' the single character Chr(1).
            Case (Chr(1))
                Convert_To_Encrypt = "A"
            Case (Chr(2))
                Convert_To_Encrypt = "B"
            Case (Chr(3))
                Convert_To_Encrypt = "C"
            Case (Chr(4))
                Convert_To_Encrypt = "D"
            Case (Chr(5))
                Convert_To_Encrypt = "E"
            Case (Chr(6))
                Convert_To_Encrypt = "F"
            Case (Chr(7))
                Convert_To_Encrypt = "G"
            Case (Chr(8))
                Convert_To_Encrypt = "H"
            Case (Chr(9))
                Convert_To_Encrypt = "I"
            ' A line feed in cipher text matches this key and decodes to "J"; line breaks are
            ' restored only through "Û".
            Case (Chr(10))
                Convert_To_Encrypt = "J"
            Case (Chr(11))
                Convert_To_Encrypt = "K"
            Case (Chr(12))
                Convert_To_Encrypt = "L"
            Case "Ú"
                Convert_To_Encrypt = "M"
            Case (Chr(14))
                Convert_To_Encrypt = "N"
            Case (Chr(15))
                Convert_To_Encrypt = "O"
            Case (Chr(16))
                Convert_To_Encrypt = "P"
            Case (Chr(17))
                Convert_To_Encrypt = "Q"
            Case (Chr(18))
                Convert_To_Encrypt = "R"
            Case (Chr(19))
                Convert_To_Encrypt = "S"
            Case (Chr(20))
                Convert_To_Encrypt = "T"
            Case (Chr(21))
                Convert_To_Encrypt = "U"
            Case (Chr(22))
                Convert_To_Encrypt = "V"
            Case (Chr(23))
                Convert_To_Encrypt = "W"
            Case (Chr(24))
                Convert_To_Encrypt = "X"
            Case (Chr(25))
                Convert_To_Encrypt = "Y"
            Case (Chr(26))
                Convert_To_Encrypt = "Z"
            Case (Chr(27))
                Convert_To_Encrypt = "a"
            Case (Chr(28))
                Convert_To_Encrypt = "b"
            Case (Chr(29))
                Convert_To_Encrypt = "c"
            Case (Chr(30))
                Convert_To_Encrypt = "d"

            Case (Chr(31))
                Convert_To_Encrypt = "e"
            ' After Chr(31) the keys jump to 127 and then to scattered ChrW values, and each must
            ' match its forward case exactly for f to l to round-trip.
            Case (Chr(127))
                Convert_To_Encrypt = "f"
            Case (ChrW(129))
                Convert_To_Encrypt = "g"
            Case (ChrW(141))
                Convert_To_Encrypt = "h"
            Case (ChrW(143))
                Convert_To_Encrypt = "i"
            Case (ChrW(144))
                Convert_To_Encrypt = "j"
            Case (ChrW(157))
                Convert_To_Encrypt = "k"
            Case (ChrW(160))
                Convert_To_Encrypt = "l"
            Case "¡"
                Convert_To_Encrypt = "m"
            Case "¢"
                Convert_To_Encrypt = "n"
            Case "£"
                Convert_To_Encrypt = "o"
            Case "¤"
                Convert_To_Encrypt = "p"
            Case "¥"
                Convert_To_Encrypt = "q"
            Case "¦"
                Convert_To_Encrypt = "r"
            Case "§"
                Convert_To_Encrypt = "s"
            Case "¨"
                Convert_To_Encrypt = "t"
            Case "©"
                Convert_To_Encrypt = "u"
            Case "ª"
                Convert_To_Encrypt = "v"
            Case "«"
                Convert_To_Encrypt = "w"
            Case "¬"
                Convert_To_Encrypt = "x"
            ' Unlike its literal neighbours, the key for y is built with ChrW(173), the same way
            ' the forward table writes it.
            Case (ChrW(173))
                Convert_To_Encrypt = "y"
            Case "®"
                Convert_To_Encrypt = "z"
            Case "¯"
                Convert_To_Encrypt = "0"
            Case "°"
                Convert_To_Encrypt = "1"
            Case "±"
                Convert_To_Encrypt = "2"
            Case "²"
                Convert_To_Encrypt = "3"
            Case "³"
                Convert_To_Encrypt = "4"
            Case "´"
                Convert_To_Encrypt = "5"
            Case "µ"
                Convert_To_Encrypt = "6"
            Case "¶"
                Convert_To_Encrypt = "7"
            Case "·"
                Convert_To_Encrypt = "8"
            Case "¸"
                Convert_To_Encrypt = "9"
            Case "¹"
                Convert_To_Encrypt = "!"
            Case "º"
                Convert_To_Encrypt = """"
            Case "»"
                Convert_To_Encrypt = "#"
            Case "¼"
                Convert_To_Encrypt = "$"
            Case "½"
                Convert_To_Encrypt = "%"
            Case "¾"
                Convert_To_Encrypt = "&"
            Case "¿"
                Convert_To_Encrypt = "'"

            Case "À"
                Convert_To_Encrypt = "("
            Case "Á"
                Convert_To_Encrypt = ")"
            Case "Â"
                Convert_To_Encrypt = "*"
            Case "Ã"
                Convert_To_Encrypt = "+"
            Case "Ä"
                Convert_To_Encrypt = ","
            Case "Å"
                Convert_To_Encrypt = "-"
            Case "Æ"
                Convert_To_Encrypt = "."
            Case "Ç"
                Convert_To_Encrypt = "/"

            Case "È"
                Convert_To_Encrypt = ":"
            Case "É"
                Convert_To_Encrypt = ";"
            Case "Ê"
                Convert_To_Encrypt = "<"
            Case "Ë"
                Convert_To_Encrypt = "="
            Case "Ì"
                Convert_To_Encrypt = ">"
            Case "Í"
                Convert_To_Encrypt = "?"

            Case "Î"
                Convert_To_Encrypt = "@"
            Case "Ï"
                Convert_To_Encrypt = "["
            Case "Ð"
                Convert_To_Encrypt = "\"
            Case "Ñ"
                Convert_To_Encrypt = "]"
            Case "Ò"
                Convert_To_Encrypt = "^"
            Case "Ó"
                Convert_To_Encrypt = "_"
            Case "Ô"
                Convert_To_Encrypt = "`"

            Case "Õ"
                Convert_To_Encrypt = "{"
            Case "Ö"
                Convert_To_Encrypt = "|"
            Case "×"
                Convert_To_Encrypt = "}"
            ' Last key. Adding a character means adding a case here and its mirror in
            ' Convert_To_Decrypt, using a cipher character that no other case already produces.
            Case "Ø"
                Convert_To_Encrypt = "~"
        End Select
    End Function

End Module
