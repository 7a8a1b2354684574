Imports System.Runtime.InteropServices

' Stand-in for Keyboard.SendKeys of the Visual Basic run-time library (eeZee Tamil types through it),
' compiled into CyvoRia where the OS is not Windows: there the library's SendKeys calls Mono's SendKeys,
' which sends only to the X active window and never to the application typed into. The compiler takes
' this type over the library's one of the same name. Called members only. It types the text into the
' foreground application through user32's SendInput: each character as a Unicode key, a control
' character (Enter, Tab, Backspace) and "{BACKSPACE}" as their keys, as Windows' SendKeys maps them.
Namespace Global.Microsoft.VisualBasic.Devices

    Public Class Keyboard

        Private Const INPUT_KEYBOARD As Integer = 1
        Private Const KEYEVENTF_KEYUP As Integer = 2
        Private Const KEYEVENTF_UNICODE As Integer = 4
        Private Const VK_BACK As Integer = 8

        <StructLayout(LayoutKind.Sequential)>
        Private Structure KEYBDINPUT
            Public wVk As UShort
            Public wScan As UShort
            Public dwFlags As Integer
            Public time As Integer
            Public dwExtraInfo As IntPtr
        End Structure

        ''' <summary>Padding makes the union as big as Windows' MOUSEINPUT, its largest member.</summary>
        <StructLayout(LayoutKind.Sequential)>
        Private Structure INPUT
            Public type As Integer
            Public ki As KEYBDINPUT
            Public Padding As Long
        End Structure

        <DllImport("user32.dll")>
        Private Shared Function SendInput(ByVal nInputs As UInteger, ByVal pInputs() As INPUT, ByVal cbSize As Integer) As UInteger
        End Function

        Public Sub SendKeys(ByVal keys As String)
            SendKeys(keys, False)
        End Sub

        ''' <summary>SendInput has typed the keys when it returns, so wait has nothing to wait for.</summary>
        Public Sub SendKeys(ByVal keys As String, ByVal wait As Boolean)
            Dim Inputs As New List(Of INPUT)
            For Each c As Char In If(keys = "{BACKSPACE}", ChrW(VK_BACK), keys)
                ' A control character goes as its key, any other as a Unicode key.
                Dim vk As Integer = If(AscW(c) < 32, AscW(c), 0)
                Dim Scan As Integer = If(vk = 0, AscW(c), 0)
                Dim Flags As Integer = If(vk = 0, KEYEVENTF_UNICODE, 0)
                Inputs.Add(Key(vk, Scan, Flags))
                Inputs.Add(Key(vk, Scan, Flags Or KEYEVENTF_KEYUP))
            Next
            SendInput(CUInt(Inputs.Count), Inputs.ToArray, Marshal.SizeOf(GetType(INPUT)))
        End Sub

        Private Shared Function Key(ByVal vk As Integer, ByVal Scan As Integer, ByVal Flags As Integer) As INPUT
            Dim Input As New INPUT With {.type = INPUT_KEYBOARD}
            Input.ki.wVk = CUShort(vk)
            Input.ki.wScan = CUShort(Scan)
            Input.ki.dwFlags = Flags
            Return Input
        End Function

    End Class

End Namespace
