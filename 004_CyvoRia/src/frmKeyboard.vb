Imports System.Runtime.InteropServices
Imports Tamil
Imports SpecialCharacter

Partial Public Class frmKeyboard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles key messages from the system keyboard hook. Returning 1 swallows the event so no
    ''' later hook or window sees it; anything else goes on through CallNextHookEx. While KeyFlag is
    ''' False every event passes through untouched.
    ''' </summary>
    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

        ''-----------------------------------------------

        If (nCode >= 0) And _
           ((wParam = WM_KEYDOWN) Or (wParam = WM_KEYUP) Or (wParam = WM_SYSKEYDOWN) Or (wParam = WM_SYSKEYUP)) And _
           (KeyFlag = True) Then

            ' The first 32-bit field of the low-level hook record at lParam is the virtual-key
            ' code. Modifiers arrive as their left and right codes, which is why the cases below
            ' test Keys.LShiftKey and similar rather than Keys.ShiftKey.
            Dim MyKeyCode As System.Int32 = Marshal.ReadInt32(lParam)

            Select Case MyKeyCode
                Case Keys.CapsLock

                    ' Only the key-down flips CapsLockState. The key is never swallowed, so the
                    ' system toggles caps lock itself and this branch only keeps the button
                    ' colours in step.
                    If wParam = WM_KEYDOWN Then

                        If CapsLockState Then

                            CapsLockState = False

                            ' The dark colours are the idle look of a modifier button and white is
                            ' the latched look. The same three properties are reset everywhere a
                            ' modifier is released.
                            ButtonCapsLock.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonCapsLock.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonCapsLock.ForeColor = Color.White

                        Else

                            CapsLockState = True

                            ButtonCapsLock.BackColor = Color.White
                            ButtonCapsLock.FlatAppearance.MouseOverBackColor = Color.White
                            ButtonCapsLock.ForeColor = Color.Black

                        End If

                    End If


                ' A physical shift key-down latches Shift and switches the labels to the shifted
                ' set. The matching key-up clears it again. Both events still reach the target
                ' window.
                Case Keys.LShiftKey, Keys.RShiftKey

                    If Shift = True Then


                        ' On release the labels go back to the unshifted set for the current
                        ' layout and the English-label menu setting.
                        If wParam = WM_KEYUP Then

                            Shift = False

                            ButtonLShift.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRShift.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRShift.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLShift.ForeColor = Color.White
                            ButtonRShift.ForeColor = Color.White

                            ' OnScreenKeyboard is 1 for phonetic, 2 for typewriter and 3 for
                            ' Tamil99. Any other value changes only the colours. This block is
                            ' repeated in four places, so a new layout must be added to each of
                            ' them.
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

                            ' A key-down that arrives while Shift is already set clears the latch,
                            ' sends a shift key-up and swallows the key-down. The next key-down
                            ' then finds Shift False and latches again below.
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


                            ' KeyFlag is dropped around each injected event so that any hook call
                            ' made while it is False passes the event through unhandled.
                            KeyFlag = False
                            ' Flag 3 is extended-key (1) plus key-up (2), so this only releases
                            ' virtual key 16, the shift key. Keys 17 and 18 below are control and
                            ' alt.
                            Keybd_event(16, &H45, 3, 0)
                            KeyFlag = True

                            Return CType(1, IntPtr)

                        End If

                    End If

                    ' This also runs after the key-up branch above, but only a key-down with Shift
                    ' False sets the latch.
                    If wParam = WM_KEYDOWN And Shift = False Then

                        Shift = True

                        ButtonLShift.BackColor = Color.White
                        ButtonRShift.BackColor = Color.White

                        ButtonLShift.FlatAppearance.MouseOverBackColor = Color.White
                        ButtonRShift.FlatAppearance.MouseOverBackColor = Color.White

                        ButtonLShift.ForeColor = Color.Black
                        ButtonRShift.ForeColor = Color.Black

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

                ' Control follows the same latch-and-release pattern as shift, but the labels do
                ' not depend on it, so only the colours change.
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
                            Keybd_event(17, &H45, 3, 0)
                            KeyFlag = True

                            Return CType(1, IntPtr)

                        End If


                    End If

                    If wParam = WM_KEYDOWN And ControlState = False Then

                        ControlState = True

                        ButtonLControlKey.BackColor = Color.White
                        ButtonRControlKey.BackColor = Color.White

                        ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.White
                        ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.White

                        ButtonLControlKey.ForeColor = Color.Black
                        ButtonRControlKey.ForeColor = Color.Black

                    End If

                ' An alt press is reported as WM_SYSKEYDOWN, so latching and second-press release
                ' test that message rather than WM_KEYDOWN.
                Case Keys.LMenu, Keys.RMenu

                    If AltState = True Then

                        ' Release is taken only from WM_KEYUP. A WM_SYSKEYUP for alt leaves
                        ' AltState as it is.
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
                            Keybd_event(18, &H45, 3, 0)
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

                ' Every other key is swallowed on both down and up, and on key-down a fresh
                ' down/up pair is injected in its place.
                Case Else

                    If wParam = WM_KEYDOWN Then

                        KeyFlag = False
                        ' Flag 1 sends an extended key-down and flag 3 the matching extended
                        ' key-up.
                        Keybd_event(MyKeyCode, &H45, 1, 0)
                        Keybd_event(MyKeyCode, &H45, 3, 0)
                        KeyFlag = True

                        ' The latched modifiers are released only after the key has been injected,
                        ' so the key reaches the target while shift, alt or control are still
                        ' down. Each latch therefore applies to exactly one following key.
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
                            Keybd_event(16, &H45, 3, 0)
                            KeyFlag = True

                        End If

                        If AltState = True Then

                            AltState = False

                            ButtonLMenu.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRMenu.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRMenu.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLMenu.ForeColor = Color.White
                            ButtonRMenu.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(18, &H45, 3, 0)
                            KeyFlag = True

                        End If

                        If ControlState = True Then

                            ControlState = False

                            ButtonLControlKey.BackColor = Color.FromArgb(48, 47, 55)
                            ButtonRControlKey.BackColor = Color.FromArgb(48, 47, 55)

                            ButtonLControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)
                            ButtonRControlKey.FlatAppearance.MouseOverBackColor = Color.FromArgb(98, 97, 103)

                            ButtonLControlKey.ForeColor = Color.White
                            ButtonRControlKey.ForeColor = Color.White

                            KeyFlag = False
                            Keybd_event(17, &H45, 3, 0)
                            KeyFlag = True

                        End If

                    End If

                    ' This return sits outside the key-down test, so the physical key-up is
                    ' swallowed as well as the key-down.
                    Return CType(1, IntPtr)

            End Select

        End If
        ''-----------------------------------------------

        Return CallNextHookEx(HookID, nCode, wParam, lParam)

    End Function

    ''' <summary>
    ''' In typing mode the keyboard window gives up the foreground. These cases take the foreground
    ''' only while the window is being moved or minimized and then hand it back.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg

            ' A click on the title bar or border saves the window that was in front, switches this
            ' form to normal mode and brings it forward so it can be dragged.
            Case &HA1 'WM_NCLBUTTONDOWN

                If TypingMode Then

                    ' ForeGroundWindow = Nothing means nothing is saved. The guard keeps a second
                    ' click from overwriting the saved window with this form's own handle.
                    If ForeGroundWindow = Nothing Then


                        ForeGroundWindow = GetForegroundWindow()

                        SetWindowNormalMode(Me.Handle)

                        SetForegroundWindow(Me.Handle)

                    End If

                End If
            ' When a move ends, the saved window gets the foreground back, this form returns to
            ' typing mode and the saved handle is cleared so the next click can save again.
            Case &H232 'WM_EXITSIZEMOVE

                If TypingMode Then

                    If ForeGroundWindow <> Nothing Then

                        SetForegroundWindow(ForeGroundWindow)

                        SetWindowTypingMode(Me.Handle)

                        ' Message 7 is WM_SETFOCUS. It is sent to whatever window is now in front.
                        SendMessage(GetForegroundWindow(), 7, 0, 0) 'WM_SETFOCUS

                        ForeGroundWindow = Nothing

                    End If

                End If

            ' The low four bits of an SC_ command's wParam are used by the system, so the value is
            ' masked before comparison.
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
                    Case &HF000 'SC_SIZE

                        ' Leaving before MyBase.WndProc discards the size command, so the window
                        ' cannot be resized.
                        Exit Sub

                    ' Minimizing saves the front window and leaves typing mode but does not take
                    ' the foreground. The command still reaches MyBase.WndProc below, so the
                    ' window does minimize.
                    Case &HF020 'SC_MINIMIZE

                        If TypingMode Then

                            If ForeGroundWindow = Nothing Then


                                ForeGroundWindow = GetForegroundWindow()

                                SetWindowNormalMode(Me.Handle)

                            End If

                        End If

                    ' Restore reverses the minimize: typing mode first, then foreground and focus
                    ' go back to the saved window, and the saved handle is cleared.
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

        ' Every message except SC_SIZE reaches the base handler, including the ones handled above.
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' Stores in each button's Tag the Keys value that button stands for. Buttons not listed here
    ''' keep whatever Tag they already had.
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
    ''' Each label setter assigns every key it covers. Switching sets therefore never leaves a label
    ''' from the previous set on those keys.
    ''' </summary>
    Private Sub SetTypewriterButtonText()
        ' ChrW takes a Unicode code point, and values from 2944 to 3071 fall in the Tamil block.
        ' The leading "" makes the expression a String. Several keys concatenate two code points
        ' to show one combined glyph.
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
        ButtonOemMinus.Text = "/"
        ButtonOemPlus.Text = "="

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

        ButtonSpace.Text = ""

    End Sub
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
    ''' With English labels the layout character comes first and the English key follows a carriage
    ''' return, giving two lines on each button.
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
        ' ChrW(13) is the same carriage return as vbCr, so the two are interchangeable in these
        ' labels.
        ButtonOemMinus.Text = "/" & ChrW(13) & "-"
        ButtonOemPlus.Text = "="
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

    Private Sub SetTypewriterButtonText_WithEnglish_Shift()
        ButtonOem3.Text = "*" & vbCr & "~"
        ButtonD1.Text = "" & ChrW(3000) & vbCr & "!"
        ButtonD2.Text = "" & vbCr & "@"
        ButtonD3.Text = "%" & vbCr & "#"
        ButtonD4.Text = "" & ChrW(2972) & vbCr & "$"
        ButtonD5.Text = "" & ChrW(3009) & vbCr & "%"
        ButtonD6.Text = "" & ChrW(3010) & vbCr & "^"
        ' A single & in button text marks a mnemonic and is not drawn, so "&&" is needed to show
        ' one ampersand.
        ButtonD7.Text = "" & ChrW(2999) & vbCr & "&&"
        ButtonD8.Text = "" & ChrW(8226) & vbCr & "*"
        ButtonD9.Text = "" & vbCr & "("
        ButtonD0.Text = "" & vbCr & ")"
        ButtonOemMinus.Text = "" & ChrW(3000) & ChrW(3021) & ChrW(2992) & ChrW(3008) & vbCr & "_"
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
        ' """" is a string holding one double-quote character.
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

End Class
