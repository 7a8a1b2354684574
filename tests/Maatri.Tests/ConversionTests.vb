Imports Maatri
Imports Xunit

Public Class ConversionTests
    Implements IDisposable
    Private ReadOnly f As New frmMaatri

    ' The vowels, ஸ்ரீ, and each consonant (grantha letters, க்ஷ and ஶ too) bare, with ் and with
    ' every vowel sign, the prefix signs ெ ே ை and the split signs ொ ோ ௌ among them.
    Private Shared ReadOnly Sample As String = "அ ஆ இ ஈ உ ஊ எ ஏ ஐ ஒ ஓ ஔ ஃ ஸ்ரீ" & String.Concat(
        From c In {"க", "ங", "ச", "ஞ", "ட", "ண", "த", "ந", "ப", "ம", "ய", "ர", "ல", "வ", "ழ", "ள", "ற", "ன", "ஜ", "ஷ", "ஸ", "ஹ", "க்ஷ", "ஶ"}
        Select " " & String.Concat(From s In {"்", "", "ா", "ி", "ீ", "ு", "ூ", "ெ", "ே", "ை", "ொ", "ோ", "ௌ"} Select c & s))

    Public Sub New()
        f.Show()
        ' Auto Format off: Convert Now then converts only and starts no formatting thread.
        f.tcbAutoFormat.Checked = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Convert(ByVal fromIndex As Integer, ByVal toIndex As Integer, ByVal text As String) As String
        f.tscboFrom.SelectedIndex = fromIndex
        f.tscboTo.SelectedIndex = toIndex
        f.rtxtSource.Text = text
        f.tsbtnConvert.PerformClick()
        Return f.rtxtConvert.Text
    End Function

    ' Combo indexes: 2 ShreeLipi, 3 Anu, 4 Vanavil, 5 TAM, 6 TAB, 7 TSCII, 8 Bhamini, 9 Indoword.
    ' The X to Unicode converters end their result with a pad space.
    <Theory>
    <InlineData(2), InlineData(3), InlineData(4), InlineData(5), InlineData(6), InlineData(7), InlineData(8), InlineData(9)>
    Public Sub UnicodeToEncodingAndBack(ByVal encoding As Integer)
        Dim encoded = Convert(0, encoding, Sample)
        Assert.DoesNotContain("க", encoded)
        Assert.Equal(Sample, Convert(encoding, 0, encoded).TrimEnd(" "c))
    End Sub

    <Fact>
    Public Sub TabToBhaminiGoesThroughUnicode()
        Dim tab = Convert(0, 6, Sample)
        Assert.Equal(Convert(0, 8, Convert(6, 0, tab)), Convert(6, 8, tab))
    End Sub
End Class
