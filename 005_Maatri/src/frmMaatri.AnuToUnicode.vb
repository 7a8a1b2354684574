' Converts text in which certain character codes up to 255 stand for Tamil letters and glyph
' pieces into Unicode Tamil, while driving the form's status label and progress bar. AnutoUnicode
' walks the input once. A Select Case on each character's code does one of three things: it
' appends a fixed Unicode string, it remembers a prefix vowel sign, or it copies the character
' through. A remembered prefix sign is held in iPendingSign until the next bare consonant and is
' then written after it, using a one-character lookahead that can merge a following code into the
' same vowel sign. The status controls are set before the loop and reset after it.
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    Private Function AnutoUnicode(ByVal Source As String) As String
        Dim sTarget As String = Nothing
        ' The trailing space means the lookahead Source.Substring(lCount + 1, 1) always has a
        ' character after any consonant, so it cannot run past the end. The space itself reaches
        ' Case Else and is copied, so the output always ends with one extra space. An empty or
        ' Nothing Source becomes " ", so the function never returns Nothing.
        Source &= " "
        tsStatus.Text = "Converting..."
        ' The loop runs on the UI thread and blocks message processing, so Refresh repaints now to
        ' show the status text before converting starts.
        Refresh()
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        Dim lCount As Long
        Dim sChar As String
        Dim iDataAscii As Integer
        ' A value of 1 means no sign is pending. Otherwise it holds the code of a prefix vowel
        ' sign (216, 188 or 231) that must be written after the next bare consonant.
        Dim iPendingSign As Integer = 1

        ' lCount is advanced inside the loop when a lookahead character is consumed, so the For
        ' step then moves past that character.
        For lCount = 0 To Source.Length - 1
            sChar = Source.Substring(lCount, 1)
            ' AscW yields the UTF-16 code unit. Any code not listed below, including every code
            ' above 255, reaches Case Else and is copied unchanged.
            iDataAscii = AscW(sChar)
            Select Case iDataAscii
                Case 112 : sTarget &= "ஸ்ரீ" 'Special Ligature
                Case 182 : sTarget &= "அ" 'Independent vowels
                Case 103 : sTarget &= "ஆ"
                Case 214 : sTarget &= "இ"
                Case 126 : sTarget &= "ஈ"
                Case 99 : sTarget &= "உ"
                Case 187 : sTarget &= "ஊ"
                Case 168 : sTarget &= "எ"
                Case 176 : sTarget &= "ஏ"
                Case 110 : sTarget &= "ஐ"
                Case 206 : sTarget &= "ஒ"
                Case 123 : sTarget &= "ஓ"
                Case 193 : sTarget &= "ஔ"
                Case 224 : sTarget &= "ஃ"
                ' Each of these codes yields a consonant with the virama already attached, so it
                ' is emitted whole and never takes a pending vowel sign.
                Case 194 : sTarget &= "க்" 'Half core
                Case 186 : sTarget &= "ங்"
                Case 223 : sTarget &= "ச்"
                Case 222 : sTarget &= "ஞ்"
                Case 226 : sTarget &= "ட்"
                Case 245 : sTarget &= "ண்"
                Case 221 : sTarget &= "த்"
                Case 205 : sTarget &= "ந்"
                Case 169 : sTarget &= "ப்"
                Case 68 : sTarget &= "ம்"
                Case 70 : sTarget &= "ய்"
                Case 250 : sTarget &= "ர்"
                Case 95 : sTarget &= "ல்"
                Case 203 : sTarget &= "வ்"
                Case 181 : sTarget &= "ழ்"
                Case 94 : sTarget &= "ள்"
                Case 117 : sTarget &= "ற்"
                Case 91 : sTarget &= "ன்"
                '--------------------------
                Case 252 : sTarget &= "ஸ்"
                Case 105 : sTarget &= "ஷ்"
                Case 235 : sTarget &= "ஜ்"
                Case 227 : sTarget &= "ஹ்"
                Case 213 : sTarget &= "க்ஷ்"
                ' These codes come before their consonant in the source but must follow it in
                ' Unicode order, so nothing is written yet. A second prefix before any consonant
                ' overwrites the first, and a sign still pending at the end of the text is
                ' dropped.
                Case 216, 188, 231 'Vowel part
                    iPendingSign = iDataAscii
                ' Only these bare consonants pick up a pending sign or a following code 86; the
                ' inner Select covers exactly this list.
                Case 62, 66, 81, 92, 101, 107, 118, 119, 166, 170, 171, 173, 179, 195, 196, 197, 199, 219, 229, 233, 239, 240, 244 'Consonants
                    Select Case iDataAscii
                        Case 239 : sTarget &= "க"
                        Case 244 : sTarget &= "ங"
                        Case 196 : sTarget &= "ச"
                        Case 81 : sTarget &= "ஞ"
                        Case 166 : sTarget &= "ட"
                        Case 240 : sTarget &= "ண"
                        Case 62 : sTarget &= "த"
                        Case 229 : sTarget &= "ந"
                        Case 195 : sTarget &= "ப"
                        Case 92 : sTarget &= "ம"
                        Case 66 : sTarget &= "ய"
                        Case 171 : sTarget &= "ர"
                        Case 233 : sTarget &= "ல"
                        Case 107 : sTarget &= "வ"
                        Case 119 : sTarget &= "ழ"
                        Case 101 : sTarget &= "ள"
                        Case 197 : sTarget &= "ற"
                        Case 170 : sTarget &= "ன"
                        Case 219 : sTarget &= "ஜ"
                        Case 118 : sTarget &= "ஸ"
                        Case 173 : sTarget &= "ஷ"
                        Case 199 : sTarget &= "ஹ"
                        Case 179 : sTarget &= "க்ஷ"
                    End Select
                    ' With no pending sign, a following code 86 adds the aa sign and is skipped.
                    ' For example, 239 then 86 gives "கா".
                    If iPendingSign = 1 Then
                        If AscW(Source.Substring(lCount + 1, 1)) = 86 Then
                            sTarget &= "ா"
                            lCount += 1
                        End If
                    Else
                        ' The trailing space added at the start ensures this index exists.
                        Dim iNextAscii As Integer = AscW(Source.Substring(lCount + 1, 1))
                        Select Case iPendingSign
                            ' Code 216 alone gives the e sign. Followed by 86 it becomes the o
                            ' sign, and followed by 101 the au sign; for example, 216, 239, 86
                            ' yields "கொ". Because 101 is also the code for ள, a 101 right after a
                            ' consonant carrying pending 216 is consumed into ௌ and is never
                            ' written as ள.
                            Case 216
                                If iNextAscii = 86 Then
                                    sTarget &= "ொ"
                                    lCount += 1
                                ElseIf iNextAscii = 101 Then
                                    sTarget &= "ௌ"
                                    lCount += 1
                                Else
                                    sTarget &= "ெ"
                                End If
                            Case 188
                                ' A pending 188 gives ே, or ோ when the consonant is followed by
                                ' 86. For example, 188, 62, 86 yields "தோ".
                                If iNextAscii = 86 Then
                                    sTarget &= "ோ"
                                    lCount += 1
                                Else
                                    sTarget &= "ே"
                                End If
                            ' 231 takes no lookahead, so the character after the consonant is
                            ' processed normally on the next pass.
                            Case 231
                                sTarget &= "ை"
                        End Select
                        ' Clearing the sign here makes it apply to this one consonant only.
                        iPendingSign = 1
                    End If
                ' From here on each code is a precomposed consonant-plus-vowel glyph that maps
                ' straight to a fixed sequence. These cases ignore any pending prefix sign, which
                ' stays pending for the next bare consonant.
                Case 254
                    sTarget &= "கி"
                Case 69
                    sTarget &= "சி"
                Case 189
                    sTarget &= "டி"
                Case 232
                    sTarget &= "ணி"
                Case 93
                    sTarget &= "தி"
                Case 87
                    sTarget &= "நி"
                Case 184
                    sTarget &= "பி"
                Case 116
                    sTarget &= "மி"
                Case 108
                    sTarget &= "யி"
                Case 246
                    sTarget &= "ரி"
                Case 111
                    sTarget &= "லி"
                Case 115
                    sTarget &= "வி"
                Case 97
                    sTarget &= "ழி"
                Case 185
                    sTarget &= "ளி"
                Case 164
                    sTarget &= "றி"
                Case 77
                    sTarget &= "னி"
                Case 76
                    sTarget &= "ஸி"
                Case 180
                    sTarget &= "ஷி"
                Case 247
                    sTarget &= "ஜி"
                Case 78
                    sTarget &= "ஹி"
                Case 72
                    sTarget &= "க்ஷி"
                Case 255
                    sTarget &= "கீ"
                Case 230
                    sTarget &= "சீ"
                Case 207
                    sTarget &= "டீ"
                Case 167
                    sTarget &= "ணீ"
                Case 121
                    sTarget &= "தீ"
                Case 192
                    sTarget &= "நீ"
                Case 172
                    sTarget &= "பீ"
                Case 42
                    sTarget &= "மீ"
                Case 88
                    sTarget &= "யீ"
                Case 90
                    sTarget &= "ரீ"
                Case 220
                    sTarget &= "லீ"
                Case 84
                    sTarget &= "வீ"
                Case 209
                    sTarget &= "ழீ"
                Case 67
                    sTarget &= "ளீ"
                Case 83
                    sTarget &= "றீ"
                Case 204
                    sTarget &= "னீ"
                Case 162
                    sTarget &= "ஸீ"
                Case 85
                    sTarget &= "ஷீ"
                Case 253
                    sTarget &= "ஜீ"
                Case 234
                    sTarget &= "ஹீ"
                Case 200
                    sTarget &= "க்ஷீ"
                Case 122
                    sTarget &= "கு"
                Case 183
                    sTarget &= "சு"
                Case 124
                    sTarget &= "டு"
                Case 98
                    sTarget &= "ணு"
                Case 109
                    sTarget &= "து"
                Case 79
                    sTarget &= "நு"
                Case 65
                    sTarget &= "பு"
                Case 120
                    sTarget &= "மு"
                Case 165
                    sTarget &= "யு"
                Case 242
                    sTarget &= "ரு"
                Case 75
                    sTarget &= "லு"
                Case 161
                    sTarget &= "வு"
                Case 191
                    sTarget &= "ழு"
                Case 211
                    sTarget &= "ளு"
                Case 174
                    sTarget &= "று"
                Case 208
                    sTarget &= "னு"
                Case 113
                    sTarget &= "ஸு"
                Case 104
                    sTarget &= "ஜு"
                Case 215
                    sTarget &= "ஷு"
                Case 248
                    sTarget &= "ஹு"
                Case 89
                    sTarget &= "க்ஷு"
                Case 237
                    sTarget &= "கூ"
                Case 243
                    sTarget &= "சூ"
                Case 249
                    sTarget &= "டூ"
                Case 73
                    sTarget &= "ணூ"
                Case 35
                    sTarget &= "தூ"
                Case 177
                    sTarget &= "நூ"
                Case 175
                    sTarget &= "பூ"
                Case 74
                    sTarget &= "மூ"
                Case 82
                    sTarget &= "யூ"
                Case 212
                    sTarget &= "ரூ"
                Case 217
                    sTarget &= "லூ"
                Case 198
                    sTarget &= "வூ"
                Case 241
                    sTarget &= "ழூ"
                Case 106
                    sTarget &= "ளூ"
                Case 71
                    sTarget &= "றூ"
                Case 251
                    sTarget &= "னூ"
                Case 96
                    sTarget &= "ஸூ"
                Case 201
                    sTarget &= "ஜூ"
                Case 163
                    sTarget &= "ஷூ"
                Case 218
                    sTarget &= "ஹூ"
                Case 102
                    sTarget &= "க்ஷூ"
                ' These consonant-plus-aa or -ai glyphs also skip the lookahead, so a following 86
                ' is not merged here. Since 86 has no case of its own, Case Else copies it as is.
                Case 60
                    sTarget &= "றா"
                Case 80
                    sTarget &= "ணை"
                Case 125
                    sTarget &= "ளை"
                Case 178
                    sTarget &= "னா"
                Case 190
                    sTarget &= "னை"
                Case 228
                    sTarget &= "லை"
                Case 238
                    sTarget &= "ணா"
                Case 114
                    sTarget &= "௸"
                ' Any code not matched above, including the space appended at the start, is
                ' reproduced as the same character.
                Case Else 'Symbols, Punctuation
                    sTarget &= ChrW(iDataAscii)
            End Select
            ' The / operator yields a Double, which is converted to the Integer Value. lCount
            ' never exceeds Source.Length - 1, so the result never exceeds Maximum 100; for
            ' example, lCount 3 of a 4-character Source gives 75.
            tspProcess.Value = (lCount / Source.Length) * 100
        Next
        ' The bar is hidden and the status reset only after the whole string has been walked.
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return sTarget
    End Function


End Class
