' Shows a Tamil special-character picker. A list view holds one row per character, giving the
' glyph, a Tamil name and an English name, taken from one of two tables chosen by the encoding
' menu. Picking a row by double-click, Enter or the Select button appends its glyph to a text box,
' and that text can be copied to the clipboard. Text size, encoding and window position are kept
' in a per-user registry key: Load reads them, and FormClosing writes them back from the menu
' check marks. The About dialog is taken from the form's Tag, so the form must be opened through
' ShowSpecialCharacterWindow for that menu to work.
Option Explicit On

Imports Microsoft.Win32

Public Class frmSpecialCharacter
    ' Const declarations
    Const WM_SYSCOMMAND As Integer = &H112&
    Const SC_SIZE As Integer = &HF000&

    ''' <summary>
    ''' Drops only the Size system command and passes every other message to the base form. Windows
    ''' uses the low four bits of wParam, so they are masked off: a wParam of &amp;HF002 gives
    ''' &amp;HF000 and is blocked.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Block resizing of the form through the system menu
        If (Not (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0&) = SC_SIZE)) Then
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Writes the checked size and encoding to the SpecialChar key, creating the key if it is
    ''' absent, and writes Top and Left to its Window subkey. A size or encoding value is written
    ''' only when one of its menu items is checked; with none checked, the stored value is left as
    ''' it was.
    ''' </summary>
    Private Sub frmSpecialCharacter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim objRegkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\SpecialChar", True)
        If objRegkey Is Nothing Then

            objRegkey = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\SpecialChar")
        End If
        If mnuFontSize8.Checked Then
            objRegkey.SetValue("TextSize", 8)
        ElseIf mnuFontSize10.Checked Then
            objRegkey.SetValue("TextSize", 10)
        ElseIf mnuFontSize12.Checked Then
            objRegkey.SetValue("TextSize", 12)
        End If

        If mnuUnicode.Checked Then
            objRegkey.SetValue("Encoding", 0)
        ElseIf mnuTACE.Checked Then
            objRegkey.SetValue("Encoding", 1)
        End If

        ' A minimized window reports off-screen coordinates, so the position is saved only when
        ' the form is not minimized, and the earlier saved position stays otherwise.
        If Not WindowState = FormWindowState.Minimized Then
            ' Ignore the value if minmized
            'Added in V100R001-1.0.3
            objRegkey.Close()
            ' The parent key is closed before the subkey is opened into the same variable, so only
            ' one key is open at a time.
            objRegkey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\SpecialChar\Window", True)
            If objRegkey Is Nothing Then
                objRegkey = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\SpecialChar\Window")
            End If
            objRegkey.SetValue("Top", Me.Top)
            objRegkey.SetValue("Left", Me.Left)
            'End Add
        End If
        ' The last key opened is closed here: the Window key if the position was saved, otherwise
        ' the SpecialChar key.
        If objRegkey IsNot Nothing Then
            objRegkey.Close()
            objRegkey = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads the settings back. On the first run it creates the key with defaults (size 10,
    ''' encoding 0), then sets the font, check marks and list contents for the stored encoding.
    ''' </summary>
    Private Sub frmSpecialCharacter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A width of -2 makes the last column size to its header and fill the remaining width of
        ' the list view.
        lstSpecialChars.Columns(lstSpecialChars.Columns.Count - 1).Width = -2
        Dim objRegkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\SpecialChar", True)
        If objRegkey Is Nothing Then

            objRegkey = Registry.CurrentUser.CreateSubKey("Software\CyvoRia\SpecialChar")
            objRegkey.SetValue("TextSize", 10)
            objRegkey.SetValue("Encoding", 0)
        End If

        ' Encoding 0 selects the Unicode table and font, and any other stored value selects the
        ' TACE table. If TextSize holds anything but 8, 10 or 12, no size item is checked and the
        ' list keeps its current font.
        If objRegkey.GetValue("Encoding") = 0 Then
            mnuUnicode.Checked = True
            Select Case objRegkey.GetValue("TextSize")
                Case 8
                    lstSpecialChars.Font = New System.Drawing.Font("Latha", 8)
                    mnuFontSize8.Checked = True
                Case 10
                    lstSpecialChars.Font = New System.Drawing.Font("Latha", 10)
                    mnuFontSize10.Checked = True
                Case 12
                    lstSpecialChars.Font = New System.Drawing.Font("Latha", 12)
                    mnuFontSize12.Checked = True
            End Select
            Call AddUnicodeItems()
        Else
            mnuTACE.Checked = True
            Select Case objRegkey.GetValue("TextSize")
                Case 8
                    lstSpecialChars.Font = New System.Drawing.Font("TAC-Barathi", 8)
                    mnuFontSize8.Checked = True
                Case 10
                    lstSpecialChars.Font = New System.Drawing.Font("TAC-Barathi", 10)
                    mnuFontSize10.Checked = True
                Case 12
                    lstSpecialChars.Font = New System.Drawing.Font("TAC-Barathi", 12)
                    mnuFontSize12.Checked = True
            End Select
            AddTACEItems()
            ' In TACE mode the text box and status bar also switch font, so appended glyphs render
            ' like the list; in Unicode mode they keep their designer font.
            txtSelected.Font = New System.Drawing.Font("TAC-Barathi", txtSelected.Font.Size)
            tsStatus.Font = New System.Drawing.Font("TAC-Barathi", tsStatus.Font.Size)
        End If

        'Added in V100R001-1.0.3
        objRegkey.Close()
        ' The Window subkey exists only after an earlier close in a non-minimized state, so on the
        ' first run the form keeps its designer position.
        objRegkey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia\SpecialChar\Window", True)
        If objRegkey IsNot Nothing Then
            Me.Top = CInt(objRegkey.GetValue("Top"))
            Me.Left = CInt(objRegkey.GetValue("Left"))
        End If
        If objRegkey IsNot Nothing Then
            objRegkey.Close()
            objRegkey = Nothing
        End If

        ' Copy starts disabled, and txtSelected_TextChanged enables it once there is text.
        btnCopy.Enabled = False

    End Sub

    Private Sub AddTACEItems()
        lstSpecialChars.Items.Clear()
        AddRow(57600, "தமிழ் நாள் குறியீடு", "Tamil Day Sign")
        AddRow(57601, "தமிழ் மாதக் குறியீடு", "Tamil Month Sign")
        AddRow(57602, "தமிழ் வருடக் குறியீடு", "Tamil Year Sign")
        AddRow(57603, "தமிழ் பற்று குறியீடு", "Tamil Debit Sign")
        AddRow(57604, "தமிழ் வரவு குறியீடு", "Tamil Credit Sign")
        AddRow(57605, "தமிழ் மேற்படி குறியீடு", "Tamil As Above Sign")
        AddRow(57606, "தமிழ் ரூபாய் குறியீடு", "Tamil Ruppee Sign")
        AddRow(57607, "தமிழ் எண் குறியீடு", "Tamil Number Sign")
        AddRow(57612, "தமிழ் ஓம் குறியீடு", "Tamil Ohm Sign")
        AddRow(189, "அரை", "Half")
        AddRow(190, "முக்கால்", "Three fourth")
        AddRow(188, "கால்", "Quarter")
        AddRow(169, "காப்புரிமை குறியீடு", "Copyright Symbol")
        AddRow(8377, "இந்திய ரூபாய் குறியீடு", "Indian Ruppee Sign")

        ' The digit and number rows run in consecutive codes from &HE180 to &HE18C, in the same
        ' order as the Unicode table's &HBE6 to &HBF2.
        AddRow(&HE180, "தமிழ் எண் சுழி", "Tamil Digit Zero")
        AddRow(&HE181, "தமிழ் எண் ஒன்று", "Tamil Digit One")
        AddRow(&HE182, "தமிழ் எண் இரண்டு", "Tamil Digit Two")
        AddRow(&HE183, "தமிழ் எண் மூன்று", "Tamil Digit Three")
        AddRow(&HE184, "தமிழ் எண் நான்கு", "Tamil Digit Four")
        AddRow(&HE185, "தமிழ் எண் ஐந்து", "Tamil Digit Five")
        AddRow(&HE186, "தமிழ் எண் ஆறு", "Tamil Digit Six")
        AddRow(&HE187, "தமிழ் எண் ஏழு", "Tamil Digit Seven")
        AddRow(&HE188, "தமிழ் எண் எட்டு", "Tamil Digit Eight")
        AddRow(&HE189, "தமிழ் எண் ஒன்பது", "Tamil Digit Nine")
        AddRow(&HE18A, "தமிழ் எண் பத்து", "Tamil Number Ten")
        AddRow(&HE18B, "தமிழ் எண் ஒரு நூறு", "Tamil Number One Hundred")
        AddRow(&HE18C, "தமிழ் எண் ஓர் ஆயிரம்", "Tamil Number One Thousand")

        ' The fraction rows exist only in this table, so switching to Unicode removes them from
        ' the list.
        AddRow(&HE1A0, "அரைக்கால்", "Tamil Fraction 1/8")
        AddRow(&HE1A1, "கால்", "Tamil Fraction 1/4")
        AddRow(&HE1A2, "அரை", "Tamil Fraction 1/2")
        AddRow(&HE1A3, "முக்கால்", "Tamil Fraction 3/4")
        AddRow(&HE1A4, "அரைவீசம்", "Tamil Fraction 1/32")
        AddRow(&HE1A5, "வீசம்", "Tamil Fraction 1/16")
        AddRow(&HE1A6, "மூவீசம்", "Tamil Fraction 3/16")
        AddRow(&HE1A7, "அரைமா", "Tamil Fraction 1/40")
        AddRow(&HE1A8, "ஒருமா", "Tamil Fraction 1/20")
        AddRow(&HE1A9, "இரண்டுமா", "Tamil Fraction 1/10")
        AddRow(&HE1AA, "மும்மா", "Tamil Fraction 3/20")
        AddRow(&HE1AB, "நாலுமா", "Tamil Fraction 1/5")
        AddRow(&HE1AC, "முந்திரி", "Tamil Fraction 1/320")
        AddRow(&HE1AD, "அரைக்காணி", "Tamil Fraction 1/160")
        AddRow(&HE1AE, "காணி", "Tamil Fraction 1/80")
        AddRow(&HE1AF, "முக்காணி", "Tamil Fraction 3/80")

    End Sub

    ''' <summary>
    ''' Fills the list for Unicode mode with the same names and order as the TACE table, without the
    ''' fraction rows, so switching encodings changes the glyph codes while the shared rows keep
    ''' their positions.
    ''' </summary>
    Private Sub AddUnicodeItems()
        lstSpecialChars.Items.Clear()
        AddRow(&HBF3, "தமிழ் நாள் குறியீடு", "Tamil Day Sign")
        AddRow(&HBF4, "தமிழ் மாதக் குறியீடு", "Tamil Month Sign")
        AddRow(&HBF5, "தமிழ் வருடக் குறியீடு", "Tamil Year Sign")
        AddRow(&HBF6, "தமிழ் பற்று குறியீடு", "Tamil Debit Sign")
        AddRow(&HBF7, "தமிழ் வரவு குறியீடு", "Tamil Credit Sign")
        AddRow(&HBF8, "தமிழ் மேற்படி குறியீடு", "Tamil As Above Sign")
        AddRow(&HBF9, "தமிழ் ரூபாய் குறியீடு", "Tamil Ruppee Sign")
        AddRow(&HBFA, "தமிழ் எண் குறியீடு", "Tamil Number Sign")
        AddRow(&HBD0, "தமிழ் ஓம் குறியீடு", "Tamil Ohm Sign")
        AddRow(189, "அரை", "Half")
        AddRow(190, "முக்கால்", "Three fourth")
        AddRow(188, "கால்", "Quarter")
        AddRow(169, "காப்புரிமை குறியீடு", "Copyright Symbol")
        AddRow(8377, "இந்திய ரூபாய் குறியீடு", "Indian Ruppee Sign")
        'Add for version 4.4-1
        AddRow(&HBE6, "தமிழ் எண் சுழி", "Tamil Digit Zero")
        AddRow(&HBE7, "தமிழ் எண் ஒன்று", "Tamil Digit One")
        AddRow(&HBE8, "தமிழ் எண் இரண்டு", "Tamil Digit Two")
        AddRow(&HBE9, "தமிழ் எண் மூன்று", "Tamil Digit Three")
        AddRow(&HBEA, "தமிழ் எண் நான்கு", "Tamil Digit Four")
        AddRow(&HBEB, "தமிழ் எண் ஐந்து", "Tamil Digit Five")
        AddRow(&HBEC, "தமிழ் எண் ஆறு", "Tamil Digit Six")
        AddRow(&HBED, "தமிழ் எண் ஏழு", "Tamil Digit Seven")
        AddRow(&HBEE, "தமிழ் எண் எட்டு", "Tamil Digit Eight")
        AddRow(&HBEF, "தமிழ் எண் ஒன்பது", "Tamil Digit Nine")
        AddRow(&HBF0, "தமிழ் எண் பத்து", "Tamil Number Ten")
        AddRow(&HBF1, "தமிழ் எண் ஒரு நூறு", "Tamil Number One Hundred")
        AddRow(&HBF2, "தமிழ் எண் ஓர் ஆயிரம்", "Tamil Number One Thousand")
    End Sub

    ''' <summary>
    ''' Builds one three-column row: the glyph, the Tamil name and the English name. The code is
    ''' narrowed with CInt and turned into a one-character string with ChrW, which accepts values up
    ''' to 65535; for example &amp;HBF3, which is 3059, gives one character. The glyph becomes the
    ''' item's Text, which the selection handlers append.
    ''' </summary>
    Private Sub AddRow(ByVal spChar As Long, ByVal tDesc As String, ByVal EDesc As String)
        Dim ItemData(2) As String
        ItemData(0) = ChrW(CInt(spChar))
        ItemData(1) = tDesc
        ItemData(2) = EDesc
        Dim lvItem As New ListViewItem(ItemData)
        lstSpecialChars.Items.Add(lvItem)
    End Sub

    ''' <summary>
    ''' Appends the glyph of the first selected row; with no row selected, nothing happens.
    ''' </summary>
    Private Sub lstSpecialChars_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSpecialChars.DoubleClick
        If lstSpecialChars.SelectedItems.Count <> 0 Then
            txtSelected.Text += lstSpecialChars.SelectedItems.Item(0).Text
        End If
    End Sub

    ''' <summary>
    ''' Enter in the list acts like Select, and Handled stops the key's default processing. Other
    ''' keys pass through to the list's normal keyboard navigation.
    ''' </summary>
    Private Sub lstSpecialChars_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstSpecialChars.KeyPress
        If e.KeyChar = vbCr Then
            If lstSpecialChars.SelectedItems.Count <> 0 Then
                txtSelected.Text += lstSpecialChars.SelectedItems.Item(0).Text
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Append the selecetd character to the Text box CSC00292
        If lstSpecialChars.SelectedItems.Count <> 0 Then
            txtSelected.Text += lstSpecialChars.SelectedItems.Item(0).Text
            lstSpecialChars.Focus()
            ' The status shows the code in decimal followed by the glyph, for example 3059 for
            ' &HBF3. It is set after focus returns to the list, and lstSpecialChars_LostFocus
            ' clears it when focus leaves again.
            tsStatus.Text = AscW(lstSpecialChars.SelectedItems.Item(0).Text) & ": " & lstSpecialChars.SelectedItems.Item(0).Text
        End If
        'End CSC00292
    End Sub

    ''' <summary>
    ''' Keeps Copy enabled only while there is text, because Clipboard.SetText rejects an empty
    ''' string.
    ''' </summary>
    Private Sub txtSelected_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelected.TextChanged
        If txtSelected.TextLength > 0 Then
            btnCopy.Enabled = True
        Else
            btnCopy.Enabled = False
        End If

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        My.Computer.Clipboard.SetText(txtSelected.Text)
    End Sub

    ''' <summary>
    ''' Shared by the three size items. It clears all checks, rebuilds the list font in its current
    ''' face at the size held in the clicked item's Tag, and checks that item. Only the list font
    ''' changes; the text box and status bar keep theirs.
    ''' </summary>
    Private Sub mnuFontSize8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFontSize8.Click, mnuFontSize10.Click, mnuFontSize12.Click
        mnuFontSize8.Checked = False
        mnuFontSize10.Checked = False
        mnuFontSize12.Checked = False

        lstSpecialChars.Font = New System.Drawing.Font(lstSpecialChars.Font.Name, CInt(sender.tag))
        sender.checked = True

    End Sub

    ''' <summary>
    ''' Shared by both encoding items, where a Tag of 0 selects Unicode. Font faces change but sizes
    ''' are kept, the list is refilled and the status is cleared. The check mark set here is what
    ''' FormClosing saves.
    ''' </summary>
    Private Sub mnuUnicode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnicode.Click, mnuTACE.Click
        mnuUnicode.Checked = False
        mnuTACE.Checked = False
        If sender.tag = 0 Then
            lstSpecialChars.Font = New System.Drawing.Font("Latha", lstSpecialChars.Font.Size)
            txtSelected.Font = New System.Drawing.Font("Latha", txtSelected.Font.Size)
            tsStatus.Font = New System.Drawing.Font("Latha", tsStatus.Font.Size)
            Call AddUnicodeItems()
            tsStatus.Text = ""
        Else
            lstSpecialChars.Font = New System.Drawing.Font("TAC-Barathi", lstSpecialChars.Font.Size)
            txtSelected.Font = New System.Drawing.Font("TAC-Barathi", txtSelected.Font.Size)
            Call AddTACEItems()
            tsStatus.Font = New System.Drawing.Font("TAC-Barathi", tsStatus.Font.Size)
            tsStatus.Text = ""
        End If
        sender.checked = True

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the settings are saved on this exit as well.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ' Tag holds the form passed to ShowSpecialCharacterWindow; it is called late-bound and
        ' shown modally.
        Me.Tag.ShowDialog()
    End Sub

    Private Sub mnuHelpContent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContent.Click
        Try
            ' The help file is expected next to the executable. A start failure is reported in a
            ' message box instead of ending the program. Using releases only the Process object,
            ' also after a failure; the help viewer keeps running.
            Using proc1 As New Process
                proc1.StartInfo.FileName = Application.StartupPath & "\CyvoRia.chm"
                proc1.Start()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the status, so it describes a row only while the list has focus.
    ''' </summary>
    Private Sub lstSpecialChars_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSpecialChars.LostFocus
        tsStatus.Text = ""
    End Sub

    Private Sub lstSpecialChars_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSpecialChars.MouseClick
        ' Shows the code of the first selected row in hexadecimal followed by the glyph, for
        ' example BF3 for the Day Sign row of the Unicode table.
        tsStatus.Text = Hex(AscW(lstSpecialChars.SelectedItems.Item(0).Text)) & ": " & lstSpecialChars.SelectedItems.Item(0).Text

    End Sub

    ''' <summary>
    ''' Stores the About form in Tag for mnuAbout_Click, then shows this form modelessly.
    ''' </summary>
    Public Sub ShowSpecialCharacterWindow(ByVal frmAbout As Form)
        Me.Tag = frmAbout
        Me.Show()
    End Sub

End Class
