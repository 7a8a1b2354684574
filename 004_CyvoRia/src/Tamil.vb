''' <summary>
''' The low-level keyboard hook plumbing of the on-screen keyboard (frmKeyboard imports it): the
''' key messages a hook receives, the flag that lets keys through, and keybd_event. The hook calls
''' themselves are KeyboardDriver's.
''' </summary>
Namespace Global.Tamil

    Public Module modHook

        Public Const WM_KEYDOWN As Integer = &H100
        Public Const WM_KEYUP As Integer = &H101
        Public Const WM_SYSKEYDOWN As Integer = &H104
        Public Const WM_SYSKEYUP As Integer = &H105

        ''' <summary>
        ''' True while the hook handles keys. It is dropped around each key the keyboard injects
        ''' itself, so the hook passes that key on.
        ''' </summary>
        Public KeyFlag As Boolean = False

        Public Declare Sub Keybd_event Lib "user32.dll" Alias "keybd_event" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    End Module

End Namespace
