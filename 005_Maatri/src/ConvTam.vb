Namespace Tam

    ''' <summary>
    ''' Unicode Tamil to Tamil98 (TAM), the inverse of frmMaatri.TamtoUnicode, written from its
    ''' table. A consonant and its vowel sign become the one code the table has for them, or the
    ''' bare consonant followed by the sign's own code. The prefix signs ெ ே ை are written before
    ''' the consonant, and ொ ோ ௌ are split around it as 170 ... 163, 171 ... 163 and 170 ... 247.
    ''' A letter or sign with no code in the table is copied unchanged, as TamtoUnicode copies it
    ''' back. No pad space is added.
    ''' </summary>
    Public Module TamConversion

        ' The consonants in the order of the code lists below. The index after the last one,
        ' Consonants.Length, is the cluster க்ஷ. A 0 means the table has no such code.
        Private Const Consonants As String = "கஙசஞடணதநபமயரலவழளறனஸஷஜஹ"
        Private ReadOnly Bare() As Integer = {232, 233, 234, 235, 236, 237, 238, 239, 240, 241, 242, 243, 244, 245, 246, 247, 248, 249, 250, 251, 252, 253, 254}
        Private ReadOnly Dead() As Integer = {8218, 402, 8222, 8230, 8224, 8225, 710, 8240, 352, 8249, 338, 732, 8482, 353, 8250, 339, 376, 161, 118, 119, 120, 121, 122}
        Private ReadOnly WithI() As Integer = {65, 66, 67, 68, 174, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86}
        Private ReadOnly WithII() As Integer = {87, 88, 89, 90, 175, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114}
        Private ReadOnly WithU() As Integer = {176, 177, 178, 179, 180, 181, 182, 184, 185, 186, 187, 188, 189, 190, 191, 192, 193, 194, 0, 0, 0, 0, 0}
        Private ReadOnly WithUU() As Integer = {195, 196, 197, 198, 199, 200, 201, 203, 204, 205, 206, 207, 214, 215, 216, 217, 218, 219, 0, 0, 0, 0, 0}

        Public Function UnicodetoTam(ByVal Source As String) As String
            Dim TamCode As String = ""
            Dim IntCode As Integer
            Dim Letter As Integer
            Dim i As Integer

            ' The body advances i past the marks it joins to a consonant, and Next adds one more.
            For i = 0 To Source.Length - 1
                IntCode = AscW(Source.Chars(i))
                Letter = Consonants.IndexOf(Source.Chars(i))
                ' ஸ்ரீ is one code: i + 3 and the loop step consume its four characters.
                If IntCode = 3000 AndAlso CodeAt(Source, i + 1) = 3021 AndAlso CodeAt(Source, i + 2) = 2992 AndAlso CodeAt(Source, i + 3) = 3008 Then
                    TamCode &= ChrW(255) : i += 3 : Continue For
                End If
                ' க்ஷ is one consonant: its virama and ஷ are consumed and its sign follows them.
                If IntCode = 2965 AndAlso CodeAt(Source, i + 1) = 3021 AndAlso CodeAt(Source, i + 2) = 2999 Then
                    Letter = Consonants.Length : i += 2
                End If

                If Letter >= 0 Then
                    i += 1
                    Select Case CodeAt(Source, i)
                        Case 3021 : TamCode &= ChrW(Dead(Letter))
                        Case 3006 : TamCode &= ChrW(Bare(Letter)) & ChrW(163)
                        Case 3007 : TamCode &= Joined(WithI(Letter), Letter, 164)
                        Case 3008 : TamCode &= Joined(WithII(Letter), Letter, 166)
                        Case 3009 : TamCode &= Joined(WithU(Letter), Letter, 167)
                        Case 3010 : TamCode &= Joined(WithUU(Letter), Letter, 168)
                        Case 3014 : TamCode &= ChrW(170) & ChrW(Bare(Letter))
                        Case 3015 : TamCode &= ChrW(171) & ChrW(Bare(Letter))
                        Case 3016 : TamCode &= ChrW(172) & ChrW(Bare(Letter))
                        Case 3018 : TamCode &= ChrW(170) & ChrW(Bare(Letter)) & ChrW(163)
                        Case 3019 : TamCode &= ChrW(171) & ChrW(Bare(Letter)) & ChrW(163)
                        Case 3020 : TamCode &= ChrW(170) & ChrW(Bare(Letter)) & ChrW(247)
                        ' Bare consonant: the next character is not consumed and is converted on
                        ' its own.
                        Case Else : TamCode &= ChrW(Bare(Letter)) : i -= 1
                    End Select
                Else
                    Select Case IntCode
                        Case 2949 : TamCode &= ChrW(220)
                        Case 2950 : TamCode &= ChrW(221)
                        Case 2951 : TamCode &= ChrW(222)
                        Case 2952 : TamCode &= ChrW(223)
                        Case 2953 : TamCode &= ChrW(224)
                        Case 2954 : TamCode &= ChrW(225)
                        Case 2958 : TamCode &= ChrW(226)
                        Case 2959 : TamCode &= ChrW(227)
                        Case 2960 : TamCode &= ChrW(228)
                        Case 2962 : TamCode &= ChrW(229)
                        Case 2963 : TamCode &= ChrW(230)
                        Case 2964 : TamCode &= ChrW(229) & ChrW(247)
                        Case 2947 : TamCode &= ChrW(231)
                        ' Signs that follow no consonant of the table, as the lone codes.
                        Case 3021 : TamCode &= ChrW(162)
                        Case 3007 : TamCode &= ChrW(164)
                        Case 3008 : TamCode &= ChrW(166)
                        Case 3009 : TamCode &= ChrW(167)
                        Case 3010 : TamCode &= ChrW(168)
                        Case 3059 : TamCode &= ChrW(115)
                        Case 3060 : TamCode &= ChrW(116)
                        Case 3061 : TamCode &= ChrW(117)
                        Case 3062 : TamCode &= ChrW(208)
                        Case 3063 : TamCode &= ChrW(209)
                        Case 3065 : TamCode &= ChrW(8211)
                        Case 3064 : TamCode &= ChrW(8212)
                        Case 3066 : TamCode &= ChrW(173)
                        ' Everything else, including Latin text, digits and ா with no consonant,
                        ' is copied through as the same character.
                        Case Else : TamCode &= ChrW(IntCode)
                    End Select
                End If
            Next i

            Return TamCode
        End Function

        ' The letter's own code for a sign where the table has one, else its bare code and the
        ' sign's lone code.
        Private Function Joined(ByVal Own As Integer, ByVal Letter As Integer, ByVal Lone As Integer) As String
            If Own <> 0 Then Return ChrW(Own)
            Return ChrW(Bare(Letter)) & ChrW(Lone)
        End Function

        ' The character code at Index, or 0 past the end.
        Private Function CodeAt(ByVal Source As String, ByVal Index As Integer) As Integer
            If Index < Source.Length Then Return AscW(Source.Chars(Index))
            Return 0
        End Function

    End Module

End Namespace
