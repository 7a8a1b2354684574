Imports SpecialCharacter
Imports Xunit

''' <summary>
''' Opens the picker over a throwaway owner form, selects a list row and presses Select, then checks
''' that the text box got that row's character.
''' </summary>
Public Class SpecialCharacterTests
    <Fact>
    Public Sub SelectAppendsThePickedCharacter()
        Dim about As New Form
        Dim frm As New frmSpecialCharacter
        frm.ShowSpecialCharacterWindow(about)
        Try
            ' Index 3 needs the default list to hold at least four rows.
            Dim item = frm.lstSpecialChars.Items(3)
            item.Selected = True
            frm.btnSelect.PerformClick()
            Assert.Equal(item.Text, frm.txtSelected.Text)
            Assert.True(frm.btnCopy.Enabled)
        Finally
            frm.Close()
        End Try
    End Sub

    ' In TACE the Quarter row gives ¼ (188), as Half and Three fourth give ½ and ¾.
    <Fact>
    Public Sub TaceQuarterIsOneQuarter()
        Dim frm As New frmSpecialCharacter
        frm.ShowSpecialCharacterWindow(New Form)
        Try
            frm.mnuTACE.PerformClick()
            ' Column 2 holds the row's name; First throws if no row is named Quarter, which fails
            ' the test.
            frm.lstSpecialChars.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "Quarter").Selected = True
            frm.btnSelect.PerformClick()
            Assert.Equal("¼", frm.txtSelected.Text)
        Finally
            frm.mnuUnicode.PerformClick()
            frm.Close()
        End Try
    End Sub
End Class
