Imports SpecialCharacter
Imports Xunit

Public Class SpecialCharacterTests
    <Fact>
    Public Sub SelectAppendsThePickedCharacter()
        Dim about As New Form
        Dim frm As New frmSpecialCharacter
        frm.ShowSpecialCharacterWindow(about)
        Try
            Dim item = frm.lstSpecialChars.Items(3)
            item.Selected = True
            frm.btnSelect.PerformClick()
            Assert.Equal(item.Text, frm.txtSelected.Text)
            Assert.True(frm.btnCopy.Enabled)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
