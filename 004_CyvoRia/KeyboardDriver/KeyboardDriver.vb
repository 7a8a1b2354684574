Imports System.Runtime.InteropServices

''' <summary>
''' What the keyboard drivers share: the Windows calls of the low-level keyboard hook and of typing
''' into the foreground application, and the facts about Tamil letters the layouts build on.
''' </summary>
Public Module KeyboardDriver

    Public Const WH_KEYBOARD_LL As Integer = 13
    Friend Const WM_KEYDOWN As Integer = &H100
    Friend Const WM_SYSKEYDOWN As Integer = &H104
    Friend Const INPUT_KEYBOARD As Integer = 1
    Friend Const KEYEVENTF_KEYUP As Integer = 2
    Friend Const KEYEVENTF_UNICODE As Integer = 4
    Friend Const VK_PACKET As Integer = &HE7

    Public Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    <StructLayout(LayoutKind.Sequential)>
    Friend Structure KBDLLHOOKSTRUCT
        Public vkCode As Integer
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Friend Structure KEYBDINPUT
        Public wVk As UShort
        Public wScan As UShort
        Public dwFlags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    ''' <summary>Only here so that INPUT has the size Windows expects.</summary>
    <StructLayout(LayoutKind.Sequential)>
    Friend Structure MOUSEINPUT
        Public dx As Integer
        Public dy As Integer
        Public mouseData As Integer
        Public dwFlags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    <StructLayout(LayoutKind.Explicit)>
    Friend Structure InputUnion
        <FieldOffset(0)> Public mi As MOUSEINPUT
        <FieldOffset(0)> Public ki As KEYBDINPUT
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Friend Structure INPUT
        Public type As Integer
        Public u As InputUnion
    End Structure

    <DllImport("user32.dll", SetLastError:=True)>
    Public Function SetWindowsHookEx(ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProc, ByVal hMod As IntPtr, ByVal dwThreadId As UInteger) As IntPtr
    End Function

    <DllImport("user32.dll", SetLastError:=True)>
    Public Function UnhookWindowsHookEx(ByVal hhk As IntPtr) As <MarshalAs(UnmanagedType.Bool)> Boolean
    End Function

    <DllImport("user32.dll")>
    Public Function CallNextHookEx(ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    <DllImport("user32.dll", SetLastError:=True)>
    Friend Function SendInput(ByVal nInputs As UInteger, ByVal pInputs() As INPUT, ByVal cbSize As Integer) As UInteger
    End Function

    <DllImport("user32.dll")>
    Friend Function GetKeyState(ByVal nVirtKey As Integer) As Short
    End Function

    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)>
    Friend Function GetModuleHandle(ByVal lpModuleName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Marks the keys a driver types (dwExtraInfo), so its hook lets them pass.
    ''' </summary>
    Friend ReadOnly OwnInput As New IntPtr(&H54414D4C)

    ''' <summary>
    ''' A zero-width space holds a vowel sign (or, on the typewriter, the pulli) that was typed before
    ''' its consonant, until the consonant comes.
    ''' </summary>
    Friend Const Pending As Char = ChrW(&H200B)
    Friend Const Pulli As Char = ChrW(&HBCD)

    Private Const Vowels As String = "அஆஇஈஉஊஎஏஐஒஓஔ"
    ' The vowel sign of each vowel above; அ has none (the consonant's own sound).
    Private Const Signs As String = " ாிீுூெேைொோௌ"

    Friend Function IsConsonant(ByVal c As Char) As Boolean
        Return c >= ChrW(&HB95) AndAlso c <= ChrW(&HBB9)
    End Function

    ''' <summary>A vowel sign or the pulli.</summary>
    Friend Function IsSign(ByVal c As Char) As Boolean
        Return c >= ChrW(&HBBE) AndAlso c <= ChrW(&HBCD)
    End Function

    Friend Function IsVowel(ByVal s As String) As Boolean
        Return s.Length = 1 AndAlso Vowels.Contains(s)
    End Function

    ''' <summary>The sign of a vowel: "" for அ.</summary>
    Friend Function SignOf(ByVal Vowel As String) As String
        Return Signs(Vowels.IndexOf(Vowel)).ToString.Trim
    End Function

    ''' <summary>The vowel a sign stands for, or Nothing (the pulli).</summary>
    Friend Function VowelOf(ByVal Sign As Char) As String
        Dim i As Integer = Signs.IndexOf(Sign)
        If i < 1 Then Return Nothing
        Return Vowels(i).ToString
    End Function

    ''' <summary>
    ''' Adds a vowel sign or the pulli to the word. After a consonant it joins it. Elsewhere, with
    ''' auto-correct on, a sign typed on a letter that already has one takes its place, ா after அ
    ''' makes ஆ, another vowel sign with no consonant becomes its vowel, and a pulli with nothing to
    ''' sit on is dropped.
    ''' </summary>
    Friend Sub AddSign(ByVal Word As System.Text.StringBuilder, ByVal Sign As Char, ByVal AutoCorrect As Boolean)
        Dim Last As Char = If(Word.Length > 0, Word(Word.Length - 1), Nothing)
        If IsConsonant(Last) OrElse Not AutoCorrect Then
            Word.Append(Sign)
        ElseIf IsSign(Last) AndAlso Word.Length > 1 AndAlso IsConsonant(Word(Word.Length - 2)) Then
            Word(Word.Length - 1) = Sign
        ElseIf Last = "அ"c AndAlso Sign = "ா"c Then
            Word(Word.Length - 1) = "ஆ"c
        ElseIf VowelOf(Sign) IsNot Nothing Then
            Word.Append(VowelOf(Sign))
        End If
    End Sub

End Module
