''' <summary>
''' Replaces each character of a string through one of two fixed one-to-one substitution tables, or
''' maps substituted text back. Enc_Dec_String is the entry point: it stores its flag in the shared
''' EncryptFlag, calls Encrypt, and returns Dev_String, which Encrypt rebuilds on every call. With
''' the flag True, characters go through Convert_To_Decrypt, which turns printable ASCII and
''' carriage return into single substitute characters. With it False, they go through
''' Convert_To_Encrypt, the reverse table. Both the flag and the result pass through module fields,
''' not parameters, so Encrypt depends on the flag set before it, and a caller must read Dev_String
''' before the next call overwrites it.
''' </summary>
Module Mod_Encrypt '×Ö·û´®¼Ó½âÃÜģ¿é
    ''' <summary>
    ''' Loop counter for Encrypt, kept at module level rather than as a local, so it is shared by
    ''' every call. The For statement resets it to 1 at the start of each run.
    ''' </summary>
    Private i As Integer
    ''' <summary>
    ''' Output buffer. Encrypt clears it and appends one mapped result per input character, and
    ''' Enc_Dec_String returns it. It keeps the last result until the next call to Encrypt clears
    ''' it.
    ''' </summary>
    Public Dev_String As String
    ''' <summary>
    ''' Chooses the table Encrypt uses: True sends characters through Convert_To_Decrypt, False
    ''' through Convert_To_Encrypt. It stays set after a call, so a later direct call to Encrypt
    ''' reuses whatever value was stored last.
    ''' </summary>
    Public EncryptFlag As Boolean

    '********************************************************
    '¹¦ÄÜ£º×Ö·û´®¼Ó´ÖºÍ½â¶ÁÖ÷º¯Êý .
    '********************************************************
    Public Function Enc_Dec_String(ByVal strMessage As String, Optional ByVal blnEncrypt As Boolean = False) As String
        ' The flag is copied into the shared field because Encrypt reads the field rather than
        ' taking a parameter. Omitting the argument gives False, which selects the table that maps
        ' substitutes back to plain text. Example: Enc_Dec_String("Ab", True) gives Chr(1) &
        ' Chr(28), and passing that result back with the default False gives "Ab" again.
        If blnEncrypt = True Then
            EncryptFlag = True
        Else
            ' Set explicitly on this path too, so a True left over from an earlier call does not
            ' carry into this one.
            EncryptFlag = False
        End If
        'µ÷Óü°ú´ÖÖ÷º¯ÊýÖ÷º¯Êý
        Call Encrypt(strMessage)
        '·µ»ØÖµ
        Enc_Dec_String = Dev_String
    End Function
    '********************************************************
    '¹¦ÄÜ£º´ÖºÍ½â¶Á·½Ð­ÂëÖ÷º¯Êýµ÷ÓÃ×Óº¯Êýʵ¯
    '´«ÈëÖµ£ºNULL
    '·µ»ØÖµ£ºNULL
    '********************************************************
    Public Sub Encrypt(ByVal F_String As String)
        ' Builds Dev_String by visiting the characters left to right and appending each one's
        ' mapping, so the output keeps input order. A character the chosen table does not know
        ' maps to "" and disappears, so the output can be shorter than the input. In the reverse
        ' direction, ChrW(219) expands to two characters.
        Dim I_String As String
        Dim F_L As Integer
        Dim FLen As Integer
        ' Clearing first makes each call start fresh instead of appending to the previous result.
        Dev_String = ""
        F_L = 1
        ' Len returns 0 for an empty string or Nothing, so the loop body never runs and the result
        ' stays empty.
        FLen = Len(F_String)
        ' Mid is 1-based, so positions run from 1 to FLen inclusive. The loop uses the
        ' module-level counter i.
        For i = F_L To FLen
            I_String = Mid(F_String, i, 1)
            ' Despite the function names, True selects the table that turns plain text into
            ' substitutes, and False selects the table that turns substitutes back.
            If EncryptFlag = True Then
                Dev_String = Dev_String & Convert_To_Decrypt(I_String)
            Else
                Dev_String = Dev_String & Convert_To_Encrypt(I_String)
            End If
        Next

    End Sub
    '********************************************************
    '¹¦ÄÜ£º´ÖеÄÿ¸ö×Ö·ûת»»
    '´«ÈëÖµ£ºF_Letter×Ö·û
    '·µ»ØÖµ£ºStr ·µ»Ø´ÖÖ®ºó
    '********************************************************
    Public Function Convert_To_Decrypt(ByVal F_Letter As String) As String
        ' Maps one plain character to its substitute by exact match. Upper-case letters go to
        ' codes 1 to 26 (except M), a to e to 27 to 31, f to 127, and the remaining lower-case
        ' letters, digits and punctuation to consecutive characters from ChrW(129) up to
        ' ChrW(216). Space and carriage return take 217 and 219. Every substitute is distinct,
        ' which is what lets Convert_To_Encrypt invert the mapping one to one.
        Dim OL_Letter As String
        OL_Letter = F_Letter
        ' The argument is expected to be one character, as Encrypt passes. A longer string matches
        ' no case and yields "".
        Select Case OL_Letter
            ' Only carriage return is encoded. A line feed falls to Case Else and is dropped, and
            ' the reverse table turns ChrW(219) into vbCrLf. So a CRLF pair comes back as CRLF,
            ' and a lone CR also comes back as CRLF.
            Case vbCr                 '13
                Convert_To_Decrypt = ChrW(219) 'CHR(&O333)
            Case " "                 '32
                Convert_To_Decrypt = ChrW(217) 'CHR(&O331)
            Case "A"                 '65
                Convert_To_Decrypt = Chr(1) 'CHR(&O001)
            Case "B"                 '66
                Convert_To_Decrypt = Chr(2) 'CHR(&O002)
            Case "C"                 '67
                Convert_To_Decrypt = Chr(3) 'CHR(&O003)
            Case "D"                 '68
                Convert_To_Decrypt = Chr(4) 'CHR(&O004)
            Case "E"                 '69
                Convert_To_Decrypt = Chr(5) 'CHR(&O005)
            Case "F"                 '70
                Convert_To_Decrypt = Chr(6) 'CHR(&O006)
            Case "G"                 '71
                Convert_To_Decrypt = Chr(7) 'CHR(&O007)
            Case "H"                 '72
                Convert_To_Decrypt = Chr(8) 'CHR(&O010)
            Case "I"                 '73
                Convert_To_Decrypt = Chr(9) 'CHR(&O011)
            Case "J"                 '74
                Convert_To_Decrypt = Chr(10) 'CHR(&O012)
            Case "K"                 '75
                Convert_To_Decrypt = Chr(11) 'CHR(&O013)
            Case "L"                 '76
                Convert_To_Decrypt = Chr(12) 'CHR(&O014)
            ' M breaks the 1 to 26 run by using ChrW(218) instead of code 13, which is vbCr.
            ' Convert_To_Encrypt has no case for Chr(13), so a 13 in encoded text is dropped
            ' rather than read as M.
            Case "M"                 '77
                Convert_To_Decrypt = ChrW(218) 'CHR(&O332)
            Case "N"                 '78
                Convert_To_Decrypt = Chr(14) 'CHR(&O016)
            Case "O"                 '79
                Convert_To_Decrypt = Chr(15) 'CHR(&O017)
            Case "P"                 '80
                Convert_To_Decrypt = Chr(16) 'CHR(&O020)
            Case "Q"                 '81
                Convert_To_Decrypt = Chr(17) 'CHR(&O021)
            Case "R"                 '82
                Convert_To_Decrypt = Chr(18) 'CHR(&O022)
            Case "S"                 '83
                Convert_To_Decrypt = Chr(19) 'CHR(&O023)
            Case "T"                 '84
                Convert_To_Decrypt = Chr(20) 'CHR(&O024)
            Case "U"                 '85
                Convert_To_Decrypt = Chr(21) 'CHR(&O025)
            Case "V"                 '86
                Convert_To_Decrypt = Chr(22) 'CHR(&O026)
            Case "W"                 '87
                Convert_To_Decrypt = Chr(23) 'CHR(&O027)
            Case "X"                 '88
                Convert_To_Decrypt = Chr(24) 'CHR(&O030)
            Case "Y"                 '89
                Convert_To_Decrypt = Chr(25) 'CHR(&O031)
            Case "Z"                 '90
                Convert_To_Decrypt = Chr(26) 'CHR(&O032)
            Case "a"                 '97
                Convert_To_Decrypt = Chr(27) 'CHR(&O033)
            Case "b"                 '98
                Convert_To_Decrypt = Chr(28) 'CHR(&O034)
            Case "c"                 '99
                Convert_To_Decrypt = Chr(29) 'CHR(&O035)
            Case "d"                 '100
                Convert_To_Decrypt = Chr(30) 'CHR(&O036)
            Case "e"                 '101
                Convert_To_Decrypt = Chr(31) 'CHR(&O037)
            Case "f"                 '102
                ' The codes 32 to 126 are skipped because they are the plain characters this table
                ' accepts as input. Reusing one as a substitute would give the reverse table two
                ' meanings for it.
                Convert_To_Decrypt = Chr(127) 'CHR(&O177)
            Case "g"                 '103
                ' From here on, substitutes come from ChrW, which gives fixed Unicode code points.
                ' Chr, by contrast, returns a character for codes above 127 that depends on the
                ' system code page. The reverse table uses the same ChrW values, so the two sides
                ' compare equal.
                Convert_To_Decrypt = ChrW(129) 'CHR(&O201)
            Case "h"                 '104
                Convert_To_Decrypt = ChrW(141) 'CHR(&O215)
            Case "i"                 '105
                Convert_To_Decrypt = ChrW(143) 'CHR(&O217)
            Case "j"                 '106
                Convert_To_Decrypt = ChrW(144) 'CHR(&O220)
            Case "k"                 '107
                Convert_To_Decrypt = ChrW(157) 'CHR(&O235)
            Case "l"                 '108
                Convert_To_Decrypt = ChrW(160) 'CHR(&O240)
            Case "m"                 '109
                Convert_To_Decrypt = ChrW(161) 'CHR(&O241)
            Case "n"                 '110
                Convert_To_Decrypt = ChrW(162) 'CHR(&O242)
            Case "o"                 '111
                Convert_To_Decrypt = ChrW(163) 'CHR(&O243)
            Case "p"                 '112
                Convert_To_Decrypt = ChrW(164) 'CHR(&O244)
            Case "q"                 '113
                Convert_To_Decrypt = ChrW(165) 'CHR(&O245)
            Case "r"                 '114
                Convert_To_Decrypt = ChrW(166) 'CHR(&O246)
            Case "s"                 '115
                Convert_To_Decrypt = ChrW(167) 'CHR(&O247)
            Case "t"                 '116
                Convert_To_Decrypt = ChrW(168) 'CHR(&O250)
            Case "u"                 '117
                Convert_To_Decrypt = ChrW(169) 'CHR(&O251)
            Case "v"                 '118
                Convert_To_Decrypt = ChrW(170) 'CHR(&O252)
            Case "w"                 '119
                Convert_To_Decrypt = ChrW(171) 'CHR(&O253)
            Case "x"                 '120
                Convert_To_Decrypt = ChrW(172) 'CHR(&O254)
            Case "y"                 '121
                Convert_To_Decrypt = ChrW(173) 'CHR(&O255)
            Case "z"                 '122
                Convert_To_Decrypt = ChrW(174) 'CHR(&O256)

            Case "0"                 '48
                ' Digits map to consecutive codes, so a digit d becomes ChrW(175 + d). For
                ' example, 7 gives ChrW(182).
                Convert_To_Decrypt = ChrW(175) 'CHR(&O257)
            Case "1"                 '49
                Convert_To_Decrypt = ChrW(176) 'CHR(&O260)
            Case "2"                 '50
                Convert_To_Decrypt = ChrW(177) 'CHR(&O261)
            Case "3"                 '51
                Convert_To_Decrypt = ChrW(178) 'CHR(&O262)
            Case "4"                 '52
                Convert_To_Decrypt = ChrW(179) 'CHR(&O263)
            Case "5"                 '53
                Convert_To_Decrypt = ChrW(180) 'CHR(&O264)
            Case "6"                 '54
                Convert_To_Decrypt = ChrW(181) 'CHR(&O265)
            Case "7"                 '55
                Convert_To_Decrypt = ChrW(182) 'CHR(&O266)
            Case "8"                 '56
                Convert_To_Decrypt = ChrW(183) 'CHR(&O267)
            Case "9"                 '57
                Convert_To_Decrypt = ChrW(184) 'CHR(&O270)
            Case "!"                 '33
                ' Punctuation from ! to @ continues the run at 185, in ASCII order, except that
                ' the digits were placed before it.
                Convert_To_Decrypt = ChrW(185) 'CHR(&O271)
            Case Chr(34)             '34 / Chr(&O042)
                Convert_To_Decrypt = ChrW(186) 'CHR(&O272)
            Case "#"                 '35
                Convert_To_Decrypt = ChrW(187) 'CHR(&O273)
            Case "$"                 '36
                Convert_To_Decrypt = ChrW(188) 'CHR(&O274)
            Case "%"                 '37
                Convert_To_Decrypt = ChrW(189) 'CHR(&O275)
            Case "&"                 '38
                Convert_To_Decrypt = ChrW(190) 'CHR(&O276)
            Case "'"                 '39
                Convert_To_Decrypt = ChrW(191) 'CHR(&O277)
            Case "("                 '40
                Convert_To_Decrypt = ChrW(192) 'CHR(&O300)
            Case ")"                 '41
                Convert_To_Decrypt = ChrW(193) 'CHR(&O301)
            Case "*"                 '42
                Convert_To_Decrypt = ChrW(194) 'CHR(&O302)
            Case "+"                 '43
                Convert_To_Decrypt = ChrW(195) 'CHR(&O303)
            Case ","                 '44
                Convert_To_Decrypt = ChrW(196) 'CHR(&O304)
            Case "-"                 '45
                Convert_To_Decrypt = ChrW(197) 'CHR(&O305)
            Case "."                 '46
                Convert_To_Decrypt = ChrW(198) 'CHR(&O306)
            Case "/"                 '47
                Convert_To_Decrypt = ChrW(199) 'CHR(&O307)
            Case ":"                 '58
                Convert_To_Decrypt = ChrW(200) 'CHR(&O310)
            Case ";"                 '59
                Convert_To_Decrypt = ChrW(201) 'CHR(&O311)
            Case "<"                 '60
                Convert_To_Decrypt = ChrW(202) 'CHR(&O312)
            Case "="                 '61
                Convert_To_Decrypt = ChrW(203) 'CHR(&O313)
            Case ">"                 '62
                Convert_To_Decrypt = ChrW(204) 'CHR(&O314)
            Case "?"                 '63
                Convert_To_Decrypt = ChrW(205) 'CHR(&O315)
            Case "@"                 '64
                Convert_To_Decrypt = ChrW(206) 'CHR(&O316)

            Case "["                 '91
                ' The bracket-to-backquote group and the brace-to-tilde group fill 207 to 216,
                ' ending just below the space substitute at 217.
                Convert_To_Decrypt = ChrW(207) 'CHR(&O317)
            Case "\"                 '92
                Convert_To_Decrypt = ChrW(208) 'CHR(&O320)
            Case "]"                 '93
                Convert_To_Decrypt = ChrW(209) 'CHR(&O321)
            Case "^"                 '94
                Convert_To_Decrypt = ChrW(210) 'CHR(&O322)
            Case "_"                 '95
                Convert_To_Decrypt = ChrW(211) 'CHR(&O323)
            Case "`"                 '96
                Convert_To_Decrypt = ChrW(212) 'CHR(&O324)
            Case "{"                 '123
                Convert_To_Decrypt = ChrW(213) 'CHR(&O325)
            Case "|"                 '124
                Convert_To_Decrypt = ChrW(214) 'CHR(&O326)
            Case "}"                 '125
                Convert_To_Decrypt = ChrW(215) 'CHR(&O327)
            Case "~"                 '126
                Convert_To_Decrypt = ChrW(216) 'CHR(&O330)
            Case Else
                ' Anything else yields "" and is silently removed. That includes tab, line feed,
                ' characters above 126, and the substitutes themselves, so running this table over
                ' already substituted text loses it.
                Convert_To_Decrypt = ""
        End Select
    End Function
    '********************************************************
    '¹¦ÄÜ£º½â¶ÁÖеÄÿ¸ö×Ö·ûת»»
    '´«ÈëÖµ£ºF_Letter×Ö·û
    '·µ»ØÖµ£ºStr ·µ»Ø½â¶ÁÖ®ºó
    '********************************************************
    Public Function Convert_To_Encrypt(ByVal F_Letter As String) As String
        ' Inverse of Convert_To_Decrypt: each case undoes one entry there. For every character
        ' that table accepts other than carriage return, Convert_To_Encrypt(Convert_To_Decrypt(c))
        ' = c. Adding or changing a character means editing both tables together and keeping every
        ' substitute unique.
        Dim OL_Letter As String
        OL_Letter = F_Letter
        Select Case OL_Letter
            ' ChrW(219) returns two characters, vbCrLf, the one case where the output is longer
            ' than the input.
            Case ChrW(219)            '333
                Convert_To_Encrypt = vbCrLf
            Case ChrW(217)            '331
                Convert_To_Encrypt = " "
            ' Chr(1) to Chr(12) here, and Chr(14) to Chr(31) and Chr(127) below, are ASCII control
            ' codes, so Chr and ChrW give the same character for them.
            Case Chr(1)
                Convert_To_Encrypt = "A"
            Case Chr(2)
                Convert_To_Encrypt = "B"
            Case Chr(3)
                Convert_To_Encrypt = "C"
            Case Chr(4)
                Convert_To_Encrypt = "D"
            Case Chr(5)
                Convert_To_Encrypt = "E"
            Case Chr(6)
                Convert_To_Encrypt = "F"
            Case Chr(7)
                Convert_To_Encrypt = "G"
            Case Chr(8)
                Convert_To_Encrypt = "H"
            Case Chr(9)
                Convert_To_Encrypt = "I"
            Case Chr(10)
                Convert_To_Encrypt = "J"
            Case Chr(11)
                Convert_To_Encrypt = "K"
            Case Chr(12)
                Convert_To_Encrypt = "L"
            ' M's substitute is 218 because code 13 has no case in this table. A Chr(13) in the
            ' input falls to Case Else.
            Case ChrW(218)            '332
                Convert_To_Encrypt = "M"
            Case Chr(14)
                Convert_To_Encrypt = "N"
            Case Chr(15)
                Convert_To_Encrypt = "O"
            Case Chr(16)
                Convert_To_Encrypt = "P"
            Case Chr(17)
                Convert_To_Encrypt = "Q"
            Case Chr(18)
                Convert_To_Encrypt = "R"
            Case Chr(19)
                Convert_To_Encrypt = "S"
            Case Chr(20)
                Convert_To_Encrypt = "T"
            Case Chr(21)
                Convert_To_Encrypt = "U"
            Case Chr(22)
                Convert_To_Encrypt = "V"
            Case Chr(23)
                Convert_To_Encrypt = "W"
            Case Chr(24)
                Convert_To_Encrypt = "X"
            Case Chr(25)
                Convert_To_Encrypt = "Y"
            Case Chr(26)
                Convert_To_Encrypt = "Z"
            Case Chr(27)
                Convert_To_Encrypt = "a"
            Case Chr(28)
                Convert_To_Encrypt = "b"
            Case Chr(29)
                Convert_To_Encrypt = "c"
            Case Chr(30)
                Convert_To_Encrypt = "d"
            Case Chr(31)
                Convert_To_Encrypt = "e"
            Case Chr(127)
                Convert_To_Encrypt = "f"
            ' Values from 129 use ChrW so that they match the forward table exactly regardless of
            ' the system code page.
            Case ChrW(129)
                Convert_To_Encrypt = "g"
            Case ChrW(141)
                Convert_To_Encrypt = "h"
            Case ChrW(143)
                Convert_To_Encrypt = "i"
            Case ChrW(144)
                Convert_To_Encrypt = "j"
            Case ChrW(157)
                Convert_To_Encrypt = "k"
            Case ChrW(160)
                Convert_To_Encrypt = "l"
            Case ChrW(161)
                Convert_To_Encrypt = "m"
            Case ChrW(162)
                Convert_To_Encrypt = "n"
            Case ChrW(163)
                Convert_To_Encrypt = "o"
            Case ChrW(164)
                Convert_To_Encrypt = "p"
            Case ChrW(165)
                Convert_To_Encrypt = "q"
            Case ChrW(166)
                Convert_To_Encrypt = "r"
            Case ChrW(167)
                Convert_To_Encrypt = "s"
            Case ChrW(168)
                Convert_To_Encrypt = "t"
            Case ChrW(169)
                Convert_To_Encrypt = "u"
            Case ChrW(170)
                Convert_To_Encrypt = "v"
            Case ChrW(171)
                Convert_To_Encrypt = "w"
            Case ChrW(172)
                Convert_To_Encrypt = "x"
            Case ChrW(173)
                Convert_To_Encrypt = "y"
            Case ChrW(174)
                Convert_To_Encrypt = "z"
            ' The digit codes 175 to 184 map back in order, so ChrW(175 + d) returns digit d.
            Case ChrW(175)       '257
                Convert_To_Encrypt = "0"
            Case ChrW(176)
                Convert_To_Encrypt = "1"
            Case ChrW(177)
                Convert_To_Encrypt = "2"
            Case ChrW(178)
                Convert_To_Encrypt = "3"
            Case ChrW(179)
                Convert_To_Encrypt = "4"
            Case ChrW(180)
                Convert_To_Encrypt = "5"
            Case ChrW(181)
                Convert_To_Encrypt = "6"
            Case ChrW(182)
                Convert_To_Encrypt = "7"
            Case ChrW(183)
                Convert_To_Encrypt = "8"
            Case ChrW(184)
                Convert_To_Encrypt = "9"
            ' The punctuation codes 185 to 216 map back in the same order in which
            ' Convert_To_Decrypt assigned them.
            Case ChrW(185)            '271
                Convert_To_Encrypt = "!"
            Case ChrW(186)            '272
                ' Returns the double quote character.
                Convert_To_Encrypt = Chr(34)
            Case ChrW(187)            '273
                Convert_To_Encrypt = "#"
            Case ChrW(188)            '274
                Convert_To_Encrypt = "$"
            Case ChrW(189)            '275
                Convert_To_Encrypt = "%"
            Case ChrW(190)            '276
                Convert_To_Encrypt = "&"
            Case ChrW(191)            '277
                Convert_To_Encrypt = "'"
            Case ChrW(192)            '300
                Convert_To_Encrypt = "("
            Case ChrW(193)            '301
                Convert_To_Encrypt = ")"
            Case ChrW(194)            '302
                Convert_To_Encrypt = "*"
            Case ChrW(195)            '303
                Convert_To_Encrypt = "+"
            Case ChrW(196)            '304
                Convert_To_Encrypt = ","
            Case ChrW(197)            '305
                Convert_To_Encrypt = "-"
            Case ChrW(198)            '306
                Convert_To_Encrypt = "."
            Case ChrW(199)            '307
                Convert_To_Encrypt = "/"
            Case ChrW(200)            '310
                Convert_To_Encrypt = ":"
            Case ChrW(201)            '311
                Convert_To_Encrypt = ";"
            Case ChrW(202)            '312
                Convert_To_Encrypt = "<"
            Case ChrW(203)            '313
                Convert_To_Encrypt = "="
            Case ChrW(204)            '314
                Convert_To_Encrypt = ">"
            Case ChrW(205)            '315
                Convert_To_Encrypt = "?"
            Case ChrW(206)            '316
                Convert_To_Encrypt = "@"
            Case ChrW(207)            '317
                Convert_To_Encrypt = "["
            Case ChrW(208)            '320
                Convert_To_Encrypt = "\"
            Case ChrW(209)            '321
                Convert_To_Encrypt = "]"
            Case ChrW(210)            '322
                Convert_To_Encrypt = "^"
            Case ChrW(211)            '323
                Convert_To_Encrypt = "_"
            Case ChrW(212)            '324
                Convert_To_Encrypt = "`"
            Case ChrW(213)            '325
                Convert_To_Encrypt = "{"
            Case ChrW(214)            '326
                Convert_To_Encrypt = "|"
            Case ChrW(215)            '327
                Convert_To_Encrypt = "}"
            Case ChrW(216)            '330
                Convert_To_Encrypt = "~"
            ' Unknown characters are dropped. No printable ASCII character from 32 to 126 has a
            ' case here, so passing ordinary text that was never substituted returns an empty
            ' string.
            Case Else
                Convert_To_Encrypt = ""
        End Select
    End Function
End Module
