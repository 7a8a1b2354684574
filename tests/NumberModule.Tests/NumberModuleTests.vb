Imports NumberModule
Imports Xunit

''' <summary>
''' Drives the two conversion forms by filling their text boxes and clicking Get, then checks
''' GetWordstoNUM against GetNumberinWords over sample values and an unknown word. Each form test
''' closes its form in Finally, so a failed assertion still leaves no form open.
''' </summary>
Public Class NumberModuleTests
    <Fact>
    Public Sub GetShowsTheNumberInWords()
        Dim frm As New frmNuminWords
        frm.Show()
        Try
            frm.txtNumber.Text = "2025"
            frm.btnGet.PerformClick()
            ' The expected text has two spaces between its words, unlike the input of the reverse
            ' test, so the exact spacing of the output is part of what is checked.
            Assert.Equal("இரண்டாயிரத்து  இருபத்தைந்து", frm.txtInWords.Text)
            Assert.True(frm.btnCopy.Enabled)
        Finally
            frm.Close()
        End Try
    End Sub

    ' Then words it cannot read: the number before goes, and a message says why.
    <Fact>
    Public Sub GetShowsTheNumberOfTheWords()
        Dim frm As New frmWordstoNUM
        frm.Show()
        Try
            frm.txtInWords.Text = "இரண்டாயிரத்து இருபத்தைந்து"
            frm.btnGet.PerformClick()
            Assert.Equal("2025", frm.txtNumber.Text)
            Assert.True(frm.btnCopy.Enabled)
            Dim message As String = Nothing
            ' The timer starts before the second click because the error box is modal: its tick
            ' runs inside the box's loop, reads the private msgbox_text field by reflection and
            ' closes the box so PerformClick can return.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                   If box Is Nothing Then Return
                                   t.Stop()
                                   message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                   box.Close()
                               End Sub
            t.Start()
            frm.txtInWords.Text = "இருபது xyz"
            frm.btnGet.PerformClick()
            Assert.Equal("", frm.txtNumber.Text)
            Assert.Contains("xyz", message)
        Finally
            frm.Close()
        End Try
    End Sub

    ' One value per branch: ones, plain, unmerged and merged tens, one thousand, merged thousands,
    ' hundreds that end in ஆயிரம், ஒரு lakh, the ஒரு swap before கோடி, doubled கோடி, Long.MaxValue.
    <Theory>
    <InlineData(7L), InlineData(40L), InlineData(23L), InlineData(25L), InlineData(1000L), InlineData(25001L)>
    <InlineData(909L), InlineData(100000L), InlineData(1010000000L), InlineData(200000000000000L), InlineData(Long.MaxValue)>
    Public Sub WordsToNumberInvertsNumberInWords(ByVal n As Long)
        ' Each value must come back exactly, up to Long.MaxValue at the top of the range.
        Assert.Equal(n, GetWordstoNUM(GetNumberinWords(n)))
    End Sub

    <Fact>
    Public Sub UnknownWordThrows()
        Assert.ThrowsAny(Of Exception)(Function() GetWordstoNUM("இருபத்து xyz"))
    End Sub
End Class
