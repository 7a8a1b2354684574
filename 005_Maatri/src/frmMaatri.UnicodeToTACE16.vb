' Converts a Unicode Tamil string into TACE16 private-use characters, reporting progress through
' the form's status label and progress bar. A single left-to-right pass maps most code points by
' adding a fixed offset for each range. Consonant codes look ahead one character, and for two
' sequences up to three more, to fold a following 3021 or vowel sign into one output character.
' That lookahead relies on the space appended first, so the character after the last real one
' always exists. The work runs on the UI thread and ends with the bar hidden and the status set to
' "Ready".
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source is ByVal, so appending to it here leaves the caller's string unchanged. The result is
    ''' usually shorter than the input, because a consonant and the sign after it become one
    ''' character.
    ''' </summary>
    Private Function UnicodetoTACE16(ByVal Source As String) As String
        ' The appended space keeps Substring(i + 1, 1) in range when the last real character is a
        ' consonant. The space itself falls through to Case Else and is returned as the final
        ' output character, so an empty Source returns " ".
        Source = Source & " " 'added for vowel accent - follows same structure as vowel sign
        tsStatus.Text = "Converting..."
        ' Refresh paints the status text before the loop starts, because the loop holds the UI
        ' thread and nothing repaints until it ends.
        Me.Refresh()

        ' The bar works as a percentage from 0 to 100; the value written in the loop stays inside
        ' this range.
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True

        ' Starting from Nothing works because &= treats Nothing as an empty string, so the first
        ' append yields just that character.
        Dim TACE16Code As String = Nothing

        Dim IntCode As Integer
        Dim IntCharNext As Integer
        Dim IntCharNext2 As Integer

        ' Several branches add 1 or 3 to the For counter, and the loop continues from the changed
        ' value. With the Next step added, a consonant plus its follower consumes two characters
        ' and the four-character groups consume four.
        Dim i As Long

        ' Source.Length already includes the appended space, so that space is visited as the last
        ' index.
        For i = 0 To Source.Length - 1
            IntCode = AscW(Source.Substring(i, 1))

            Select Case IntCode
                ' Each offset maps a contiguous input range onto a contiguous output run, for
                ' example 3059 + 54541 = 57600 through 3066 + 54541 = 57607.
                Case 3059 To 3066 : TACE16Code &= ChrW(IntCode + 54541)
                ' Example: 3046 + 54682 = 57728 through 3058 + 54682 = 57740.
                Case 3046 To 3058 : TACE16Code &= ChrW(IntCode + 54682)
                ' The offsets on these three lines drop by one each to close the input gaps at
                ' 2955–2957 and 2961. The results are 2949 → 57857 to 2954 → 57862, then
                ' 57863–57865, then 57866–57868, and 2947 takes the next code, 57869.
                Case 2949 To 2954 : TACE16Code &= ChrW(IntCode + 54908)
                Case 2958 To 2960 : TACE16Code &= ChrW(IntCode + 54905)
                Case 2962 To 2964 : TACE16Code &= ChrW(IntCode + 54904)
                Case Is = 2947 : TACE16Code &= ChrW(57869)
                ' Every consonant case below uses a 16-code block starting at a base B. A
                ' following 3021 gives B, no recognised follower gives B + 1, and the three
                ' vowel-sign ranges give B + 2 to B + 12. Blocks step by 16 in case order, so 2965
                ' uses 57872, 2969 uses 57888 and 3001 uses 58224.
                Case Is = 2965
                    ' The Case Else paths leave i alone, so the following character is read again
                    ' on the next pass and converted on its own.
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021
                            ' Reading i + 2 stays in range because i + 1 was a real 3021, so at
                            ' worst i + 2 is the appended space. The same reasoning covers i + 3,
                            ' which is read only when i + 2 is a real 2999.
                            If AscW(Source.Substring(i + 2, 1)) = 2999 Then
                                ' This three-character group gets its own block at 58240, right
                                ' after the last consonant block at 58224. A fourth 3021 gives
                                ' 58240, vowel signs give 58242 to 58252 (3006 + 55236 = 58242),
                                ' and any other character gives 58241.
                                IntCharNext2 = AscW(Source.Substring(i + 3, 1))
                                Select Case IntCharNext2
                                    Case Is = 3021 : TACE16Code &= ChrW(58240) : i = i + 3
                                    Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext2 + 55236) : i = i + 3
                                    Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext2 + 55233) : i = i + 3
                                    Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext2 + 55232) : i = i + 3
                                    Case Else
                                        ' Only three characters are consumed here (i + 2 plus the
                                        ' Next step), so the fourth is converted on the next pass.
                                        TACE16Code &= ChrW(58241) : i = i + 2
                                End Select
                            Else
                                ' Together with the Next step, i + 1 consumes both the consonant
                                ' and its 3021, giving the plain base 57872.
                                TACE16Code &= ChrW(57872) : i = i + 1
                            End If
                        ' Example: 2965 followed by 3006 gives 3006 + 54868 = 57874 and consumes
                        ' both characters. The offsets drop by 3 and then 1 to skip the input gaps
                        ' at 3011–3013 and 3017, so 3014 gives 57879 and 3018 gives 57882.
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54868) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54865) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54864) : i = i + 1
                        ' A consonant with neither 3021 nor a vowel sign after it becomes B + 1,
                        ' here 57873.
                        Case Else : TACE16Code &= ChrW(57873)
                    End Select

                ' Same layout with base 57888, for example 3006 + 54884 = 57890.
                Case Is = 2969
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57888) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54884) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54881) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54880) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57889)
                    End Select

                Case Is = 2970
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57904) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54900) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54897) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54896) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57905)
                    End Select

                Case Is = 2974
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57920) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54916) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54913) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54912) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57921)
                    End Select

                Case Is = 2975
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57936) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54932) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54929) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54928) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57937)
                    End Select

                Case Is = 2979
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57952) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54948) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54945) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54944) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57953)
                    End Select

                Case Is = 2980
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57968) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54964) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54961) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54960) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57969)
                    End Select

                Case Is = 2984
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(57984) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54980) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54977) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54976) : i = i + 1
                        Case Else : TACE16Code &= ChrW(57985)
                    End Select

                Case Is = 2986
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58000) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 54996) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 54993) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 54992) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58001)
                    End Select

                Case Is = 2990
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58016) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55012) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55009) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55008) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58017)
                    End Select

                Case Is = 2991
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58032) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55028) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55025) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55024) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58033)
                    End Select

                Case Is = 2992
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58048) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55044) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55041) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55040) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58049)
                    End Select

                Case Is = 2994
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58064) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55060) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55057) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55056) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58065)
                    End Select

                Case Is = 2997
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58080) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55076) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55073) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55072) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58081)
                    End Select

                ' Blocks follow the order of the cases rather than the input codes, so 2997 takes
                ' 58080 ahead of 2996 at 58096. Each case states its own constants, so a new
                ' consonant needs an unused block.
                Case Is = 2996
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58096) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55092) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55089) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55088) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58097)
                    End Select

                Case Is = 2995
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58112) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55108) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55105) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55104) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58113)
                    End Select

                Case Is = 2993
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58128) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55124) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55121) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55120) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58129)
                    End Select

                Case Is = 2985
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58144) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55140) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55137) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55136) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58145)
                    End Select

                Case Is = 2972
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58160) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55156) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55153) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55152) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58161)
                    End Select
                Case Is = 2998
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58176) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55172) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55169) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55168) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58177)
                    End Select
                Case Is = 2999
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58192) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55188) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55185) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55184) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58193)
                    End Select
                ' Base 58208. The 3021 branch also checks for a four-character group whose code
                ' comes after the three-character group's block.
                Case Is = 3000
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021
                            ' AndAlso reads the fourth character only when the third is ர. A match
                            ' maps all four characters to 58253, directly after the last ksha code.
                            If AscW(Source.Substring(i + 2, 1)) = 2992 AndAlso AscW(Source.Substring(i + 3, 1)) = 3008 Then
                                TACE16Code &= ChrW(58253) : i = i + 3
                            Else
                                ' Any other character after 3021 leaves the plain base 58208,
                                ' consuming two characters.
                                TACE16Code &= ChrW(58208) : i = i + 1
                            End If
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55204) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55201) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55200) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58209)
                    End Select
                Case Is = 3001
                    IntCharNext = AscW(Source.Substring(i + 1, 1))
                    Select Case IntCharNext
                        Case Is = 3021 : TACE16Code &= ChrW(58224) : i = i + 1
                        Case 3006 To 3010 : TACE16Code &= ChrW(IntCharNext + 55220) : i = i + 1
                        Case 3014 To 3016 : TACE16Code &= ChrW(IntCharNext + 55217) : i = i + 1
                        Case 3018 To 3020 : TACE16Code &= ChrW(IntCharNext + 55216) : i = i + 1
                        Case Else : TACE16Code &= ChrW(58225)
                    End Select

                ' A 3021 reaches this case only when no consonant case consumed it, for example at
                ' the start of the string or after a vowel.
                Case Is = 3021 : TACE16Code &= ChrW(57840) 'join

                ' Vowel signs that no preceding consonant absorbed map to 57842–57846, 57847–57849
                ' and 57850–57852, using the same gap-closing offset steps as the consonant
                ' blocks.
                Case 3006 To 3010 : TACE16Code &= ChrW(IntCode + 54836)
                Case 3014 To 3016 : TACE16Code &= ChrW(IntCode + 54833)
                Case 3018 To 3020 : TACE16Code &= ChrW(IntCode + 54832)
                ' Example: 3024 maps on its own to 57612.
                Case Is = 3024 : TACE16Code &= ChrW(57612)

                ' Any code not listed above, including Latin letters, digits, spaces and line
                ' breaks, is copied unchanged.
                Case Else : TACE16Code &= ChrW(IntCode) 'and the rest for numbers etc
            End Select

            ' The / operator gives a Double, which is rounded when stored in the Integer Value.
            ' Because i stays below Source.Length, the value stays under 100; for example, length
            ' 8 and i = 3 give 37.5, stored as 38. After a branch advances i, the bar jumps past
            ' the skipped characters.
            tspProcess.Value = ((i / Source.Length) * 100)
        Next i

        ' Hiding the bar and resetting the status returns the form to its idle look before the
        ' result goes back to the caller.
        tspProcess.Visible = False
        tsStatus.Text = "Ready"
        Return TACE16Code
    End Function
End Class
