Imports System.IO
Imports System.Reflection
Imports CyvoRia
Imports Xunit

''' <summary>
''' frmKeyboard as the start screen opens it; what its keys type reaches the user32 stand-in's
''' foreground text (the file WIN32_FOREGROUND_TEXT names).
''' </summary>
Public Class KeyboardTests
    Implements IDisposable

    Private ReadOnly TextFile As String = Path.Combine(Path.GetTempPath(), "cyvoria-keyboard-tests.txt")
    Private ReadOnly Start As frmStartScreen = Global.CyvoRia.My.MyProject.Forms.frmStartScreen

    Public Sub New()
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", TextFile)
        File.Delete(TextFile)
        Start.Show()
        Start.cbOnscreenKeyboard.SelectedIndex = 2 ' Phonetic: the keyboard and the Unicode phonetic driver
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.CyvoRia.My.MyProject.Forms.frmKeyboard.Close()
        Start.cbKeyboard.SelectedIndex = 0 ' the driver goes too, with any word it was typing
        Start.NotifyIconCyvoRia.Visible = False ' minimized to the tray on opening the keyboard
    End Sub

    Private Function Typed() As String
        Return If(File.Exists(TextFile), File.ReadAllText(TextFile), "")
    End Function

    <Fact>
    Public Sub KeyClickTypesTheDriversLetter()
        Dim Kb As frmKeyboard = Global.CyvoRia.My.MyProject.Forms.frmKeyboard
        Kb.ButtonK.PerformClick()
        Assert.Equal("க்", Typed())
        Assert.StartsWith(Typed(), Kb.ButtonK.Text)
        Kb.ButtonA.PerformClick()
        Assert.Equal("க", Typed())
    End Sub

    <Fact>
    Public Sub ShiftLatchedByLShiftGivesTheShiftedLetterThenReleases()
        Dim Kb As frmKeyboard = Global.CyvoRia.My.MyProject.Forms.frmKeyboard
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Kb.ButtonLShift, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Assert.StartsWith("ள்", Kb.ButtonL.Text)
        Kb.ButtonL.PerformClick()
        Kb.ButtonL.PerformClick()
        Assert.Equal("ள்ல்", Typed())
        Assert.StartsWith("ல்", Kb.ButtonL.Text)
    End Sub

    <Fact>
    Public Sub SwitchingTheLayoutRelabelsTheOpenKeyboard()
        Start.cbOnscreenKeyboard.SelectedIndex = 4 ' Tamil99
        Dim Kb As frmKeyboard = Global.CyvoRia.My.MyProject.Forms.frmKeyboard
        Kb.ButtonH.PerformClick()
        Assert.Equal("க", Typed())
        Assert.StartsWith(Typed(), Kb.ButtonH.Text)
    End Sub

    ' Presses Keys (xdotool's names) on the X keyboard into the open keyboard window, as a user types
    ' them, and lets the program read them.
    Private Sub TypeOnTheKeyboard(ByVal Keys As String)
        Dim Kb As frmKeyboard = Global.CyvoRia.My.MyProject.Forms.frmKeyboard
        Dim p As Point = Kb.PointToScreen(New Point(Kb.ClientSize.Width - 20, 10))
        Process.Start("xdotool", "mousemove " & p.X & " " & p.Y & " click 1 key --delay 100 " & Keys).WaitForExit()
        Dim t = Stopwatch.StartNew()
        While t.ElapsedMilliseconds < 1500
            Application.DoEvents()
        End While
    End Sub

    ' Typed keys go through the keyboard's hook to the driver, whose letters and backspaces pass the hook.
    <Fact>
    Public Sub TypedKeysGiveTheDriversLetters()
        TypeOnTheKeyboard("a m m a a")
        Assert.Equal("அம்மா", Typed())
    End Sub

    ' Keys pressed with Alt held arrive as system key-downs; the hook types them again like the others.
    <Fact>
    Public Sub AKeyPressedWithAltHeldReachesTheApplication()
        TypeOnTheKeyboard("alt+f")
        Assert.Equal("f", Typed())
    End Sub

    <Fact>
    Public Sub ClosingTheKeyboardResetsTheStartScreensChoice()
        Global.CyvoRia.My.MyProject.Forms.frmKeyboard.Close()
        Assert.Equal(0, Start.cbOnscreenKeyboard.SelectedIndex)
    End Sub

End Class
