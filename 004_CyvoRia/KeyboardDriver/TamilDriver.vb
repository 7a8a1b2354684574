Imports System.Runtime.InteropServices

''' <summary>
''' The typing core every driver class is made of: a low-level keyboard hook that, while Tamil is
''' on, turns each key its layout maps into Tamil, swallows it and types the result (in the driver's
''' encoding) into the foreground application, with backspaces where a later key changes what was
''' typed. Keys it does not map, and the keys it types itself, go on through CallNextHookEx.
''' frmStartScreen sets the option fields (SetDriverOptions), then calls InstallHook.
''' </summary>
Public MustInherit Class TamilDriver

    ''' <summary>The hot key switching between Tamil and English: Scroll Lock (SCRL), Num Lock (NUM),
    ''' or vKey pressed with exactly the chosen Ctrl, Alt and Shift.</summary>
    Public EnableHotKey As Boolean = False
    Public SCRL As Boolean = False
    Public NUM As Boolean = False
    Public Ctrl As Boolean = False
    Public Alt As Boolean = False
    Public Shift As Boolean = False
    Public vKey As UInt32 = 0
    ''' <summary>Tamil numerals from the number pad.</summary>
    Public TamNUM As Boolean = False
    Public AutoCorrect As Boolean = True
    ''' <summary>The language status window: 0 never, 1 always, 2 shown on a switch until clicked,
    ''' 3 shown on a switch for Time seconds.</summary>
    Public ShowOption As Byte = 1
    Public Time As Byte = 0

    Friend Layout As Layout
    ''' <summary>Turns the Unicode text of a word into the text typed for it.</summary>
    Friend Encoder As Func(Of String, String)

    Private HookID As IntPtr = IntPtr.Zero
    ' Kept here so that the delegate the hook calls lives as long as the hook.
    Private HookProcedure As LowLevelKeyboardProc
    Private TamilOn As Boolean = True
    Private WordKeys As New List(Of String)
    Private Typed As String = ""
    Private Swallowed As New List(Of Integer)
    Private StatusAllowed As Boolean = True
    Private Status As StatusWindow

    Friend Sub New(ByVal Layout As Layout, ByVal Encoder As Func(Of String, String))
        Me.Layout = Layout
        Me.Encoder = Encoder
    End Sub

    Public Sub InstallHook()
        HookProcedure = AddressOf HookCallback
        HookID = SetWindowsHookEx(WH_KEYBOARD_LL, HookProcedure, GetModuleHandle(Nothing), 0)
        TamilOn = True
        EndWord()
        If ShowOption = 1 Then ShowStatus()
    End Sub

    Public Sub RemoveHook()
        If HookID <> IntPtr.Zero Then
            UnhookWindowsHookEx(HookID)
            HookID = IntPtr.Zero
        End If
        CloseStatus()
    End Sub

    ''' <summary>False closes the language status window and shows it no more; True allows it again.</summary>
    Public Sub setstatuswindowoption(ByVal ShowWindow As Boolean)
        StatusAllowed = ShowWindow
        If ShowWindow Then
            If ShowOption = 1 AndAlso HookID <> IntPtr.Zero Then ShowStatus()
        Else
            CloseStatus()
        End If
    End Sub

    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        If nCode >= 0 Then
            Dim Info As KBDLLHOOKSTRUCT = CType(Marshal.PtrToStructure(lParam, GetType(KBDLLHOOKSTRUCT)), KBDLLHOOKSTRUCT)
            If Info.dwExtraInfo <> OwnInput AndAlso Info.vkCode <> VK_PACKET Then
                If wParam.ToInt32 = WM_KEYDOWN OrElse wParam.ToInt32 = WM_SYSKEYDOWN Then
                    If KeyDown(Info.vkCode) Then
                        ' Its key-up is swallowed too.
                        If Not Swallowed.Contains(Info.vkCode) Then Swallowed.Add(Info.vkCode)
                        Return New IntPtr(1)
                    End If
                ElseIf Swallowed.Remove(Info.vkCode) Then
                    Return New IntPtr(1)
                End If
            End If
        End If
        Return CallNextHookEx(HookID, nCode, wParam, lParam)
    End Function

    ''' <summary>Handles a key-down; True when the driver took the key.</summary>
    Private Function KeyDown(ByVal vk As Integer) As Boolean
        If EnableHotKey AndAlso IsHotKey(vk) Then
            TamilOn = Not TamilOn
            EndWord()
            ShowStatus()
            ' Scroll Lock and Num Lock still toggle, so their lights follow the language.
            Return vk <> Keys.Scroll AndAlso vk <> Keys.NumLock
        End If
        If Not TamilOn Then Return False
        Select Case vk
            Case Keys.LShiftKey To Keys.RMenu, Keys.ShiftKey, Keys.ControlKey, Keys.Menu, Keys.LWin, Keys.RWin, Keys.CapsLock
                Return False
        End Select
        If KeyIsDown(Keys.ControlKey) OrElse KeyIsDown(Keys.Menu) OrElse KeyIsDown(Keys.LWin) OrElse KeyIsDown(Keys.RWin) Then
            ' Shortcuts stay English and end the word.
            EndWord()
            Return False
        End If
        If TamNUM AndAlso vk >= Keys.NumPad0 AndAlso vk <= Keys.NumPad9 Then
            EndWord()
            Send(0, Encoder(ChrW(&HBE6 + vk - Keys.NumPad0)))
            Return True
        End If
        If vk = Keys.Back AndAlso WordKeys.Count > 0 Then
            ' Takes back the word's last key.
            WordKeys.RemoveAt(WordKeys.Count - 1)
            TypeWord()
            Return True
        End If
        Dim Text As String = Layout.KeyText(KeyChar(vk))
        If Text Is Nothing Then
            EndWord()
            Return False
        End If
        WordKeys.Add(Text)
        TypeWord()
        Return True
    End Function

    ''' <summary>Starts a new word: later keys no longer change what was typed.</summary>
    Private Sub EndWord()
        WordKeys.Clear()
        Typed = ""
    End Sub

    Private Function IsHotKey(ByVal vk As Integer) As Boolean
        If SCRL Then Return vk = Keys.Scroll
        If NUM Then Return vk = Keys.NumLock
        Return (Ctrl OrElse Alt OrElse Shift) AndAlso vk = vKey AndAlso KeyIsDown(Keys.ControlKey) = Ctrl AndAlso
            KeyIsDown(Keys.Menu) = Alt AndAlso KeyIsDown(Keys.ShiftKey) = Shift
    End Function

    Private Shared Function KeyIsDown(ByVal vk As Integer) As Boolean
        Return GetKeyState(vk) < 0
    End Function

    ''' <summary>The character the key types on an English (US) keyboard, with Shift and Caps Lock.</summary>
    Private Shared Function KeyChar(ByVal vk As Integer) As Char
        Dim Shifted As Boolean = KeyIsDown(Keys.ShiftKey)
        If vk >= Keys.A AndAlso vk <= Keys.Z Then
            Return If(Shifted Xor (GetKeyState(Keys.CapsLock) And 1) = 1, ChrW(vk), ChrW(vk + 32))
        End If
        Dim i As Integer = -1
        Select Case vk
            Case Keys.D0 To Keys.D9 : i = vk - Keys.D0
            Case Keys.OemSemicolon To Keys.Oemtilde : i = 10 + vk - Keys.OemSemicolon
            Case Keys.OemOpenBrackets To Keys.OemQuotes : i = 17 + vk - Keys.OemOpenBrackets
        End Select
        If i < 0 Then Return Nothing
        Return If(Shifted, ")!@#$%^&*(:+<_>?~{|}""", "0123456789;=,-./`[\]'")(i)
    End Function

    ''' <summary>Types the word's text again where it differs from what was typed for it.</summary>
    Private Sub TypeWord()
        Dim Word As String = Encoder(Layout.Render(WordKeys, AutoCorrect))
        Dim Same As Integer = 0
        While Same < Word.Length AndAlso Same < Typed.Length AndAlso Word(Same) = Typed(Same)
            Same += 1
        End While
        Send(Typed.Length - Same, Word.Substring(Same))
        Typed = Word
    End Sub

    ''' <summary>Sends backspaces, then the text as Unicode characters, to the foreground application.</summary>
    Private Sub Send(ByVal Backspaces As Integer, ByVal Text As String)
        Dim Inputs As New List(Of INPUT)
        For i As Integer = 1 To Backspaces
            Inputs.Add(KeyInput(Keys.Back, 0, 0))
            Inputs.Add(KeyInput(Keys.Back, 0, KEYEVENTF_KEYUP))
        Next
        For Each c As Char In Text
            Inputs.Add(KeyInput(0, AscW(c), KEYEVENTF_UNICODE))
            Inputs.Add(KeyInput(0, AscW(c), KEYEVENTF_UNICODE Or KEYEVENTF_KEYUP))
        Next
        If Inputs.Count > 0 Then SendInput(CUInt(Inputs.Count), Inputs.ToArray, Marshal.SizeOf(GetType(INPUT)))
    End Sub

    Private Shared Function KeyInput(ByVal vk As Integer, ByVal Scan As Integer, ByVal Flags As Integer) As INPUT
        Dim Input As New INPUT With {.type = INPUT_KEYBOARD}
        Input.u.ki.wVk = CUShort(vk)
        Input.u.ki.wScan = CUShort(Scan And &HFFFF)
        Input.u.ki.dwFlags = Flags
        Input.u.ki.dwExtraInfo = OwnInput
        Return Input
    End Function

    Private Sub ShowStatus()
        If Not StatusAllowed OrElse ShowOption = 0 Then Exit Sub
        If Status Is Nothing OrElse Status.IsDisposed Then Status = New StatusWindow
        Status.ShowLanguage(TamilOn, ShowOption, Time)
    End Sub

    Private Sub CloseStatus()
        If Status IsNot Nothing Then
            Status.Close()
            Status = Nothing
        End If
    End Sub

End Class

''' <summary>
''' The language status window: a small window at the bottom right of the screen naming the
''' language being typed. It never takes the keyboard from the application typed into.
''' </summary>
Friend Class StatusWindow
    Inherits Form

    Private WithEvents lblLanguage As New Label
    Private WithEvents tmrClose As New Windows.Forms.Timer
    Private CloseOnClick As Boolean

    Friend Sub New()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.Manual
        Size = New Size(120, 36)
        BackColor = Color.FromArgb(48, 47, 55)
        lblLanguage.Dock = DockStyle.Fill
        lblLanguage.ForeColor = Color.White
        lblLanguage.TextAlign = ContentAlignment.MiddleCenter
        lblLanguage.Font = New Font(lblLanguage.Font.FontFamily, 12)
        Controls.Add(lblLanguage)
        Dim Area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Location = New Point(Area.Right - Width - 8, Area.Bottom - Height - 8)
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Friend Sub ShowLanguage(ByVal Tamil As Boolean, ByVal ShowOption As Byte, ByVal Time As Byte)
        lblLanguage.Text = If(Tamil, "தமிழ்", "English")
        CloseOnClick = (ShowOption = 2)
        tmrClose.Stop()
        If ShowOption = 3 AndAlso Time > 0 Then
            tmrClose.Interval = Time * 1000
            tmrClose.Start()
        End If
        Show()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        Hide()
    End Sub

    Private Sub lblLanguage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblLanguage.Click
        If CloseOnClick Then Hide()
    End Sub

End Class
