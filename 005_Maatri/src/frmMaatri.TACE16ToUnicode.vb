' Converts a string from TACE16 private-use code points into standard Unicode Tamil text, one
' UTF-16 code unit at a time, while reporting progress through the form's status label and
' progress bar. Each matched code becomes a fixed Tamil literal, a code point shifted into the
' Unicode Tamil block by a constant offset, or a consonant followed by a pulli or vowel sign, so
' one input unit can expand to several output units. The status and progress controls are set
' before the loop, updated on every iteration and restored afterwards, so the function has to run
' on the thread that owns the form.
Imports Microsoft.Win32
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the source unit by unit through one Select Case and appends each replacement to str, so
    ''' output length can differ from input length; one input unit yields at most four output units,
    ''' as in the 58240 block (a three-unit cluster plus a sign) or 58253.
    ''' </summary>
    Private Function TACE16toUnicode(ByVal Source As String) As String
        ' Concatenating with an empty string turns a Nothing argument into an empty string, so
        ' Source.Length in the loop header cannot throw on null input.
        Source = Source & ""
        tsStatus.Text = "Converting..."
        ' Repaints so the "Converting..." text is drawn before the loop, which keeps the UI thread
        ' busy until the conversion finishes.
        Me.Refresh()
        ' Progress is a percentage from 0 to 100, matching the value computed at the end of each
        ' iteration.
        tspProcess.Value = 0
        tspProcess.Maximum = 100
        tspProcess.Visible = True

        Dim pos As Long
        Dim ChrCode As Integer 'Character code

        ' Starts as Nothing; VB string concatenation treats Nothing as empty, so the first +=
        ' works, but an empty source returns Nothing rather than an empty string.
        Dim str As String = Nothing
        ' For an empty source the bounds are 0 To -1 and the body never runs.
        For pos = 0 To Source.Length - 1
            ' AscW gives the UTF-16 code unit, 0 to 65535, so a character outside the Basic
            ' Multilingual Plane arrives as two surrogate units, each falling to Case Else and
            ' copied unchanged.
            ChrCode = AscW(Source.Substring(CInt(pos), 1)) ' Get character code from string
            ' The ranges are disjoint, so case order does not affect the result. Codes in the
            ' gaps, such as 57613 to 57727 or 57841, pass through unchanged.
            Select Case ChrCode ''Vowel modifiers
                ' Offset 54541 maps 57600..57607 onto 3059..3066, which lies in the Unicode Tamil
                ' block (2944 to 3071); for example 57603 - 54541 = 3062.
                Case 57600 To 57607 ''Moves infront of consonent (1,2)
                    str += ChrW(ChrCode - 54541)
                ' Unlike the offset cases, some single codes map to fixed literals; 57612 follows
                ' the 57600 run, and 57608..57611 between them pass through unchanged.
                Case 57612
                    str += "ௐ"
                ' 57728..57740 map to 3046..3058; for example 57730 - 54682 = 3048.
                Case 57728 To 57740 ''Goes behind prev charachter (1)
                    str += ChrW(ChrCode - 54682)
                Case 57840 'Pulli
                    str += "்"
                ' The dependent vowel signs are split into three runs so the output skips
                ' 3011..3013 and 3017: the offset shrinks by 3 and then by 1, making 57846 -> 3010
                ' and 57847 -> 3014, then 57849 -> 3016 and 57850 -> 3018.
                Case 57842 To 57846 ''Goes beneath the prev character (2)
                    str += ChrW(ChrCode - 54836)
                Case 57847 To 57849
                    str += ChrW(ChrCode - 54833)
                Case 57850 To 57852
                    str += ChrW(ChrCode - 54832)
                ' Same scheme for the standalone vowels: 57857..57862 -> 2949..2954, 57863..57865
                ' -> 2958..2960 and 57866..57868 -> 2962..2964, skipping 2955..2957 and 2961.
                Case 57857 To 57862 ''Goes ontop of prev charachter (1)
                    str += ChrW(ChrCode - 54908)
                Case 57863 To 57865
                    str += ChrW(ChrCode - 54905)
                Case 57866 To 57868
                    str += ChrW(ChrCode - 54904)
                ' 57869 is a fixed literal right after the standalone vowels; 57870 and 57871 pass
                ' through unchanged.
                Case 57869
                    str += "ஃ"
                ' Each consonant owns a 16-code block of which the first 13 codes are used; with k
                ' = code - block start, k = 0 adds a pulli, k = 1 leaves the bare consonant
                ' because no branch matches, and k = 2..12 append the same signs as 57842..57852.
                ' Example: 57875 gives k = 3, so the consonant is followed by 57875 - 54868 =
                ' 3007.
                Case 57872 To 57884
                    str += "க"
                    ' The three sub-ranges repeat those of the standalone vowel signs, and each
                    ' offset is that sign's offset plus 32, the distance from 57842 to 57874
                    ' (54836 + 32 = 54868).
                    If ChrCode = 57872 Then
                        str += "்"
                    ElseIf ChrCode >= 57874 And ChrCode <= 57878 Then
                        str += ChrW(ChrCode - 54868)
                    ElseIf ChrCode >= 57879 And ChrCode <= 57881 Then
                        str += ChrW(ChrCode - 54865)
                    ElseIf ChrCode >= 57882 And ChrCode <= 57884 Then
                        str += ChrW(ChrCode - 54864)
                    End If
                ' Each later block starts 16 codes higher and each of its offsets is 16 larger, so
                ' the appended sign depends only on k; 57892 - 54884 = 3008, the same result as
                ' 57876 - 54868 in the previous block.
                Case 57888 To 57900
                    str += "ங"
                    If ChrCode = 57888 Then
                        str += "்"
                    ElseIf ChrCode >= 57890 And ChrCode <= 57894 Then
                        str += ChrW(ChrCode - 54884)
                    ElseIf ChrCode >= 57895 And ChrCode <= 57897 Then
                        str += ChrW(ChrCode - 54881)
                    ElseIf ChrCode >= 57898 And ChrCode <= 57900 Then
                        str += ChrW(ChrCode - 54880)
                    End If
                Case 57904 To 57916
                    str += "ச"
                    If ChrCode = 57904 Then
                        str += "்"
                    ElseIf ChrCode >= 57906 And ChrCode <= 57910 Then
                        str += ChrW(ChrCode - 54900)
                    ElseIf ChrCode >= 57911 And ChrCode <= 57913 Then
                        str += ChrW(ChrCode - 54897)
                    ElseIf ChrCode >= 57914 And ChrCode <= 57916 Then
                        str += ChrW(ChrCode - 54896)
                    End If
                Case 57920 To 57932
                    str += "ஞ"
                    If ChrCode = 57920 Then
                        str += "்"
                    ElseIf ChrCode >= 57922 And ChrCode <= 57926 Then
                        str += ChrW(ChrCode - 54916)
                    ElseIf ChrCode >= 57927 And ChrCode <= 57929 Then
                        str += ChrW(ChrCode - 54913)
                    ElseIf ChrCode >= 57930 And ChrCode <= 57932 Then
                        str += ChrW(ChrCode - 54912)
                    End If
                Case 57936 To 57948
                    str += "ட"
                    If ChrCode = 57936 Then
                        str += "்"
                    ElseIf ChrCode >= 57938 And ChrCode <= 57942 Then
                        str += ChrW(ChrCode - 54932)
                    ElseIf ChrCode >= 57943 And ChrCode <= 57945 Then
                        str += ChrW(ChrCode - 54929)
                    ElseIf ChrCode >= 57946 And ChrCode <= 57948 Then
                        str += ChrW(ChrCode - 54928)
                    End If
                Case 57952 To 57964
                    str += "ண"
                    If ChrCode = 57952 Then
                        str += "்"
                    ElseIf ChrCode >= 57954 And ChrCode <= 57958 Then
                        str += ChrW(ChrCode - 54948)
                    ElseIf ChrCode >= 57959 And ChrCode <= 57961 Then
                        str += ChrW(ChrCode - 54945)
                    ElseIf ChrCode >= 57962 And ChrCode <= 57964 Then
                        str += ChrW(ChrCode - 54944)
                    End If
                Case 57968 To 57980
                    str += "த"
                    If ChrCode = 57968 Then
                        str += "்"
                    ElseIf ChrCode >= 57970 And ChrCode <= 57974 Then
                        str += ChrW(ChrCode - 54964)
                    ElseIf ChrCode >= 57975 And ChrCode <= 57977 Then
                        str += ChrW(ChrCode - 54961)
                    ElseIf ChrCode >= 57978 And ChrCode <= 57980 Then
                        str += ChrW(ChrCode - 54960)
                    End If
                Case 57984 To 57996
                    str += "ந"
                    If ChrCode = 57984 Then
                        str += "்"
                    ElseIf ChrCode >= 57986 And ChrCode <= 57990 Then
                        str += ChrW(ChrCode - 54980)
                    ElseIf ChrCode >= 57991 And ChrCode <= 57993 Then
                        str += ChrW(ChrCode - 54977)
                    ElseIf ChrCode >= 57994 And ChrCode <= 57996 Then
                        str += ChrW(ChrCode - 54976)
                    End If
                Case 58000 To 58012
                    str += "ப"
                    If ChrCode = 58000 Then
                        str += "்"
                    ElseIf ChrCode >= 58002 And ChrCode <= 58006 Then
                        str += ChrW(ChrCode - 54996)
                    ElseIf ChrCode >= 58007 And ChrCode <= 58009 Then
                        str += ChrW(ChrCode - 54993)
                    ElseIf ChrCode >= 58010 And ChrCode <= 58012 Then
                        str += ChrW(ChrCode - 54992)
                    End If
                Case 58016 To 58028
                    str += "ம"
                    If ChrCode = 58016 Then
                        str += "்"
                    ElseIf ChrCode >= 58018 And ChrCode <= 58022 Then
                        str += ChrW(ChrCode - 55012)
                    ElseIf ChrCode >= 58023 And ChrCode <= 58025 Then
                        str += ChrW(ChrCode - 55009)
                    ElseIf ChrCode >= 58026 And ChrCode <= 58028 Then
                        str += ChrW(ChrCode - 55008)
                    End If
                Case 58032 To 58044
                    str += "ய"
                    If ChrCode = 58032 Then
                        str += "்"
                    ElseIf ChrCode >= 58034 And ChrCode <= 58038 Then
                        str += ChrW(ChrCode - 55028)
                    ElseIf ChrCode >= 58039 And ChrCode <= 58041 Then
                        str += ChrW(ChrCode - 55025)
                    ElseIf ChrCode >= 58042 And ChrCode <= 58044 Then
                        str += ChrW(ChrCode - 55024)
                    End If
                Case 58048 To 58060
                    str += "ர"
                    If ChrCode = 58048 Then
                        str += "்"
                    ElseIf ChrCode >= 58050 And ChrCode <= 58054 Then
                        str += ChrW(ChrCode - 55044)
                    ElseIf ChrCode >= 58055 And ChrCode <= 58057 Then
                        str += ChrW(ChrCode - 55041)
                    ElseIf ChrCode >= 58058 And ChrCode <= 58060 Then
                        str += ChrW(ChrCode - 55040)
                    End If
                Case 58064 To 58076
                    str += "ல"
                    If ChrCode = 58064 Then
                        str += "்"
                    ElseIf ChrCode >= 58066 And ChrCode <= 58070 Then
                        str += ChrW(ChrCode - 55060)
                    ElseIf ChrCode >= 58071 And ChrCode <= 58073 Then
                        str += ChrW(ChrCode - 55057)
                    ElseIf ChrCode >= 58074 And ChrCode <= 58076 Then
                        str += ChrW(ChrCode - 55056)
                    End If
                Case 58080 To 58092
                    str += "வ"
                    If ChrCode = 58080 Then
                        str += "்"
                    ElseIf ChrCode >= 58082 And ChrCode <= 58086 Then
                        str += ChrW(ChrCode - 55076)
                    ElseIf ChrCode >= 58087 And ChrCode <= 58089 Then
                        str += ChrW(ChrCode - 55073)
                    ElseIf ChrCode >= 58090 And ChrCode <= 58092 Then
                        str += ChrW(ChrCode - 55072)
                    End If
                Case 58096 To 58108
                    str += "ழ"
                    If ChrCode = 58096 Then
                        str += "்"
                    ElseIf ChrCode >= 58098 And ChrCode <= 58102 Then
                        str += ChrW(ChrCode - 55092)
                    ElseIf ChrCode >= 58103 And ChrCode <= 58105 Then
                        str += ChrW(ChrCode - 55089)
                    ElseIf ChrCode >= 58106 And ChrCode <= 58108 Then
                        str += ChrW(ChrCode - 55088)
                    End If
                Case 58112 To 58124
                    str += "ள"
                    If ChrCode = 58112 Then
                        str += "்"
                    ElseIf ChrCode >= 58114 And ChrCode <= 58118 Then
                        str += ChrW(ChrCode - 55108)
                    ElseIf ChrCode >= 58119 And ChrCode <= 58121 Then
                        str += ChrW(ChrCode - 55105)
                    ElseIf ChrCode >= 58122 And ChrCode <= 58124 Then
                        str += ChrW(ChrCode - 55104)
                    End If
                Case 58128 To 58140
                    str += "ற"
                    If ChrCode = 58128 Then
                        str += "்"
                    ElseIf ChrCode >= 58130 And ChrCode <= 58134 Then
                        str += ChrW(ChrCode - 55124)
                    ElseIf ChrCode >= 58135 And ChrCode <= 58137 Then
                        str += ChrW(ChrCode - 55121)
                    ElseIf ChrCode >= 58138 And ChrCode <= 58140 Then
                        str += ChrW(ChrCode - 55120)
                    End If
                Case 58144 To 58156
                    str += "ன"
                    If ChrCode = 58144 Then
                        str += "்"
                    ElseIf ChrCode >= 58146 And ChrCode <= 58150 Then
                        str += ChrW(ChrCode - 55140)
                    ElseIf ChrCode >= 58151 And ChrCode <= 58153 Then
                        str += ChrW(ChrCode - 55137)
                    ElseIf ChrCode >= 58154 And ChrCode <= 58156 Then
                        str += ChrW(ChrCode - 55136)
                    End If
                Case 58160 To 58172
                    str += "ஜ"
                    If ChrCode = 58160 Then
                        str += "்"
                    ElseIf ChrCode >= 58162 And ChrCode <= 58166 Then
                        str += ChrW(ChrCode - 55156)
                    ElseIf ChrCode >= 58167 And ChrCode <= 58169 Then
                        str += ChrW(ChrCode - 55153)
                    ElseIf ChrCode >= 58170 And ChrCode <= 58172 Then
                        str += ChrW(ChrCode - 55152)
                    End If
                Case 58176 To 58188
                    str += "ஶ"
                    If ChrCode = 58176 Then
                        str += "்"
                    ElseIf ChrCode >= 58178 And ChrCode <= 58182 Then
                        str += ChrW(ChrCode - 55172)
                    ElseIf ChrCode >= 58183 And ChrCode <= 58185 Then
                        str += ChrW(ChrCode - 55169)
                    ElseIf ChrCode >= 58186 And ChrCode <= 58188 Then
                        str += ChrW(ChrCode - 55168)
                    End If
                Case 58192 To 58204
                    str += "ஷ"
                    If ChrCode = 58192 Then
                        str += "்"
                    ElseIf ChrCode >= 58194 And ChrCode <= 58198 Then
                        str += ChrW(ChrCode - 55188)
                    ElseIf ChrCode >= 58199 And ChrCode <= 58201 Then
                        str += ChrW(ChrCode - 55185)
                    ElseIf ChrCode >= 58202 And ChrCode <= 58204 Then
                        str += ChrW(ChrCode - 55184)
                    End If
                Case 58208 To 58220
                    str += "ஸ"
                    If ChrCode = 58208 Then
                        str += "்"
                    ElseIf ChrCode >= 58210 And ChrCode <= 58214 Then
                        str += ChrW(ChrCode - 55204)
                    ElseIf ChrCode >= 58215 And ChrCode <= 58217 Then
                        str += ChrW(ChrCode - 55201)
                    ElseIf ChrCode >= 58218 And ChrCode <= 58220 Then
                        str += ChrW(ChrCode - 55200)
                    End If
                Case 58224 To 58236
                    str += "ஹ"
                    If ChrCode = 58224 Then
                        str += "்"
                    ElseIf ChrCode >= 58226 And ChrCode <= 58230 Then
                        str += ChrW(ChrCode - 55220)
                    ElseIf ChrCode >= 58231 And ChrCode <= 58233 Then
                        str += ChrW(ChrCode - 55217)
                    ElseIf ChrCode >= 58234 And ChrCode <= 58236 Then
                        str += ChrW(ChrCode - 55216)
                    End If
                ' This block's codes carry the same k rule as the single-consonant blocks but
                ' prepend a three-unit cluster, so 58240 yields the cluster followed by another
                ' pulli and 58242 yields the cluster plus 3006.
                Case 58240 To 58252
                    str += "க்ஷ"
                    If ChrCode = 58240 Then
                        str += "்"
                    ElseIf ChrCode >= 58242 And ChrCode <= 58246 Then
                        str += ChrW(ChrCode - 55236)
                    ElseIf ChrCode >= 58247 And ChrCode <= 58249 Then
                        str += ChrW(ChrCode - 55233)
                    ElseIf ChrCode >= 58250 And ChrCode <= 58252 Then
                        str += ChrW(ChrCode - 55232)
                    End If
                ' 58253 sits directly after the last code of the block above and expands to a
                ' four-unit literal.
                Case 58253
                    str += "ஸ்ரீ"
                ' Anything unmatched, including ASCII, spaces, text already in the Unicode Tamil
                ' block and the unused codes after each consonant block such as 57885..57887, is
                ' copied unchanged.
                Case Else
                    str += ChrW(ChrCode)
            End Select
            ' The / operator yields a Double, so this is a true fraction; because pos stops at
            ' Length - 1 the bar stays below 100 inside the loop, e.g. a length of 4 gives 0, 25,
            ' 50, 75. An empty source skips the loop, so Length is never zero here.
            tspProcess.Value = CInt((pos / (Source.Length)) * 100)
        Next

        ' Restores the idle state set up at the top of the function: the bar is hidden again and
        ' the status text returns to "Ready".
        tspProcess.Visible = False
        tsStatus.Text = "Ready"

        ' The caller receives the concatenated result, or Nothing when Source was empty or
        ' Nothing.
        Return str
    End Function
End Class
