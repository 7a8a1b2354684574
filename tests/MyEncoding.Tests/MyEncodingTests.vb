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

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub NewFillSaveThenLoadInAFreshForm()
        Dim frm As New frmMyEncoding
        frm.Show()
        Answer(Sub(f)
                   Dim dlg = DirectCast(f, dlgNew)
                   dlg.txtEncodingName.Text = "t1"
                   dlg.cboFonts.SelectedItem = "Lohit Tamil"
                   dlg.OK_Button.PerformClick()
               End Sub)
        frm.btnNew.PerformClick()
        Assert.Equal(1, answered.Count)
        frm.dgCharacters.CurrentCell = frm.dgCharacters(0, 1)
        frm.txtCharacter.Text = "கா"
        frm.btnInsert.PerformClick()
        frm.txtCharacter.Text = ChrW(&HE012)
        frm.btnInsert.PerformClick()
        frm.btnSave.PerformClick()
        Dim until As Date = Now.AddSeconds(10)
        Do While frm.tsStatus.Text <> "File Saved" And Now < until
            Application.DoEvents()
        Loop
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
