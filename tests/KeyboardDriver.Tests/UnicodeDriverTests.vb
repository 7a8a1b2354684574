Imports System.IO
Imports System.Runtime.InteropServices
Imports KeyboardDriver
Imports Xunit

''' <summary>
''' Keys go in through user32's keybd_event (the stand-in runs the hook chain, as Windows does) and
''' the foreground application's text is read back from the file WIN32_FOREGROUND_TEXT names.
''' </summary>
Public Class UnicodeDriverTests

    <DllImport("user32.dll")>
    Private Shared Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)
    End Sub

    Private Shared ReadOnly TextFile As String = Path.Combine(Path.GetTempPath(), "keyboarddriver-tests.txt")

    Public Sub New()
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", TextFile)
        File.Delete(TextFile)
    End Sub

    Friend Shared Function Typed() As String
        Return If(File.Exists(TextFile), File.ReadAllText(TextFile), "")
    End Function

    Friend Shared Sub Press(ByVal vk As Integer, Optional ByVal Shifted As Boolean = False)
        If Shifted Then keybd_event(&H10, 0, 0, IntPtr.Zero)
        keybd_event(CByte(vk), 0, 0, IntPtr.Zero)
        keybd_event(CByte(vk), 0, 2, IntPtr.Zero)
        If Shifted Then keybd_event(&H10, 0, 2, IntPtr.Zero)
    End Sub

    ''' <summary>Presses the keys that type Keys on an English keyboard.</summary>
    Friend Shared Sub TypeKeys(ByVal Keys As String)
        Dim Vks() As Integer = {48, 49, 50, 51, 52, 53, 54, 55, 56, 57, &HBA, &HBB, &HBC, &HBD, &HBE, &HBF, &HC0, &HDB, &HDC, &HDD, &HDE}
        For Each c As Char In Keys
            If Char.IsLetter(c) Then
                Press(AscW(Char.ToUpper(c)), Char.IsUpper(c))
            ElseIf c = " "c Then
                Press(32)
            ElseIf "0123456789;=,-./`[\]'".Contains(c) Then
                Press(Vks("0123456789;=,-./`[\]'".IndexOf(c)))
            Else
                Press(Vks(")!@#$%^&*(:+<_>?~{|}""".IndexOf(c)), True)
            End If
        Next
    End Sub

    Friend Shared Function TypeWith(ByVal Driver As TamilDriver, ByVal Keys As String) As String
        Driver.InstallHook()
        Try
            TypeKeys(Keys)
        Finally
            Driver.RemoveHook()
        End Try
        Return Typed()
    End Function

    <Fact>
    Public Sub PhoneticVowelTakesThePulliOfItsConsonant()
        Assert.Equal("அம்மா", TypeWith(New U_Phonetic, "ammaa"))
    End Sub

    <Fact>
    Public Sub PhoneticBackspaceTakesBackTheLastKey()
        Assert.Equal("கா", TypeWith(New U_Phonetic, "kaa"))
        Dim Driver As New U_Phonetic
        Driver.InstallHook()
        TypeKeys("kai")
        Press(Keys.Back)
        Driver.RemoveHook()
        Assert.Equal("காக", Typed())
    End Sub

    <Fact>
    Public Sub TypewriterTakesSignsAndPulliBeforeTheConsonant()
        Assert.Equal("கொம்பு", TypeWith(New U_Typewriter, "bfh;kg%"))
    End Sub

    <Fact>
    Public Sub TypewriterAfterPulliTakesThePulliAfter()
        Assert.Equal("கொம்பு", TypeWith(New U_Typewriter_AfterPulli, "bfhk;g%"))
    End Sub

    <Fact>
    Public Sub Tamil99PutsThePulliOnADoubledConsonant()
        Assert.Equal("அம்மா நந்தி", TypeWith(New U_Tamil99, "akkq ;a;ls"))
    End Sub

    <Fact>
    Public Sub HotKeySwitchesToEnglishAndBack()
        Dim Driver As New U_Phonetic With {.EnableHotKey = True, .Ctrl = True, .Shift = True, .vKey = Keys.F12, .ShowOption = 0}
        Driver.InstallHook()
        Try
            For i As Integer = 1 To 3
                TypeKeys("a")
                keybd_event(&H11, 0, 0, IntPtr.Zero)
                Press(Keys.F12, True)
                keybd_event(&H11, 0, 2, IntPtr.Zero)
            Next
        Finally
            Driver.RemoveHook()
        End Try
        Assert.Equal("அaஅ", Typed())
    End Sub

    <Fact>
    Public Sub RemoveHookLeavesKeysAlone()
        Assert.Equal("அ", TypeWith(New U_Tamil99, "a"))
        TypeKeys("a")
        Assert.Equal("அa", Typed())
    End Sub

End Class
