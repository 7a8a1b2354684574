' Converts a string of single-character Tamil glyph codes into Unicode Tamil text, showing
' progress on the form's status label and progress bar. One loop walks the input and uses a Select
' Case to map each code to one or more Unicode characters. A one-slot pending-sign variable
' carries prefix vowel signs forward so they can be written after the consonant they come before
' in the input. A one-character lookahead joins two-part vowel signs. The status controls are set
' up before the loop and restored after it.
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    Private Function TSCIItoUnicode(ByVal Source As String) As String
        ' The padding space lets the lookahead at Substring(Counter + 1, 1) succeed when a
        ' consonant is the last real character. Case Else copies the space itself into the result,
        ' so the returned text ends with one extra space, and an empty input returns " ".
        Source = Source & " "
        tsStatus.Text = "Converting..."
        ' Refresh repaints the form so the "Converting..." text appears before the loop, which
        ' runs on the UI thread and blocks painting until it finishes.
        Refresh()
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True
        Dim mText As String = Nothing
        Dim charCode As Integer
        Dim Counter As Long
        ' The value 1 means no prefix sign is waiting. Otherwise it holds 166, 167 or 168, the
        ' code of a vowel sign that came before the consonant it belongs to.
        Dim mPendingSign As Integer = 1
        ' Counter is sometimes advanced inside the body to skip a character the lookahead has
        ' already used, and Next then moves past it.
        For Counter = 0 To Source.Length - 1
            charCode = AscW(Source.Substring(Counter, 1))
            Select Case charCode
                Case 8218
                    mText = mText + "ஸ்ரீ"
                Case 171
                    mText = mText + "அ"
                Case 172
                    mText = mText + "ஆ"
                Case 254
                    mText = mText + "இ"
                Case 174
                    mText = mText + "ஈ"
                Case 175
                    mText = mText + "உ"
                Case 176
                    mText = mText + "ஊ"
                Case 177
                    mText = mText + "எ"
                Case 178
                    mText = mText + "ஏ"
                Case 179
                    mText = mText + "ஐ"
                Case 180
                    mText = mText + "ஒ"
                Case 181
                    mText = mText + "ஓ"
                Case 182
                    mText = mText + "ஔ"
                Case 183, 8729
                    mText = mText + "ஃ"


                ' These codes produce a consonant with the pulli (dead-consonant) sign already
                ' attached, so no vowel handling is needed.
                Case 236
                    mText = mText + "க்"
                Case 237
                    mText = mText + "ங்"
                Case 238
                    mText = mText + "ச்"
                Case 239
                    mText = mText + "ஞ்"
                Case 240
                    mText = mText + "ட்"

                Case 241
                    mText = mText + "ண்"
                Case 242
                    mText = mText + "த்"
                Case 243
                    mText = mText + "ந்"
                Case 244
                    mText = mText + "ப்"
                Case 245
                    mText = mText + "ம்"
                Case 246
                    mText = mText + "ய்"
                Case 247
                    mText = mText + "ர்"
                Case 248
                    mText = mText + "ல்"
                Case 249
                    mText = mText + "வ்"
                Case 250
                    mText = mText + "ழ்"
                Case 251
                    mText = mText + "ள்"
                Case 252
                    mText = mText + "ற்"
                Case 253
                    mText = mText + "ன்"

                Case 352
                    mText = mText + "ஸ்"
                Case 8240
                    mText = mText + "ஷ்"
                Case 710
                    mText = mText + "ஜ்"
                Case 8249
                    mText = mText + "ஹ்"
                Case 338
                    mText = mText + "க்ஷ்"

                ' Vowel signs that follow their consonant are appended as they arrive, so they
                ' attach to whatever was written just before them.
                Case 162
                    mText = mText + "ி"
                Case 163
                    mText = mText + "ீ"
                Case 164
                    mText = mText + "ு"
                Case 165
                    mText = mText + "ூ"

                ' Consonants that carry the inherent vowel are grouped here so that the
                ' pending-sign and lookahead logic below runs once for all of them, after the
                ' inner Select writes the base letter.
                Case 8230, 8222, 402, 8224, 8225, 184 To 201
                    Select Case charCode
                        Case 184
                            mText = mText + "க"
                        Case 185
                            mText = mText + "ங"
                        Case 186
                            mText = mText + "ச"
                        Case 187

                            mText = mText + "ஞ"
                        Case 188
                            mText = mText + "ட"
                        Case 189
                            mText = mText + "ண"
                        Case 190
                            mText = mText + "த"
                        Case 191
                            mText = mText + "ந"
                        Case 192
                            mText = mText + "ப"
                        Case 193
                            mText = mText + "ம"
                        Case 194
                            mText = mText + "ய"
                        Case 195
                            mText = mText + "ர"
                        Case 196
                            mText = mText + "ல"
                        Case 197
                            mText = mText + "வ"
                        Case 198
                            mText = mText + "ழ"
                        Case 199
                            mText = mText + "ள"
                        Case 200
                            mText = mText + "ற"
                        Case 201
                            mText = mText + "ன"

                        Case 8230
                            mText = mText + "ஸ"
                        Case 8222
                            mText = mText + "ஷ"
                        Case 402
                            mText = mText + "ஜ"
                        Case 8224
                            mText = mText + "ஹ"
                        Case 8225
                            mText = mText + "க்ஷ"
                    End Select
                    ' When no prefix sign is waiting, a following 161 becomes the "ா" sign and is
                    ' consumed. Any other next character is left for the next pass of the loop.
                    If mPendingSign = 1 Then
                        If AscW(Source.Substring(Counter + 1, 1)) = 161 Then
                            mText = mText + "ா"
                            Counter = Counter + 1
                        End If
                    Else
                        ' The padding space guarantees this next character exists.
                        Dim nextCode As Integer = AscW(Source.Substring(Counter + 1, 1))
                        Select Case mPendingSign
                            ' For input 166, 184, 161, the code writes "க" and then "ொ", giving
                            ' கொ, and 161 is skipped. Input 166, 184, 170 gives கௌ. Input 166, 184
                            ' followed by anything else gives கெ.
                            Case 166
                                If nextCode = 161 Then
                                    mText = mText + "ொ"
                                    Counter = Counter + 1
                                ElseIf nextCode = 170 Then
                                    mText = mText + "ௌ"
                                    Counter = Counter + 1
                                Else
                                    mText = mText + "ெ"
                                End If
                            ' The code 167 joins only with 161. Any other following code leaves
                            ' the plain "ே" sign.
                            Case 167
                                If nextCode = 161 Then
                                    mText = mText + "ோ"
                                    Counter = Counter + 1
                                Else
                                    mText = mText + "ே"
                                End If
                            ' The code 168 takes no second part, so nothing is consumed after it.
                            Case 168
                                mText = mText + "ை"
                        End Select
                        ' The sign is cleared only here. A prefix sign followed by a ligature code
                        ' or an unmapped character stays pending until the next consonant in this
                        ' group. A prefix sign with no later consonant is never written.
                        mPendingSign = 1
                    End If

                ' These codes produce a consonant already joined with the u or uu vowel. They skip
                ' the pending-sign logic, so any waiting prefix sign carries over to a later
                ' consonant.
                Case 202
                    mText = mText + "டி"
                Case 203
                    mText = mText + "டீ"
                Case 204
                    mText = mText + "கு"
                Case 8482

                    mText = mText + "ஙு"
                Case 205
                    mText = mText + "சு"
                Case 353

                    mText = mText + "ஞு"
                Case 206
                    mText = mText + "டு"
                Case 207
                    mText = mText + "ணு"
                Case 208
                    mText = mText + "து"
                Case 209
                    mText = mText + "நு"
                Case 210
                    mText = mText + "பு"
                Case 211
                    mText = mText + "மு"
                Case 212
                    mText = mText + "யு"
                Case 213
                    mText = mText + "ரு"
                Case 214
                    mText = mText + "லு"
                Case 215
                    mText = mText + "வு"
                Case 216
                    mText = mText + "ழு"
                Case 217
                    mText = mText + "ளு"
                Case 218
                    mText = mText + "று"
                Case 219
                    mText = mText + "னு"

                Case 220
                    mText = mText + "கூ"
                Case 8250
                    mText = mText + "ஙூ"
                Case 221
                    mText = mText + "சூ"
                Case 339
                    mText = mText + "ஞூ"
                Case 222
                    mText = mText + "டூ"
                Case 223
                    mText = mText + "ணூ"
                Case 224
                    mText = mText + "தூ"
                Case 225
                    mText = mText + "நூ"
                Case 226
                    mText = mText + "பூ"
                Case 227
                    mText = mText + "மூ"
                Case 228
                    mText = mText + "யூ"
                Case 229
                    mText = mText + "ரூ"
                Case 230
                    mText = mText + "லூ"
                Case 231
                    mText = mText + "வூ"
                Case 232
                    mText = mText + "ழூ"
                Case 233
                    mText = mText + "ளூ"
                Case 234
                    mText = mText + "றூ"
                Case 235
                    mText = mText + "னூ"
                ' Prefix signs write nothing when read. They are held until the consonant that
                ' follows them.
                Case 166
                    mPendingSign = 166
                Case 167
                    mPendingSign = 167
                Case 168
                    mPendingSign = 168
                ' Any code not listed, such as ASCII letters, digits and punctuation, passes
                ' through unchanged.
                Case Else
                    mText = mText + ChrW(charCode)
            End Select
            ' Counter is a Long and Source.Length an Integer, so the division yields a Double that
            ' is converted to the Integer Value when assigned. With a padded length of 4, the last
            ' pass gives 3 / 4 * 100 = 75. The value stays below Maximum because Counter never
            ' reaches Source.Length.
            tspProcess.Value = (Counter / Source.Length) * 100
        Next
        ' The progress bar is hidden and the status reset before returning, so the result is
        ' handed back with the UI back in its idle state.
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return mText
    End Function

End Class
