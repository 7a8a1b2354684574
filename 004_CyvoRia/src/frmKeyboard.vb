' Runs an always-on-top on-screen keyboard for the Phonetic, Typewriter and Tamil99 layouts that
' types into whichever window had focus. A global low-level keyboard hook mirrors the physical
' Shift, Control, Alt and Caps Lock keys onto the on-screen keys. It swallows every other physical
' key and retypes it as an injected down/up pair, so a latched modifier applies to exactly one
' key. The hook and the button handlers share the Shift, ControlState, AltState and CapsLockState
' fields, and the shared KeyFlag gates the hook around each injection. The label sets change only
' what the buttons show: OnScreenKeyboard, the Shift latch and the English-keys check choose among
' them. Load sets the tags and labels, installs the hook and turns typing mode on, in that order.
' WndProc lifts typing mode while the window is dragged or minimized, and FormClosing lets go of
' shift and removes the hook.
Imports System.Runtime.InteropServices
Imports Tamil
Imports KeyboardDriver
Imports SpecialCharacter

Partial Public Class frmKeyboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Latched modifiers and caps lock as the keys show them. TypingMode is True once the window has
    ''' the no-activate style; ForeGroundWindow holds the window typed into while this one is moved
    ''' or minimized.
    ''' </summary>
    Dim Shift As Boolean = False
    ''' <summary>
    ''' Seeded from the system's caps lock in Load, then flipped on each physical Caps Lock key-down
    ''' that reaches the hook and on each press of the on-screen Caps Lock button.
    ''' </summary>
    Dim CapsLockState As Boolean = False
    Dim ControlState As Boolean = False
    Dim AltState As Boolean = False
    ''' <summary>
    ''' Read only by WndProc; until Load sets it, dragging and minimizing leave ForeGroundWindow
    ''' alone.
    ''' </summary>
    Dim TypingMode As Boolean = False
    Dim ForeGroundWindow As IntPtr
    ''' <summary>
    ''' Handle returned by SetWindowsHookEx in Load. Every event the hook does not swallow is
    ''' forwarded with it through CallNextHookEx, and FormClosing unhooks it and sets it back to
    ''' zero.
    ''' </summary>
    Dim HookID As IntPtr
    Dim HookProc As LowLevelKeyboardProc


    ''' <summary>
    ''' Handles key messages from the system keyboard hook. Returning 1 swallows the event so no
    ''' later hook or window sees it; anything else goes on through CallNextHookEx. While KeyFlag is
    ''' False every event passes through untouched, as does every key that a program typed (the
    ''' injected flag, &amp;H10, in the record's flags at offset 8), such as a keyboard driver's output.
    ''' </summary>
    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

        ''-----------------------------------------------

        If (nCode >= 0) And _
           ((wParam = WM_KEYDOWN) Or (wParam = WM_KEYUP) Or (wParam = WM_SYSKEYDOWN) Or (wParam = WM_SYSKEYUP)) And _
           (KeyFlag = True) And ((Marshal.ReadInt32(lParam, 8) And &H10) = 0) Then

            ' The record's first field is the virtual-key code, and it is compared directly with
            ' Keys values. Only the four message kinds tested above get this far, so wParam below
            ' is always one of them.
            Dim MyKeyCode As System.Int32 = Marshal.ReadInt32(lParam)

            ' Each modifier case updates its latch and its look, then falls out of the Select, so
            ' the event still goes on to CallNextHookEx. Only a modifier key-down that ends a
            ' latch returns 1, and so does every key in Case Else.
            Select Case MyKeyCode
                Case Keys.CapsLock

                    ' Only key-down flips the state. The key itself still reaches the system,
                    ' which toggles caps lock, so the flag and the system move together. Key-up,
                    ' and a system key-down such as Caps Lock pressed with Alt held, change
                    ' nothing here.
                    If wParam = WM_KEYDOWN Then

                        If CapsLockState Then

                            ' Idle look: dark back colour, lighter hover colour and white text,
                            ' the same colours SetModifierLook uses for an unlatched key.
                            CapsLockState = False

                            ButtonCapsLock.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonCapsLock.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonCapsLock.ForeColor = Color.White

                        Else

                            ' Latched look: white back and hover, black text.
                            CapsLockState = True

                            ButtonCapsLock.BackColor = Color.White
                            ButtonCapsLock.FlatAppearance.MouseOverBackColor = Color.White
                            ButtonCapsLock.ForeColor = Color.Black

                        End If

                    End If


                ' A physical shift key acts as a held shift. Its key-down latches shift and passes
                ' on, so the system sees shift down, and its key-up clears the latch. A shift
                ' key-down that arrives while shift is already latched, such as a press after the
                ' on-screen Shift latched it, lets the latch go instead.
                Case Keys.LShiftKey, Keys.RShiftKey

                    If Shift = True Then


                        ' Releasing the shift key clears the latch and restores the unshifted
                        ' labels. The key-up itself passes on, which releases shift in the system
                        ' too.
                        If wParam = WM_KEYUP Then

                            Shift = False

                            ButtonLShift.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRShift.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLShift.ForeColor = Color.White
                            ButtonRShift.ForeColor = Color.White

                            ' The same label choice SetKeyboard makes for an unlatched shift: the
                            ' layout comes from OnScreenKeyboard, with the English pairs when
                            ' mnuEnglishKeys is checked. Any other OnScreenKeyboard value leaves
                            ' the labels as they are.
                            Select Case OnScreenKeyboard
                                Case 2 'Typewriter

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTypewriterButtonText_WithEnglish()

                                    Else

                                        SetTypewriterButtonText()

                                    End If
                                Case 3 'Tamil99

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTamil99ButtonText_WithEnglish()

                                    Else

                                        SetTamil99ButtonText()

                                    End If

                                Case 1 'Phonetic

                                    If mnuEnglishKeys.Checked = True Then

                                        SetPhoneticButtonText_WithEnglish()

                                    Else

                                        SetPhoneticButtonText()

                                    End If

                            End Select

                        ElseIf wParam = WM_KEYDOWN Then

                            ' A second press turns the latch off rather than on. Example: the
                            ' on-screen Shift has latched (shift down injected), then the physical
                            ' shift is pressed. This branch clears Shift, injects a shift key-up
                            ' and swallows the press, so no shift stays down.
                            Shift = False

                            ButtonLShift.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRShift.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLShift.ForeColor = Color.White
                            ButtonRShift.ForeColor = Color.White

                            Select Case OnScreenKeyboard
                                Case 2 'Typewriter

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTypewriterButtonText_WithEnglish()

                                    Else

                                        SetTypewriterButtonText()

                                    End If
                                Case 3 'Tamil99

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTamil99ButtonText_WithEnglish()

                                    Else

                                        SetTamil99ButtonText()

                                    End If
                                Case 1 'Phonetic

                                    If mnuEnglishKeys.Checked = True Then

                                        SetPhoneticButtonText_WithEnglish()

                                    Else

                                        SetPhoneticButtonText()

                                    End If
                            End Select


                            ' KeyFlag is dropped around the injection. The resulting event also
                            ' carries the injected flag, which the hook's gate lets through
                            ' untouched.
                            KeyFlag = False
                            ' Flag 3 is extended-key (1) plus key-up (2), so this only releases
                            ' the shift key, as the same call below releases control and alt.
                            Keybd_event(Keys.ShiftKey, &H45, 3, 0)
                            KeyFlag = True

                            ' Returning 1 swallows this key-down, so the system sees only the
                            ' injected release and never a second shift-down.
                            Return CType(1, IntPtr)

                        End If

                    End If

                    ' Also reached right after the key-up branch above has cleared Shift. The
                    ' wParam test keeps that key-up from latching shift again.
                    If wParam = WM_KEYDOWN And Shift = False Then

                        Shift = True

                        ButtonLShift.BackColor = Color.White
                        ButtonRShift.BackColor = Color.White

                        ButtonLShift.FlatAppearance.MouseOverBackColor = Color.White
                        ButtonRShift.FlatAppearance.MouseOverBackColor = Color.White

                        ButtonLShift.ForeColor = Color.Black
                        ButtonRShift.ForeColor = Color.Black

                        ' Shifted labels for the active layout. This key-down is not swallowed, so
                        ' the system holds shift until the physical key-up or until a retyped key
                        ' lets it go.
                        Select Case OnScreenKeyboard
                            Case 2 'Typewriter

                                If mnuEnglishKeys.Checked = True Then

                                    SetTypewriterButtonText_WithEnglish_Shift()

                                Else

                                    SetTypewriterButtonText_Shift()

                                End If
                            Case 3 'Tamil99

                                If mnuEnglishKeys.Checked = True Then

                                    SetTamil99ButtonText_WithEnglish_Shift()

                                Else

                                    SetTamil99ButtonText_Shift()

                                End If
                            Case 1 'Phonetic

                                If mnuEnglishKeys.Checked = True Then

                                    SetPhoneticButtonText_WithEnglish_Shift()

                                Else

                                    SetPhoneticButtonText_Shift()

                                End If
                        End Select

                    End If

                ' Control follows the shift scheme: key-down latches, key-up clears, and a
                ' key-down while latched injects a control release and is swallowed. Unlike shift,
                ' control changes no labels.
                Case Keys.LControlKey, Keys.RControlKey

                    If ControlState = True Then

                        If wParam = WM_KEYUP Then

                            ControlState = False

                            ButtonLControlKey.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRControlKey.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLControlKey.ForeColor = Color.White
                            ButtonRControlKey.ForeColor = Color.White

                        ElseIf wParam = WM_KEYDOWN Then

                            ControlState = False

                            ButtonLControlKey.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRControlKey.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLControlKey.ForeColor = Color.White
                            ButtonRControlKey.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(Keys.ControlKey, &H45, 3, 0)
                            KeyFlag = True

                            Return CType(1, IntPtr)

                        End If


                    End If

                    ' With no latch, a key-down turns it on. The event passes on, so the system
                    ' holds control until the matching key-up or until a retyped key lets it go.
                    If wParam = WM_KEYDOWN And ControlState = False Then

                        ControlState = True

                        ButtonLControlKey.BackColor = Color.White
                        ButtonRControlKey.BackColor = Color.White

                        ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.White
                        ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.White

                        ButtonLControlKey.ForeColor = Color.Black
                        ButtonRControlKey.ForeColor = Color.Black

                    End If

                ' An Alt key-down arrives as WM_SYSKEYDOWN, so the latch and the second-press
                ' release test that message, while the plain release is matched on WM_KEYUP.
                ' Otherwise Alt mirrors control: a key-down while latched injects an Alt release
                ' and is swallowed.
                Case Keys.LMenu, Keys.RMenu

                    If AltState = True Then

                        If wParam = WM_KEYUP Then

                            AltState = False

                            ButtonLMenu.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRMenu.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLMenu.ForeColor = Color.White
                            ButtonRMenu.ForeColor = Color.White

                        ElseIf wParam = WM_SYSKEYDOWN Then

                            AltState = False

                            ButtonLMenu.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRMenu.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLMenu.ForeColor = Color.White
                            ButtonRMenu.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(Keys.Menu, &H45, 3, 0)
                            KeyFlag = True

                            Return CType(1, IntPtr)

                        End If


                    End If

                    If wParam = WM_SYSKEYDOWN And AltState = False Then

                        AltState = True

                        ButtonLMenu.BackColor = Color.White
                        ButtonRMenu.BackColor = Color.White

                        ButtonLMenu.FlatAppearance.MouseOverBackColor = Color.White
                        ButtonRMenu.FlatAppearance.MouseOverBackColor = Color.White

                        ButtonLMenu.ForeColor = Color.Black
                        ButtonRMenu.ForeColor = Color.Black

                    End If

                ' Every other key is swallowed on both down and up, and on key-down (a system
                ' key-down too, as F10 and keys pressed with Alt held arrive) a fresh down/up pair
                ' is injected in its place.
                Case Else

                    ' Key-down and system key-down re-inject the same key as an extended down/up
                    ' pair, then let go of every latched modifier. Example: on-screen Shift
                    ' latched, physical A pressed. A down and up are injected while shift is still
                    ' down, then shift up is injected and the labels go back to unshifted, so the
                    ' target gets one capital. A held key keeps sending key-downs, and each one
                    ' injects a fresh pair.
                    If wParam = WM_KEYDOWN Or wParam = WM_SYSKEYDOWN Then

                        KeyFlag = False
                        ' Flag 1 is an extended key-down and 3 an extended key-up, as in the shift
                        ' release above. &H45 goes in the scan-code argument for every key.
                        Keybd_event(MyKeyCode, &H45, 1, 0)
                        Keybd_event(MyKeyCode, &H45, 3, 0)
                        KeyFlag = True

                        ' Shift is let go first, after the key has already been typed with it, and
                        ' the unshifted labels come back.
                        If Shift = True Then

                            Shift = False

                            ButtonLShift.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRShift.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLShift.ForeColor = Color.White
                            ButtonRShift.ForeColor = Color.White

                            Select Case OnScreenKeyboard
                                Case 2 'Typewriter

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTypewriterButtonText_WithEnglish()

                                    Else

                                        SetTypewriterButtonText()

                                    End If
                                Case 3 'Tamil99

                                    If mnuEnglishKeys.Checked = True Then

                                        SetTamil99ButtonText_WithEnglish()

                                    Else

                                        SetTamil99ButtonText()

                                    End If
                                Case 1 'Phonetic

                                    If mnuEnglishKeys.Checked = True Then

                                        SetPhoneticButtonText_WithEnglish()

                                    Else

                                        SetPhoneticButtonText()

                                    End If
                            End Select


                            KeyFlag = False
                            Keybd_event(Keys.ShiftKey, &H45, 3, 0)
                            KeyFlag = True

                        End If

                        ' Alt is let go next, with its idle look and an injected Alt key-up.
                        If AltState = True Then

                            AltState = False

                            ButtonLMenu.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRMenu.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLMenu.ForeColor = Color.White
                            ButtonRMenu.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(Keys.Menu, &H45, 3, 0)
                            KeyFlag = True

                        End If

                        ' Control is let go last, in the same way.
                        If ControlState = True Then

                            ControlState = False

                            ButtonLControlKey.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRControlKey.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLControlKey.ForeColor = Color.White
                            ButtonRControlKey.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(Keys.ControlKey, &H45, 3, 0)
                            KeyFlag = True

                        End If

                    End If

                    ' Every other key is swallowed on key-up too, because its replacement key-up
                    ' was already injected together with the key-down.
                    Return CType(1, IntPtr)

            End Select

        End If
        ''-----------------------------------------------

        Return CallNextHookEx(HookID, nCode, wParam, lParam)

    End Function

    ''' <summary>
    ''' Lets the no-activate window be dragged and minimized. Before a drag or a minimize it saves
    ''' the window being typed into and switches this form to normal mode. When the drag ends or the
    ''' window is restored, it hands the foreground and focus back and turns typing mode on again.
    ''' Every message still reaches MyBase.WndProc except the size command.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg

            Case &HA1 'WM_NCLBUTTONDOWN

                If TypingMode Then

                    ' Saving only when nothing is saved yet keeps a second click from storing this
                    ' form's own handle, since the first click has already made this form the
                    ' foreground window.
                    If ForeGroundWindow = Nothing Then


                        ' Read before SetForegroundWindow below, so it is still the window the
                        ' user was typing into.
                        ForeGroundWindow = GetForegroundWindow()

                        SetWindowNormalMode(Me.Handle)

                        SetForegroundWindow(Me.Handle)

                    End If

                End If
            Case &H232 'WM_EXITSIZEMOVE

                If TypingMode Then

                    ' Restore order: the saved window comes to the front before typing mode
                    ' returns, then the current foreground window gets WM_SETFOCUS. Clearing the
                    ' handle readies the next save.
                    If ForeGroundWindow <> Nothing Then

                        SetForegroundWindow(ForeGroundWindow)

                        SetWindowTypingMode(Me.Handle)

                        SendMessage(GetForegroundWindow(), 7, 0, 0) 'WM_SETFOCUS

                        ForeGroundWindow = Nothing

                    End If

                End If

            Case &H112 'WM_SYSCOMMAND


                'SC_SIZE                0xF000
                'SC_MOVE                0xF010
                'SC_MINIMIZE            0xF020
                'SC_MAXIMIZE            0xF030
                'SC_CLOSE               0xF060
                'SC_KEYMENU             0xF100
                'SC_RESTORE             0xF120
                'SC_DEFAULT             0xF160


                Select Case (m.WParam.ToInt32() And &HFFF0)
                    ' The system uses the low four bits of the command, so the mask makes the SC_
                    ' values match. Returning before MyBase.WndProc drops the size command, so the
                    ' keyboard cannot be resized this way.
                    Case &HF000 'SC_SIZE

                        Exit Sub

                    ' Minimizing saves the typing target as a title-bar click does, but does not
                    ' bring this form forward.
                    Case &HF020 'SC_MINIMIZE

                        If TypingMode Then

                            If ForeGroundWindow = Nothing Then


                                ForeGroundWindow = GetForegroundWindow()

                                SetWindowNormalMode(Me.Handle)

                            End If

                        End If

                    ' Here typing mode goes back on before the saved window takes the foreground,
                    ' and WM_SETFOCUS is sent to the saved handle itself rather than to whatever
                    ' is in front.
                    Case &HF120 'SC_RESTORE

                        If TypingMode Then

                            If ForeGroundWindow <> Nothing Then

                                SetWindowTypingMode(Me.Handle)

                                SetForegroundWindow(ForeGroundWindow)

                                SendMessage(ForeGroundWindow, 7, 0, 0) 'WM_SETFOCUS

                                ForeGroundWindow = Nothing

                            End If

                        End If

                End Select

        End Select

        ' Every message not returned from above gets default processing, including those handled
        ' above.
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' Each key button's Tag holds the Keys value that the click handler sends through Keybd_event.
    ''' What a key types is set here, and its label in the Set...ButtonText methods. This must run
    ''' before any key button can be clicked.
    ''' </summary>
    Private Sub SetButtonTag()

        ButtonOem3.Tag = Keys.Oemtilde
        ButtonD1.Tag = Keys.D1
        ButtonD2.Tag = Keys.D2
        ButtonD3.Tag = Keys.D3
        ButtonD4.Tag = Keys.D4
        ButtonD5.Tag = Keys.D5
        ButtonD6.Tag = Keys.D6
        ButtonD7.Tag = Keys.D7
        ButtonD8.Tag = Keys.D8
        ButtonD9.Tag = Keys.D9
        ButtonD0.Tag = Keys.D0
        ButtonOemMinus.Tag = Keys.OemMinus
        ButtonOemPlus.Tag = Keys.Oemplus

        ButtonQ.Tag = Keys.Q
        ButtonW.Tag = Keys.W
        ButtonE.Tag = Keys.E
        ButtonR.Tag = Keys.R
        ButtonT.Tag = Keys.T
        ButtonY.Tag = Keys.Y
        ButtonU.Tag = Keys.U
        ButtonI.Tag = Keys.I
        ButtonO.Tag = Keys.O
        ButtonP.Tag = Keys.P
        ButtonOem4.Tag = Keys.OemOpenBrackets
        ButtonOem6.Tag = Keys.OemCloseBrackets
        ButtonOem5.Tag = Keys.OemPipe

        ButtonA.Tag = Keys.A
        ButtonS.Tag = Keys.S
        ButtonD.Tag = Keys.D
        ButtonF.Tag = Keys.F
        ButtonG.Tag = Keys.G
        ButtonH.Tag = Keys.H
        ButtonJ.Tag = Keys.J
        ButtonK.Tag = Keys.K
        ButtonL.Tag = Keys.L
        ButtonOem1.Tag = Keys.OemSemicolon
        ButtonOem7.Tag = Keys.OemQuotes

        ButtonZ.Tag = Keys.Z
        ButtonX.Tag = Keys.X
        ButtonC.Tag = Keys.C
        ButtonV.Tag = Keys.V
        ButtonB.Tag = Keys.B
        ButtonN.Tag = Keys.N
        ButtonM.Tag = Keys.M
        ButtonOemPeriod.Tag = Keys.OemPeriod
        '-----------------------
        ButtonOemComma.Tag = Keys.Oemcomma
        ButtonOem2.Tag = Keys.OemQuestion

        ButtonSpace.Tag = Keys.Space
        ButtonBackSpace.Tag = Keys.Back
        ButtonTab.Tag = Keys.Tab
        ButtonEnter.Tag = Keys.Enter
        ButtonCapsLock.Tag = Keys.CapsLock

        ButtonRControlKey.Tag = Keys.RControlKey
        ButtonLControlKey.Tag = Keys.LControlKey

        ButtonLWin.Tag = Keys.LWin
        ButtonLMenu.Tag = Keys.LMenu

        ButtonRMenu.Tag = Keys.RMenu

        ButtonRButton.Tag = Keys.RButton
    End Sub
    ''' <summary>
    ''' Unshifted Typewriter labels. A label set changes only what the buttons show: a click always
    ''' sends the button's Tag key, whatever the label says. Labels are built with ChrW from numeric
    ''' code points, and some keys join two or more code points into one label.
    ''' </summary>
    Private Sub SetTypewriterButtonText()
        ButtonOem3.Text = "" & ChrW(2947)
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ' Typewriter gives some digit-row and punctuation keys labels other than their English
        ' characters; the minus key shows a slash here.
        ButtonOemMinus.Text = "/"
        ButtonOemPlus.Text = "="

        ' Q shows two code points together as one label.
        ButtonQ.Text = "" & ChrW(2979) & ChrW(3009)
        ButtonW.Text = "" & ChrW(2993)
        ButtonE.Text = "" & ChrW(2984)
        ButtonR.Text = "" & ChrW(2970)
        ButtonT.Text = "" & ChrW(2997)
        ButtonY.Text = "" & ChrW(2994)
        ButtonU.Text = "" & ChrW(2992)
        ButtonI.Text = "" & ChrW(3016)
        ButtonO.Text = "" & ChrW(2975) & ChrW(3007)
        ButtonP.Text = "" & ChrW(3007)
        ButtonOem4.Text = "" & ChrW(2404)
        ButtonOem6.Text = "" & ChrW(3001)
        ButtonOem5.Text = "\"

        ButtonA.Text = "" & ChrW(2991)
        ButtonS.Text = "" & ChrW(2995)
        ButtonD.Text = "" & ChrW(2985)
        ButtonF.Text = "" & ChrW(2965)
        ButtonG.Text = "" & ChrW(2986)
        ButtonH.Text = "" & ChrW(3006)
        ButtonJ.Text = "" & ChrW(2980)
        ButtonK.Text = "" & ChrW(2990)
        ButtonL.Text = "" & ChrW(2975)
        ButtonOem1.Text = "" & ChrW(3021)
        ButtonOem7.Text = "" & ChrW(2969)

        ButtonZ.Text = "" & ChrW(2979)
        ButtonX.Text = "" & ChrW(2962)
        ButtonC.Text = "" & ChrW(2953)
        ButtonV.Text = "" & ChrW(2958)
        ButtonB.Text = "" & ChrW(3014)
        ButtonN.Text = "" & ChrW(3015)
        ButtonM.Text = "" & ChrW(2949)
        ButtonOemPeriod.Text = ","
        '-----------------------
        ButtonOemComma.Text = "" & ChrW(2951)
        ButtonOem2.Text = "."

        ' Only the unshifted sets clear the space label; the shifted sets leave it as it was.
        ButtonSpace.Text = ""

    End Sub
    ''' <summary>
    ''' Shifted Typewriter labels, shown while Shift is latched. Several keys get an empty label,
    ''' and OemMinus joins four code points.
    ''' </summary>
    Private Sub SetTypewriterButtonText_Shift()

        ButtonOem3.Text = "*"
        ButtonD1.Text = "" & ChrW(3000)
        ButtonD2.Text = ""
        ButtonD3.Text = "%"
        ButtonD4.Text = "" & ChrW(2972)
        ButtonD5.Text = "" & ChrW(3009)
        ButtonD6.Text = "" & ChrW(3010)
        ButtonD7.Text = "" & ChrW(2999)
        ButtonD8.Text = "" & ChrW(8226)
        ButtonD9.Text = ""
        ButtonD0.Text = ""
        ButtonOemMinus.Text = "" & ChrW(3000) & ChrW(3021) & ChrW(2992) & ChrW(3008)
        ButtonOemPlus.Text = "+"

        ButtonQ.Text = ""
        ButtonW.Text = "" & ChrW(2993) & ChrW(3009)
        ButtonE.Text = "" & ChrW(2984) & ChrW(3009)
        ButtonR.Text = "" & ChrW(2970) & ChrW(3009)
        ButtonT.Text = "" & ChrW(2965) & ChrW(3010)
        ButtonY.Text = "" & ChrW(2994) & ChrW(3009)
        ButtonU.Text = "" & ChrW(2992) & ChrW(3009)
        ButtonI.Text = "" & ChrW(2960)
        ButtonO.Text = "" & ChrW(2975) & ChrW(3008)
        ButtonP.Text = "" & ChrW(3008)
        ButtonOem4.Text = "" & ChrW(3010)
        ButtonOem6.Text = "" & ChrW(3006)
        ButtonOem5.Text = "|"

        ButtonA.Text = ""
        ButtonS.Text = "" & ChrW(2995) & ChrW(3009)
        ButtonD.Text = "" & ChrW(2985) & ChrW(3009)
        ButtonF.Text = "" & ChrW(2965) & ChrW(3009)
        ButtonG.Text = "" & ChrW(2996) & ChrW(3009)
        ButtonH.Text = "" & ChrW(2996)
        ButtonJ.Text = "" & ChrW(2980) & ChrW(3009)
        ButtonK.Text = "" & ChrW(2990) & ChrW(3009)
        ButtonL.Text = "" & ChrW(2975) & ChrW(3009)
        ButtonOem1.Text = "" & ChrW(2946)
        ButtonOem7.Text = "" & ChrW(2974)

        ButtonZ.Text = "" & ChrW(2999)
        ButtonX.Text = "" & ChrW(2963)
        ButtonC.Text = "" & ChrW(2954)
        ButtonV.Text = "" & ChrW(2959)
        ButtonB.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999)
        ButtonN.Text = "" & ChrW(2970) & ChrW(3010)
        ButtonM.Text = "" & ChrW(2950)
        ButtonOemPeriod.Text = "?"
        '-----------------------
        ButtonOemComma.Text = "" & ChrW(2952)
        ButtonOem2.Text = "-"
    End Sub

    ''' <summary>
    ''' Typewriter labels paired with each key's English character: vbCr separates the layout label
    ''' from the plain key's character, and ChrW(13) on some lines is the same character.
    ''' </summary>
    Private Sub SetTypewriterButtonText_WithEnglish()
        ButtonOem3.Text = "" & ChrW(2947) & vbCr & ChrW(96)
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ButtonOemMinus.Text = "/" & ChrW(13) & "-"
        ButtonOemPlus.Text = "="
        ' Here ChrW(13) stands where the other lines use vbCr; both give the same character.
        ButtonQ.Text = "" & ChrW(2979) & ChrW(3009) & ChrW(13) & "q"
        ButtonW.Text = "" & ChrW(2993) & ChrW(13) & "w"
        ButtonE.Text = "" & ChrW(2984) & vbCr & "e"
        ButtonR.Text = "" & ChrW(2970) & vbCr & "r"
        ButtonT.Text = "" & ChrW(2997) & vbCr & "t"
        ButtonY.Text = "" & ChrW(2994) & vbCr & "y"
        ButtonU.Text = "" & ChrW(2992) & vbCr & "u"
        ButtonI.Text = "" & ChrW(3016) & vbCr & "i"
        ButtonO.Text = "" & ChrW(2975) & ChrW(3007) & vbCr & "o"
        ButtonP.Text = "" & ChrW(3007) & vbCr & "p"
        ButtonOem4.Text = "" & ChrW(2404) & vbCr & "["
        ButtonOem6.Text = "" & ChrW(3001) & vbCr & "]"
        ButtonOem5.Text = "\"
        ButtonA.Text = "" & ChrW(2991) & vbCr & "a"
        ButtonS.Text = "" & ChrW(2995) & vbCr & "s"
        ButtonD.Text = "" & ChrW(2985) & vbCr & "d"
        ButtonF.Text = "" & ChrW(2965) & vbCr & "f"
        ButtonG.Text = "" & ChrW(2986) & vbCr & "g"
        ButtonH.Text = "" & ChrW(3006) & vbCr & "h"
        ButtonJ.Text = "" & ChrW(2980) & vbCr & "j"
        ButtonK.Text = "" & ChrW(2990) & vbCr & "k"
        ButtonL.Text = "" & ChrW(2975) & vbCr & "l"
        ButtonOem1.Text = "" & ChrW(3021) & vbCr & ";"
        ButtonOem7.Text = "" & ChrW(2969) & vbCr & "'"
        ButtonZ.Text = "" & ChrW(2979) & vbCr & "z"
        ButtonX.Text = "" & ChrW(2962) & vbCr & "x"
        ButtonC.Text = "" & ChrW(2953) & vbCr & "c"
        ButtonV.Text = "" & ChrW(2958) & vbCr & "v"
        ButtonB.Text = "" & ChrW(3014) & vbCr & "b"
        ButtonN.Text = "" & ChrW(3015) & vbCr & "n"
        ButtonM.Text = "" & ChrW(2949) & vbCr & "m"
        ButtonOemPeriod.Text = "," & vbCr & "."
        '-----------------------
        ButtonOemComma.Text = "" & ChrW(2951) & vbCr & ","
        ButtonOem2.Text = "." & vbCr & "/"
    End Sub

    ''' <summary>
    ''' Shifted Typewriter labels paired with each key's shifted English character. Keys with no
    ''' layout label keep only the vbCr and the English character.
    ''' </summary>
    Private Sub SetTypewriterButtonText_WithEnglish_Shift()
        ButtonOem3.Text = "*" & vbCr & "~"
        ButtonD1.Text = "" & ChrW(3000) & vbCr & "!"
        ButtonD2.Text = "" & vbCr & "@"
        ButtonD3.Text = "%" & vbCr & "#"
        ButtonD4.Text = "" & ChrW(2972) & vbCr & "$"
        ButtonD5.Text = "" & ChrW(3009) & vbCr & "%"
        ButtonD6.Text = "" & ChrW(3010) & vbCr & "^"
        ' A button shows && as one ampersand, because a single & marks a mnemonic in button text.
        ButtonD7.Text = "" & ChrW(2999) & vbCr & "&&"
        ButtonD8.Text = "" & ChrW(8226) & vbCr & "*"
        ButtonD9.Text = "" & vbCr & "("
        ButtonD0.Text = "" & vbCr & ")"
        ButtonOemMinus.Text = "" & ChrW(3000) & ChrW(3021) & ChrW(2992) & ChrW(3008) & vbCr & "_"
        ' Both halves of a pair can be the same character, as the plus sign is here.
        ButtonOemPlus.Text = "+" & vbCr & "+"
        ButtonQ.Text = "" & vbCr & "Q"
        ButtonW.Text = "" & ChrW(2993) & ChrW(3009) & vbCr & "W"
        ButtonE.Text = "" & ChrW(2984) & ChrW(3009) & vbCr & "E"
        ButtonR.Text = "" & ChrW(2970) & ChrW(3009) & vbCr & "R"
        ButtonT.Text = "" & ChrW(2965) & ChrW(3010) & vbCr & "T"
        ButtonY.Text = "" & ChrW(2994) & ChrW(3009) & vbCr & "Y"
        ButtonU.Text = "" & ChrW(2992) & ChrW(3009) & vbCr & "U"
        ButtonI.Text = "" & ChrW(2960) & vbCr & "I"
        ButtonO.Text = "" & ChrW(2975) & ChrW(3008) & vbCr & "O"
        ButtonP.Text = "" & ChrW(3008) & vbCr & "P"

        ButtonOem4.Text = "" & ChrW(3010) & vbCr & "{"
        ButtonOem6.Text = "" & ChrW(3006) & vbCr & "}"
        ButtonOem5.Text = "|" & vbCr & "|"
        ButtonA.Text = "" & vbCr & "A"
        ButtonS.Text = "" & ChrW(2995) & ChrW(3009) & vbCr & "S"
        ButtonD.Text = "" & ChrW(2985) & ChrW(3009) & vbCr & "D"
        ButtonF.Text = "" & ChrW(2965) & ChrW(3009) & vbCr & "F"
        ButtonG.Text = "" & ChrW(2996) & ChrW(3009) & vbCr & "G"
        ButtonH.Text = "" & ChrW(2996) & vbCr & "H"
        ButtonJ.Text = "" & ChrW(2980) & ChrW(3009) & vbCr & "J"
        ButtonK.Text = "" & ChrW(2990) & ChrW(3009) & vbCr & "K"
        ButtonL.Text = "" & ChrW(2975) & ChrW(3009) & vbCr & "L"
        ButtonOem1.Text = "" & ChrW(2946) & vbCr & ":"
        ButtonOem7.Text = "" & ChrW(2974) & vbCr & """"
        ButtonZ.Text = "" & ChrW(2999) & vbCr & "Z"
        ButtonX.Text = "" & ChrW(2963) & vbCr & "X"
        ButtonC.Text = "" & ChrW(2954) & vbCr & "C"
        ButtonV.Text = "" & ChrW(2959) & vbCr & "V"
        ButtonB.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & vbCr & "B"
        ButtonN.Text = "" & ChrW(2970) & ChrW(3010) & vbCr & "N"
        ButtonM.Text = "" & ChrW(2950) & vbCr & "M"
        ButtonOemPeriod.Text = "?" & vbCr & ">"
        '-----------------------
        ButtonOemComma.Text = "" & ChrW(2952) & vbCr & "<"
        ButtonOem2.Text = "-" & vbCr & "?"
    End Sub

    Private Sub SetTypewriterButtonText_AShift()
        ButtonOem3.Text = "" & ChrW(3010)
        ButtonD1.Text = "" & ChrW(2998)
        ButtonD2.Text = "½" '''' 1/2 Symbol
        ButtonD3.Text = "¾" '''' 3/4 Symbol
        ButtonD4.Text = "¼" '''' 1/4 Symbol
        ButtonD5.Text = "" & ChrW(3083)
        ButtonD6.Text = "" & ChrW(3099)
        ButtonD7.Text = "0"
        ButtonD8.Text = "" & ChrW(3015)
        ButtonD9.Text = "" & ChrW(3016)
        ButtonD0.Text = ""
        ButtonOemMinus.Text = ""
        ButtonOemPlus.Text = ""

        ButtonQ.Text = ""
        ButtonW.Text = ""
        ButtonE.Text = ""
        ButtonR.Text = ""
        ButtonT.Text = ""

        ButtonY.Text = "" & ChrW(3010)
        ButtonU.Text = "" & ChrW(3009)
        ButtonI.Text = "" & ChrW(3016)
        ButtonO.Text = "" & ChrW(3008)
        ButtonP.Text = "" & ChrW(3007)

        ButtonOem4.Text = "["
        ButtonOem6.Text = "]"
        ButtonOem5.Text = ""
        ButtonA.Text = ""
        ButtonS.Text = ""
        ButtonD.Text = ""
        ButtonF.Text = ""
        ButtonG.Text = ""
        ButtonH.Text = "" & ChrW(3006)
        ButtonJ.Text = ""
        ButtonK.Text = ""
        ButtonL.Text = "" & ChrW(3021)
        ButtonOem1.Text = ";"
        ButtonOem7.Text = "'"
        ButtonZ.Text = "" & ChrW(3019)
        ButtonX.Text = "" & ChrW(3018)
        ButtonC.Text = "©"
        ButtonV.Text = "" & ChrW(3020)
        ButtonB.Text = "" & ChrW(3014)
        ButtonN.Text = "" & ChrW(3015)
        ButtonM.Text = ""
        ButtonOemComma.Text = ""
        ButtonOemPeriod.Text = "" & ChrW(8226) '2022 Symbol
        ButtonOem2.Text = ""

        ButtonSpace.Text = ""

    End Sub

    ''' <summary>
    ''' Unshifted Phonetic labels. The digit row and the punctuation keys keep their English
    ''' characters, and only the letter keys carry layout labels; X joins four code points.
    ''' </summary>
    Private Sub SetPhoneticButtonText()
        ButtonOem3.Text = "`"
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ButtonOemMinus.Text = "-"
        ButtonOemPlus.Text = "="

        ButtonQ.Text = "" & ChrW(2947)
        ButtonW.Text = "" & ChrW(2984) & ChrW(3021)
        ButtonE.Text = "" & ChrW(2958)
        ButtonR.Text = "" & ChrW(2992) & ChrW(3021)
        ButtonT.Text = "" & ChrW(2975) & ChrW(3021)
        ButtonY.Text = "" & ChrW(2991) & ChrW(3021)
        ButtonU.Text = "" & ChrW(2953)
        ButtonI.Text = "" & ChrW(2951)
        ButtonO.Text = "" & ChrW(2962)
        ButtonP.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonOem4.Text = "["
        ButtonOem6.Text = "]"
        ButtonOem5.Text = "\"

        ButtonA.Text = "" & ChrW(2949)
        ButtonS.Text = "" & ChrW(2970) & ChrW(3021)
        ButtonD.Text = "" & ChrW(2975) & ChrW(3021)
        ButtonF.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonG.Text = "" & ChrW(2965) & ChrW(3021)
        ButtonH.Text = "" & ChrW(3001) & ChrW(3021)
        ButtonJ.Text = "" & ChrW(2972) & ChrW(3021)
        ButtonK.Text = "" & ChrW(2965) & ChrW(3021)
        ButtonL.Text = "" & ChrW(2994) & ChrW(3021)
        ButtonOem1.Text = ";"
        ButtonOem7.Text = "'"

        ButtonZ.Text = "" & ChrW(2996) & ChrW(3021)
        ButtonX.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & ChrW(3021)
        ButtonC.Text = "" & ChrW(2970) & ChrW(3021)
        ButtonV.Text = "" & ChrW(2997) & ChrW(3021)
        ButtonB.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonN.Text = "" & ChrW(2985) & ChrW(3021)
        ButtonM.Text = "" & ChrW(2990) & ChrW(3021)
        ButtonOemPeriod.Text = "."
        '-----------------------
        ButtonOemComma.Text = ","
        ButtonOem2.Text = "/"

        ButtonSpace.Text = ""

    End Sub
    ''' <summary>
    ''' Shifted Phonetic labels. The digit row shows the shifted English symbols, while many
    ''' letters, such as W, T and D, keep the same label as unshifted.
    ''' </summary>
    Private Sub SetPhoneticButtonText_Shift()
        ButtonOem3.Text = "~"
        ButtonD1.Text = "!"
        ButtonD2.Text = "@"
        ButtonD3.Text = "#"
        ButtonD4.Text = "$"
        ButtonD5.Text = "%"
        ButtonD6.Text = "^"
        ButtonD7.Text = "&&"
        ButtonD8.Text = "*"
        ButtonD9.Text = "("
        ButtonD0.Text = ")"
        ButtonOemMinus.Text = "_"
        ButtonOemPlus.Text = "+"

        ButtonQ.Text = "" & ChrW(2947)
        ButtonW.Text = "" & ChrW(2984) & ChrW(3021)
        ButtonE.Text = "" & ChrW(2959)
        ButtonR.Text = "" & ChrW(2993) & ChrW(3021)
        ButtonT.Text = "" & ChrW(2975) & ChrW(3021)
        ButtonY.Text = "" & ChrW(2991) & ChrW(3021)
        ButtonU.Text = "" & ChrW(2954)
        ButtonI.Text = "" & ChrW(2952)
        ButtonO.Text = "" & ChrW(2963)
        ButtonP.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonOem4.Text = "{"
        ButtonOem6.Text = "}"
        ButtonOem5.Text = "|"

        ButtonA.Text = "" & ChrW(2950)
        ButtonS.Text = "" & ChrW(3000) & ChrW(3021)
        ButtonD.Text = "" & ChrW(2975) & ChrW(3021)
        ButtonF.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonG.Text = "" & ChrW(2965) & ChrW(3021)
        ButtonH.Text = "" & ChrW(3001) & ChrW(3021)
        ButtonJ.Text = "" & ChrW(2972) & ChrW(3021)
        ButtonK.Text = "" & ChrW(2965) & ChrW(3021)
        ButtonL.Text = "" & ChrW(2995) & ChrW(3021)
        ButtonOem1.Text = ":"
        ButtonOem7.Text = """"

        ButtonZ.Text = "" & ChrW(2996) & ChrW(3021)
        ButtonX.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & ChrW(3021)
        ButtonC.Text = "" & ChrW(2970) & ChrW(3021)
        ButtonV.Text = "" & ChrW(2997) & ChrW(3021)
        ButtonB.Text = "" & ChrW(2986) & ChrW(3021)
        ButtonN.Text = "" & ChrW(2979) & ChrW(3021)
        ButtonM.Text = "" & ChrW(2990) & ChrW(3021)
        ButtonOemPeriod.Text = ">"
        '-----------------------
        ButtonOemComma.Text = "<"
        ButtonOem2.Text = "?"
    End Sub
    ''' <summary>
    ''' Phonetic with English: each letter gets its layout label, vbCr and the lowercase key letter.
    ''' Digit and punctuation keys show the same text as in SetPhoneticButtonText, because their
    ''' layout and English characters coincide.
    ''' </summary>
    Private Sub SetPhoneticButtonText_WithEnglish()
        ButtonOem3.Text = "`"
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ButtonOemMinus.Text = "-"
        ButtonOemPlus.Text = "="

        ButtonQ.Text = "" & ChrW(2947) & vbCr & "q"
        ButtonW.Text = "" & ChrW(2984) & ChrW(3021) & vbCr & "w"
        ButtonE.Text = "" & ChrW(2958) & vbCr & "e"
        ButtonR.Text = "" & ChrW(2992) & ChrW(3021) & vbCr & "r"
        ButtonT.Text = "" & ChrW(2975) & ChrW(3021) & vbCr & "t"
        ButtonY.Text = "" & ChrW(2991) & ChrW(3021) & vbCr & "y"
        ButtonU.Text = "" & ChrW(2953) & vbCr & "u"
        ButtonI.Text = "" & ChrW(2951) & vbCr & "i"
        ButtonO.Text = "" & ChrW(2962) & vbCr & "o"
        ButtonP.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "p"
        ButtonOem4.Text = "["
        ButtonOem6.Text = "]"
        ButtonOem5.Text = "\"

        ButtonA.Text = "" & ChrW(2949) & vbCr & "a"
        ButtonS.Text = "" & ChrW(2970) & ChrW(3021) & vbCr & "s"
        ButtonD.Text = "" & ChrW(2975) & ChrW(3021) & vbCr & "d"
        ButtonF.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "f"
        ButtonG.Text = "" & ChrW(2965) & ChrW(3021) & vbCr & "g"
        ButtonH.Text = "" & ChrW(3001) & ChrW(3021) & vbCr & "h"
        ButtonJ.Text = "" & ChrW(2972) & ChrW(3021) & vbCr & "j"
        ButtonK.Text = "" & ChrW(2965) & ChrW(3021) & vbCr & "k"
        ButtonL.Text = "" & ChrW(2994) & ChrW(3021) & vbCr & "l"
        ButtonOem1.Text = ";"
        ButtonOem7.Text = "'"

        ButtonZ.Text = "" & ChrW(2996) & ChrW(3021) & vbCr & "z"
        ButtonX.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & ChrW(3021) & vbCr & "x"
        ButtonC.Text = "" & ChrW(2970) & ChrW(3021) & vbCr & "c"
        ButtonV.Text = "" & ChrW(2997) & ChrW(3021) & vbCr & "v"
        ButtonB.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "b"
        ButtonN.Text = "" & ChrW(2985) & ChrW(3021) & vbCr & "n"
        ButtonM.Text = "" & ChrW(2990) & ChrW(3021) & vbCr & "m"
        ButtonOemPeriod.Text = "."
        '-----------------------
        ButtonOemComma.Text = ","
        ButtonOem2.Text = "/"
    End Sub
    ''' <summary>
    ''' Shifted variant: each letter label is paired with its capital letter, and the other keys
    ''' show the shifted English symbols.
    ''' </summary>
    Private Sub SetPhoneticButtonText_WithEnglish_Shift()
        ButtonOem3.Text = "~"
        ButtonD1.Text = "!"
        ButtonD2.Text = "@"
        ButtonD3.Text = "#"
        ButtonD4.Text = "$"
        ButtonD5.Text = "%"
        ButtonD6.Text = "^"
        ButtonD7.Text = "&&"
        ButtonD8.Text = "*"
        ButtonD9.Text = "("
        ButtonD0.Text = ")"
        ButtonOemMinus.Text = "_"
        ButtonOemPlus.Text = "+"

        ButtonQ.Text = "" & ChrW(2947) & vbCr & "Q"
        ButtonW.Text = "" & ChrW(2984) & ChrW(3021) & vbCr & "W"
        ButtonE.Text = "" & ChrW(2959) & vbCr & "E"
        ButtonR.Text = "" & ChrW(2993) & ChrW(3021) & vbCr & "R"
        ButtonT.Text = "" & ChrW(2975) & ChrW(3021) & vbCr & "T"
        ButtonY.Text = "" & ChrW(2991) & ChrW(3021) & vbCr & "Y"
        ButtonU.Text = "" & ChrW(2954) & vbCr & "U"
        ButtonI.Text = "" & ChrW(2952) & vbCr & "I"
        ButtonO.Text = "" & ChrW(2963) & vbCr & "O"
        ButtonP.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "P"
        ButtonOem4.Text = "{"
        ButtonOem6.Text = "}"
        ButtonOem5.Text = "|"

        ButtonA.Text = "" & ChrW(2950) & vbCr & "A"
        ButtonS.Text = "" & ChrW(3000) & ChrW(3021) & vbCr & "S"
        ButtonD.Text = "" & ChrW(2975) & ChrW(3021) & vbCr & "D"
        ButtonF.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "F"
        ButtonG.Text = "" & ChrW(2965) & ChrW(3021) & vbCr & "G"
        ButtonH.Text = "" & ChrW(3001) & ChrW(3021) & vbCr & "H"
        ButtonJ.Text = "" & ChrW(2972) & ChrW(3021) & vbCr & "J"
        ButtonK.Text = "" & ChrW(2965) & ChrW(3021) & vbCr & "K"
        ButtonL.Text = "" & ChrW(2995) & ChrW(3021) & vbCr & "L"
        ButtonOem1.Text = ":"
        ButtonOem7.Text = """"

        ButtonZ.Text = "" & ChrW(2996) & ChrW(3021) & vbCr & "Z"
        ButtonX.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & ChrW(3021) & vbCr & "X"
        ButtonC.Text = "" & ChrW(2970) & ChrW(3021) & vbCr & "C"
        ButtonV.Text = "" & ChrW(2997) & ChrW(3021) & vbCr & "V"
        ButtonB.Text = "" & ChrW(2986) & ChrW(3021) & vbCr & "B"
        ButtonN.Text = "" & ChrW(2979) & ChrW(3021) & vbCr & "N"
        ButtonM.Text = "" & ChrW(2990) & ChrW(3021) & vbCr & "M"
        ButtonOemPeriod.Text = ">"
        '-----------------------
        ButtonOemComma.Text = "<"
        ButtonOem2.Text = "?"
    End Sub
    ''' <summary>
    ''' Unshifted Tamil99 labels. The letter keys and Oem1, Oem2, Oem4, Oem6 and Oem7 carry layout
    ''' labels, while the digit row, comma and period keep their English characters.
    ''' </summary>
    Private Sub SetTamil99ButtonText()
        ButtonOem3.Text = "`"
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ButtonOemMinus.Text = "-"
        ButtonOemPlus.Text = "="

        ButtonQ.Text = "" & ChrW(2950)
        ButtonW.Text = "" & ChrW(2952)
        ButtonE.Text = "" & ChrW(2954)
        ButtonR.Text = "" & ChrW(2960)
        ButtonT.Text = "" & ChrW(2959)
        ButtonY.Text = "" & ChrW(2995)
        ButtonU.Text = "" & ChrW(2993)
        ButtonI.Text = "" & ChrW(2985)
        ButtonO.Text = "" & ChrW(2975)
        ButtonP.Text = "" & ChrW(2979)
        ButtonOem4.Text = "" & ChrW(2970)
        ButtonOem6.Text = "" & ChrW(2974)
        ButtonOem5.Text = "\"

        ButtonA.Text = "" & ChrW(2949)
        ButtonS.Text = "" & ChrW(2951)
        ButtonD.Text = "" & ChrW(2953)
        ButtonF.Text = "" & ChrW(3021)
        ButtonG.Text = "" & ChrW(2958)
        ButtonH.Text = "" & ChrW(2965)
        ButtonJ.Text = "" & ChrW(2986)
        ButtonK.Text = "" & ChrW(2990)
        ButtonL.Text = "" & ChrW(2980)
        ButtonOem1.Text = "" & ChrW(2984)
        ButtonOem7.Text = "" & ChrW(2991)

        ButtonZ.Text = "" & ChrW(2964)
        ButtonX.Text = "" & ChrW(2963)
        ButtonC.Text = "" & ChrW(2962)
        ButtonV.Text = "" & ChrW(2997)
        ButtonB.Text = "" & ChrW(2969)
        ButtonN.Text = "" & ChrW(2994)
        ButtonM.Text = "" & ChrW(2992)
        ButtonOemPeriod.Text = "."
        '-----------------------
        ButtonOemComma.Text = ","
        ButtonOem2.Text = "" & ChrW(2996)

        ButtonSpace.Text = ""

    End Sub
    ''' <summary>
    ''' Shifted Tamil99 labels. Only Q, W, E, R, T, Y and F carry layout labels, and the other
    ''' letters show their capital English letter.
    ''' </summary>
    Private Sub SetTamil99ButtonText_Shift()
        ButtonOem3.Text = "~"
        ButtonD1.Text = "!"
        ButtonD2.Text = "@"
        ButtonD3.Text = "#"
        ButtonD4.Text = "$"
        ButtonD5.Text = "%"
        ButtonD6.Text = "^"
        ButtonD7.Text = "&&"
        ButtonD8.Text = "*"
        ButtonD9.Text = "("
        ButtonD0.Text = ")"
        ButtonOemMinus.Text = "_"
        ButtonOemPlus.Text = "+"

        ButtonQ.Text = "" & ChrW(3000)
        ButtonW.Text = "" & ChrW(2999)
        ButtonE.Text = "" & ChrW(2972)
        ButtonR.Text = "" & ChrW(3001)
        ButtonT.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999)
        ButtonY.Text = "" & ChrW(3000) & ChrW(3021) & ChrW(2992) & ChrW(3008)
        ButtonU.Text = "U"
        ButtonI.Text = "I"
        ButtonO.Text = "O"
        ButtonP.Text = "P"
        ButtonOem4.Text = "{"
        ButtonOem6.Text = "}"
        ButtonOem5.Text = "|"

        ButtonA.Text = "A"
        ButtonS.Text = "S"
        ButtonD.Text = "D"
        ButtonF.Text = "" & ChrW(2947)
        ButtonG.Text = "G"
        ButtonH.Text = "H"
        ButtonJ.Text = "J"
        ButtonK.Text = "K"
        ButtonL.Text = "L"
        ButtonOem1.Text = ":"
        ButtonOem7.Text = """"

        ButtonZ.Text = "Z"
        ButtonX.Text = "X"
        ButtonC.Text = "C"
        ButtonV.Text = "V"
        ButtonB.Text = "B"
        ButtonN.Text = "N"
        ButtonM.Text = "M"
        ButtonOemPeriod.Text = ">"
        '-----------------------
        ButtonOemComma.Text = "<"
        ButtonOem2.Text = "?"
    End Sub
    ''' <summary>
    ''' Tamil99 with English: each layout label is followed by vbCr and the lowercase key character.
    ''' </summary>
    Private Sub SetTamil99ButtonText_WithEnglish()
        ButtonOem3.Text = "`"
        ButtonD1.Text = "1"
        ButtonD2.Text = "2"
        ButtonD3.Text = "3"
        ButtonD4.Text = "4"
        ButtonD5.Text = "5"
        ButtonD6.Text = "6"
        ButtonD7.Text = "7"
        ButtonD8.Text = "8"
        ButtonD9.Text = "9"
        ButtonD0.Text = "0"
        ButtonOemMinus.Text = "-"
        ButtonOemPlus.Text = "="

        ButtonQ.Text = "" & ChrW(2950) & vbCr & "q"
        ButtonW.Text = "" & ChrW(2952) & vbCr & "w"
        ButtonE.Text = "" & ChrW(2954) & vbCr & "e"
        ButtonR.Text = "" & ChrW(2960) & vbCr & "r"
        ButtonT.Text = "" & ChrW(2959) & vbCr & "t"
        ButtonY.Text = "" & ChrW(2995) & vbCr & "y"
        ButtonU.Text = "" & ChrW(2993) & vbCr & "u"
        ButtonI.Text = "" & ChrW(2985) & vbCr & "i"
        ButtonO.Text = "" & ChrW(2975) & vbCr & "o"
        ButtonP.Text = "" & ChrW(2979) & vbCr & "p"
        ButtonOem4.Text = "" & ChrW(2970) & vbCr & "["
        ButtonOem6.Text = "" & ChrW(2974) & vbCr & "]"
        ButtonOem5.Text = "\"

        ButtonA.Text = "" & ChrW(2949) & vbCr & "a"
        ButtonS.Text = "" & ChrW(2951) & vbCr & "s"
        ButtonD.Text = "" & ChrW(2953) & vbCr & "d"
        ButtonF.Text = "" & ChrW(3021) & vbCr & "f"
        ButtonG.Text = "" & ChrW(2958) & vbCr & "g"
        ButtonH.Text = "" & ChrW(2965) & vbCr & "h"
        ButtonJ.Text = "" & ChrW(2986) & vbCr & "j"
        ButtonK.Text = "" & ChrW(2990) & vbCr & "k"
        ButtonL.Text = "" & ChrW(2980) & vbCr & "l"
        ButtonOem1.Text = "" & ChrW(2984) & vbCr & ";"
        ButtonOem7.Text = "" & ChrW(2991) & vbCr & "'"

        ButtonZ.Text = "" & ChrW(2964) & vbCr & "z"
        ButtonX.Text = "" & ChrW(2963) & vbCr & "x"
        ButtonC.Text = "" & ChrW(2962) & vbCr & "c"
        ButtonV.Text = "" & ChrW(2997) & vbCr & "v"
        ButtonB.Text = "" & ChrW(2969) & vbCr & "b"
        ButtonN.Text = "" & ChrW(2994) & vbCr & "n"
        ButtonM.Text = "" & ChrW(2992) & vbCr & "m"
        ButtonOemPeriod.Text = "."
        '-----------------------
        ButtonOemComma.Text = ","
        ButtonOem2.Text = "" & ChrW(2996) & vbCr & "/"
    End Sub
    ''' <summary>
    ''' Only the seven keys with shifted layout labels get a pair here; the rest show the same plain
    ''' capitals and symbols as SetTamil99ButtonText_Shift.
    ''' </summary>
    Private Sub SetTamil99ButtonText_WithEnglish_Shift()
        ButtonOem3.Text = "~"
        ButtonD1.Text = "!"
        ButtonD2.Text = "@"
        ButtonD3.Text = "#"
        ButtonD4.Text = "$"
        ButtonD5.Text = "%"
        ButtonD6.Text = "^"
        ButtonD7.Text = "&&"
        ButtonD8.Text = "*"
        ButtonD9.Text = "("
        ButtonD0.Text = ")"
        ButtonOemMinus.Text = "_"
        ButtonOemPlus.Text = "+"

        ButtonQ.Text = "" & ChrW(3000) & vbCr & "Q"
        ButtonW.Text = "" & ChrW(2999) & vbCr & "W"
        ButtonE.Text = "" & ChrW(2972) & vbCr & "E"
        ButtonR.Text = "" & ChrW(3001) & vbCr & "R"
        ButtonT.Text = "" & ChrW(2965) & ChrW(3021) & ChrW(2999) & vbCr & "T"
        ButtonY.Text = "" & ChrW(3000) & ChrW(3021) & ChrW(2992) & ChrW(3008) & vbCr & "Y"
        ButtonU.Text = "U"
        ButtonI.Text = "I"
        ButtonO.Text = "O"
        ButtonP.Text = "P"
        ButtonOem4.Text = "{"
        ButtonOem6.Text = "}"
        ButtonOem5.Text = "|"

        ButtonA.Text = "A"
        ButtonS.Text = "S"
        ButtonD.Text = "D"
        ButtonF.Text = "" & ChrW(2947) & vbCr & "F"
        ButtonG.Text = "G"
        ButtonH.Text = "H"
        ButtonJ.Text = "J"
        ButtonK.Text = "K"
        ButtonL.Text = "L"
        ButtonOem1.Text = ":"
        ButtonOem7.Text = """"

        ButtonZ.Text = "Z"
        ButtonX.Text = "X"
        ButtonC.Text = "C"
        ButtonV.Text = "V"
        ButtonB.Text = "B"
        ButtonN.Text = "N"
        ButtonM.Text = "M"
        ButtonOemPeriod.Text = ">"
        '-----------------------
        ButtonOemComma.Text = "<"
        ButtonOem2.Text = "?"
    End Sub

    ''' <summary>
    ''' Shows the labels of the layout OnScreenKeyboard names (1 Phonetic, 2 Typewriter, 3 Tamil99),
    ''' the shifted set while Shift is latched, with the English keys when mnuEnglishKeys is checked.
    ''' </summary>
    Public Sub SetKeyboard()

        ' This is the same choice the hook makes inline when it latches or lets go of shift; Load
        ' and SetShift call this method. An OnScreenKeyboard value outside 1 to 3 changes no
        ' label.
        Select Case OnScreenKeyboard
            Case 1 'Phonetic

                If Shift Then
                    If mnuEnglishKeys.Checked Then SetPhoneticButtonText_WithEnglish_Shift() Else SetPhoneticButtonText_Shift()
                Else
                    If mnuEnglishKeys.Checked Then SetPhoneticButtonText_WithEnglish() Else SetPhoneticButtonText()
                End If

            Case 2 'Typewriter

                If Shift Then
                    If mnuEnglishKeys.Checked Then SetTypewriterButtonText_WithEnglish_Shift() Else SetTypewriterButtonText_Shift()
                Else
                    If mnuEnglishKeys.Checked Then SetTypewriterButtonText_WithEnglish() Else SetTypewriterButtonText()
                End If

            Case 3 'Tamil99

                If Shift Then
                    If mnuEnglishKeys.Checked Then SetTamil99ButtonText_WithEnglish_Shift() Else SetTamil99ButtonText_Shift()
                Else
                    If mnuEnglishKeys.Checked Then SetTamil99ButtonText_WithEnglish() Else SetTamil99ButtonText()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The hook is installed last, once the labels are set. Its delegate is kept in HookProc, because
    ''' the hook holds only a pointer to it.
    ''' </summary>
    Private Sub frmKeyboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.LanrorixIcon

        ' Menu drawing is handed to a renderer type defined on frmeeZeeTamil.
        mnuMenu.Renderer = New frmeeZeeTamil.MyRenderer

        ' Tags come first, so every key button has a key to send. Labels then follow from
        ' OnScreenKeyboard with the Shift latch still False.
        SetButtonTag()
        SetKeyboard()

        ' The hook flips CapsLockState on each press, so it starts from the system's state.
        CapsLockState = My.Computer.Keyboard.CapsLock
        ' The same button is passed as both halves of the pair, so it is painted twice with one
        ' look.
        SetModifierLook(ButtonCapsLock, ButtonCapsLock, CapsLockState)

        ' Kept above other windows, so it stays visible over the window being typed into.
        Me.TopMost = True

        Me.mnuClose.ToolTipText = "Closes this keyboard and returns to start screen"
        Me.mnuTextSize.ToolTipText = "Sets the text size of Keyboard Buttons"
        Me.mnuBold.ToolTipText = "Sets Keyboard Buttons text to Bold"

        HookProc = AddressOf HookCallback
        ' WH_KEYBOARD_LL with thread id 0 installs a global low-level hook using this module's
        ' instance handle. Its callbacks run on the thread that installed it, this form's thread,
        ' so HookCallback can change the buttons directly.
        HookID = SetWindowsHookEx(WH_KEYBOARD_LL, HookProc, Marshal.GetHINSTANCE(GetType(frmKeyboard).Module), 0)
        ' Until this is set, the hook's gate passes every event through untouched.
        KeyFlag = True

        ' Typing mode comes last. Setting TypingMode after it makes WndProc start saving and
        ' restoring the typing target.
        SetWindowTypingMode(Me.Handle)
        TypingMode = True

    End Sub

    ''' <summary>
    ''' Removes the hook (a latched shift is let go first), resets the start screen's keyboard choice
    ''' when it still points here, and shows the start screen again if it is hidden.
    ''' </summary>
    Private Sub frmKeyboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Shift is let go first, with an injected key-up, so no shift stays held in the system
        ' once the keyboard is gone.
        If Shift Then SetShift(False)

        ' KeyFlag goes False before the hook is removed, so until then every event passes straight
        ' through.
        KeyFlag = False
        UnhookWindowsHookEx(HookID)
        HookID = IntPtr.Zero

        ' The start screen's choice goes back to index 0 only when one of the three layouts was
        ' active.
        If OnScreenKeyboard = 1 Or OnScreenKeyboard = 2 Or OnScreenKeyboard = 3 Then
            frmStartScreen.cbOnscreenKeyboard.SelectedIndex = 0
        End If

        ' A hidden start screen is brought back by clicking its own cmLeftShowWindow item.
        If Not frmStartScreen.Visible Then
            frmStartScreen.cmLeftShowWindow.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' A key button types its Tag key as the hook retypes a physical key: KeyFlag is dropped so the
    ''' hook lets the injected pair pass, and the latched modifiers are let go after the key.
    ''' </summary>
    Private Sub ButtonA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA.Click, ButtonB.Click, ButtonC.Click, ButtonD.Click, ButtonE.Click, ButtonF.Click, ButtonG.Click, ButtonH.Click, ButtonI.Click, ButtonJ.Click, ButtonK.Click, ButtonL.Click, ButtonM.Click, ButtonN.Click, ButtonO.Click, ButtonP.Click, ButtonQ.Click, ButtonR.Click, ButtonS.Click, ButtonT.Click, ButtonU.Click, ButtonV.Click, ButtonW.Click, ButtonX.Click, ButtonY.Click, ButtonZ.Click, ButtonD0.Click, ButtonD1.Click, ButtonD2.Click, ButtonD3.Click, ButtonD4.Click, ButtonD5.Click, ButtonD6.Click, ButtonD7.Click, ButtonD8.Click, ButtonD9.Click, ButtonOem1.Click, ButtonOem2.Click, ButtonOem3.Click, ButtonOem4.Click, ButtonOem5.Click, ButtonOem6.Click, ButtonOem7.Click, ButtonOemMinus.Click, ButtonOemPlus.Click, ButtonOemComma.Click, ButtonOemPeriod.Click, ButtonSpace.Click, ButtonBackSpace.Click, ButtonEnter.Click, ButtonTab.Click

        ' sender is late-bound, so its Tag, a Keys value set in SetButtonTag, is passed as the
        ' virtual-key code. Clicking ButtonQ sends Keys.Q down and then up.
        KeyFlag = False
        Keybd_event(sender.Tag, &H45, 1, 0)
        Keybd_event(sender.Tag, &H45, 3, 0)
        KeyFlag = True

        ' Modifiers are let go only after the key, so a latched shift applies to this one key.
        ' Example: Shift latched, ButtonA clicked: shift is already down, A goes down and up, then
        ' shift goes up and the unshifted labels return.
        If Shift Then SetShift(False)

        ' Alt and control are let go the same way the hook lets them go after a retyped key.
        If AltState Then
            AltState = False
            SetModifierLook(ButtonLMenu, ButtonRMenu, False)
            KeyFlag = False
            Keybd_event(Keys.Menu, &H45, 3, 0)
            KeyFlag = True
        End If

        If ControlState Then
            ControlState = False
            SetModifierLook(ButtonLControlKey, ButtonRControlKey, False)
            KeyFlag = False
            Keybd_event(Keys.ControlKey, &H45, 3, 0)
            KeyFlag = True
        End If

    End Sub
    Private Sub ButtonA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonA.MouseDown, ButtonB.MouseDown, ButtonC.MouseDown, ButtonD.MouseDown, ButtonE.MouseDown, ButtonF.MouseDown, ButtonG.MouseDown, ButtonH.MouseDown, ButtonI.MouseDown, ButtonJ.MouseDown, ButtonK.MouseDown, ButtonL.MouseDown, ButtonM.MouseDown, ButtonN.MouseDown, ButtonO.MouseDown, ButtonP.MouseDown, ButtonQ.MouseDown, ButtonR.MouseDown, ButtonS.MouseDown, ButtonT.MouseDown, ButtonU.MouseDown, ButtonV.MouseDown, ButtonW.MouseDown, ButtonX.MouseDown, ButtonY.MouseDown, ButtonZ.MouseDown, ButtonD0.MouseDown, ButtonD1.MouseDown, ButtonD2.MouseDown, ButtonD3.MouseDown, ButtonD4.MouseDown, ButtonD5.MouseDown, ButtonD6.MouseDown, ButtonD7.MouseDown, ButtonD8.MouseDown, ButtonD9.MouseDown, ButtonOem1.MouseDown, ButtonOem2.MouseDown, ButtonOem3.MouseDown, ButtonOem4.MouseDown, ButtonOem5.MouseDown, ButtonOem6.MouseDown, ButtonOem7.MouseDown, ButtonOemMinus.MouseDown, ButtonOemPlus.MouseDown, ButtonOemComma.MouseDown, ButtonOemPeriod.MouseDown, ButtonSpace.MouseDown, ButtonBackSpace.MouseDown, ButtonEnter.MouseDown, ButtonTab.MouseDown

        ' Press feedback: the text goes black while the mouse button is down on a key.
        sender.ForeColor = Color.Black

    End Sub
    Private Sub ButtonA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonA.MouseUp, ButtonB.MouseUp, ButtonC.MouseUp, ButtonD.MouseUp, ButtonE.MouseUp, ButtonF.MouseUp, ButtonG.MouseUp, ButtonH.MouseUp, ButtonI.MouseUp, ButtonJ.MouseUp, ButtonK.MouseUp, ButtonL.MouseUp, ButtonM.MouseUp, ButtonN.MouseUp, ButtonO.MouseUp, ButtonP.MouseUp, ButtonQ.MouseUp, ButtonR.MouseUp, ButtonS.MouseUp, ButtonT.MouseUp, ButtonU.MouseUp, ButtonV.MouseUp, ButtonW.MouseUp, ButtonX.MouseUp, ButtonY.MouseUp, ButtonZ.MouseUp, ButtonD0.MouseUp, ButtonD1.MouseUp, ButtonD2.MouseUp, ButtonD3.MouseUp, ButtonD4.MouseUp, ButtonD5.MouseUp, ButtonD6.MouseUp, ButtonD7.MouseUp, ButtonD8.MouseUp, ButtonD9.MouseUp, ButtonOem1.MouseUp, ButtonOem2.MouseUp, ButtonOem3.MouseUp, ButtonOem4.MouseUp, ButtonOem5.MouseUp, ButtonOem6.MouseUp, ButtonOem7.MouseUp, ButtonOemMinus.MouseUp, ButtonOemPlus.MouseUp, ButtonOemComma.MouseUp, ButtonOemPeriod.MouseUp, ButtonSpace.MouseUp, ButtonBackSpace.MouseUp, ButtonEnter.MouseUp, ButtonTab.MouseUp

        ' The text goes back to white when the mouse button is released.
        sender.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Caps Lock toggles as the physical key does: the state and colours flip, and the key goes on to
    ''' the system, which toggles caps lock itself.
    ''' </summary>
    Private Sub ButtonCapsLock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonCapsLock.MouseDown

        ' The state is flipped here because the injected Caps Lock carries the injected flag. The
        ' hook passes that event through without touching CapsLockState.
        CapsLockState = Not CapsLockState
        SetModifierLook(ButtonCapsLock, ButtonCapsLock, CapsLockState)

        KeyFlag = False
        Keybd_event(Keys.CapsLock, &H45, 1, 0)
        Keybd_event(Keys.CapsLock, &H45, 3, 0)
        KeyFlag = True

    End Sub

    ''' <summary>
    ''' The first press latches shift for the next key, as a held shift key does; a second press lets
    ''' it go.
    ''' </summary>
    Private Sub ButtonLShift_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLShift.MouseDown

        SetShift(Not Shift)

    End Sub

    ''' <summary>
    ''' Latches (shift key down) or lets go (shift key up), with the colours and labels the hook gives.
    ''' </summary>
    Private Sub SetShift(ByVal Latched As Boolean)

        ' State, look and labels change before the key event. Example: SetShift(True) from an
        ' unlatched state gives white Shift keys, the shifted labels of the active layout and an
        ' injected shift-down.
        Shift = Latched
        SetModifierLook(ButtonLShift, ButtonRShift, Latched)
        SetKeyboard()

        KeyFlag = False
        ' Flag 1 sends an extended shift-down to latch, and 3 sends the extended key-up to let go.
        ' IIf returns Object, which is converted back to the flags argument.
        Keybd_event(Keys.ShiftKey, &H45, IIf(Latched, 1, 3), 0)
        KeyFlag = True

    End Sub

    ''' <summary>
    ''' White is the latched look of a modifier pair, the dark colours its idle look.
    ''' </summary>
    Private Sub SetModifierLook(ByVal LeftKey As Button, ByVal RightKey As Button, ByVal Latched As Boolean)

        ' The array lets one loop paint both buttons of a pair. Caps lock passes the same button
        ' twice.
        For Each b As Button In New Button() {LeftKey, RightKey}
            If Latched Then
                b.BackColor = Color.White
                b.FlatAppearance.MouseOverBackColor = Color.White
                b.ForeColor = Color.Black
            Else
                b.BackColor = Color.FromArgb(48, 47, 55)
                b.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                b.ForeColor = Color.White
            End If
        Next

    End Sub

    ''' <summary>
    ''' Hovering over any top-level menu whitens all four headers together.
    ''' </summary>
    Private Sub mnuFILE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFILE.MouseEnter, mnuVIEW.MouseEnter, mnuWINDOW.MouseEnter, mnuHELP.MouseEnter

        Me.mnuFILE.ForeColor = Color.White
        Me.mnuVIEW.ForeColor = Color.White
        Me.mnuWINDOW.ForeColor = Color.White
        Me.mnuHELP.ForeColor = Color.White

    End Sub
    ''' <summary>
    ''' Leaving any one header turns all four gray again.
    ''' </summary>
    Private Sub mnuFILE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFILE.MouseLeave, mnuVIEW.MouseLeave, mnuWINDOW.MouseLeave, mnuHELP.MouseLeave

        Me.mnuFILE.ForeColor = Color.Gray
        Me.mnuVIEW.ForeColor = Color.Gray
        Me.mnuWINDOW.ForeColor = Color.Gray
        Me.mnuHELP.ForeColor = Color.Gray

    End Sub
    ''' <summary>
    ''' Submenu items whiten only the item the mouse is over.
    ''' </summary>
    Private Sub mnuClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBold.MouseEnter, mnuLarge.MouseEnter, mnuMedium.MouseEnter, mnuSmall.MouseEnter, mnuTextSize.MouseEnter, mnuClose.MouseEnter

        sender.forecolor = Color.White

    End Sub
    Private Sub mnuClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBold.MouseLeave, mnuLarge.MouseLeave, mnuMedium.MouseLeave, mnuSmall.MouseLeave, mnuTextSize.MouseLeave, mnuClose.MouseLeave

        ' The hovered item goes back to black when the mouse leaves.
        sender.forecolor = Color.Black

    End Sub
    Private Sub mnuBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBold.Click

        ' Keeps the current face and size of ButtonA, which stands for every key, and applies the
        ' bold check as it stands when Click runs. CType rounds the Single size to the nearest
        ' whole number, to the even one on ties: 10.5 becomes 10 and 11.5 becomes 12.
        SetButtonFont(ButtonA.Font.Name, CType(ButtonA.Font.Size, Integer), mnuBold.Checked)

    End Sub
    ''' <summary>
    ''' Each size item's Tag holds its point size as text. All three are cleared and the sender is
    ''' checked again, so they act as one choice.
    ''' </summary>
    Private Sub mnuSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmall.Click, mnuMedium.Click, mnuLarge.Click

        ' The Tag is converted here, outside SetButtonFont's Try, so a Tag that is not a number
        ' throws before any font changes. A Tag of "12" gives a 12-point font, bold when mnuBold
        ' is checked.
        SetButtonFont(ButtonA.Font.Name, CType(sender.tag, Integer), mnuBold.Checked)

        Me.mnuSmall.Checked = False
        Me.mnuMedium.Checked = False
        Me.mnuLarge.Checked = False

        ' Late-bound: sender is the size item that was clicked.
        sender.checked = True

    End Sub
    ''' <summary>
    ''' Every key of PanelKeys gets the same font.
    ''' </summary>
    Private Sub SetButtonFont(ByVal FontName As String, ByVal sz As Integer, ByVal BoldText As Boolean)

        Try

            Dim fnt As Font

            If BoldText Then
                ' One Font object is built and shared by every key button.
                fnt = New Font(FontName, sz, FontStyle.Bold)
            Else
                fnt = New Font(FontName, sz)
            End If

            Dim ctrl As Button

            ' Each control in PanelKeys is taken as a Button. A control of another type throws at
            ' that point, the Catch shows the message, and the buttons already passed keep the new
            ' font.
            For Each ctrl In Me.PanelKeys.Controls
                ctrl.Font = fnt
            Next

        Catch ex As Exception
            ' Any failure, including building the font, ends in a message box, and the remaining
            ' buttons keep their old font.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' A WINDOW layout is chosen as on the start screen, whose choice relabels the keys, swaps the
    ''' driver and sets the checks. A layout its list lacks (Tamil99 under a user encoding) does nothing.
    ''' </summary>
    Private Sub mnuPhonetic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPhonetic.Click, mnuTypewriter.Click, mnuTamil99.Click

        ' Mnemonic ampersands are removed so the text can match a list item; "&Tamil99" becomes
        ' "Tamil99". Contains compares whole items, so the remaining text must match exactly.
        Dim Layout As String = sender.Text.Replace("&", "")
        If frmStartScreen.cbOnscreenKeyboard.Items.Contains(Layout) Then frmStartScreen.cbOnscreenKeyboard.SelectedItem = Layout

    End Sub
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click

        ' Close raises FormClosing, which lets go of shift, removes the hook and brings back the
        ' start screen.
        Me.Close()

    End Sub

End Class
