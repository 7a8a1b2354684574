Namespace Harmini

    ''' <summary>
    ''' Bhamini, the Tamil font encoding on ASCII codes. Written from the public code chart: the
    ''' vowels m M , &lt; c C v V I x X (ஔ is x with the au mark s), ஃ /, ஸ்ரீ =, the consonants
    ''' below, ் ;, ா h, ி p, ீ P, ு {, ூ _, the prefix signs n ெ, N ே and i ை, டி b, டீ B, and
    ''' the consonants with ு and ூ in the lists below; the comma is &gt;, since , is இ. ொ ோ ௌ
    ''' are written around the consonant as n ... h, N ... h and n ... s. There is no code for
    ''' க்ஷ: it is written as க், ஷ. Both directions use the same code lists. No pad space is
    ''' added.
    ''' </summary>
    Public Module TharminiConversion

        ' The consonants, and at the same index their Bhamini codes. An empty entry in the lists
        ' means the chart has no such code.
        Private Const Consonants As String = "கஙசஞடணதநபமயரலவழளறனஸஷஜஹ"
        Private Const Bare As String = "fqrQlzjegkauytoswd]\[`"
        Private ReadOnly WithI() As String = {"", "", "", "", "b", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        Private ReadOnly WithII() As String = {"", "", "", "", "B", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        Private ReadOnly WithU() As String = {"F", "", "R", "", "L", "Z", "J", "E", "G", "K", "A", "U", "Y", "T", "O", "S", "W", "D", "", "", "", ""}
        Private ReadOnly WithUU() As String = {"$", "", "#", "", "^", "Zh", "Jh", "Eh", "G+", "%", "A+", "&", "Yh", "T+", "*", "Sh", "Wh", "Dh", "", "", "", ""}

        Public Function UnicodetoTharmini(ByVal Source As String) As String
            Dim TharminiCode As String = ""
            Dim IntCode As Integer
            Dim Letter As Integer
            Dim i As Integer

            ' The body advances i past the marks it joins to a consonant, and Next adds one more.
            For i = 0 To Source.Length - 1
                IntCode = AscW(Source.Chars(i))
                Letter = Consonants.IndexOf(Source.Chars(i))
                ' ஸ்ரீ is one code: i + 3 and the loop step consume its four characters.
                If IntCode = 3000 AndAlso CodeAt(Source, i + 1) = 3021 AndAlso CodeAt(Source, i + 2) = 2992 AndAlso CodeAt(Source, i + 3) = 3008 Then
                    TharminiCode &= "=" : i += 3 : Continue For
                End If

                If Letter >= 0 Then
                    i += 1
                    Select Case CodeAt(Source, i)
                        Case 3021 : TharminiCode &= Bare.Chars(Letter) & ";"
                        Case 3006 : TharminiCode &= Bare.Chars(Letter) & "h"
                        Case 3007 : TharminiCode &= Joined(WithI(Letter), Letter, "p")
                        Case 3008 : TharminiCode &= Joined(WithII(Letter), Letter, "P")
                        Case 3009 : TharminiCode &= Joined(WithU(Letter), Letter, "{")
                        Case 3010 : TharminiCode &= Joined(WithUU(Letter), Letter, "_")
                        Case 3014 : TharminiCode &= "n" & Bare.Chars(Letter)
                        Case 3015 : TharminiCode &= "N" & Bare.Chars(Letter)
                        Case 3016 : TharminiCode &= "i" & Bare.Chars(Letter)
                        Case 3018 : TharminiCode &= "n" & Bare.Chars(Letter) & "h"
                        Case 3019 : TharminiCode &= "N" & Bare.Chars(Letter) & "h"
                        Case 3020 : TharminiCode &= "n" & Bare.Chars(Letter) & "s"
                        ' Bare consonant: the next character is not consumed and is converted on
                        ' its own.
                        Case Else : TharminiCode &= Bare.Chars(Letter) : i -= 1
                    End Select
                Else
                    Select Case IntCode
                        Case 2949 : TharminiCode &= "m"
                        Case 2950 : TharminiCode &= "M"
                        Case 2951 : TharminiCode &= ","
                        Case 2952 : TharminiCode &= "<"
                        Case 2953 : TharminiCode &= "c"
                        Case 2954 : TharminiCode &= "C"
                        Case 2958 : TharminiCode &= "v"
                        Case 2959 : TharminiCode &= "V"
                        Case 2960 : TharminiCode &= "I"
                        Case 2962 : TharminiCode &= "x"
                        Case 2963 : TharminiCode &= "X"
                        Case 2964 : TharminiCode &= "xs"
                        Case 2947 : TharminiCode &= "/"
                        ' Signs that follow no consonant of the chart, as the lone codes.
                        Case 3021 : TharminiCode &= ";"
                        Case 3006 : TharminiCode &= "h"
                        Case 3007 : TharminiCode &= "p"
                        Case 3008 : TharminiCode &= "P"
                        Case 3009 : TharminiCode &= "{"
                        Case 3010 : TharminiCode &= "_"
                        Case 44 : TharminiCode &= ">"
                        ' Everything else, including Latin text and digits, is copied through as
                        ' the same character.
                        Case Else : TharminiCode &= ChrW(IntCode)
                    End Select
                End If
            Next i

            Return TharminiCode
        End Function

        Public Function TharminitoUnicode(ByVal Source As String) As String
            Dim Destination As String = ""
            Dim c As String
            Dim Letter As Integer
            ' The prefix sign (n, N or i) waiting for its consonant. Nothing means none. Unicode
            ' puts the sign after the consonant, so it is written there.
            Dim Pending As String = Nothing
            Dim i As Integer

            ' The body adds 1 to i when it uses the following code as part of the same letter.
            For i = 0 To Source.Length - 1
                c = Source.Chars(i)
                Letter = Bare.IndexOf(c, StringComparison.Ordinal)
                If Letter >= 0 Then
                    Destination &= Consonants.Chars(Letter)
                    Select Case Pending
                        Case "n"
                            Select Case CharAt(Source, i + 1)
                                Case "h" : Destination &= "ொ" : i += 1
                                Case "s" : Destination &= "ௌ" : i += 1
                                Case Else : Destination &= "ெ"
                            End Select
                        Case "N"
                            If CharAt(Source, i + 1) = "h" Then
                                Destination &= "ோ" : i += 1
                            Else
                                Destination &= "ே"
                            End If
                        Case "i" : Destination &= "ை"
                    End Select
                    ' The sign applies to this one consonant only.
                    Pending = Nothing
                ElseIf Array.IndexOf(WithUU, c) >= 0 Then
                    Destination &= Consonants.Chars(Array.IndexOf(WithUU, c)) & "ூ"
                ElseIf Array.IndexOf(WithU, c) >= 0 Then
                    ' A ு code and the code after it may be the two-code ூ of the same letter.
                    Letter = Array.IndexOf(WithU, c)
                    If WithUU(Letter).Length = 2 AndAlso WithUU(Letter) = c & CharAt(Source, i + 1) Then
                        Destination &= Consonants.Chars(Letter) & "ூ" : i += 1
                    Else
                        Destination &= Consonants.Chars(Letter) & "ு"
                    End If
                ElseIf Array.IndexOf(WithI, c) >= 0 Then
                    Destination &= Consonants.Chars(Array.IndexOf(WithI, c)) & "ி"
                ElseIf Array.IndexOf(WithII, c) >= 0 Then
                    Destination &= Consonants.Chars(Array.IndexOf(WithII, c)) & "ீ"
                Else
                    Select Case c
                        Case "=" : Destination &= "ஸ்ரீ"
                        Case "m" : Destination &= "அ"
                        Case "M" : Destination &= "ஆ"
                        Case "," : Destination &= "இ"
                        Case "<" : Destination &= "ஈ"
                        Case "c" : Destination &= "உ"
                        Case "C" : Destination &= "ஊ"
                        Case "v" : Destination &= "எ"
                        Case "V" : Destination &= "ஏ"
                        Case "I" : Destination &= "ஐ"
                        ' x followed by the au mark s is ஔ.
                        Case "x"
                            If CharAt(Source, i + 1) = "s" Then
                                Destination &= "ஔ" : i += 1
                            Else
                                Destination &= "ஒ"
                            End If
                        Case "X" : Destination &= "ஓ"
                        Case "/" : Destination &= "ஃ"
                        Case ";" : Destination &= "்"
                        Case "h" : Destination &= "ா"
                        Case "p" : Destination &= "ி"
                        Case "P" : Destination &= "ீ"
                        Case "{" : Destination &= "ு"
                        Case "_" : Destination &= "ூ"
                        Case "n", "N", "i" : Pending = c
                        Case ">" : Destination &= ","
                        Case Else : Destination &= c
                    End Select
                End If
            Next i

            Return Destination
        End Function

        ' The letter's own code for a sign where the chart has one, else its bare code and the
        ' sign's lone code.
        Private Function Joined(ByVal Own As String, ByVal Letter As Integer, ByVal Lone As String) As String
            If Own <> "" Then Return Own
            Return Bare.Chars(Letter) & Lone
        End Function

        ' The character code at Index, or 0 past the end.
        Private Function CodeAt(ByVal Source As String, ByVal Index As Integer) As Integer
            If Index < Source.Length Then Return AscW(Source.Chars(Index))
            Return 0
        End Function

        ' The character at Index as a string, or an empty string past the end.
        Private Function CharAt(ByVal Source As String, ByVal Index As Integer) As String
            If Index < Source.Length Then Return Source.Chars(Index)
            Return ""
        End Function

    End Module

End Namespace
