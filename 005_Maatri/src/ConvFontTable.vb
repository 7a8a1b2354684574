''' <summary>
''' One Tamil font encoding's table, and the conversion from Unicode Tamil with it that
''' UnicodetoTam, UnicodetoTSCII, UnicodetoShreeLipi, UnicodetoAnu, UnicodetoVanavil,
''' UnicodetoIndoword, UnicodetoTab and UnicodetoTharmini share. A consonant and its vowel sign
''' become the one code the table has for them, or the bare consonant followed by the sign's
''' code. The prefix signs ெ ே ை are written before the consonant, and ொ ோ ௌ are split around
''' it as PrefixE ... SignAA, PrefixEE ... SignAA and PrefixE ... AuMark. A letter or sign with no
''' code in the table is copied unchanged. No pad space is added.
''' </summary>
Friend Class FontTable

    ' The consonants in the order of the code lists below. Where the lists hold one entry more,
    ' that index, Consonants.Length, is the cluster க்ஷ.
    Public Consonants As String
    ' Each consonant's bare code, and its own codes with ், ா, ி, ீ, ு, ூ and ை. An empty entry
    ' (a 0 given to Codes) means the table has no such code; a list not given has none at all.
    Public Bare(), Dead(), WithAA(), WithI(), WithII(), WithU(), WithUU(), WithAI() As String
    ' The codes of ் ா ி ீ ு ூ written after the bare consonant where it has no code of its own.
    Public SignVirama, SignAA, SignI, SignII, SignU, SignUU As String
    ' The prefix codes of ெ ே ை, written before the consonant, and the au mark of ௌ.
    Public PrefixE, PrefixEE, PrefixAI, AuMark As String
    ' The one code of ஸ்ரீ.
    Public Shree As String
    ' The codes of the characters that follow no consonant: vowels, ஃ, lone signs and symbols.
    Public Lone As Dictionary(Of Integer, String)

    Public Function FromUnicode(ByVal Source As String) As String
        Dim FontCode As String = ""
        Dim IntCode As Integer
        Dim Letter As Integer
        Dim i As Integer

        ' The body advances i past the marks it joins to a consonant, and Next adds one more.
        For i = 0 To Source.Length - 1
            IntCode = AscW(Source.Chars(i))
            Letter = Consonants.IndexOf(Source.Chars(i))
            ' ஸ்ரீ is one code: i + 3 and the loop step consume its four characters.
            If IntCode = 3000 AndAlso CodeAt(Source, i + 1) = 3021 AndAlso CodeAt(Source, i + 2) = 2992 AndAlso CodeAt(Source, i + 3) = 3008 Then
                FontCode &= Shree : i += 3 : Continue For
            End If
            ' Where the table has க்ஷ it is one consonant: its virama and ஷ are consumed and its
            ' sign follows them.
            If IntCode = 2965 AndAlso Bare.Length > Consonants.Length AndAlso CodeAt(Source, i + 1) = 3021 AndAlso CodeAt(Source, i + 2) = 2999 Then
                Letter = Consonants.Length : i += 2
            End If

            If Letter >= 0 Then
                i += 1
                Select Case CodeAt(Source, i)
                    Case 3021 : FontCode &= OwnOr(Dead, Letter, Bare(Letter) & SignVirama)
                    Case 3006 : FontCode &= OwnOr(WithAA, Letter, Bare(Letter) & SignAA)
                    Case 3007 : FontCode &= OwnOr(WithI, Letter, Bare(Letter) & SignI)
                    Case 3008 : FontCode &= OwnOr(WithII, Letter, Bare(Letter) & SignII)
                    Case 3009 : FontCode &= OwnOr(WithU, Letter, Bare(Letter) & SignU)
                    Case 3010 : FontCode &= OwnOr(WithUU, Letter, Bare(Letter) & SignUU)
                    Case 3014 : FontCode &= PrefixE & Bare(Letter)
                    Case 3015 : FontCode &= PrefixEE & Bare(Letter)
                    Case 3016 : FontCode &= OwnOr(WithAI, Letter, PrefixAI & Bare(Letter))
                    Case 3018 : FontCode &= PrefixE & Bare(Letter) & SignAA
                    Case 3019 : FontCode &= PrefixEE & Bare(Letter) & SignAA
                    Case 3020 : FontCode &= PrefixE & Bare(Letter) & AuMark
                    ' Bare consonant: the next character is not consumed and is converted on
                    ' its own.
                    Case Else : FontCode &= Bare(Letter) : i -= 1
                End Select
            ElseIf Lone.ContainsKey(IntCode) Then
                FontCode &= Lone(IntCode)
            Else
                ' Everything else, including Latin text and digits, is copied through as the
                ' same character.
                FontCode &= ChrW(IntCode)
            End If
        Next i

        Return FontCode
    End Function

    ' The letter's own code in List where the table has one, else Otherwise.
    Private Function OwnOr(ByVal List() As String, ByVal Letter As Integer, ByVal Otherwise As String) As String
        If List IsNot Nothing AndAlso List(Letter) <> "" Then Return List(Letter)
        Return Otherwise
    End Function

    ' The character code at Index, or 0 past the end.
    Public Shared Function CodeAt(ByVal Source As String, ByVal Index As Integer) As Integer
        If Index < Source.Length Then Return AscW(Source.Chars(Index))
        Return 0
    End Function

    ' A code list given as character codes, 0 where the table has no code, as the table holds it.
    Public Shared Function Codes(ByVal ParamArray List() As Integer) As String()
        Return List.Select(Function(Code) If(Code = 0, "", ChrW(Code).ToString())).ToArray()
    End Function

End Class
