' Converts text written in two non-Unicode Tamil character layouts into Unicode Tamil, with one
' method per layout. Both methods read the input one UTF-16 code unit at a time and use a large
' Select Case to map each code to a Unicode letter, syllable or sign. Both pad the input with a
' space so that one-character lookahead stays in range. Vowel-sign markers that the source stores
' before a consonant are held back and written after it, and a following length mark is folded
' into a combined sign. Both methods drive the form's tsStatus label and tspProcess progress bar
' during the loop and return the converted string.
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

#Region "Convertions"
    ''' <summary>
    ''' Maps each source code to its Unicode text in one pass and appends to ConvertedString. Most
    ''' codes map directly. Three kinds need context: 'x' looks ahead for 's'; consonants in the
    ''' grouped case look ahead for 'h' or finish a held prefix; 'b', 'n' and 'i' emit nothing and
    ''' only set Pending. The status label reads "Converting..." while this runs and "Ready" when it
    ''' returns.
    ''' </summary>
    Private Function IndowordtoUnicode(ByVal Source As String) As String
        ' The padding space means the last real character is never at the final index. Any
        ' Substring(n + 1, 1) lookahead therefore stays inside the string. The space itself
        ' reaches Case Else and is copied to the result, so an empty input returns a single space.
        Source &= Space(1)
        tsStatus.Text = "Converting..."
        ' Repaints the form now, so "Converting..." and the progress bar are drawn before the loop
        ' occupies the UI thread.
        Refresh()
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        ' Starts as Nothing. VB's &= treats Nothing as an empty string, so the first append needs
        ' no special case.
        Dim ConvertedString As String = Nothing
        Dim SrcCharAsc As Integer
        Dim n As Int64
        ' The value 1 means no prefix vowel sign is waiting. Any other value is the code of the
        ' prefix marker seen most recently ('b', 'n' or 'i'), which the next grouped consonant
        ' resolves.
        Dim Pending As Integer = 1
        ' The body advances n by one more whenever a lookahead character is consumed. Next then
        ' steps past it, so a two-character sequence is read as one unit.
        For n = 0 To Source.Length - 1
            ' AscW gives the UTF-16 code of the single character, and every Case below compares
            ' against that number.
            SrcCharAsc = AscW(Source.Substring(n, 1))
            ' Select Case runs only the first Case that matches. The blocks are: independent
            ' vowels, consonants with pulli, consonants that can take a vowel sign, pre-joined i,
            ' ii, u and uu syllables, standalone signs, prefix markers, symbols, and a
            ' pass-through Else.
            Select Case SrcCharAsc
                ' Code 36 expands to the four-code-point sequence ஸ்ரீ.
                Case 36
                    ConvertedString &= "ஸ்ரீ"
                Case AscW("m")
                    ConvertedString &= "அ"
                Case AscW("M")
                    ConvertedString &= "ஆ"
                Case 239
                    ConvertedString &= "இ"
                Case AscW("<")
                    ConvertedString &= "ஈ"
                Case AscW("c")
                    ConvertedString &= "உ"
                Case AscW("C")
                    ConvertedString &= "ஊ"
                Case AscW("v")
                    ConvertedString &= "எ"
                Case AscW("V")
                    ConvertedString &= "ஏ"
                Case AscW("I")
                    ConvertedString &= "ஐ"
                ' 'x' followed by 's' becomes ஔ, and the 's' is consumed by n += 1. Without the
                ' 's' the result is ஒ. For example, "xs" gives ஔ, while "xa" gives ஒ followed by ய
                ' from the next step. An 's' on its own falls to the consonant group as ள.
                Case AscW("x")
                    If AscW(Source.Substring(n + 1, 1)) = AscW("s") Then
                        ConvertedString &= "ஔ"
                        n += 1
                    Else
                        ConvertedString &= "ஒ"
                    End If
                Case AscW("X")
                    ConvertedString &= "ஓ"
                Case AscW("~")
                    ConvertedString &= "ஃ"
                ' From here to க்ஷ், each code produces a consonant already joined with pulli (்),
                ' so no lookahead or pending state is involved.
                Case 161
                    ConvertedString &= "க்"
                Case 167
                    ConvertedString &= "ங்"
                Case 162
                    ConvertedString &= "ச்"
                Case 352
                    ConvertedString &= "ஞ்"
                Case AscW("£")
                    ConvertedString &= "ட்"
                Case AscW("©")
                    ConvertedString &= "ண்"
                Case AscW("¤")
                    ConvertedString &= "த்"
                Case AscW("ª")
                    ConvertedString &= "ந்"
                Case AscW("¥")
                    ConvertedString &= "ப்"
                Case AscW("«")
                    ConvertedString &= "ம்"
                Case AscW("Œ")
                    ConvertedString &= "ய்"
                Case AscW("®")
                    ConvertedString &= "ர்"
                Case AscW("š")
                    ConvertedString &= "ல்"
                Case 8250
                    ConvertedString &= "வ்"
                Case AscW("œ")
                    ConvertedString &= "ழ்"
                Case AscW("Ÿ")
                    ConvertedString &= "ள்"
                Case 8240
                    ConvertedString &= "ற்"
                Case AscW("‹")
                    ConvertedString &= "ன்"
                Case AscW("°"), AscW("Þ")
                    ConvertedString &= "ஸ்"
                Case AscW("Z")
                    ConvertedString &= "ஷ்"
                Case AscW("{")
                    ConvertedString &= "ஜ்"
                Case AscW("à")
                    ConvertedString &= "ஹ்"
                Case AscW("º")
                    ConvertedString &= "க்ஷ்"
                ' Every code listed here is a bare consonant that can carry a vowel sign. The
                ' inner Select writes the consonant first. The block below then appends the sign,
                ' because Unicode stores vowel signs after the consonant even when they are drawn
                ' to its left.
                Case AscW("#"), AscW("A"), AscW("B"), AscW("H"), AscW("P"), AscW("["), AscW("a"), AscW("d"), AscW("e"), AscW("f"), AscW("g"), AscW("j"), AscW("k"), AscW("l"), AscW("r"), AscW("s"), AscW("t"), AscW("u"), AscW("w"), AscW("y"), AscW("z"), AscW("õ"), 8225
                    Select Case SrcCharAsc
                        Case AscW("f")
                            ConvertedString &= "க"
                        Case 8225
                            ConvertedString &= "ங"
                        Case AscW("r")
                            ConvertedString &= "ச"
                        Case AscW("P")
                            ConvertedString &= "ஞ"
                        Case AscW("l")
                            ConvertedString &= "ட"
                        Case AscW("z")
                            ConvertedString &= "ண"
                        Case AscW("j")
                            ConvertedString &= "த"
                        Case AscW("e")
                            ConvertedString &= "ந"
                        Case AscW("g")
                            ConvertedString &= "ப"
                        Case AscW("k")
                            ConvertedString &= "ம"
                        Case AscW("a")
                            ConvertedString &= "ய"
                        Case AscW("u")
                            ConvertedString &= "ர"
                        Case AscW("y")
                            ConvertedString &= "ல"
                        Case AscW("t")
                            ConvertedString &= "வ"
                        Case AscW("H")
                            ConvertedString &= "ழ"
                        Case AscW("s")
                            ConvertedString &= "ள"
                        Case AscW("w")
                            ConvertedString &= "ற"
                        Case AscW("d")
                            ConvertedString &= "ன"
                        Case AscW("[")
                            ConvertedString &= "ஸ"
                        Case AscW("õ")
                            ConvertedString &= "ஷ"
                        Case AscW("#")
                            ConvertedString &= "ஜ"
                        Case AscW("A")
                            ConvertedString &= "ஹ"
                        Case AscW("B")
                            ConvertedString &= "க்ஷ"
                    End Select
                    ' With no prefix waiting, a following 'h' is the long-a mark and is consumed.
                    ' For example, "fh" gives க then ா, which is கா. Without it, the consonant
                    ' stands alone and the next character is handled normally.
                    If Pending = 1 Then
                        If AscW(Source.Substring(n + 1, 1)) = AscW("h") Then
                            ConvertedString &= "ா"
                            n += 1
                        End If
                    Else
                        ' The next character is read before any branch is chosen, so one lookahead
                        ' serves every prefix case. The padding keeps the read within the string.
                        Dim NextChar As Integer = AscW(Source.Substring(n + 1, 1))
                        Select Case Pending
                            ' Trace of 'b': "bfh" sets Pending to 98 at 'b', writes க at 'f', sees
                            ' 'h' and writes ொ, giving கொ with the 'h' consumed. "bfs" gives கௌ.
                            ' "bf" followed by anything else gives கெ and leaves that character
                            ' for the next step.
                            Case AscW("b")
                                If NextChar = AscW("h") Then
                                    ConvertedString &= "ொ"
                                    n += 1
                                ElseIf NextChar = AscW("s") Then
                                    ConvertedString &= "ௌ"
                                    n += 1
                                Else
                                    ConvertedString &= "ெ"
                                End If
                            ' With 'n' held, a following 'h' makes the combined sign ோ, for
                            ' example "nfh" gives கோ. Otherwise the plain sign ே is written.
                            Case AscW("n")
                                If NextChar = AscW("h") Then
                                    ConvertedString &= "ோ"
                                    n += 1
                                Else
                                    ConvertedString &= "ே"
                                End If
                            ' 'i' produces ை with no lookahead, so the next character is left
                            ' alone even if it is 'h'.
                            Case AscW("i")
                                ConvertedString &= "ை"
                        End Select
                        ' Clears the held prefix so it attaches to one consonant only. Without
                        ' this reset, every later consonant would take the same vowel sign.
                        Pending = 1
                    End If
                ' The codes from here to க்ஷி are whole consonant-plus-i syllables. The source
                ' stores them as single codes, so they need no reordering.
                Case 187
                    ConvertedString &= "கி"
                Case 192
                    ConvertedString &= "ஙி"
                Case 225
                    ConvertedString &= "சி"
                Case 193
                    ConvertedString &= "ஞி"
                Case AscW("o")
                    ConvertedString &= "டி"
                Case 194
                    ConvertedString &= "ணி"
                Case 226
                    ConvertedString &= "தி"
                Case 195
                    ConvertedString &= "நி"
                Case 227
                    ConvertedString &= "பி"
                Case 196
                    ConvertedString &= "மி"
                Case 198
                    ConvertedString &= "யி"
                Case 199
                    ConvertedString &= "ரி"
                Case 200
                    ConvertedString &= "லி"
                Case 201
                    ConvertedString &= "வி"
                Case 202
                    ConvertedString &= "ழி"
                Case 203
                    ConvertedString &= "ளி"
                Case 191
                    ConvertedString &= "றி"
                Case 197
                    ConvertedString &= "னி"
                Case 204
                    ConvertedString &= "ஸி"
                Case 206
                    ConvertedString &= "ஷி"
                Case 205
                    ConvertedString &= "ஜி"
                Case 207
                    ConvertedString &= "ஹி"
                Case AscW("ø")
                    ConvertedString &= "க்ஷி"

                ' Whole consonant-plus-ii syllables, each one code in the source.
                Case 209
                    ConvertedString &= "கீ"
                Case 8224
                    ConvertedString &= "ஙீ"
                Case 211
                    ConvertedString &= "சீ"
                Case 216
                    ConvertedString &= "ஞீ"
                Case AscW("O")
                    ConvertedString &= "டீ"
                Case 217
                    ConvertedString &= "ணீ"
                Case 212
                    ConvertedString &= "தீ"
                Case 218
                    ConvertedString &= "நீ"
                Case 213
                    ConvertedString &= "பீ"
                Case 219
                    ConvertedString &= "மீ"
                Case AscW("p")
                    ConvertedString &= "யீ"
                Case 223
                    ConvertedString &= "ரீ"
                Case 228
                    ConvertedString &= "லீ"
                Case 229
                    ConvertedString &= "வீ"
                Case 230
                    ConvertedString &= "ழீ"
                Case 231
                    ConvertedString &= "ளீ"
                Case 214
                    ConvertedString &= "றீ"
                Case 220
                    ConvertedString &= "னீ"
                Case 232
                    ConvertedString &= "ஸீ"
                Case 234
                    ConvertedString &= "ஷீ"
                Case 233
                    ConvertedString &= "ஜீ"
                Case 235
                    ConvertedString &= "ஹீ"
                Case 236
                    ConvertedString &= "க்ஷீ"

                ' Whole consonant-plus-u syllables, followed by the consonant-plus-uu syllables
                ' starting at 'T'. The source has a dedicated code for each pair.
                Case AscW("F")
                    ConvertedString &= "கு"
                Case 188
                    ConvertedString &= "ஙு"
                Case AscW("R")
                    ConvertedString &= "சு"
                Case AscW("|")
                    ConvertedString &= "ஞு"
                Case AscW("L")
                    ConvertedString &= "டு"
                Case AscW("Q")
                    ConvertedString &= "ணு"
                Case AscW("J")
                    ConvertedString &= "து"
                Case AscW("E")
                    ConvertedString &= "நு"
                Case 242
                    ConvertedString &= "பு"
                Case AscW("K")
                    ConvertedString &= "மு"
                Case 237
                    ConvertedString &= "யு"
                Case AscW("U")
                    ConvertedString &= "ரு"
                Case AscW("Y")
                    ConvertedString &= "லு"
                Case 238
                    ConvertedString &= "வு"
                Case AscW("G")
                    ConvertedString &= "ழு"
                Case AscW("S")
                    ConvertedString &= "ளு"
                Case AscW("W")
                    ConvertedString &= "று"
                Case AscW("D")
                    ConvertedString &= "னு"
                Case AscW("T")
                    ConvertedString &= "கூ"
                Case 189
                    ConvertedString &= "ஙூ"
                Case AscW("N")
                    ConvertedString &= "சூ"
                Case 250
                    ConvertedString &= "ஞூ"
                Case AscW("^")
                    ConvertedString &= "டூ"
                Case 251
                    ConvertedString &= "ணூ"
                Case 246
                    ConvertedString &= "தூ"
                Case 252
                    ConvertedString &= "நூ"
                Case 243
                    ConvertedString &= "பூ"
                Case AscW("_")
                    ConvertedString &= "மூ"
                Case 244
                    ConvertedString &= "யூ"
                Case AscW("%")
                    ConvertedString &= "ரூ"
                Case 255
                    ConvertedString &= "லூ"
                Case 241
                    ConvertedString &= "வூ"
                Case AscW(">")
                    ConvertedString &= "ழூ"
                Case AscW("q")
                    ConvertedString &= "ளூ"
                Case 249
                    ConvertedString &= "றூ"
                Case AscW("}")
                    ConvertedString &= "னூ"

                ' Standalone u and uu signs are appended directly. They attach to whatever the
                ' output already ends with.
                Case AscW("&")
                    ConvertedString &= "ு"
                Case AscW("]")
                    ConvertedString &= "ூ"
                ' These three prefix markers write nothing and only record their own code in
                ' Pending, to be resolved by the next grouped consonant. A second marker before
                ' that consonant replaces the first. Pending also stays set across characters
                ' outside the group. A marker still held when the loop ends produces no output.
                Case AscW("b")
                    Pending = 98
                Case AscW("n")
                    Pending = 110
                Case AscW("i")
                    Pending = 105
                ' The codes from here to 8729 become individual Tamil symbol signs in the U+0BF0
                ' block.
                Case 178
                    ConvertedString &= "௳"
                Case 181
                    ConvertedString &= "௴"
                Case 180
                    ConvertedString &= "௵"
                Case 179
                    ConvertedString &= "௸"
                Case 8729
                    ConvertedString &= "௺"

                Case 177
                    ConvertedString &= "ௐ"
                ' Three codes are pre-joined consonant-plus-ா syllables, which skip the 'h'
                ' lookahead used by the grouped consonants.
                Case 402
                    ConvertedString &= "றா"
                Case 8218
                    ConvertedString &= "ணா"
                Case 8222
                    ConvertedString &= "னா"

                ' Any code not listed is copied unchanged. This covers spaces, punctuation, the
                ' padding space and an 'h' that does not follow a grouped consonant.
                Case Else
                    ConvertedString &= ChrW(SrcCharAsc)
            End Select
            ' n / Source.Length is floating-point division, scaled to 0–100 and converted to the
            ' bar's Integer Value. Because n < Source.Length, the result stays within Maximum. For
            ' example, with 4 characters including the padding, n = 3 gives 75.
            tspProcess.Value = (n / Source.Length) * 100
        Next
        ' Hides the progress bar and restores the status text. Both are only reached when the loop
        ' completes.
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return ConvertedString
    End Function
    ''' <summary>
    ''' Same algorithm as IndowordtoUnicode, but with a different code table. Here code 245 is the
    ''' long-a mark, code 205 completes ஔ and ௌ, and the prefix markers are 'ö', '@', '÷' and 'ø'.
    ''' It also maps the ஶ series and several standalone signs that the other method lacks.
    ''' </summary>
    Private Function ShreeLipitoUnicode(ByVal Source As String) As String
        ' Same padding reason as the other method: lookahead at n + 1 stays in range, and the
        ' extra space is copied to the output.
        Source &= Space(1)
        tsStatus.Text = "Converting..."
        Refresh()
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        Dim ConvertedString As String = Nothing
        Dim SrcCharAsc As Integer
        Dim n As Int64
        ' 1 means no prefix is held. Otherwise Pending holds 246, 247 or 248, which the inner
        ' Select below compares against AscW("ö"), AscW("÷") and AscW("ø").
        Dim Pending As Integer = 1
        For n = 0 To Source.Length - 1
            SrcCharAsc = AscW(Source.Substring(n, 1))
            Select Case SrcCharAsc
                Case 255
                    ConvertedString &= "ஸ்ரீ"
                Case AscW("A")
                    ConvertedString &= "அ"
                Case AscW("B")
                    ConvertedString &= "ஆ"
                Case AscW("C")
                    ConvertedString &= "இ"
                Case AscW("D")
                    ConvertedString &= "ஈ"
                Case AscW("E")
                    ConvertedString &= "உ"
                Case AscW("F")
                    ConvertedString &= "ஊ"
                Case AscW("G")
                    ConvertedString &= "எ"
                Case AscW("H")
                    ConvertedString &= "ஏ"
                Case AscW("I")
                    ConvertedString &= "ஐ"
                Case AscW("J")
                    ' 'J' followed by code 205 becomes ஔ, and the 205 is consumed. Code 205 on its
                    ' own belongs to the consonant group and gives ள.
                    If AscW(Source.Substring(n + 1, 1)) = 205 Then
                        ConvertedString &= "ஔ"
                        n += 1
                    Else
                        ConvertedString &= "ஒ"
                    End If
                Case AscW("K")
                    ConvertedString &= "ஓ"
                Case AscW("L")
                    ConvertedString &= "ஃ"
                Case AscW("U")
                    ConvertedString &= "க்"
                Case AscW("[")
                    ConvertedString &= "ங்"
                Case AscW("a")
                    ConvertedString &= "ச்"
                Case AscW("g")
                    ConvertedString &= "ஞ்"
                Case AscW("m")
                    ConvertedString &= "ட்"
                Case AscW("s")
                    ConvertedString &= "ண்"
                Case AscW("z")
                    ConvertedString &= "த்"
                Case 162
                    ConvertedString &= "ந்"
                Case 168
                    ConvertedString &= "ப்"
                Case 174
                    ConvertedString &= "ம்"
                ' Two distinct codes, '#' and 180, both produce ய்.
                Case AscW("#"), 180
                    ConvertedString &= "ய்"
                Case 186
                    ConvertedString &= "ர்"
                Case 192
                    ConvertedString &= "ல்"
                Case 198
                    ConvertedString &= "வ்"
                Case 204
                    ConvertedString &= "ழ்"
                Case 210
                    ConvertedString &= "ள்"
                Case 216
                    ConvertedString &= "ற்"
                Case 223
                    ConvertedString &= "ன்"
                Case 236
                    ConvertedString &= "ஸ்"
                ' 402 gives ஶ் here. Codes 8224 and 8225, and 8218 further down, give the other ஶ
                ' forms.
                Case 402
                    ConvertedString &= "ஶ்"
                Case 232
                    ConvertedString &= "ஷ்"
                Case 228
                    ConvertedString &= "ஜ்"
                Case 240
                    ConvertedString &= "ஹ்"
                Case 244
                    ConvertedString &= "க்ஷ்"
                ' Bare consonants that can take a following long-a or a held prefix sign. The
                ' mapping to letters is in the inner Select, and the sign handling follows it.
                Case AscW("P"), AscW("V"), AscW("\"), AscW("b"), AscW("h"), AscW("n"), AscW("u"), AscW("|"), 163, 169, 175, 181, 187, 193, 199, 205, 211, 218, 225, 229, 233, 237, 241, 8224
                    Select Case SrcCharAsc
                        Case AscW("P")
                            ConvertedString &= "க"
                        Case AscW("V")
                            ConvertedString &= "ங"
                        Case AscW("\")
                            ConvertedString &= "ச"
                        Case AscW("b")
                            ConvertedString &= "ஞ"
                        Case AscW("h")
                            ConvertedString &= "ட"
                        Case AscW("n")
                            ConvertedString &= "ண"
                        Case AscW("u")
                            ConvertedString &= "த"
                        Case AscW("|")
                            ConvertedString &= "ந"
                        Case 163
                            ConvertedString &= "ப"
                        Case 169
                            ConvertedString &= "ம"
                        Case 175
                            ConvertedString &= "ய"
                        Case 181
                            ConvertedString &= "ர"
                        Case 187
                            ConvertedString &= "ல"
                        Case 193
                            ConvertedString &= "வ"
                        Case 199
                            ConvertedString &= "ழ"
                        Case 205
                            ConvertedString &= "ள"
                        Case 211
                            ConvertedString &= "ற"
                        Case 218
                            ConvertedString &= "ன"
                        Case 233
                            ConvertedString &= "ஸ"
                        Case 8224
                            ConvertedString &= "ஶ"
                        Case 229
                            ConvertedString &= "ஷ"
                        Case 225
                            ConvertedString &= "ஜ"
                        Case 237
                            ConvertedString &= "ஹ"
                        Case 241
                            ConvertedString &= "க்ஷ"
                    End Select
                    If Pending = 1 Then
                        ' Code 245 after a grouped consonant with nothing held becomes ா and is
                        ' consumed. Elsewhere, 245 has no Case and is copied as-is.
                        If AscW(Source.Substring(n + 1, 1)) = 245 Then
                            ConvertedString &= "ா"
                            n += 1
                        End If
                    Else
                        Dim NextChar As Integer = AscW(Source.Substring(n + 1, 1))
                        Select Case Pending
                            ' With 'ö' held, a following 245 gives ொ and a following 205 gives ௌ,
                            ' and either one is consumed. Otherwise ெ is written. Because 205 also
                            ' means ள, a held 'ö' before a consonant followed by 205 always reads
                            ' the pair as ௌ.
                            Case AscW("ö")
                                If NextChar = 245 Then
                                    ConvertedString &= "ொ"
                                    n += 1
                                ElseIf NextChar = 205 Then
                                    ConvertedString &= "ௌ"
                                    n += 1
                                Else
                                    ConvertedString &= "ெ"
                                End If
                            ' Both the '@' and the '÷' prefixes store 247, which reaches this
                            ' branch: ோ if 245 follows, otherwise ே.
                            Case AscW("@"), AscW("÷")
                                If NextChar = 245 Then
                                    ConvertedString &= "ோ"
                                    n += 1
                                Else
                                    ConvertedString &= "ே"
                                End If
                            ' A held 'ø' gives ை without consuming the next character.
                            Case AscW("ø")
                                ConvertedString &= "ை"
                        End Select
                        ' Releases the held prefix so it applies to this one consonant only.
                        Pending = 1
                    End If
                ' Whole consonant-plus-i syllables, each a single code in the source.
                Case AscW("Q")
                    ConvertedString &= "கி"
                Case AscW("W")
                    ConvertedString &= "ஙி"
                Case AscW("]")
                    ConvertedString &= "சி"
                Case AscW("c")
                    ConvertedString &= "ஞி"

                Case AscW("i")
                    ConvertedString &= "டி"
                Case AscW("o")
                    ConvertedString &= "ணி"
                Case AscW("v")
                    ConvertedString &= "தி"
                Case AscW("{")
                    ConvertedString &= "நி"
                Case 164
                    ConvertedString &= "பி"
                Case 170
                    ConvertedString &= "மி"
                Case 176
                    ConvertedString &= "யி"
                Case 8250
                    ConvertedString &= "ரி"
                Case 188
                    ConvertedString &= "லி"
                Case 194
                    ConvertedString &= "வி"
                Case 200
                    ConvertedString &= "ழி"
                Case 206
                    ConvertedString &= "ளி"
                Case 212
                    ConvertedString &= "றி"
                Case 219
                    ConvertedString &= "னி"
                Case 234
                    ConvertedString &= "ஸி"
                Case 8225
                    ConvertedString &= "ஶி"
                Case 230
                    ConvertedString &= "ஷி"
                Case 226
                    ConvertedString &= "ஜி"
                Case 238
                    ConvertedString &= "ஹி"
                Case 242
                    ConvertedString &= "க்ஷி"

                ' Whole consonant-plus-ii syllables.
                Case AscW("R")
                    ConvertedString &= "கீ"
                Case AscW("X")
                    ConvertedString &= "ஙீ"
                Case AscW("^")
                    ConvertedString &= "சீ"
                Case AscW("d")
                    ConvertedString &= "ஞீ"
                Case AscW("j")
                    ConvertedString &= "டீ"
                Case AscW("p")
                    ConvertedString &= "ணீ"
                Case AscW("w")
                    ConvertedString &= "தீ"
                Case AscW("}")
                    ConvertedString &= "நீ"
                Case 165
                    ConvertedString &= "பீ"
                Case 171
                    ConvertedString &= "மீ"
                Case 177
                    ConvertedString &= "யீ"
                Case 376
                    ConvertedString &= "ரீ"
                Case 189
                    ConvertedString &= "லீ"
                Case 195
                    ConvertedString &= "வீ"
                Case 201
                    ConvertedString &= "ழீ"
                Case 207
                    ConvertedString &= "ளீ"
                Case 213
                    ConvertedString &= "றீ"
                Case 220
                    ConvertedString &= "னீ"
                Case 235
                    ConvertedString &= "ஸீ"
                Case 8218
                    ConvertedString &= "ஶீ"
                Case 231
                    ConvertedString &= "ஷீ"
                Case 227
                    ConvertedString &= "ஜீ"
                Case 239
                    ConvertedString &= "ஹீ"
                Case 243
                    ConvertedString &= "க்ஷீ"

                ' Whole consonant-plus-u syllables, then consonant-plus-uu from 'T'. சு and சூ
                ' each accept two source codes.
                Case AscW("S")
                    ConvertedString &= "கு"
                Case AscW("Y")
                    ConvertedString &= "ஙு"
                Case AscW("_"), 8221
                    ConvertedString &= "சு"
                Case AscW("e")
                    ConvertedString &= "ஞு"
                Case AscW("k")
                    ConvertedString &= "டு"
                Case AscW("q")
                    ConvertedString &= "ணு"
                Case AscW("x")
                    ConvertedString &= "து"
                Case AscW("~")
                    ConvertedString &= "நு"
                Case 166
                    ConvertedString &= "பு"
                Case 8226
                    ConvertedString &= "மு"
                Case 178
                    ConvertedString &= "யு"
                Case 184
                    ConvertedString &= "ரு"
                Case 190
                    ConvertedString &= "லு"
                Case 196
                    ConvertedString &= "வு"
                Case 202
                    ConvertedString &= "ழு"
                Case 208
                    ConvertedString &= "ளு"
                Case 214
                    ConvertedString &= "று"
                Case 221
                    ConvertedString &= "னு"
                Case AscW("T")
                    ConvertedString &= "கூ"
                Case AscW("Z")
                    ConvertedString &= "ஙூ"
                Case AscW("`"), 8249
                    ConvertedString &= "சூ"
                Case AscW("f")
                    ConvertedString &= "ஞூ"
                Case AscW("l")
                    ConvertedString &= "டூ"
                Case AscW("r")
                    ConvertedString &= "ணூ"
                Case AscW("y")
                    ConvertedString &= "தூ"
                Case 161
                    ConvertedString &= "நூ"
                Case 167
                    ConvertedString &= "பூ"
                Case 8240
                    ConvertedString &= "மூ"
                Case 179
                    ConvertedString &= "யூ"
                Case 185
                    ConvertedString &= "ரூ"
                Case 191
                    ConvertedString &= "லூ"
                Case 197
                    ConvertedString &= "வூ"
                Case 203
                    ConvertedString &= "ழூ"
                Case 209
                    ConvertedString &= "ளூ"
                Case 215
                    ConvertedString &= "றூ"
                Case 222
                    ConvertedString &= "னூ"

                ' Standalone u and uu signs, each reachable from two codes, appended to whatever
                ' precedes them.
                Case AscW("ú"), AscW("û")
                    ConvertedString &= "ு"
                Case AscW("ü"), AscW("ý")
                    ConvertedString &= "ூ"
                Case AscW("ö")
                    Pending = 246
                ' '@' and '÷' both set 247, so either one causes the same ே or ோ handling at the
                ' next consonant.
                Case AscW("@"), AscW("÷")
                    Pending = 247
                Case AscW("ø")
                    Pending = 248

                ' Standalone pulli, i and ii signs, appended after the preceding output character.
                Case 8220
                    ConvertedString &= "்"
                Case 8216
                    ConvertedString &= "ி"
                Case 8217
                    ConvertedString &= "ீ"

                ' A mix of Tamil symbol signs and three pre-joined consonant-plus-ா syllables that
                ' need no lookahead.
                Case AscW("M")
                    ConvertedString &= "௵"
                Case AscW("N")
                    ConvertedString &= "௴"
                Case AscW("t")
                    ConvertedString &= "ணா"
                Case 217
                    ConvertedString &= "றா"
                Case 224
                    ConvertedString &= "னா"
                Case AscW("þ")
                    ConvertedString &= "௸"

                ' Tamil number and symbol signs. Code 8729 becomes a plain bullet character rather
                ' than a Tamil sign.
                Case 353
                    ConvertedString &= "ௐ"
                Case 710
                    ConvertedString &= "௳"
                Case 732
                    ConvertedString &= "௲"
                Case 8222
                    ConvertedString &= "௱"
                Case 8230
                    ConvertedString &= "௰"
                Case 8482
                    ConvertedString &= "௹"
                Case 8729
                    ConvertedString &= "•"

                ' Codes with no mapping are passed through unchanged, including the padding space
                ' and a 245 that does not follow a grouped consonant.
                Case Else
                    ConvertedString &= ChrW(SrcCharAsc)
            End Select
            ' Progress is the fraction of input read, scaled to 0–100. n never reaches
            ' Source.Length, so the value stays within Maximum.
            tspProcess.Value = (n / Source.Length) * 100
        Next
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return ConvertedString
    End Function
#End Region
End Class
