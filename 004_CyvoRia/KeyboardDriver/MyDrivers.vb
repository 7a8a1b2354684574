''' <summary>
''' A user encoding made with MyEncoding (003): the glyph string the user gave each Tamil letter,
''' read from the encoding's .enc file with MyEncoding's own EncodeDecode.
''' </summary>
Friend Class MyEncodingGlyphs

    Private Const Marker As String = "IT-MyEncoding-Y0T5A1A2"
    Private ReadOnly Glyphs As New Dictionary(Of String, String)

    ''' <summary>
    ''' The 360 letters in the order of MyEncoding's grid (frmMyEncoding.AddUnicodeChars): the
    ''' vowels and ஃ; each consonant bare, with each vowel sign and with the pulli; ஶ்ரீ; the signs;
    ''' the numerals and the other Tamil signs.
    ''' </summary>
    Private Shared Function Letters() As List(Of String)
        Dim List As New List(Of String)
        For Each c As Char In "அஆஇஈஉஊஎஏஐஒஓஔஃ"
            List.Add(c)
        Next
        For Each Consonant As String In "க ங ச ஞ ட ண த ந ப ம ய ர ல வ ழ ள ற ன ஜ ஸ ஹ ஷ ஶ க்ஷ".Split(" "c)
            List.Add(Consonant)
            For Each Sign As Char In "ாிீுூெேைொோௌ்"
                List.Add(Consonant & Sign)
            Next
        Next
        List.Add("ஶ்ரீ")
        For Each c As Char In "ாிீுூெேைொோௌ்௦௧௨௩௪௫௬௭௮௯௰௱௲௳௴௵௶௷௸௹௺ௐ"
            List.Add(c)
        Next
        Return List
    End Function

    ''' <summary>The file's glyphs, or Nothing for a file that is not a MyEncoding file.</summary>
    Friend Shared Function Read(ByVal Path As String) As MyEncodingGlyphs
        Dim Lines As New List(Of String)
        For Each Line As String In IO.File.ReadAllLines(Path)
            Lines.Add(EncodeDecode.Decrypt(Line))
        Next
        ' The marker line, then the header, whose first line is its own length, then the glyphs.
        Dim HeaderLines As Integer
        If Lines.Count < 2 OrElse Lines(0) <> Marker OrElse Not Integer.TryParse(Lines(1), HeaderLines) Then Return Nothing
        Dim Table As New MyEncodingGlyphs
        Dim All As List(Of String) = Letters()
        For k As Integer = 0 To All.Count - 1
            If 1 + HeaderLines + k < Lines.Count Then Table.Glyphs(All(k)) = Lines(1 + HeaderLines + k)
        Next
        Return Table
    End Function

    ''' <summary>The word in the user's glyphs, letter by letter (the longest letter first).</summary>
    Friend Function Encode(ByVal Word As String) As String
        Word = Word.Replace(Pending, "")
        Dim Text As New System.Text.StringBuilder
        Dim i As Integer = 0
        While i < Word.Length
            Dim Len As Integer = Math.Min(4, Word.Length - i)
            While Len > 1 AndAlso Not Glyphs.ContainsKey(Word.Substring(i, Len))
                Len -= 1
            End While
            Dim Glyph As String = Nothing
            Text.Append(If(Glyphs.TryGetValue(Word.Substring(i, Len), Glyph), Glyph, Word.Substring(i, Len)))
            i += Len
        End While
        Return Text.ToString
    End Function

End Class

''' <summary>A driver typing a user encoding; InstallHook takes its .enc file.</summary>
Public MustInherit Class MyEncodingDriver
    Inherits TamilDriver
    Friend Sub New(ByVal Layout As Layout)
        MyBase.New(Layout, Nothing)
    End Sub
    ''' <summary>A file that is not a MyEncoding file is refused: no hook, keys stay English.</summary>
    Public Overloads Sub InstallHook(ByVal Path As String)
        Dim Glyphs As MyEncodingGlyphs = MyEncodingGlyphs.Read(Path)
        If Glyphs Is Nothing Then Exit Sub
        Encoder = AddressOf Glyphs.Encode
        InstallHook()
    End Sub
End Class

''' <summary>Phonetic layout, typing a user encoding.</summary>
Public Class My_Phonetic
    Inherits MyEncodingDriver
    Public Sub New()
        MyBase.New(New PhoneticLayout)
    End Sub
End Class

''' <summary>Typewriter layout, typing a user encoding.</summary>
Public Class My_Typewriter
    Inherits MyEncodingDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(False))
    End Sub
End Class
