Option Compare Binary
Option Explicit On

Module NUMinWords

    ''' <summary>
    ''' Splits the digits into groups of seven from the right, one crore per group, and spells each
    ''' group with GetPartWord. For 123456789 the length is 9, so the leading group is "12" and the
    ''' loop then takes "3456789" from position 3. Zero yields no words.
    ''' </summary>
    Public Function GetNumberinWords(ByVal Num As Long) As String
        '*****************************************************
        'Function Name      :getNumberinWords
        ' Purpose           : PUBLIC Function to convert large Numbers into words.
        '                   : Maximum 14 Digit Number can be converted.
        ' Function Type    : String
        ' Arguments        : Num - Long Variable to be converted
        ' Returns          : Converted Number in words
        '******************************************************
        Dim tempWord As String = Nothing
        Dim length As UInt16 = 0
        Dim tempNum As String

        tempNum = Num.ToString
        length = Len(tempNum)

        If length > 7 Then
            ' When the length is a multiple of seven there is no partial leading group, and the
            ' loop handles every group.
            If length Mod 7 <> 0 Then
                ' A leading lone 1 is written as ஒரு, the form used before a unit word.
                If length Mod 7 = 1 And CDbl(Left(tempNum, 1)) = 1 Then
                    tempWord = "ஒரு"
                    If CDbl(Right(tempNum, (length - 1))) = 0 Then
                        ' Past fourteen digits the leading group counts crores of crores, and it
                        ' gets the unit word twice.
                        If length > 14 Then
                            tempWord = tempWord & " கோடியே"
                        End If
                        tempWord = tempWord & " கோடி"
                        ' With length 0 the loop below runs no times, because it counts down from
                        ' 0 to 1.
                        length = 0
                    Else
                        tempWord = tempWord & " கோடியே "
                    End If
                Else
                    ' A final ஒன்று is swapped for ஒரு before the unit word, as in twenty-one
                    ' crore, where Join has merged it into ...ொன்று. Both are five UTF-16
                    ' characters, hence the 5.
                    tempWord = GetPartWord(CLng(Left(tempNum, (length Mod 7))))
                    If Right(tempWord, 5) = "ஒன்று" Then
                        tempWord = Left(tempWord, (Len(tempWord) - 5))
                        tempWord = tempWord & "ஒரு"
                    ElseIf Right(tempWord, 5) = "ொன்று" Then
                        tempWord = Left(tempWord, (Len(tempWord) - 5)) & "ொரு"
                    End If
                    If CDbl(Right(tempNum, (length - (length Mod 7)))) = 0 Then
                        If length > 14 Then
                            tempWord = tempWord & " கோடியே"
                        End If
                        tempWord = tempWord & " கோடி"
                        length = 0
                    Else
                        tempWord = tempWord & " கோடியே "
                    End If
                End If
            End If
            ' Walks the full seven-digit groups from the most significant. For length 15 the
            ' groups start at positions 2 and 9; for length 14, at 1 and 8.
            For i As Double = Math.Floor(length / 7) To 1 Step -1
                tempWord = tempWord & GetPartWord(CLng(Mid(tempNum, (length - (7 * i) + 1), 7)))
                If i <> 1 Then
                    ' If every digit after this group is zero the number ends here. Otherwise the
                    ' connective form leads into the next group. The last group (i = 1) takes no
                    ' unit word.
                    If CDbl(Right(tempNum, (7 * (i - 1)))) = 0 Then
                        tempWord = tempWord & " கோடி"
                        Exit For
                    Else
                        tempWord = tempWord & " கோடியே "
                    End If
                End If
            Next
        Else
            tempWord = tempWord & GetPartWord(CLng(tempNum))
        End If
        Return tempWord
    End Function

    ''' <summary>
    ''' The inverse of GetNumberinWords. Every word is looked up in the module's own tables, and a
    ''' word merged by Join is split back into its parts. Below a crore the counts add up, with
    ''' ஆயிரம் and இலட்சம் multiplying the count before them; each கோடி or கோடியே closes a group and
    ''' moves everything read so far up by a crore. Throws on empty text or a word it does not know.
    ''' </summary>
    Public Function GetWordstoNUM(ByVal Words As String) As Long
        Dim Table As New Dictionary(Of String, Long)
        Table("ஒரு") = 1
        For i As UInt16 = 1 To 19
            Table(Trim(GetOnes(i))) = i
        Next
        For i As UInt16 = 2 To 9
            Table(GetTens(i)) = i * 10
            Table(GetATens(i)) = i * 10
        Next
        For i As UInt16 = 1 To 9
            Table(GetHundreds(i)) = i * 100
            Table(Trim(GetAHundreds(i))) = i * 100
        Next
        Table("ஆயிரம்") = 1000
        Table("ஆயிரத்து") = 1000
        Table("இலட்சம்") = 100000
        Table("இலட்சத்து") = 100000
        Table("கோடி") = 10000000
        Table("கோடியே") = 10000000

        Dim total As Long = 0
        Dim group As Long = 0
        Dim small As Long = 0
        Dim count As Integer = 0
        For Each Word As String In Words.Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim Parts As List(Of Long) = SplitWord(Word, Table)
            If Parts Is Nothing Then
                Throw New ArgumentException("Unknown word: " & Word)
            End If
            For Each Value As Long In Parts
                count = count + 1
                If Value = 10000000 Then
                    total = (total + group + small) * Value
                    group = 0
                    small = 0
                ElseIf Value >= 1000 Then
                    ' A bare ஆயிரம் is one thousand.
                    If small = 0 Then small = 1
                    group = group + small * Value
                    small = 0
                Else
                    small = small + Value
                End If
            Next
        Next
        If count = 0 Then
            Throw New ArgumentException("No number in words")
        End If
        Return total + group + small
    End Function

    ''' <summary>
    ''' Returns the values of a word: one for a word in Table, or those of the parts that Join merged
    ''' into it, found where a vowel sign follows a first part that ends in ு. Nothing if unknown.
    ''' </summary>
    Private Function SplitWord(ByVal Word As String, ByVal Table As Dictionary(Of String, Long)) As List(Of Long)
        If Table.ContainsKey(Word) Then
            Return New List(Of Long)(New Long() {Table(Word)})
        End If
        For i As Integer = 1 To Len(Word) - 1
            Dim Sign As Integer = AscW(Word.Chars(i))
            Dim Source As String = Left(Word, i) & ChrW(&HBC1)
            If Sign >= &HBBE And Sign <= &HBCC And Table.ContainsKey(Source) Then
                Dim Rest As List(Of Long) = SplitWord(ChrW(Sign - 56) & Mid(Word, i + 2), Table)
                If Rest IsNot Nothing Then
                    Rest.Insert(0, Table(Source))
                    Return Rest
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Spells 0 to 9999999 by consuming tempNum from the left: lakhs, thousands, hundreds, then the
    ''' last two digits. A stage ends the loop with the plain unit word when everything after it is
    ''' zero. Otherwise it appends the connective form and keeps the rest.
    ''' </summary>
    Private Function GetPartWord(ByVal Num As Long) As String
        '*******************************************************
        ' Function Name         : getPartWord
        ' Purpose               : PRIVATE Function to convert Numbers to words
        ' Function Type        : String
        ' Arguments            : Num - Long, Variable to be converted
        ' Returns              : Converted Number in words
        '*******************************************************

        Dim tempWord As String = Nothing
        Dim tempNum As String
        tempNum = Num.ToString
        Dim length As UInt16 = Len(tempNum)

        While length > 0
            Select Case length
                Case 6, 7
                    ' Digits above the last five are the lakh count, 1 to 99. This case only runs
                    ' first, since later stages never leave more than five digits.
                    tempWord = GetLakhs(Left(tempNum, length - 5))
                    If CDbl(Right(tempNum, 5)) = 0 Then
                        tempWord = tempWord & " இலட்சம்"
                        Exit While
                    Else
                        tempWord = tempWord & " இலட்சத்து "
                        ' Right keeps leading zeros, so 1005000 goes on as "05000" with length 5.
                        tempNum = Right(tempNum, 5)
                    End If
                Case 4, 5
                    Dim temp As UInt16
                    temp = Left(tempNum, length - 3)
                    ' A zero thousands part, as in "00345", adds nothing and falls through to the
                    ' hundreds.
                    If temp <> 0 Then
                        tempWord = tempWord & GetThousands(temp)
                        If CDbl(Right(tempNum, 3)) = 0 Then
                            ' For exactly one thousand, GetThousands returns Nothing and the bare
                            ' unit word is used. Other counts merge into it through Join.
                            If temp = 1 Then
                                tempWord = tempWord & " ஆயிரம்"
                                Exit While
                            Else : tempWord = Join(tempWord, "ஆயிரம்")
                                Exit While
                            End If
                        Else
                            If temp = 1 Then
                                tempWord = tempWord & " ஆயிரத்து "
                            Else : tempWord = Join(tempWord, "ஆயிரத்து ")
                            End If

                        End If
                    End If
                    tempNum = Right(tempNum, 3)
                Case 3
                    If CDbl(Right(tempNum, 2)) = 0 Then
                        tempWord = tempWord & GetHundreds(Left(tempNum, 1))
                        Exit While
                    Else
                        ' A leading 0, as in "045", gets no hundreds word, because GetAHundreds
                        ' has no case for 0.
                        tempWord = tempWord & GetAHundreds(Left(tempNum, 1))
                        tempNum = Right(tempNum, 2)
                    End If
                Case 1, 2
                    ' Below 20 the value is looked up whole. This covers 10 to 19 and drops a
                    ' leading zero such as "05".
                    If CDbl(tempNum) >= 20 Then
                        If CDbl(Right(tempNum, 1)) = 0 Then
                            tempWord = tempWord & GetTens(Left(tempNum, 1))
                            Exit While
                        ElseIf CDbl(Right(tempNum, 1)) = 3 Or CDbl(Right(tempNum, 1)) = 4 Then
                            tempWord = tempWord & " " & GetATens(Left(tempNum, 1)) & " " & GetOnes(Right(tempNum, 1))
                        Else : tempWord = tempWord & " " & Join(GetATens(Left(tempNum, 1)), GetOnes(Right(tempNum, 1)))
                        End If

                    Else : tempWord = tempWord & GetOnes(CInt(tempNum))
                    End If

                    ' Clearing tempNum makes its length 0 and ends the loop.
                    tempNum = Nothing
            End Select
            length = Len(tempNum)
        End While

        Return tempWord
    End Function

    ''' <summary>
    ''' Returns Nothing for 0 or anything above 19.
    ''' </summary>
    Private Function GetOnes(ByVal Num As UInt16) As String
        '*******************************************************
        ' Function Name         : getOnes
        ' Purpose               : PRIVATE Function to return equivalent value for Numbers between 1 and 19
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*******************************************************

        Dim tempWord As String = Nothing
        Select Case Num
            Case 1 : tempWord = "ஒன்று"
            Case 2 : tempWord = "இரண்டு"
            Case 3 : tempWord = "மூன்று"
            Case 4 : tempWord = "நான்கு"
            Case 5 : tempWord = "ஐந்து"
            Case 6 : tempWord = "ஆறு"
            Case 7 : tempWord = "ஏழு"
            Case 8 : tempWord = "எட்டு"
            Case 9 : tempWord = "ஒன்பது"
            Case 10 : tempWord = " பத்து"
            Case 11 : tempWord = "பதினொன்று"
            Case 12 : tempWord = "பன்னிரண்டு"
            Case 13 : tempWord = "பதின்மூன்று"
            Case 14 : tempWord = "பதினான்கு"
            Case 15 : tempWord = "பதினைந்து"
            Case 16 : tempWord = "பதினாறு"
            Case 17 : tempWord = "பதினேழு"
            Case 18 : tempWord = "பதினெட்டு"
            Case 19 : tempWord = "பத்தொன்பது"
        End Select
        Return tempWord
    End Function

    Private Function GetAOnes(ByVal Num As UInt16) As String

        Dim tempWord As String = Nothing

        Return tempWord
    End Function

    ''' <summary>
    ''' Used only when the units digit is 0. Any Num outside 2 to 9 returns Nothing.
    ''' </summary>
    Private Function GetTens(ByVal Num As UInt16) As String
        '*****************************************************
        ' Function Name         : getTens
        ' Purpose               : PRIVATE Function to return equivalent value for Numbers above 19,ending with zero
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************

        Dim tempWord As String = Nothing

        Select Case Num
            Case 2 : tempWord = "இருபது"
            Case 3 : tempWord = "முப்பது"
            Case 4 : tempWord = "நாற்பது"
            Case 5 : tempWord = "ஐம்பது"
            Case 6 : tempWord = "அறுபது"
            Case 7 : tempWord = "எழுபது"
            Case 8 : tempWord = "எண்பது"
            Case 9 : tempWord = "தொண்ணூறு"
        End Select
        Return tempWord
    End Function

    ''' <summary>
    ''' Connective forms, used only before a units word.
    ''' </summary>
    Private Function GetATens(ByVal Num As UInt16) As String
        '*****************************************************
        ' Function Name         : getATens
        ' Purpose               : PRIVATE Function to return the tens part of Numbers above 19,not ending with zero
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************

        Dim tempWord As String = Nothing

        Select Case Num
            Case 2 : tempWord = "இருபத்து"
            Case 3 : tempWord = "முப்பத்து"
            Case 4 : tempWord = "நாற்பத்து"
            Case 5 : tempWord = "ஐம்பத்து"
            Case 6 : tempWord = "அறுபத்து"
            Case 7 : tempWord = "எழுபத்து"
            Case 8 : tempWord = "எண்பத்து"
            Case 9 : tempWord = "தொண்ணூற்று"
        End Select
        Return tempWord
    End Function


    Private Function GetHundreds(ByVal Num As UInt16) As String
        '*****************************************************
        ' Function Name         : getHundreds
        ' Purpose               : PRIVATE Function to return equivalent value for Numbers above 99,ending with Hundred
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************

        Dim tempWord As String = Nothing

        Select Case Num
            Case 1 : tempWord = "நூறு"
            Case 2 : tempWord = "இருநூறு"
            Case 3 : tempWord = "முந்நூறு"
            Case 4 : tempWord = "நானூறு"
            Case 5 : tempWord = "ஐந்நூறு"
            Case 6 : tempWord = "அறுநூறு"
            Case 7 : tempWord = "எழுநூறு"
            Case 8 : tempWord = "எண்ணூறு"
            Case 9 : tempWord = "தொள்ளாயிரம்"

        End Select
        Return tempWord
    End Function

    ''' <summary>
    ''' The trailing space separates this form from the digits that follow. Num 0 returns Nothing.
    ''' </summary>
    Private Function GetAHundreds(ByVal Num As UInt16) As String
        '*****************************************************
        ' Function Name         : getAHundreds
        ' Purpose               : PRIVATE Function to return equivalent value for Numbers above 99
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************

        Dim tempWord As String = Nothing

        Select Case Num
            Case 1 : tempWord = "நூற்று "
            Case 2 : tempWord = "இருநூற்று "
            Case 3 : tempWord = "முந்நூற்று "
            Case 4 : tempWord = "நானூற்று "
            Case 5 : tempWord = "ஐந்நூற்று "
            Case 6 : tempWord = "அறுநூற்று "
            Case 7 : tempWord = "எழுநூற்று "
            Case 8 : tempWord = "எண்ணூற்று "
            Case 9 : tempWord = "தொள்ளாயிரத்து "
        End Select
        Return tempWord
    End Function

    ''' <summary>
    ''' Takes the thousands count, 1 to 99, and splits it into tens and units by the same rules
    ''' GetPartWord uses for the last two digits.
    ''' </summary>
    Private Function GetThousands(ByVal Num As UInt16) As String
        '*****************************************************
        'Function Name         : getThousands
        ' Purpose              : PRIVATE Function to return equivalent value for the thousands part of a Number
        '                     : ie.,Only for 4-5 Digit Numbers
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************


        Dim tempWord As String = Nothing

        ' One gives Nothing because the caller writes the bare ஆயிரம் itself.
        If Num = 1 Then
            tempWord = Nothing
        ElseIf Num >= 20 Then
            If CDbl(Right(Num, 1)) = 0 Then
                tempWord = GetTens(Left(Num, 1))
            ElseIf CDbl(Right(Num, 1)) = 3 Or CDbl(Right(Num, 1)) = 4 Then
                tempWord = tempWord & " " & GetATens(Left(Num, 1)) & " " & GetOnes(Right(Num, 1))
            Else : tempWord = tempWord & " " & Join(GetATens(Left(Num, 1)), GetOnes(Right(Num, 1)))
            End If
        Else : tempWord = tempWord & GetOnes(Num)
        End If
        Return tempWord
    End Function

    ''' <summary>
    ''' Takes the lakh count, 1 to 99. A count of 1 gives ஒரு, the form used before a unit word.
    ''' </summary>
    Private Function GetLakhs(ByVal Num As UInt16) As String
        '*****************************************************
        'Function Name         : getLakhs
        ' Purpose              : PRIVATE Function to return equivalent value for the lakhs part of a Number
        '                      : ie.,Only for 6-7 Digit Numbers
        ' Function Type        : String
        ' Arguments            : Num- integer, Variable to be converted
        ' Returns              : Equivalent Number in words
        '*****************************************************
        Dim tempWord As String = Nothing

        If Num = 1 Then
            tempWord = "ஒரு"
        ElseIf Num < 20 Then
            tempWord = GetOnes(Num)
        ElseIf CDbl(Right(Num.ToString, 1)) = 0 Then
            tempWord = GetTens(Left(Num, 1))
        ElseIf CDbl(Right(Num, 1)) = 3 Or CDbl(Right(Num, 1)) = 4 Then
            tempWord = tempWord & " " & GetATens(Left(Num, 1)) & " " & GetOnes(Right(Num, 1))
        Else : tempWord = tempWord & " " & Join(GetATens(Left(Num, 1)), GetOnes(Right(Num, 1)))
        End If

        Return tempWord

    End Function

    ''' <summary>
    ''' Drops the last character of Source and replaces the first character of Destination with its
    ''' code plus 56. Join("இரண்டு", "ஆயிரம்") gives "இரண்டாயிரம்". Destination must not be empty,
    ''' since AscW needs its first character. A Nothing Source returns Destination unchanged.
    ''' </summary>
    Private Function Join(ByVal Source As String, ByVal Destination As String) As String
        '*****************************************************
        'Function Name         : join
        'Purpose               : PRIVATE Function to add 'ou'(&க) sound between two converted words.
        'Returns              : String joined by 'ou'.
        '*****************************************************
        Dim tempString As String = Nothing
        If Source = Nothing Then
            tempString = Destination
        Else : tempString = Left(Source, Len(Source) - 1) & ChrW(AscW(Left(Destination, 1)) + 56) & Right(Destination, Len(Destination) - 1)
        End If
        Return tempString
    End Function

End Module
