Imports System.IO
Imports System.IO.Compression
Imports Maatri
Imports Xunit

Public Class MaatriTests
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

    ' Lets the form's threads marshal onto this (the form's) thread until done is true.
    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim t = Stopwatch.StartNew()
        While Not done() AndAlso t.ElapsedMilliseconds < 15000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Answers the next file dialog the way a user does: the path into its focused name box, then Open/Save.
    Private Shared Sub AnswerFileDialog(ByVal path As String)
        Dim tm As New Timer With {.Interval = 500}
        AddHandler tm.Tick, Sub()
                                If Application.OpenForms.Count < 2 Then Return
                                tm.Stop()
                                Dim dlg = Application.OpenForms(1)
                                dlg.ActiveControl.Text = path
                                dlg.AcceptButton.PerformClick()
                            End Sub
        tm.Start()
    End Sub

    Private Sub Open(ByVal path As String, ByVal filterIndex As Integer)
        f.OpenFileDialog.FilterIndex = filterIndex
        AnswerFileDialog(path)
        f.mnuOpen.PerformClick()
        Pump(Function() f.rtxtSource.TextLength > 0)
    End Sub

    Private Function Convert(ByVal fromIndex As Integer, ByVal toIndex As Integer, ByVal text As String) As String
        f.tscboFrom.SelectedIndex = fromIndex
        f.tscboTo.SelectedIndex = toIndex
        f.rtxtSource.Text = text
        f.tsbtnConvert.PerformClick()
        Return f.rtxtConvert.Text
    End Function

    <Fact>
    Public Sub OpenTxtFillsSourcePane()
        Dim path = IO.Path.GetTempFileName() & ".txt"
        File.WriteAllText(path, "தமிழ் text")
        Open(path, 1)
        Assert.Equal("தமிழ் text", f.rtxtSource.Text)
    End Sub

    <Fact>
    Public Sub OpenDocxFillsSourcePaneThroughWord()
        Dim path = IO.Path.GetTempFileName() & ".docx"
        Using zip = ZipFile.Open(path, ZipArchiveMode.Create)
            Using w As New StreamWriter(zip.CreateEntry("word/document.xml").Open())
                w.Write("<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" &
                        "<w:p><w:r><w:t>தமிழ்</w:t></w:r></w:p><w:p><w:r><w:t>two</w:t></w:r></w:p></w:body></w:document>")
            End Using
        End Using
        Open(path, 4)
        Assert.Equal("தமிழ்" & vbLf & "two", f.rtxtSource.Text)
    End Sub

    ' Save writes a .txt as UTF-16 (UnicodePlainText).
    <Fact>
    Public Sub SaveTxtWritesTheConvertedPane()
        Dim path = IO.Path.GetTempFileName() & ".txt"
        f.rtxtConvert.Text = "வணக்கம்"
        f.SaveFileDialog.FilterIndex = 1
        AnswerFileDialog(path)
        f.mnuSave.PerformClick()
        Pump(Function() File.Exists(path))
        Assert.Equal("வணக்கம்", File.ReadAllText(path, Text.Encoding.Unicode))
    End Sub

    ' Ends in ஸ் and holds ௐ, which UnicodetoTACE16 writes as 57612.
    <Fact>
    Public Sub ConvertUnicodeToTace16AndBack()
        Convert(0, 1, "ௐ நமஸ்")
        Convert(1, 0, f.rtxtConvert.Text)
        Assert.Equal("ௐ நமஸ் ", f.rtxtConvert.Text)
    End Sub

    ' Combo indexes: 2 ShreeLipi, 3 Anu, 4 Vanavil, 5 TAM, 6 TAB, 7 TSCII, 8 Bhamini, 9 Indoword.
    ' The X to Unicode converters end their result with a pad space.
    <Theory>
    <InlineData(2), InlineData(3), InlineData(4), InlineData(5), InlineData(6), InlineData(7), InlineData(8), InlineData(9)>
    Public Sub UnicodeToEncodingAndBack(ByVal encoding As Integer)
        Dim encoded = Convert(0, encoding, Sample)
        Assert.DoesNotContain("க", encoded)
        Assert.Equal(Sample, Convert(encoding, 0, encoded).TrimEnd(" "c))
    End Sub

    ' TSCII ெ, வ, ள, ி is the word வெளி: ள after the consonant stays ள (TSCII writes the au mark as 170).
    <Fact>
    Public Sub TsciiLaAfterAnESignStaysLa()
        Assert.Equal("வெளி ", Convert(7, 0, ChrW(166) & ChrW(197) & ChrW(199) & ChrW(162)))
    End Sub

    <Fact>
    Public Sub TabToBhaminiGoesThroughUnicode()
        Dim tab = Convert(0, 6, Sample)
        Assert.Equal(Convert(0, 8, Convert(6, 0, tab)), Convert(6, 8, tab))
    End Sub

    ' Auto Format copies the source's formatting word by word, also when From and To are the same.
    <Fact>
    Public Sub AutoFormatOnSameEncodingCopiesTheFormatting()
        f.tcbAutoFormat.Checked = True
        Convert(0, 0, "plain red")
        f.rtxtSource.Select(6, 3)
        f.rtxtSource.SelectionColor = Color.Red
        f.tsbtnConvert.PerformClick()
        Pump(Function() f.rtxtConvert.Rtf.Contains("\red255") AndAlso Not f.tspProcess.Visible)
        f.rtxtConvert.Select(6, 3)
        Assert.Equal(Color.Red.ToArgb(), f.rtxtConvert.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub CopyThenPasteIntoConvertedPane()
        f.rtxtSource.Text = "Maatri text"
        f.rtxtSource.Select(0, 6)
        f.mnuCopy.PerformClick()
        f.rtxtConvert.Focus()
        f.tsPaste.PerformClick()
        ' Mono's paste of rich text ends it with a paragraph mark.
        Assert.Equal("Maatri", f.rtxtConvert.Text.TrimEnd())
    End Sub
End Class
