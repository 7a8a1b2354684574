' Converts text typed in two legacy Tamil font encodings into Unicode Tamil for this form, one
' function per encoding. Each function walks the input one UTF-16 code at a time and maps it
' through a fixed table to one or more Unicode characters. A few codes look one code ahead to
' merge into a longer letter. Vowel signs that the legacy text stores before their consonant are
' held in tmpChar until the consonant arrives, then written after it, which is Unicode's logical
' order. Both functions update the form's status text and progress bar while they run, so they
' touch form controls and belong on the form's UI thread.
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the Unicode form of Source and sets tsStatus and tspProcess as it goes; the result
    ''' always ends with the appended space, so empty input returns " " rather than Nothing.
    ''' </summary>
    Private Function TamtoUnicode(ByVal Source As String) As String
        'Purpose	:	Convert Tamil98 font to LATCOM tamil unicode font
        'Input		:	Input string
        'Output		:	Unicode equivalent string

        Source = Source & " " 'concatenate space at last for avoid lost of last character
        tsStatus.Text = "Converting..."
        ' The loop below runs without pumping messages, so Refresh forces the "Converting..." text
        ' to paint before the work starts.
        Me.Refresh()
        ' The value is set to 0 before Maximum is set; together they give a fresh 0–100 percentage
        ' scale for each call.
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        ' Starting from Nothing is harmless because VB's &= treats Nothing as an empty string on
        ' the first append.
        Dim Destination As String = Nothing
        Dim i As Long
        Dim c As Integer
        ' The value 1 means no prefix vowel sign is pending; 170, 171 or 172 means one is waiting
        ' for the next consonant code in 232–254.
        Dim tmpChar As Integer = 1
        ' The loop variable is moved forward inside the body when a lookahead code is consumed,
        ' and Next then adds one more, so the consumed code is skipped; for input 232,163 the loop
        ' handles only i = 0 and then i = 2.
        For i = 0 To Source.Length - 1
            c = AscW(Source.Substring(i, 1))
            Select Case c
                ' One input code may expand to several Unicode characters, so the output length
                ' can differ from the input length.
                Case 255 : Destination &= "ஸ்ரீ"
                Case 220 : Destination &= "அ"
                Case 221 : Destination &= "ஆ"
                Case 222 : Destination &= "இ"
                Case 223 : Destination &= "ஈ"
                Case 224 : Destination &= "உ"
                Case 225 : Destination &= "ஊ"
                Case 226 : Destination &= "எ"
                Case 227 : Destination &= "ஏ"
                Case 228 : Destination &= "ஐ"
                Case 229
                    ' Lookahead is always in range because of the trailing space; for example,
                    ' 229,247 becomes ஔ and skips the 247, while 229 followed by anything else
                    ' becomes ஒ and the next code is handled on its own.
                    If AscW(Source.Substring(i + 1, 1)) = 247 Then 'is followed by 'ள'
                        Destination &= "ஔ"
                        i += 1
                    Else
                        Destination &= "ஒ"
                    End If
                Case 230 : Destination &= "ஓ"
                Case 231 : Destination &= "ஃ"
                ' Each of these codes emits a consonant already joined to the sign ், so it takes
                ' no lookahead and never consumes a pending prefix sign.
                Case 8218 : Destination &= "க்"
                Case 402 : Destination &= "ங்"
                Case 8222 : Destination &= "ச்"
                Case 8230 : Destination &= "ஞ்"
                Case 8224 : Destination &= "ட்"
                Case 8225 : Destination &= "ண்"
                Case 710 : Destination &= "த்"
                Case 8240 : Destination &= "ந்"
                Case 352 : Destination &= "ப்"
                Case 8249 : Destination &= "ம்"
                Case 338 : Destination &= "ய்"
                Case 732 : Destination &= "ர்"
                Case 8482 : Destination &= "ல்"
                Case 353 : Destination &= "வ்"
                Case 8250 : Destination &= "ழ்"
                Case 339 : Destination &= "ள்"
                Case 376 : Destination &= "ற்"
                Case 161 : Destination &= "ன்"
                Case 118 : Destination &= "ஸ்"
                Case 119 : Destination &= "ஷ்"
                Case 120 : Destination &= "ஜ்"
                Case 121 : Destination &= "ஹ்"
                Case 122 : Destination &= "க்ஷ்"
                ' The bare consonants all sit in this one range, so the vowel-sign logic below
                ' runs once after whichever consonant the inner Select writes.
                Case 232 To 254
                    Select Case c
                        Case 232 : Destination &= "க"
                        Case 233 : Destination &= "ங"
                        Case 234 : Destination &= "ச"
                        Case 235 : Destination &= "ஞ"
                        Case 236 : Destination &= "ட"
                        Case 237 : Destination &= "ண"
                        Case 238 : Destination &= "த"
                        Case 239 : Destination &= "ந"
                        Case 240 : Destination &= "ப"
                        Case 241 : Destination &= "ம"
                        Case 242 : Destination &= "ய"
                        Case 243 : Destination &= "ர"
                        Case 244 : Destination &= "ல"
                        Case 245 : Destination &= "வ"
                        Case 246 : Destination &= "ழ"
                        Case 247 : Destination &= "ள"
                        Case 248 : Destination &= "ற"
                        Case 249 : Destination &= "ன"
                        Case 250 : Destination &= "ஸ"
                        Case 251 : Destination &= "ஷ"
                        Case 252 : Destination &= "ஜ"
                        Case 253 : Destination &= "ஹ"
                        Case 254 : Destination &= "க்ஷ"
                    End Select
                    ' With no prefix pending, a following 163 joins the consonant as ா: 232,163
                    ' gives கா and the 163 is consumed.
                    If tmpChar = 1 Then
                        If AscW(Source.Substring(i + 1, 1)) = 163 Then
                            Destination &= "ா"
                            i += 1
                        End If
                    Else
                        ' This read is in range even for the last real code because of the
                        ' appended space.
                        Dim nextChar As Integer = AscW(Source.Substring(i + 1, 1))
                        Select Case tmpChar
                            ' With 170 pending, 170,232,163 gives கொ, 170,232,247 gives கௌ (both
                            ' consuming the third code), and 170,232 followed by anything else
                            ' gives கெ.
                            Case 170 'is preceded by 'ெ'
                                Select Case nextChar
                                    Case 163
                                        Destination &= "ொ"
                                        i += 1
                                    Case 247
                                        Destination &= "ௌ"
                                        i += 1
                                    Case Else
                                        Destination &= "ெ"
                                End Select
                            Case 171 'is preceded by 'ே'
                                ' Only 163 merges here; 171,232,163 gives கோ, and any other next
                                ' code leaves கே with that code handled normally.
                                If nextChar = 163 Then
                                    Destination &= "ோ"
                                    i += 1
                                Else
                                    Destination &= "ே"
                                End If
                            ' This sign has no two-part form, so no lookahead is done and nothing
                            ' is consumed.
                            Case 172 'is preceded by 'ை'
                                Destination &= "ை"
                        End Select
                        ' Clearing the pending sign here is the only place it is cleared, so a
                        ' prefix code is held across any non-consonant codes until a consonant in
                        ' 232–254 arrives.
                        tmpChar = 1
                    End If
                ' These codes already include the sign ி with their consonant, so they need no
                ' lookahead.
                Case 65 : Destination &= "கி"
                Case 66 : Destination &= "ஙி"
                Case 67 : Destination &= "சி"
                Case 68 : Destination &= "ஞி"
                Case 69 : Destination &= "ணி"
                Case 70 : Destination &= "தி"
                Case 71 : Destination &= "நி"
                Case 72 : Destination &= "பி"
                Case 73 : Destination &= "மி"
                Case 74 : Destination &= "யி"
                Case 75 : Destination &= "ரி"
                Case 76 : Destination &= "லி"
                Case 77 : Destination &= "வி"
                Case 78 : Destination &= "ழி"
                Case 79 : Destination &= "ளி"
                Case 80 : Destination &= "றி"
                Case 81 : Destination &= "னி"
                Case 174 : Destination &= "டி"
                Case 82 : Destination &= "ஸி"
                Case 83 : Destination &= "ஷி"
                Case 84 : Destination &= "ஜி"
                Case 85 : Destination &= "ஹி"
                Case 86 : Destination &= "க்ஷி"
                ' These codes already include the sign ீ with their consonant.
                Case 87 : Destination &= "கீ"
                Case 88 : Destination &= "ஙீ"
                Case 89 : Destination &= "சீ"
                Case 90 : Destination &= "ஞீ"
                Case 97 : Destination &= "ணீ"
                Case 98 : Destination &= "தீ"
                Case 99 : Destination &= "நீ"
                Case 100 : Destination &= "பீ"
                Case 101 : Destination &= "மீ"
                Case 102 : Destination &= "யீ"
                Case 103 : Destination &= "ரீ"
                Case 104 : Destination &= "லீ"
                Case 105 : Destination &= "வீ"
                Case 106 : Destination &= "ழீ"
                Case 107 : Destination &= "ளீ"
                Case 108 : Destination &= "றீ"
                Case 109 : Destination &= "னீ"
                Case 175 : Destination &= "டீ"
                Case 110 : Destination &= "ஸீ"
                Case 111 : Destination &= "ஷீ"
                Case 112 : Destination &= "ஜீ"
                Case 113 : Destination &= "ஹீ"
                Case 114 : Destination &= "க்ஷீ"
                ' These codes already include the sign ு with their consonant.
                Case 176 : Destination &= "கு"
                Case 177 : Destination &= "ஙு"
                Case 178 : Destination &= "சு"
                Case 179 : Destination &= "ஞு"
                Case 180 : Destination &= "டு"
                Case 181 : Destination &= "ணு"
                Case 182 : Destination &= "து"
                Case 184 : Destination &= "நு"
                Case 185 : Destination &= "பு"
                Case 186 : Destination &= "மு"
                Case 187 : Destination &= "யு"
                Case 188 : Destination &= "ரு"
                Case 189 : Destination &= "லு"
                Case 190 : Destination &= "வு"
                Case 191 : Destination &= "ழு"
                Case 192 : Destination &= "ளு"
                Case 193 : Destination &= "று"
                Case 194 : Destination &= "னு"
                ' These codes already include the sign ூ with their consonant.
                Case 195 : Destination &= "கூ"
                Case 196 : Destination &= "ஙூ"
                Case 197 : Destination &= "சூ"
                Case 198 : Destination &= "ஞூ"
                Case 199 : Destination &= "டூ"
                Case 200 : Destination &= "ணூ"
                Case 201 : Destination &= "தூ"
                Case 203 : Destination &= "நூ"
                Case 204 : Destination &= "பூ"
                Case 205 : Destination &= "மூ"
                Case 206 : Destination &= "யூ"
                Case 207 : Destination &= "ரூ"
                Case 214 : Destination &= "லூ"
                Case 215 : Destination &= "வூ"
                Case 216 : Destination &= "ழூ"
                Case 217 : Destination &= "ளூ"
                Case 218 : Destination &= "றூ"
                Case 219 : Destination &= "னூ"
                ' Standalone vowel signs are written where they appear and do not interact with
                ' tmpChar.
                Case 167 : Destination &= "ு"
                Case 168 : Destination &= "ூ"
                ' These write nothing yet and only record the sign; if two arrive before a
                ' consonant, the later one overwrites the earlier and only it is emitted.
                Case 170 : tmpChar = 170
                Case 171 : tmpChar = 171
                Case 172 : tmpChar = 172
                Case 162 : Destination &= "்"
                Case 164 : Destination &= "ி"
                Case 166 : Destination &= "ீ"

                ' Each of these codes maps to a single Tamil symbol character.
                Case 115 : Destination &= "௳"
                Case 116 : Destination &= "௴"
                Case 117 : Destination &= "௵"
                Case 208 : Destination &= "௶"
                Case 209 : Destination &= "௷"
                Case 8211 : Destination &= "௹"
                Case 8212 : Destination &= "௸"
                Case 173 : Destination &= "௺"

                ' Any code not listed, such as 49, is written back unchanged through ChrW, so
                ' characters outside the table survive the conversion.
                Case Else 'charaterer are not replaced or tamil numbers and other codes
                    Destination &= ChrW(c)
            End Select
            ' The division is floating-point and the result is rounded when stored in the integer
            ' Value; with a 3-code Source the bar shows 0, 33 and 67, and it never reaches 100
            ' inside the loop because i stays below Source.Length.
            tspProcess.Value = (i / Source.Length) * 100
        Next
        ' Hiding the bar and resetting the status happen only after the loop finishes normally.
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return Destination
    End Function

    ''' <summary>
    ''' Works like TamtoUnicode with a different code table; it also maps some extra codes directly
    ''' to consonant-plus-ா letters, and several codes share one output symbol.
    ''' </summary>
    Private Function VanaviltoUnicode(ByVal Source As String) As String
        'Purpose	:	Convert Vanavil font to tamil unicode font
        'Input		:	Input string
        'Output		:	Unicode equivalent string

        Source &= " " 'concatenate space at last for avoid lost of last character
        ' Refresh is needed so the status text paints before the loop takes over the UI thread.
        tsStatus.Text = "Converting..."
        Me.Refresh()
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        Dim Destination As String = Nothing
        Dim i As Long
        Dim c As Integer
        ' The prefix codes here are 98, 110 and 105, none of which equals 1, so 1 still works as
        ' the marker for nothing pending.
        Dim tmpChar As Integer = 1
        For i = 0 To Source.Length - 1
            c = AscW(Source.Substring(i, 1))
            Select Case c
                Case 36 : Destination &= "ஸ்ரீ"
                Case 109 : Destination &= "அ"
                Case 77 : Destination &= "ஆ"
                Case 207 : Destination &= "இ"
                Case 60 : Destination &= "ஈ"
                Case 99 : Destination &= "உ"
                Case 67 : Destination &= "ஊ"
                Case 118 : Destination &= "எ"
                Case 86 : Destination &= "ஏ"
                Case 73 : Destination &= "ஐ"
                Case 120
                    ' For example, 120,115 becomes ஔ and consumes the 115, which would otherwise
                    ' be written as ள.
                    If AscW(Source.Substring(i + 1, 1)) = 115 Then 'is followed by 'ள'
                        Destination &= "ஔ"
                        i += 1
                    Else
                        Destination &= "ஒ"
                    End If
                Case 88 : Destination &= "ஓ"
                Case 126 : Destination &= "ஃ"
                ' These codes carry the sign ் already and leave any pending prefix sign
                ' untouched.
                Case 161 : Destination &= "க்"
                Case 167 : Destination &= "ங்"
                Case 162 : Destination &= "ச்"
                Case 352 : Destination &= "ஞ்"
                Case 163 : Destination &= "ட்"
                Case 169 : Destination &= "ண்"
                Case 164 : Destination &= "த்"
                Case 170 : Destination &= "ந்"
                Case 165 : Destination &= "ப்"
                Case 171 : Destination &= "ம்"
                Case 338 : Destination &= "ய்"
                Case 174 : Destination &= "ர்"
                Case 353 : Destination &= "ல்"
                Case 8250 : Destination &= "வ்"
                Case 339 : Destination &= "ழ்"
                Case 376 : Destination &= "ள்"
                Case 8240 : Destination &= "ற்"
                Case 8249 : Destination &= "ன்"
                Case 176 : Destination &= "ஸ்"
                Case 90 : Destination &= "ஷ்"
                Case 123 : Destination &= "ஜ்"
                Case 192 : Destination &= "ஹ்"
                Case 186 : Destination &= "க்ஷ்"
                ' This list must name exactly the codes handled in the inner Select, or a code
                ' would get vowel-sign handling without emitting a consonant; it leaves out 98,
                ' 105 and 110 so the prefix cases below still match them.
                Case 35, 65, 66, 72, 80, 91, 97, 100 To 103, 106 To 108, 114 To 117, 119, 121, 122, 245, 8225
                    Select Case c
                        Case 102 : Destination &= "க"
                        Case 8225 : Destination &= "ங"
                        Case 114 : Destination &= "ச"
                        Case 80 : Destination &= "ஞ"
                        Case 108 : Destination &= "ட"
                        Case 122 : Destination &= "ண"
                        Case 106 : Destination &= "த"
                        Case 101 : Destination &= "ந"
                        Case 103 : Destination &= "ப"
                        Case 107 : Destination &= "ம"
                        Case 97 : Destination &= "ய"
                        Case 117 : Destination &= "ர"
                        Case 121 : Destination &= "ல"
                        Case 116 : Destination &= "வ"
                        Case 72 : Destination &= "ழ"
                        Case 115 : Destination &= "ள"
                        Case 119 : Destination &= "ற"
                        Case 100 : Destination &= "ன"
                        Case 91 : Destination &= "ஸ"
                        Case 245 : Destination &= "ஷ"
                        Case 35 : Destination &= "ஜ"
                        Case 65 : Destination &= "ஹ"
                        Case 66 : Destination &= "க்ஷ"
                    End Select
                    If tmpChar = 1 Then
                        ' With nothing pending, 102,104 gives கா and the 104 is consumed.
                        If AscW(Source.Substring(i + 1, 1)) = 104 Then
                            Destination &= "ா"
                            i += 1
                        End If
                    Else
                        Dim nextChar As Integer = AscW(Source.Substring(i + 1, 1))
                        Select Case tmpChar
                            ' 98,102,104 gives கொ and 98,102,115 gives கௌ, each consuming the last
                            ' code; 98,102 followed by anything else gives கெ.
                            Case 98 'is preceded by 'ெ'
                                Select Case nextChar
                                    Case 104
                                        Destination &= "ொ"
                                        i += 1
                                    Case 115
                                        Destination &= "ௌ"
                                        i += 1
                                    Case Else
                                        Destination &= "ெ"
                                End Select
                            Case 110 'is preceded by 'ே'
                                ' 110,102,104 gives கோ; otherwise கே is written and the next code
                                ' is processed on its own.
                                If nextChar = 104 Then
                                    Destination &= "ோ"
                                    i += 1
                                Else
                                    Destination &= "ே"
                                End If
                            Case 105 'is preceded by 'ை'
                                ' No lookahead applies for this sign, so the index is not
                                ' advanced.
                                Destination &= "ை"
                        End Select
                        ' The pending sign is cleared only here, after a consonant from the list
                        ' above has taken it.
                        tmpChar = 1
                    End If
                ' Each of these codes already carries the sign ி.
                Case 187 : Destination &= "கி"
                Case 224 : Destination &= "ஙி"
                Case 193 : Destination &= "சி"
                Case 225 : Destination &= "ஞி"
                Case 111 : Destination &= "டி"
                Case 226 : Destination &= "ணி"
                Case 194 : Destination &= "தி"
                Case 227 : Destination &= "நி"
                Case 195 : Destination &= "பி"
                Case 228 : Destination &= "மி"
                Case 230 : Destination &= "யி"
                Case 231 : Destination &= "ரி"
                Case 232 : Destination &= "லி"
                Case 233 : Destination &= "வி"
                Case 234 : Destination &= "ழி"
                Case 235 : Destination &= "ளி"
                Case 191 : Destination &= "றி"
                Case 229 : Destination &= "னி"
                Case 236 : Destination &= "ஸி"
                Case 238 : Destination &= "ஷி"
                Case 237 : Destination &= "ஜி"
                Case 239 : Destination &= "ஹி"
                Case 248 : Destination &= "க்ஷி"
                ' Each of these codes already carries the sign ீ.
                Case 209 : Destination &= "கீ"
                Case 8224 : Destination &= "ஙீ"
                Case 211 : Destination &= "சீ"
                Case 216 : Destination &= "ஞீ"
                Case 79 : Destination &= "டீ"
                Case 217 : Destination &= "ணீ"
                Case 212 : Destination &= "தீ"
                Case 218 : Destination &= "நீ"
                Case 213 : Destination &= "பீ"
                Case 219 : Destination &= "மீ"
                Case 112 : Destination &= "யீ"
                Case 223 : Destination &= "ரீ"
                Case 196 : Destination &= "லீ"
                Case 197 : Destination &= "வீ"
                Case 198 : Destination &= "ழீ"
                Case 199 : Destination &= "ளீ"
                Case 214 : Destination &= "றீ"
                Case 220 : Destination &= "னீ"
                Case 200 : Destination &= "ஸீ"
                Case 202 : Destination &= "ஷீ"
                Case 201 : Destination &= "ஜீ"
                Case 203 : Destination &= "ஹீ"
                Case 204 : Destination &= "க்ஷீ"
                ' Each of these codes already carries the sign ு.
                Case 70 : Destination &= "கு"
                Case 188 : Destination &= "ஙு"
                Case 82 : Destination &= "சு"
                Case 124 : Destination &= "ஞு"
                Case 76 : Destination &= "டு"
                Case 81 : Destination &= "ணு"
                Case 74 : Destination &= "து"
                Case 69 : Destination &= "நு"
                Case 242 : Destination &= "பு"
                Case 75 : Destination &= "மு"
                Case 205 : Destination &= "யு"
                Case 85 : Destination &= "ரு"
                Case 89 : Destination &= "லு"
                Case 206 : Destination &= "வு"
                Case 71 : Destination &= "ழு"
                Case 83 : Destination &= "ளு"
                Case 87 : Destination &= "று"
                Case 68 : Destination &= "னு"
                ' Each of these codes already carries the sign ூ.
                Case 84 : Destination &= "கூ"
                Case 189 : Destination &= "ஙூ"
                Case 78 : Destination &= "சூ"
                Case 250 : Destination &= "ஞூ"
                Case 94 : Destination &= "டூ"
                Case 251 : Destination &= "ணூ"
                Case 246 : Destination &= "தூ"
                Case 252 : Destination &= "நூ"
                Case 243 : Destination &= "பூ"
                Case 95 : Destination &= "மூ"
                Case 244 : Destination &= "யூ"
                Case 37 : Destination &= "ரூ"
                Case 255 : Destination &= "லூ"
                Case 241 : Destination &= "வூ"
                Case 62 : Destination &= "ழூ"
                Case 113 : Destination &= "ளூ"
                Case 249 : Destination &= "றூ"
                Case 125 : Destination &= "னூ"
                ' Standalone signs are written in place and ignore tmpChar.
                Case 38 : Destination &= "ு"
                Case 93 : Destination &= "ூ"
                ' Nothing is written yet; the sign waits in tmpChar for the next listed consonant,
                ' and a second prefix before then replaces the first.
                Case 98 : tmpChar = 98
                Case 110 : tmpChar = 110
                Case 105 : tmpChar = 105
                Case 166 : Destination &= "்"
                Case 168 : Destination &= "ி"
                Case 172 : Destination &= "ீ"

                Case 178 : Destination &= "௳"
                ' Two input codes map to the same symbol here and in the 183/8729 case, so
                ' conversion cannot be reversed one-to-one.
                Case 181, 956 : Destination &= "௴"
                Case 180 : Destination &= "௵"
                Case 179 : Destination &= "௸"
                Case 183, 8729 : Destination &= "௺"

                Case 177 : Destination &= "ௐ"
                ' These codes produce a consonant with ா in one step, with no lookahead.
                Case 402 : Destination &= "றா"
                Case 8218 : Destination &= "ணா"
                Case 8222 : Destination &= "னா"

                ' Codes not in the table pass through unchanged through ChrW.
                Case Else 'charaterer are not replaced or tamil numbers and other codes
                    Destination &= ChrW(c)
            End Select
            ' The progress value is computed the same way as in TamtoUnicode and stays below 100
            ' while the loop runs.
            tspProcess.Value = (i / Source.Length) * 100
        Next
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        ' The result includes the trailing space added at the start.
        Return Destination
    End Function

End Class
