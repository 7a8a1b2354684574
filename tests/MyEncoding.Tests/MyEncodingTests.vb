Imports System.IO
Imports My_Encoding
Imports Xunit

Public Class MyEncodingTests
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly ticker As New Timer With {.Interval = 200}
    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New List(Of Form)

    Public Sub New()
        ' frmMyEncoding keeps its files in %AppData%\MyEncoding, which Mono takes from XDG_CONFIG_HOME.
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        AddHandler ticker.Tick, AddressOf AnswerDialog
    End Sub

    ' The dialogs the code shows get these answers in turn, from a timer that ticks in their modal loop.
    Private Sub Answer(ParamArray answers() As Action(Of Form))
        For Each a In answers
            pending.Enqueue(a)
        Next
        ticker.Start()
    End Sub

    Private Sub AnswerDialog(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.Modal Then
                ' A dialog still open after its answer, or one more than expected, is closed: no test hangs.
                If answered.Contains(f) Or pending.Count = 0 Then f.Close() Else pending.Dequeue()(f)
                answered.Add(f)
                Exit For
            End If
        Next
    End Sub

    ' An answer that presses the dialog's button with this text.
    Private Shared Function Press(ByVal Text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = Text).PerformClick()
    End Function

    ' Text into the first glyph cell, as Insert puts it there.
    Private Shared Sub Edit(ByVal frm As frmMyEncoding, ByVal Text As String)
        frm.dgCharacters.CurrentCell = frm.dgCharacters(0, 1)
        frm.txtCharacter.Text = Text
        frm.btnInsert.PerformClick()
    End Sub

    ' New (named Name, font Lohit Tamil), Texts into the glyph cells from the first, then Save, waited for.
    Private Sub NewSaved(ByVal frm As frmMyEncoding, ByVal Name As String, ByVal ParamArray Texts() As String)
        Answer(Sub(f)
                   Dim dlg = DirectCast(f, dlgNew)
                   dlg.txtEncodingName.Text = Name
                   dlg.cboFonts.SelectedItem = "Lohit Tamil"
                   dlg.OK_Button.PerformClick()
               End Sub)
        frm.btnNew.PerformClick()
        frm.dgCharacters.CurrentCell = frm.dgCharacters(0, 1)
        For Each Text As String In Texts
            frm.txtCharacter.Text = Text
            frm.btnInsert.PerformClick()
        Next
        frm.btnSave.PerformClick()
        Dim until As Date = Now.AddSeconds(10)
        Do While frm.tsStatus.Text <> "File Saved" And Now < until
            Application.DoEvents()
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub NewFillSaveThenLoadInAFreshForm()
        Dim frm As New frmMyEncoding
        frm.Show()
        NewSaved(frm, "t1", "கா", ChrW(&HE012))
        Assert.Equal(1, answered.Count)
        frm.Close()

        Dim fresh As New frmMyEncoding
        fresh.Show()
        fresh.cboMyEncodingsList.SelectedItem = "T1"
        fresh.btnLoad.PerformClick()
        Assert.Equal("கா", fresh.dgCharacters(0, 1).Value)
        Assert.Equal(ChrW(&HE012), fresh.dgCharacters(1, 1).Value)
        Assert.Equal("Lohit Tamil", fresh.lblFont.Text)
        fresh.Close()
    End Sub

    ' Over unsaved edits of T2, loading T1 from the Load menu asks first, as the Load button does:
    ' Cancel keeps the edits, Yes saves them and loads T1.
    <Theory>
    <InlineData("Cancel", "கி")>
    <InlineData("Yes", "கா")>
    Public Sub LoadMenuAsksBeforeUnsavedEditsAreLost(ByVal Choice As String, ByVal Expected As String)
        Dim frm As New frmMyEncoding
        frm.Show()
        NewSaved(frm, "t1", "கா")
        NewSaved(frm, "t2", "கீ")
        Edit(frm, "கி")
        Answer(Press(Choice))
        frm.mnuFileLoad.DropDownItems(0).PerformClick()
        Assert.Equal(Expected, frm.dgCharacters(0, 1).Value)
        Answer(Press("No"))
        frm.Close()
    End Sub

    ' Deleting another encoding leaves the loaded one with its unsaved edits.
    <Fact>
    Public Sub DeletingAnotherEncodingKeepsTheLoadedOne()
        Dim frm As New frmMyEncoding
        frm.Show()
        NewSaved(frm, "t1", "கா")
        NewSaved(frm, "t2", "கா")
        Edit(frm, "கி")
        frm.cboMyEncodingsList.SelectedItem = "T1"
        Answer(Press("Yes"))
        frm.btnDelete.PerformClick()
        Assert.Equal({"T2"}, frm.cboMyEncodingsList.Items.Cast(Of String))
        Assert.Equal("கி", frm.dgCharacters(0, 1).Value)
        Answer(Press("No"))
        frm.Close()
    End Sub

    ' An empty cell at the end of the font view shows no code.
    <Fact>
    Public Sub AnEmptyFontViewCellShowsNoCode()
        Dim frm As New frmMyEncoding
        frm.Show()
        NewSaved(frm, "t1", "கா")
        frm.dgFontView.CurrentCell = frm.dgFontView(9, frm.dgFontView.RowCount - 1)
        Assert.Equal("", frm.lblValue.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ImportRefusesAFileThatIsNotAMyEncodingFile()
        Dim foreign As String = Path.Combine(dir, "foreign.enc")
        File.WriteAllText(foreign, "[Section]" & vbCrLf & "key=value" & vbCrLf)
        Dim frm As New frmMyEncoding
        frm.Show()
        ' The file dialog gets the name typed into its editable box and its Open button pressed.
        Answer(Sub(f)
                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = foreign
                   DirectCast(f.AcceptButton, Button).PerformClick()
               End Sub, Sub(f) f.Close())
        frm.btnImport.PerformClick()
        Assert.Equal(2, answered.Count)
        Assert.Equal(0, frm.cboMyEncodingsList.Items.Count)
        Assert.Equal({foreign}, Directory.GetFiles(dir, "*.enc", SearchOption.AllDirectories))
        frm.Close()
    End Sub

    <Fact>
    Public Sub UnicodeRangesAreThoseOfTheFont()
        Dim ranges = New frmMyEncoding().GetUnicodeRangesForFont(New Font("Lohit Tamil", 12))
        Assert.Contains(ranges, Function(r) r.Low <= &HB95 AndAlso &HB95 <= r.High)
        Assert.DoesNotContain(ranges, Function(r) r.Low <= AscW("A") AndAlso AscW("A") <= r.High)
    End Sub
End Class
