Imports System.Runtime.InteropServices

''' <summary>
''' The low-level keyboard hook plumbing of the on-screen keyboard (frmKeyboard imports it): the
''' key messages a hook receives, the flag that lets keys through, and the user32 calls.
''' </summary>
Namespace Global.Tamil

    Public Module modHook

        Public Const WH_KEYBOARD_LL As Integer = 13

        Public Const WM_KEYDOWN As Integer = &H100
        Public Const WM_KEYUP As Integer = &H101
        Public Const WM_SYSKEYDOWN As Integer = &H104
        Public Const WM_SYSKEYUP As Integer = &H105

        ''' <summary>
        ''' True while the hook handles keys. It is dropped around each key the keyboard injects
        ''' itself, so the hook passes that key on.
        ''' </summary>
        Public KeyFlag As Boolean = False

        Public Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

        Public Declare Auto Function SetWindowsHookEx Lib "user32.dll" (ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProc, ByVal hMod As IntPtr, ByVal dwThreadId As UInteger) As IntPtr

        Public Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As IntPtr) As Boolean

        Public Declare Function CallNextHookEx Lib "user32.dll" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

        Public Declare Sub Keybd_event Lib "user32.dll" Alias "keybd_event" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    End Module

End Namespace
