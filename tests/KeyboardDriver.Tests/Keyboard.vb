Imports System.IO
Imports System.Runtime.InteropServices
Imports KeyboardDriver

''' <summary>
''' Keys go in through user32's keybd_event (the stand-in runs the hook chain, as Windows does) and
''' the foreground application's text is read back from the file WIN32_FOREGROUND_TEXT names.
''' </summary>
Friend Module Keyboard

    <DllImport("user32.dll")>
    Private Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)
    End Sub

    ''' <summary>
    ''' All three driver test classes share this file, and each one clears it through NewText.
    ''' </summary>
    Private ReadOnly TextFile As String = Path.Combine(Path.GetTempPath(), "keyboarddriver-tests.txt")

    Friend Sub NewText()
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", TextFile)
        File.Delete(TextFile)
    End Sub

    Friend Function Typed() As String
        Return If(File.Exists(TextFile), File.ReadAllText(TextFile), "")
    End Function

    Friend Sub KeyDown(ByVal vk As Integer, ByVal Down As Boolean)
        ' Flag 2 is key-up and 0 is key-down. The scan code is left at 0.
        keybd_event(CByte(vk), 0, If(Down, 0, 2), IntPtr.Zero)
    End Sub

    Friend Sub Press(ByVal vk As Integer, Optional ByVal Shifted As Boolean = False)
        ' &H10 is the Shift key, held down around the key that is pressed.
        If Shifted Then KeyDown(&H10, True)
        KeyDown(vk, True)
        KeyDown(vk, False)
        If Shifted Then KeyDown(&H10, False)
    End Sub

    ''' <summary>Presses the keys that type Keys on an English keyboard.</summary>
    Friend Sub TypeKeys(ByVal Keys As String)
        ' A character's index in the string checked at 491 picks its key from this table. A
        ' shifted character uses its index in the string at 494 with Shift held: "!" is index 1,
        ' so 49 is pressed with Shift.
        Dim Vks() As Integer = {48, 49, 50, 51, 52, 53, 54, 55, 56, 57, &HBA, &HBB, &HBC, &HBD, &HBE, &HBF, &HC0, &HDB, &HDC, &HDD, &HDE}
        For Each c As Char In Keys
            If Char.IsLetter(c) Then
                ' A letter's key code is its upper-case code, and Shift is held only for
                ' upper-case input.
                Press(AscW(Char.ToUpper(c)), Char.IsUpper(c))
            ElseIf c = " "c Then
                Press(32)
            ElseIf "0123456789;=,-./`[\]'".Contains(c) Then
                Press(Vks("0123456789;=,-./`[\]'".IndexOf(c)))
            Else
                ' A character in neither string gives index -1, and the array access throws.
                Press(Vks(")!@#$%^&*(:+<_>?~{|}""".IndexOf(c)), True)
            End If
        Next
    End Sub

    Friend Function TypeWith(ByVal Driver As TamilDriver, ByVal Keys As String) As String
        Driver.InstallHook()
        Try
            TypeKeys(Keys)
        Finally
            ' The hook is removed in Finally so a failing test does not leave it catching later
            ' keys.
            Driver.RemoveHook()
        End Try
        Return Typed()
    End Function

End Module
