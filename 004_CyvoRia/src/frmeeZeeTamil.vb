' Runs an always-on-top Tamil on-screen keyboard that types into whichever window last had focus,
' by sending characters through a Visual Basic Keyboard object. Each key click goes through a
' small state machine: the type and code of the last key and of the key before it. That state
' decides whether a vowel button sends a standalone letter or a sign after a consonant, how prefix
' signs are reordered behind a later consonant, and how far one backspace rolls back. WndProc
' saves and returns the target window's focus around drags, minimize and restore. Load reads the
' font size, bold flag and window position from the current user's registry, and FormClosing
' writes them back.
Imports KeyboardDriver.KeyboardDriver
Imports Microsoft.Win32

Public Class frmeeZeeTamil

    ''' <summary>
    ''' Kinds of the previous keystroke. Mei is set by the consonant and ButtonSpecial buttons, Uyir
    ''' by a standalone vowel, UyirMei after a sign is joined to a consonant, and UyirModifier2
    ''' after one of the signs typed before its consonant.
    ''' </summary>
    Private Const None As Short = 0
    Private Const Uyir As Short = 1
    Private Const Mei As Short = 2
    Private Const UyirMei As Short = 3
    Private Const UyirModifier1 As Short = 4
    Private Const UyirModifier2 As Short = 5

    ''' <summary>
    ''' The last key's kind and UTF-16 code. The click handlers compare against this to choose what
    ''' to send.
    ''' </summary>
    Dim PrevKeyType As Short = None
    Dim PrevKeyValue As Integer = 0

    ''' <summary>
    ''' One step of history. Backspace copies it back into PrevKeyType and PrevKeyValue, then clears
    ''' it, so only one key can be undone into a known state.
    ''' </summary>
    Dim PrevPrevKeyType As Short = None
    Dim PrevPrevKeyValue As Integer = 0

    ''' <summary>
    ''' Holds the window that had focus before this form was grabbed or minimized. IntPtr.Zero means
    ''' nothing is saved, and the handlers below test for it so a repeated message cannot overwrite
    ''' the saved handle.
    ''' </summary>
    Dim ForeGroundWindow As IntPtr

    ''' <summary>
    ''' Its SendKeys delivers text to the active window. Every key handler types through this
    ''' object.
    ''' </summary>
    Dim Keybrd As New Microsoft.VisualBasic.Devices.Keyboard

    Public Sub New()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Swaps in the nested renderer so highlighted menu items get the custom dark fill.
            mnuMenu.Renderer = New MyRenderer

            ' Add any initialization after the InitializeComponent() call.

        Catch ex As Exception

        End Try


    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)

        ' Only three messages are looked at. For each of them the code saves the foreground
        ' window, changes the window mode, or restores focus, and then normally lets the base
        ' class handle the message as usual.
        Select Case m.Msg


            ' A press on the title bar or border would start a drag. The current foreground window
            ' is saved first, before this form takes activation, so focus can be returned when the
            ' drag ends.
            Case &HA1 ' WM_NCLBUTTONDOWN

                If ForeGroundWindow = IntPtr.Zero Then

                    ForeGroundWindow = modWindow.GetForegroundWindow
                    SetWindowNormalMode(Me.Handle)
                    modWindow.SetForegroundWindow(Me.Handle)

                End If

            ' End of a move or size loop: give focus back to the saved window and switch back to
            ' typing mode. WM_SETFOCUS is sent to the now-foreground window so its caret
            ' reappears. Clearing the handle lets the next drag save a new one.
            Case &H232 ' WM_EXITSIZEMOVE


                If Not ForeGroundWindow = IntPtr.Zero Then

                    modWindow.SetForegroundWindow(ForeGroundWindow)

                    SetWindowTypingMode(Me.Handle)

                    modWindow.SendMessage(modWindow.GetForegroundWindow, 7, IntPtr.Zero, IntPtr.Zero) ' WM_SETFOCUS

                    ForeGroundWindow = IntPtr.Zero

                End If

            Case &H112 ' WM_SYSCOMMAND

                ' The low four bits of wParam are used by the system, so the value is masked
                ' before it is compared. Returning here skips MyBase.WndProc, which swallows the
                ' size command, so the keyboard cannot be resized from the system menu.
                If (m.WParam.ToInt32() And &HFFF0L) = &HF000L Then ' SC_SIZE

                    Exit Sub

                End If

                ' Minimizing saves the target window, just as a title-bar press does, so restore
                ' can hand focus back to it.
                If (m.WParam.ToInt32() And &HFFF0L) = &HF020L Then ' SC_MINIMIZE

                    If ForeGroundWindow = IntPtr.Zero Then
                        ForeGroundWindow = modWindow.GetForegroundWindow
                        SetWindowNormalMode(Me.Handle)
                    End If

                End If

                ' Restore reverses the minimize path: typing mode first, then focus and
                ' WM_SETFOCUS go back to the saved window, whose handle is then cleared.
                If (m.WParam.ToInt32() And &HFFF0L) = &HF120L Then ' SC_RESTORE

                    If Not ForeGroundWindow = IntPtr.Zero Then

                        SetWindowTypingMode(Me.Handle)

                        modWindow.SetForegroundWindow(ForeGroundWindow)
                        modWindow.SendMessage(ForeGroundWindow, 7, IntPtr.Zero, IntPtr.Zero) ' WM_SETFOCUS

                        ForeGroundWindow = IntPtr.Zero

                    End If

                End If

        End Select

        ' Every message reaches the base handler except SC_SIZE, which was swallowed above.
        MyBase.WndProc(m)

    End Sub
    ''' <summary>
    ''' Opens the settings key for writing. On first run it creates the key with size 12 and not
    ''' bold, so the reads below always find values.
    ''' </summary>
    Private Sub ReadSettings()

        Dim objreg As RegistryKey

        objreg = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\eeZeeTamilKeyboard", True)

        If objreg Is Nothing Then
            objreg = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\eeZeeTamilKeyboard")
            'Default Settings
            objreg.SetValue("TextSize", 12)
            objreg.SetValue("Bold", False)
        End If

        ' SetValue stores a Boolean as the text "True" or "False", and CType turns that text back
        ' into a Boolean.
        mnuBold.Checked = CType(objreg.GetValue("Bold"), Boolean)

        ' A stored size other than 10, 12 or 14 matches no case. In that case no size item is
        ' checked and the designer font stays as it is.
        Select Case objreg.GetValue("TextSize")
            Case 10
                mnuSmall.Checked = True
                SetButtonFont(ButtonMei1.Font.Name, 10, mnuBold.Checked)
            Case 12
                mnuMedium.Checked = True
                SetButtonFont(ButtonMei1.Font.Name, 12, mnuBold.Checked)
            Case 14
                mnuLarge.Checked = True
                SetButtonFont(ButtonMei1.Font.Name, 14, mnuBold.Checked)
        End Select

        objreg.Close()
        ' The Window subkey exists only after a save made while the form was not minimized.
        ' Without it the form keeps its designer position.
        objreg = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\eeZeeTamilKeyboard\Window", True)

        If Not objreg Is Nothing Then
            ' A missing Top or Left value comes back as Nothing, and CType turns that into 0.
            Me.Top = CType(objreg.GetValue("Top"), Integer)
            Me.Left = CType(objreg.GetValue("Left"), Integer)
        End If

        If Not objreg Is Nothing Then
            objreg.Close()
            objreg = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Mirrors ReadSettings. The size is written from whichever menu item is checked, not from the
    ''' current font, so the menu checks must agree with the Tags used in mnuSmall_Click.
    ''' </summary>
    Private Sub SaveSettings()

        Dim objreg As RegistryKey

        objreg = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\eeZeeTamilKeyboard", True)

        If objreg Is Nothing Then
            objreg = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\eeZeeTamilKeyboard")
        End If

        If mnuSmall.Checked Then
            objreg.SetValue("TextSize", 10)
        ElseIf mnuMedium.Checked Then
            objreg.SetValue("TextSize", 12)
        ElseIf mnuLarge.Checked Then
            objreg.SetValue("TextSize", 14)
        End If

        objreg.SetValue("Bold", mnuBold.Checked)

        ' A minimized form's Top and Left do not show its normal place, so the position is saved
        ' only when the form is not minimized. The settings key is closed before the same variable
        ' is reused for the Window subkey.
        If Not Me.WindowState = FormWindowState.Minimized Then
            objreg.Close()
            objreg = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\eeZeeTamilKeyboard\Window", True)

            If objreg Is Nothing Then
                objreg = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\eeZeeTamilKeyboard\Window")
            End If

            objreg.SetValue("Top", Me.Top)
            objreg.SetValue("Left", Me.Left)
        End If

        ' Closes whichever key the variable holds last: the main key when minimized, otherwise the
        ' Window subkey.
        If Not objreg Is Nothing Then
            objreg.Close()
            objreg = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Text is only what the buttons show. What gets typed comes from the Tags set in SetButtonTag.
    ''' </summary>
    Private Sub SetButtonText()
        Me.ButtonMei1.Text = "க"
        Me.ButtonMei2.Text = "ங"
        Me.ButtonMei3.Text = "ச"
        Me.ButtonMei4.Text = "ஞ"
        Me.ButtonMei5.Text = "ட"
        Me.ButtonMei6.Text = "ண"
        Me.ButtonMei7.Text = "த"
        Me.ButtonMei8.Text = "ந"
        Me.ButtonMei9.Text = "ப"
        Me.ButtonMei10.Text = "ம"
        Me.ButtonMei11.Text = "ய"
        Me.ButtonMei12.Text = "ர"
        Me.ButtonMei13.Text = "ல"
        Me.ButtonMei14.Text = "வ"
        Me.ButtonMei15.Text = "ழ"
        Me.ButtonMei16.Text = "ள"
        Me.ButtonMei17.Text = "ற"
        Me.ButtonMei18.Text = "ன"

        Me.ButtonSpecial1.Text = "ஜ"
        Me.ButtonSpecial2.Text = "ஷ"
        Me.ButtonSpecial3.Text = "ஸ"
        Me.ButtonSpecial4.Text = "ஹ"

        Me.ButtonUyir1.Text = "அ"
        Me.ButtonUyir2.Text = "ஆ"
        Me.ButtonUyir3.Text = "இ"
        Me.ButtonUyir4.Text = "ஈ"
        Me.ButtonUyir5.Text = "உ"
        Me.ButtonUyir6.Text = "ஊ"
        Me.ButtonUyir7.Text = "எ"
        Me.ButtonUyir8.Text = "ஏ"
        Me.ButtonUyir9.Text = "ஐ"
        Me.ButtonUyir10.Text = "ஒ"
        Me.ButtonUyir11.Text = "ஓ"
        Me.ButtonUyir12.Text = "ஔ"
        Me.ButtonAyutham.Text = "ஃ"

        Me.ButtonModifier1.Text = "ா"
        Me.ButtonModifier2.Text = "ி"
        Me.ButtonModifier3.Text = "ீ"
        Me.ButtonModifier4.Text = "ு"
        Me.ButtonModifier5.Text = "ூ"
        Me.ButtonModifier6.Text = "ெ"
        Me.ButtonModifier7.Text = "ே"
        Me.ButtonModifier8.Text = "ை"
        Me.ButtonModifier9.Text = "ொ"
        Me.ButtonModifier10.Text = "ோ"
        Me.ButtonModifier11.Text = "ௌ"
        Me.ButtonModifierAyutham.Text = "்"

        Me.ButtonBackSpace.Text = "Õ"
        Me.ButtonEnter.Text = "Enter"

    End Sub
    ''' <summary>
    ''' Each Tag is a single Char. The click handlers send it and store AscW of it as the state
    ''' value. Space, BackSpace and Enter get no Tag because their handlers send fixed characters.
    ''' </summary>
    Private Sub SetButtonTag()
        Me.ButtonMei1.Tag = "க"c
        Me.ButtonMei2.Tag = "ங"c
        Me.ButtonMei3.Tag = "ச"c
        Me.ButtonMei4.Tag = "ஞ"c
        Me.ButtonMei5.Tag = "ட"c
        Me.ButtonMei6.Tag = "ண"c
        Me.ButtonMei7.Tag = "த"c
        Me.ButtonMei8.Tag = "ந"c
        Me.ButtonMei9.Tag = "ப"c
        Me.ButtonMei10.Tag = "ம"c
        Me.ButtonMei11.Tag = "ய"c
        Me.ButtonMei12.Tag = "ர"c
        Me.ButtonMei13.Tag = "ல"c
        Me.ButtonMei14.Tag = "வ"c
        Me.ButtonMei15.Tag = "ழ"c
        Me.ButtonMei16.Tag = "ள"c
        Me.ButtonMei17.Tag = "ற"c
        Me.ButtonMei18.Tag = "ன"c

        Me.ButtonSpecial1.Tag = "ஜ"c
        Me.ButtonSpecial2.Tag = "ஷ"c
        Me.ButtonSpecial3.Tag = "ஸ"c
        Me.ButtonSpecial4.Tag = "ஹ"c

        Me.ButtonUyir1.Tag = "அ"c
        Me.ButtonUyir2.Tag = "ஆ"c
        Me.ButtonUyir3.Tag = "இ"c
        Me.ButtonUyir4.Tag = "ஈ"c
        Me.ButtonUyir5.Tag = "உ"c
        Me.ButtonUyir6.Tag = "ஊ"c
        Me.ButtonUyir7.Tag = "எ"c
        Me.ButtonUyir8.Tag = "ஏ"c
        Me.ButtonUyir9.Tag = "ஐ"c
        Me.ButtonUyir10.Tag = "ஒ"c
        Me.ButtonUyir11.Tag = "ஓ"c
        Me.ButtonUyir12.Tag = "ஔ"c
        Me.ButtonAyutham.Tag = "ஃ"c

        Me.ButtonModifier1.Tag = "ா"c
        Me.ButtonModifier2.Tag = "ி"c
        Me.ButtonModifier3.Tag = "ீ"c
        Me.ButtonModifier4.Tag = "ு"c
        Me.ButtonModifier5.Tag = "ூ"c
        Me.ButtonModifier6.Tag = "ெ"c
        Me.ButtonModifier7.Tag = "ே"c
        Me.ButtonModifier8.Tag = "ை"c
        Me.ButtonModifier9.Tag = "ொ"c
        Me.ButtonModifier10.Tag = "ோ"c
        Me.ButtonModifier11.Tag = "ௌ"c
        Me.ButtonModifierAyutham.Tag = "்"c

    End Sub

    Private Sub frmeeZeeTamil_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' If the start screen's keyboard choice still names this keyboard, reset it to the first
        ' entry so it no longer points at a closed form.
        If OnScreenKeyboard = KeyboardType.eeZeeTamil Then
            frmStartScreen.cbOnscreenKeyboard.SelectedIndex = 0
        End If

        SaveSettings()

        ' If the start screen is hidden, it is shown again through its own menu item's click
        ' logic.
        If Not frmStartScreen.Visible Then
            frmStartScreen.cmLeftShowWindow.PerformClick()
        End If

    End Sub
    Private Sub frmeeZeeTamil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.LanrorixIcon

        ' Text and Tags are set before ReadSettings, which sets the button font using ButtonMei1's
        ' font name.
        SetButtonText()
        SetButtonTag()

        Me.TopMost = True

        Me.mnuClose.ToolTipText = "Closes this keyboard and returns to start screen"
        Me.mnuTextSize.ToolTipText = "Sets the text size of Keyboard Buttons"
        Me.mnuBold.ToolTipText = "Sets Keyboard Buttons text to Bold"

        ReadSettings()

        ' Typing mode is set last, once the handle exists, so the form starts out able to type
        ' into other windows.
        modWindow.SetWindowTypingMode(Me.Handle)

    End Sub
    ''' <summary>
    ''' Turns the label black while a key is held down. MouseUp sets it back to white.
    ''' </summary>
    Private Sub ButtonMei1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMei6.MouseDown, ButtonMei5.MouseDown, ButtonMei4.MouseDown, ButtonMei3.MouseDown, ButtonMei18.MouseDown, ButtonMei17.MouseDown, ButtonMei16.MouseDown, ButtonMei15.MouseDown, ButtonMei14.MouseDown, ButtonMei13.MouseDown, ButtonMei12.MouseDown, ButtonMei11.MouseDown, ButtonMei10.MouseDown, ButtonMei9.MouseDown, ButtonMei8.MouseDown, ButtonMei7.MouseDown, ButtonMei2.MouseDown, ButtonMei1.MouseDown, ButtonUyir12.MouseDown, ButtonUyir11.MouseDown, ButtonUyir10.MouseDown, ButtonUyir9.MouseDown, ButtonUyir8.MouseDown, ButtonUyir7.MouseDown, ButtonUyir6.MouseDown, ButtonUyir5.MouseDown, ButtonUyir4.MouseDown, ButtonUyir3.MouseDown, ButtonUyir2.MouseDown, ButtonUyir1.MouseDown, ButtonSpace.MouseDown, ButtonSpecial4.MouseDown, ButtonSpecial3.MouseDown, ButtonSpecial2.MouseDown, ButtonSpecial1.MouseDown, ButtonModifierAyutham.MouseDown, ButtonModifier11.MouseDown, ButtonModifier10.MouseDown, ButtonModifier9.MouseDown, ButtonModifier8.MouseDown, ButtonModifier7.MouseDown, ButtonModifier6.MouseDown, ButtonModifier5.MouseDown, ButtonModifier4.MouseDown, ButtonModifier3.MouseDown, ButtonModifier2.MouseDown, ButtonModifier1.MouseDown, ButtonBackSpace.MouseDown, ButtonAyutham.MouseDown, ButtonEnter.MouseDown

        sender.ForeColor = Color.Black

    End Sub
    Private Sub ButtonMei1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMei6.MouseUp, ButtonMei5.MouseUp, ButtonMei4.MouseUp, ButtonMei3.MouseUp, ButtonMei18.MouseUp, ButtonMei17.MouseUp, ButtonMei16.MouseUp, ButtonMei15.MouseUp, ButtonMei14.MouseUp, ButtonMei13.MouseUp, ButtonMei12.MouseUp, ButtonMei11.MouseUp, ButtonMei10.MouseUp, ButtonMei9.MouseUp, ButtonMei8.MouseUp, ButtonMei7.MouseUp, ButtonMei2.MouseUp, ButtonMei1.MouseUp, ButtonUyir12.MouseUp, ButtonUyir11.MouseUp, ButtonUyir10.MouseUp, ButtonUyir9.MouseUp, ButtonUyir8.MouseUp, ButtonUyir7.MouseUp, ButtonUyir6.MouseUp, ButtonUyir5.MouseUp, ButtonUyir4.MouseUp, ButtonUyir3.MouseUp, ButtonUyir2.MouseUp, ButtonUyir1.MouseUp, ButtonSpace.MouseUp, ButtonSpecial4.MouseUp, ButtonSpecial3.MouseUp, ButtonSpecial2.MouseUp, ButtonSpecial1.MouseUp, ButtonModifierAyutham.MouseUp, ButtonModifier11.MouseUp, ButtonModifier10.MouseUp, ButtonModifier9.MouseUp, ButtonModifier8.MouseUp, ButtonModifier7.MouseUp, ButtonModifier6.MouseUp, ButtonModifier5.MouseUp, ButtonModifier4.MouseUp, ButtonModifier3.MouseUp, ButtonModifier2.MouseUp, ButtonModifier1.MouseUp, ButtonBackSpace.MouseUp, ButtonAyutham.MouseUp, ButtonEnter.MouseUp

        sender.ForeColor = Color.White

    End Sub
    ''' <summary>
    ''' Hovering any top-level menu lights all three, and leaving any one dims all three together.
    ''' </summary>
    Private Sub mnuFILE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFILE.MouseEnter, mnuVIEW.MouseEnter, mnuHELP.MouseEnter

        Me.mnuFILE.ForeColor = Color.White
        Me.mnuVIEW.ForeColor = Color.White
        Me.mnuHELP.ForeColor = Color.White

    End Sub
    Private Sub mnuFILE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFILE.MouseLeave, mnuVIEW.MouseLeave, mnuHELP.MouseLeave

        Me.mnuFILE.ForeColor = Color.Gray
        Me.mnuVIEW.ForeColor = Color.Gray
        Me.mnuHELP.ForeColor = Color.Gray

    End Sub
    ''' <summary>
    ''' Item text turns white on hover and black on leave, against the fill painted by MyRenderer.
    ''' </summary>
    Private Sub mnuClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.MouseEnter, mnuBold.MouseEnter, mnuLarge.MouseEnter, mnuMedium.MouseEnter, mnuSmall.MouseEnter, mnuTextSize.MouseEnter, mnuClose.MouseEnter, mnuHelpHelp.MouseEnter

        sender.forecolor = Color.White

    End Sub
    Private Sub mnuClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.MouseLeave, mnuBold.MouseLeave, mnuLarge.MouseLeave, mnuMedium.MouseLeave, mnuSmall.MouseLeave, mnuTextSize.MouseLeave, mnuClose.MouseLeave, mnuHelpHelp.MouseLeave

        sender.forecolor = Color.Black

    End Sub
    Private Sub mnuBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBold.Click

        ' Keeps the current size, truncated to a whole number (12.0 becomes 12), and applies the
        ' bold state from the menu check.
        SetButtonFont(ButtonMei1.Font.Name, CType(ButtonMei1.Font.Size, Integer), mnuBold.Checked)

    End Sub
    ''' <summary>
    ''' Builds one Font and gives it to every control in PanelKeys. The loop variable is typed
    ''' Button, so every control in that panel has to be a Button. Any exception is shown in a
    ''' message box, and buttons already changed keep the new font.
    ''' </summary>
    Private Sub SetButtonFont(ByVal FontName As String, ByVal sz As Integer, ByVal BoldText As Boolean)

        Try

            Dim fnt As Font

            If BoldText Then
                fnt = New Font(FontName, sz, FontStyle.Bold)
            Else
                fnt = New Font(FontName, sz)
            End If

            Dim ctrl As Button

            For Each ctrl In Me.PanelKeys.Controls
                ctrl.Font = fnt
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub mnuSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmall.Click, mnuMedium.Click, mnuLarge.Click

        ' The point size comes from the clicked item's Tag, so the Small, Medium and Large items
        ' must carry 10, 12 and 14.
        SetButtonFont(ButtonMei1.Font.Name, CType(sender.tag, Integer), mnuBold.Checked)

        ' Clears all three checks and then checks only the clicked item, so exactly one size stays
        ' selected.
        Me.mnuSmall.Checked = False
        Me.mnuMedium.Checked = False
        Me.mnuLarge.Checked = False

        sender.checked = True

    End Sub
    Private Sub ButtonUyir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUyir9.Click, ButtonUyir8.Click, ButtonUyir7.Click, ButtonUyir6.Click, ButtonUyir5.Click, ButtonUyir4.Click, ButtonUyir3.Click, ButtonUyir2.Click, ButtonUyir12.Click, ButtonUyir11.Click, ButtonUyir10.Click, ButtonUyir1.Click, ButtonAyutham.Click

        ' After a consonant, a vowel button sends the matching sign instead of the letter:
        ' ButtonUyirN maps to ButtonModifier(N-1), and ButtonAyutham maps to
        ' ButtonModifierAyutham. Example: with க last, ButtonUyir3 sends ி, giving கி. ButtonUyir1
        ' has no case, so it sends nothing here but still moves the state.
        If PrevKeyType = Mei Then

            Select Case sender.name

                Case "ButtonUyir2"

                    Keybrd.SendKeys(ButtonModifier1.Tag)

                Case "ButtonUyir3"

                    Keybrd.SendKeys(ButtonModifier2.Tag)

                Case "ButtonUyir4"

                    Keybrd.SendKeys(ButtonModifier3.Tag)

                Case "ButtonUyir5"

                    Keybrd.SendKeys(ButtonModifier4.Tag)

                Case "ButtonUyir6"

                    Keybrd.SendKeys(ButtonModifier5.Tag)

                Case "ButtonUyir7"

                    Keybrd.SendKeys(ButtonModifier6.Tag)

                Case "ButtonUyir8"

                    Keybrd.SendKeys(ButtonModifier7.Tag)

                Case "ButtonUyir9"

                    Keybrd.SendKeys(ButtonModifier8.Tag)

                Case "ButtonUyir10"

                    Keybrd.SendKeys(ButtonModifier9.Tag)

                Case "ButtonUyir11"

                    Keybrd.SendKeys(ButtonModifier10.Tag)

                Case "ButtonUyir12"

                    Keybrd.SendKeys(ButtonModifier11.Tag)

                Case "ButtonAyutham"

                    Keybrd.SendKeys(ButtonModifierAyutham.Tag)

            End Select

            PrevPrevKeyType = PrevKeyType
            PrevPrevKeyValue = PrevKeyValue

            ' The stored value is the vowel button's own code, not the sign's code.
            PrevKeyType = UyirMei
            PrevKeyValue = AscW(sender.Tag)

        ElseIf Not PrevKeyType = UyirModifier2 Then

            Keybrd.SendKeys(sender.Tag)

            PrevPrevKeyType = PrevKeyType
            PrevPrevKeyValue = PrevKeyValue
            PrevKeyType = Uyir
            PrevKeyValue = AscW(sender.Tag)

        End If

    End Sub
    Private Sub ButtonModifier1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifier5.Click, ButtonModifier4.Click, ButtonModifier3.Click, ButtonModifier2.Click, ButtonModifier1.Click, ButtonModifierAyutham.Click

        ' These signs apply only directly after a consonant. Anywhere else the click does nothing.
        ' Because the state becomes UyirMei, a second sign in a row is also ignored.
        If PrevKeyType = Mei Then

            Keybrd.SendKeys(sender.Tag)

            PrevPrevKeyType = PrevKeyType
            PrevPrevKeyValue = PrevKeyValue

            PrevKeyType = UyirMei
            PrevKeyValue = AscW(sender.Tag)

        End If

    End Sub
    ''' <summary>
    ''' These signs are pressed before their consonant. A zero-width space (U+200B) goes first so
    ''' the sign has something to attach to. Example: ெ sends U+200B then ெ, and the state becomes
    ''' UyirModifier2 holding ெ's code.
    ''' </summary>
    Private Sub ButtonModifier6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifier11.Click, ButtonModifier10.Click, ButtonModifier9.Click, ButtonModifier8.Click, ButtonModifier7.Click, ButtonModifier6.Click

        Keybrd.SendKeys(ChrW(&H200B))
        Keybrd.SendKeys(sender.Tag)

        PrevPrevKeyType = PrevKeyType
        PrevPrevKeyValue = PrevKeyValue

        PrevKeyValue = AscW(sender.Tag)
        PrevKeyType = UyirModifier2

    End Sub
    Private Sub ButtonMei1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMei9.Click, ButtonMei8.Click, ButtonMei7.Click, ButtonMei6.Click, ButtonMei5.Click, ButtonMei4.Click, ButtonMei3.Click, ButtonMei2.Click, ButtonMei18.Click, ButtonMei17.Click, ButtonMei16.Click, ButtonMei15.Click, ButtonMei14.Click, ButtonMei13.Click, ButtonMei12.Click, ButtonMei11.Click, ButtonMei10.Click, ButtonMei1.Click, ButtonSpecial4.Click, ButtonSpecial3.Click, ButtonSpecial2.Click, ButtonSpecial1.Click

        ' Continuing that example, pressing க deletes the zero-width space and the sign with two
        ' backspaces, then types க and replays the saved sign, giving கெ.
        If PrevKeyType = UyirModifier2 Then

            Keybrd.SendKeys("{BACKSPACE}", False)
            Keybrd.SendKeys("{BACKSPACE}", False)

            Keybrd.SendKeys(sender.Tag)
            Keybrd.SendKeys(ChrW(PrevKeyValue))

            ' A backspace takes off the sign and leaves the consonant, so that is the state to
            ' fall back to.
            PrevPrevKeyType = Mei
            PrevPrevKeyValue = AscW(sender.Tag)

            PrevKeyType = UyirMei
            PrevKeyValue = AscW(sender.Tag)

        Else

            ' A plain consonant. The previous state moves into the history so backspace can
            ' restore it.
            Keybrd.SendKeys(sender.Tag)

            PrevPrevKeyType = PrevKeyType
            PrevPrevKeyValue = PrevKeyValue
            PrevKeyType = Mei
            PrevKeyValue = AscW(sender.Tag)

        End If

    End Sub
    Private Sub ButtonBackSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBackSpace.Click

        ' Character 8 is a backspace. After a prefix sign, a second one also removes the
        ' zero-width space typed before it.
        Keybrd.SendKeys(ChrW(&H8))

        If PrevKeyType = UyirModifier2 Then
            Keybrd.SendKeys(ChrW(&H8))
        End If

        ' One-level undo. Example: after க then ி the history holds Mei for க, so backspace makes
        ' the next ு join to க. A second backspace leaves the state at None, so vowels are then
        ' sent as standalone letters.
        PrevKeyType = PrevPrevKeyType
        PrevKeyValue = PrevPrevKeyValue

        PrevPrevKeyType = None
        PrevPrevKeyValue = 0

    End Sub
    Private Sub ButtonSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpace.Click

        ' Space ends the letter (the state becomes None) but keeps the previous key in the
        ' history. A backspace right after it restores the state of the key typed before the
        ' space.
        Keybrd.SendKeys(ChrW(32))

        PrevPrevKeyType = PrevKeyType
        PrevPrevKeyValue = PrevKeyValue

        PrevKeyType = None
        PrevKeyValue = 0

    End Sub
    Private Sub ButtonEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnter.Click

        ' Enter clears both levels, so a backspace after it cannot restore anything.
        Keybrd.SendKeys(ChrW(13))

        PrevKeyType = None
        PrevKeyValue = 0

        PrevPrevKeyType = None
        PrevPrevKeyValue = 0

    End Sub
    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click

        Try

            ' The help file is opened through its file association. Using releases only this
            ' process handle, also after a failure, not the viewer.
            Using proc As New Process
                ' The help file is looked for next to the executable. If starting it fails, the
                ' error is shown in a message box.
                proc.StartInfo.FileName = Windows.Forms.Application.StartupPath & "\CyvoRia.chm"
                proc.Start()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click

        ' TopMost is dropped while the modal About box is open so the box is not covered by this
        ' form. ShowDialog blocks until the box closes, and then TopMost is restored.
        Me.TopMost = False
        frmAbout.ShowDialog()
        Me.TopMost = True

    End Sub
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Draws the dark hover fill for the menu items this form's menus use.
    ''' </summary>
    Public Class MyRenderer
        Inherits ToolStripProfessionalRenderer
        Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)

            Try

                ' Unselected items return without calling the base method, so no background is
                ' painted for them.
                If Not e.Item.Selected Then
                    Exit Try
                End If

                ' The item's background is drawn in its own coordinates, so the rectangle starts
                ' at 0,0 and covers the item's full size.
                Dim rc As New Rectangle(Point.Empty, e.Item.Size)
                Dim c As Color

                c = CType(IIf(e.Item.Selected, Color.FromArgb(98, 97, 103), Color.FromArgb(48, 47, 55)), Color)

                Using b As New SolidBrush(c)
                    e.Graphics.FillRectangle(b, rc)
                End Using

            Catch ex As Exception

            End Try

        End Sub
    End Class


End Class
