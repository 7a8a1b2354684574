Namespace Tharmini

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

        ' The table of the conversion from Unicode, on the code lists above (Bare one code a
        ' character). Lone: the vowels and ஃ, the signs that follow no consonant of the chart, and
        ' the comma; everything else, including Latin text and digits, is copied through.
        Private ReadOnly Table As New FontTable With {
            .Consonants = Consonants, .Bare = Bare.Select(Function(Code) CStr(Code)).ToArray(),
            .WithI = WithI, .WithII = WithII, .WithU = WithU, .WithUU = WithUU,
            .SignVirama = ";", .SignAA = "h", .SignI = "p", .SignII = "P", .SignU = "{", .SignUU = "_",
            .PrefixE = "n", .PrefixEE = "N", .PrefixAI = "i", .AuMark = "s", .Shree = "=",
            .Lone = New Dictionary(Of Integer, String) From {
                {2949, "m"}, {2950, "M"}, {2951, ","}, {2952, "<"}, {2953, "c"}, {2954, "C"}, {2958, "v"},
                {2959, "V"}, {2960, "I"}, {2962, "x"}, {2963, "X"}, {2964, "xs"}, {2947, "/"},
                {3021, ";"}, {3006, "h"}, {3007, "p"}, {3008, "P"}, {3009, "{"}, {3010, "_"}, {44, ">"}}}

        Public Function UnicodetoTharmini(ByVal Source As String) As String
            Return Table.FromUnicode(Source)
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

        ' The character at Index as a string, or an empty string past the end.
        Private Function CharAt(ByVal Source As String, ByVal Index As Integer) As String
            If Index < Source.Length Then Return Source.Chars(Index)
            Return ""
        End Function

    End Module

End Namespace
