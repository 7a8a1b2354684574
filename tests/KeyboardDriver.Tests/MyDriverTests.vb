Imports System.IO
Imports System.Reflection
Imports KeyboardDriver
Imports My_Encoding
Imports Xunit

Public Class MyDriverTests

    ''' <summary>
    ''' Each instance gets its own new config folder, so every test starts with no MyEncoding files.
    ''' </summary>
    Public Sub New()
        NewText()
        ' MyEncoding keeps its files in %AppData%\MyEncoding, which Mono takes from XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()))
    End Sub

    ''' <summary>A control of MyEncoding's forms (Friend there).</summary>
    Private Shared Function Part(ByVal Frm As Form, ByVal Name As String) As Object
        ' Controls that are Friend in the form are exposed as properties, so they are read through
        ' reflection with NonPublic.
        Return Frm.GetType.GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm, Nothing)
    End Function

    <Fact>
    Public Sub MyDriverTypesTheGlyphsSavedInMyEncoding()
        Dim Frm As New frmMyEncoding
        Frm.Show()
        ' btnNew shows dlgNew modally, so this timer fills it in and presses OK once it is open.
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    Dim Dlg As Form = Application.OpenForms.OfType(Of dlgNew).FirstOrDefault
                                    If Dlg Is Nothing Then Exit Sub
                                    Answer.Stop()
                                    Part(Dlg, "txtEncodingName").Text = "mine"
                                    Part(Dlg, "cboFonts").SelectedIndex = 0
                                    Part(Dlg, "OK_Button").PerformClick()
                                End Sub
        Answer.Start()
        Part(Frm, "btnNew").PerformClick()
        ' அ, மா and ம் are letters 0, 131 and 142 of its grid, 13 to a row, each under its letter.
        Dim Grid As DataGridView = Part(Frm, "dgCharacters")
        For Each k As Integer In {0, 131, 142}
            ' With 13 letters to a row, the cell to edit is in the odd grid row under its letter.
            ' For example, 142 gives column 12 and row 21, and 131 gives column 1 and row 21.
            Grid.CurrentCell = Grid(k Mod 13, 2 * (k \ 13) + 1)
            ' The "<k>" text marks each cell, so the typed output shows which cell the driver
            ' used.
            Part(Frm, "txtCharacter").Text = "<" & k & ">"
            Part(Frm, "btnInsert").PerformClick()
        Next
        Part(Frm, "btnSave").PerformClick()
        Dim Until As Date = Now.AddSeconds(10)
        ' This waits up to 10 s, pumping messages, until the status reports the save.
        Do While Part(Frm, "tsStatus").Text <> "File Saved" And Now < Until
            Application.DoEvents()
        Loop
        Frm.Close()
        Dim Driver As New My_Phonetic
        ' The file takes its name from the encoding name in upper case. The ApplicationData folder
        ' follows the XDG_CONFIG_HOME set in the constructor.
        Driver.InstallHook(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MyEncoding\MINE.enc")
        TypeKeys("ammaa")
        Driver.RemoveHook()
        Assert.Equal("<0><142><131>", Typed())
    End Sub

    <Fact>
    Public Sub MyDriverRefusesAFileNotMyEncodings()
        Dim Enc As String = Path.Combine(Path.GetTempPath(), "NOTMINE.enc")
        File.WriteAllText(Enc, "IT-MyEncoding-Y0T5A1A2" & vbCrLf & "8" & vbCrLf)
        Dim Driver As New My_Typewriter
        Driver.InstallHook(Enc)
        TypeKeys("m")
        Driver.RemoveHook()
        ' The m comes through unchanged, which shows the driver typed nothing from this file.
        Assert.Equal("m", Typed())
    End Sub

End Class
