' Main window of a Tamil typing tool, where the user picks an encoding, a keyboard driver and an
' on-screen keyboard, while two tray context menus mirror the three combo boxes. Choices reach the
' combo boxes directly or from tray items (by Tag or item text), and their SelectedIndexChanged
' handlers tick the matching menu items and call SetKeyboardDriver to swap the hooked driver
' object held in DriverLoaded. Settings live in fields that ReadSettings fills during Load and
' SaveSettings writes from FormClosing, so every close path persists them; the Options dialog
' edits the same fields before ChangeScreenUI and SetDriverOptions apply them. The fade and
' on-screen-keyboard routines are started on background threads but Invoke back onto the UI
' thread, while CheckUpdate runs its download and message boxes on its own thread. The window look
' is one of twelve resource images, recoloured pixel by pixel, with the controls moved to fit each
' one.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Public Class frmStartScreen

#Region "Constant and Variables for Settings"
    ''' <summary>
    ''' Selected encoding as a cbEncoding index (0 none, 1 to 3 the constants below, 4 and up a
    ''' custom encoding), except that cbEncoding_SelectedIndexChanged sets it to 100 while a custom
    ''' encoding is active; SetKeyboardDriver switches on it.
    ''' </summary>
    Private Encoding As Byte = Nothing
    ''' <summary>
    ''' Name of the active custom encoding, taken from the combo item text; SetKeyboardDriver builds
    ''' the .enc path from it, and the tray menus are ticked by matching it against their item text.
    ''' </summary>
    Private SelectedMyEncoding As String = ""
    ''' <summary>
    ''' Selected cbKeyboard index, compared against the Driver constants; it is written by the
    ''' keyboard combo handler and by SaveSettings, and only read by SetKeyboardDriver.
    ''' </summary>
    Private KeyboardDriver As Byte = Nothing
    ''' <summary>
    ''' These three equal the cbEncoding indices of the built-in encodings; index 0 means no
    ''' encoding.
    ''' </summary>
    Private Const Unicode As Byte = 1
    Private Const TACE16 As Byte = 2
    Private Const TAM As Byte = 3
    ''' <summary>
    ''' The driver constants equal cbKeyboard indices, and 0 means no driver; the last two items are
    ''' removed from the combo while a custom encoding is active.
    ''' </summary>
    Private Const DriverPhonetic As Byte = 1
    Private Const DriverTypewriter As Byte = 2
    Private Const DriverTypewriterAfterPulli As Byte = 3
    Private Const DriverTamil99 As Byte = 4
    ''' <summary>
    ''' Declared without a type, so it is Object and every member call on it (InstallHook,
    ''' RemoveHook, the option properties) is late-bound. Nothing means no hook is installed, and
    ''' each path that loads a driver first removes the old hook and clears this field.
    ''' </summary>
    Private DriverLoaded
    ''' <summary>
    ''' Nothing converts to 0 for a Byte, so Manual is 0, which is also UpdateCheckType's starting
    ''' value.
    ''' </summary>
    Private Const Manual As Byte = Nothing
    Private Const Auto As Byte = 1
    ''' <summary>
    ''' Set before each update-check thread starts; CheckUpdate reads it to show (Manual) or
    ''' suppress (Auto) the up-to-date and failure messages.
    ''' </summary>
    Private UpdateCheckType As Byte
    ''' <summary>
    ''' Per-user AppData folder holding MyEncoding.ini, whose section names become the custom
    ''' encodings, and one .enc file per encoding.
    ''' </summary>
    Private folder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\MyEncoding"
#Region "HotKey"
    ''' <summary>
    ''' Hot key settings are only stored here and copied into the loaded driver by SetDriverOptions;
    ''' vKey holds a Keys value, 0 meaning no key, and mnuOptions_Click maps it to and from the
    ''' dialog's key list.
    ''' </summary>
    Private EnableHotKey As Boolean = False
    'Parameter values
    Private SCRL As Boolean = False
    Private NUM As Boolean = False
    Private Ctrl As Boolean = False
    Private Alt As Boolean = False
    Private Shift As Boolean = False
    Private vKey As UInt32 = 0

#End Region
    ''' <summary>
    ''' TamNUM and AutoCorrect are pushed to the driver; the others steer the window: minimise after
    ''' choosing an on-screen keyboard, start with Windows, start minimised, check for updates, and
    ''' the close button's stored choice (MinimizetoTray, OptionExit, OptionDontAsk).
    ''' </summary>
    Private TamNUM As Boolean = False
    Private AutoCorrect As Boolean = True
    Private MinimizeAfterOSK As Boolean = True
    Private StartatStartup As Boolean = False
    Private StartMinimized As Boolean = False
    Private MinimizetoTray As Boolean = True
    Private OptionExit As Boolean = False
    Private OptionDontAsk As Boolean = False
    Private UpdateatStartup As Boolean = True
    ''' <summary>
    ''' ShowOption 0 to 3 pairs with the dialog's never show, always show, close on click and close
    ''' after buttons; Time is the dialog's time list index plus one, so 0 means nothing was ever
    ''' picked.
    ''' </summary>
    Private ShowOption As Byte = 1
    Private Time As Byte = 0
    ''' <summary>
    ''' UIType picks the background image: 0 fixed at UIFixedChar, 1 sequential from
    ''' UISequentialChar, 2 random. Image numbers run 1 to 12, matching SetScreenUI's cases.
    ''' </summary>
    Private UIType As Byte = 1
    Private UIFixedChar As Byte = 1
    Private UISequentialChar As Byte = 1
    ''' <summary>
    ''' ImageBorderColor's default, 124,160,254, is the exact pixel colour SetImageColor looks for.
    ''' Colours are stored as ToArgb integers, so the default white (alpha 255) is saved as -1.
    ''' </summary>
    Private ImageForeColor As Color = Color.FromArgb(&HFF, &HFF, &HFF)
    Private ImageBorderColor As Color = Color.FromArgb(&H7C, &HA0, &HFE)
    Private TextColor As Color = Color.Black
#End Region

#Region "Read/Save Settings"
    ''' <summary>
    ''' Loads per-user settings from HKCU\Software\CyvoRia. On first run the key is created and
    ''' seeded with the field defaults, so the GetValue defaults below only matter for values
    ''' missing from an existing key.
    ''' </summary>
    Private Sub ReadSettings()
        Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia", True)
        If regkey Is Nothing Then
            regkey = Registry.CurrentUser.CreateSubKey("Software\CyvoRia")
            ' RegistryKey.SetValue stores an Int32 as a DWORD and most other types as their
            ' ToString text, so Byte, UInt32 and Boolean fields land as strings such as "1" or
            ' "True", while the ToArgb colours land as DWORDs.
            regkey.SetValue("Encoding", Encoding)
            regkey.SetValue("Keyboard", KeyboardDriver)
            regkey.SetValue("OSK", OnScreenKeyboard)
            regkey.SetValue("EnableHotKey", EnableHotKey)
            regkey.SetValue("SCRL", SCRL)
            regkey.SetValue("NUM", NUM)
            regkey.SetValue("Ctrl", Ctrl)
            regkey.SetValue("Alt", Alt)
            regkey.SetValue("Shift", Shift)
            regkey.SetValue("vKey", vKey)
            regkey.SetValue("TamNUM", TamNUM)
            regkey.SetValue("AutoCorrect", AutoCorrect)
            regkey.SetValue("MinimizeAfterOSK", MinimizeAfterOSK)
            regkey.SetValue("StartatStartup", StartatStartup)
            regkey.SetValue("StartMinimized", StartMinimized)
            regkey.SetValue("UpdateatStartup", UpdateatStartup)
            regkey.SetValue("MinimizetoTray", MinimizetoTray)
            regkey.SetValue("OptionExit", OptionExit)
            regkey.SetValue("OptionDontAsk", OptionDontAsk)
            regkey.SetValue("ShowOption", ShowOption)
            regkey.SetValue("Time", Time)
            regkey.SetValue("UIType", UIType)
            regkey.SetValue("UIFixedChar", UIFixedChar)
            regkey.SetValue("UISequentialChar", UISequentialChar)
            regkey.SetValue("ImageForeColor", ImageForeColor.ToArgb)
            regkey.SetValue("ImageBorderColor", ImageBorderColor.ToArgb)
            regkey.SetValue("TextColor", TextColor.ToArgb)
        End If
        ' Each read relies on late-bound conversion of the returned Object to the field's type; a
        ' stored value that can't convert, such as non-numeric text for a Byte, raises
        ' InvalidCastException here.
        Encoding = regkey.GetValue("Encoding", 0)
        KeyboardDriver = regkey.GetValue("Keyboard", 0)
        OnScreenKeyboard = regkey.GetValue("OSK", 0)
        EnableHotKey = regkey.GetValue("EnableHotKey", False)
        SCRL = regkey.GetValue("SCRL", False)
        NUM = regkey.GetValue("NUM", False)
        Ctrl = regkey.GetValue("Ctrl", False)
        Alt = regkey.GetValue("Alt", False)
        Shift = regkey.GetValue("Shift", False)
        vKey = regkey.GetValue("vKey", 0)
        TamNUM = regkey.GetValue("TamNUM", False)
        AutoCorrect = regkey.GetValue("AutoCorrect", True)
        MinimizeAfterOSK = regkey.GetValue("MinimizeAfterOSK", True)
        StartatStartup = regkey.GetValue("StartatStartup", False)
        StartMinimized = regkey.GetValue("StartMinimized", False)
        UpdateatStartup = regkey.GetValue("UpdateatStartup", True)
        MinimizetoTray = regkey.GetValue("MinimizetoTray", True)
        OptionExit = regkey.GetValue("OptionExit", False)
        OptionDontAsk = regkey.GetValue("OptionDontAsk", False)
        ShowOption = regkey.GetValue("ShowOption", 1)
        Time = regkey.GetValue("Time", 0)
        UIType = regkey.GetValue("UIType", 1)
        UIFixedChar = regkey.GetValue("UIFixedChar", 1)
        UISequentialChar = regkey.GetValue("UISequentialChar", 1)
        ' The field's declared value doubles as the default when a colour value is missing from
        ' the key.
        ImageForeColor = Color.FromArgb(regkey.GetValue("ImageForeColor", ImageForeColor.ToArgb))
        ImageBorderColor = Color.FromArgb(regkey.GetValue("ImageBorderColor", ImageBorderColor.ToArgb))
        TextColor = Color.FromArgb(regkey.GetValue("TextColor", TextColor.ToArgb))
        ' Sequential mode wraps here: SaveSettings adds one on every close, so after image 12 the
        ' stored 13 is read back as 1.
        If UIType = 1 And UISequentialChar > 12 Then
            UISequentialChar = 1
        End If
        If (regkey IsNot Nothing) Then
            regkey.Close()
            regkey = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Writes every setting to the same key ReadSettings uses, first pulling the three combo
    ''' selections into their fields, then updates the per-user Run entry. It runs from FormClosing.
    ''' </summary>
    Private Sub SaveSettings()
        Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia", True)
        If (regkey Is Nothing) Then
            regkey = Registry.CurrentUser.CreateSubKey("Software\CyvoRia")
        End If
        ' Encoding gets the combo index here, so a custom encoding is stored as its position (4 or
        ' more) rather than the runtime 100; OnScreenKeyboard likewise becomes the combo index,
        ' which Load relies on when it restores the selection.
        Encoding = cbEncoding.SelectedIndex
        KeyboardDriver = cbKeyboard.SelectedIndex
        OnScreenKeyboard = cbOnscreenKeyboard.SelectedIndex
        regkey.SetValue("Encoding", Encoding)
        regkey.SetValue("Keyboard", KeyboardDriver)
        regkey.SetValue("OSK", OnScreenKeyboard)
        regkey.SetValue("EnableHotKey", EnableHotKey)
        regkey.SetValue("SCRL", SCRL)
        regkey.SetValue("NUM", NUM)
        regkey.SetValue("Ctrl", Ctrl)
        regkey.SetValue("Alt", Alt)
        regkey.SetValue("Shift", Shift)
        regkey.SetValue("vKey", vKey)
        regkey.SetValue("TamNUM", TamNUM)
        regkey.SetValue("AutoCorrect", AutoCorrect)
        regkey.SetValue("MinimizeAfterOSK", MinimizeAfterOSK)
        regkey.SetValue("StartatStartup", StartatStartup)
        regkey.SetValue("StartMinimized", StartMinimized)
        regkey.SetValue("UpdateatStartup", UpdateatStartup)
        regkey.SetValue("MinimizetoTray", MinimizetoTray)
        regkey.SetValue("OptionExit", OptionExit)
        regkey.SetValue("OptionDontAsk", OptionDontAsk)
        regkey.SetValue("ShowOption", ShowOption)
        regkey.SetValue("Time", Time)
        regkey.SetValue("UIType", UIType)
        regkey.SetValue("UIFixedChar", UIFixedChar)
        ' Advancing at close makes the next start show the next image in sequential mode;
        ' ReadSettings turns 13 back into 1.
        If UIType = 1 Then
            UISequentialChar = UISequentialChar + 1
        End If
        regkey.SetValue("UISequentialChar", UISequentialChar)
        regkey.SetValue("ImageForeColor", ImageForeColor.ToArgb)
        regkey.SetValue("ImageBorderColor", ImageBorderColor.ToArgb)
        regkey.SetValue("TextColor", TextColor.ToArgb)
        ' The settings key is closed before regkey is reused for the Run key.
        regkey.Close()
        ' Start with Windows is the "CyvoRia" value under the per-user Run key, holding this
        ' executable's path. It is removed only if present, so DeleteValue is never asked to
        ' delete a missing value.
        If StartatStartup Then
            regkey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            If (regkey Is Nothing) Then
                regkey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            End If
            regkey.SetValue("CyvoRia", Application.ExecutablePath)
        Else
            regkey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            If (regkey Is Nothing) Then
                regkey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            End If
            If Not regkey.GetValue("CyvoRia") Is Nothing Then
                regkey.DeleteValue("CyvoRia")
            End If
        End If
        If (regkey IsNot Nothing) Then
            regkey.Close()
            regkey = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Every close path, including the tray Exit item and the fade-out close, passes through here,
    ''' so all of them save.
    ''' </summary>
    Private Sub frmStartScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub
#End Region

#Region "Check for Update"
    ''' <summary>
    ''' Runs on a background thread: downloads a version string and compares it as plain text with
    ''' this assembly's version, so any textual difference, not only a higher number, offers the
    ''' update. Automatic checks stay silent unless a different version is reported; manual ones
    ''' also report the up-to-date result and failures, and any exception from the download lands in
    ''' the Catch.
    ''' </summary>
    Private Sub CheckUpdate()
        Dim WClient As New System.Net.WebClient
        Try
            Dim Ver As String = WClient.DownloadString("http://www.typing-tool.example/files/version.txt")
            If My.Application.Info.Version.ToString <> Ver Then
                If MsgBox("New Version " & Ver & " available. Do you wish to update?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    If (frmUpdate.ShowDialog = DialogResult.OK) Then

                    End If
                End If
            Else
                ' Only a manual check reports that the installed version matches.
                If UpdateCheckType = Manual Then
                    MsgBox("You have the latest available version " & Ver & " installed.", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception
            If UpdateCheckType = Manual Then
                MsgBox("Unable to check for updates. Please try after sometime.", MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
#End Region

#Region "Set UI and Color"
    ''' <summary>
    ''' Applies one of the twelve background images and moves the menu, icon, title, close and tray
    ''' buttons, labels and combo boxes to coordinates fitted to it. A value outside 1 to 12 leaves
    ''' background and layout as they were, but SetImageColor still runs on the current background.
    ''' </summary>
    Private Sub SetScreenUI(ByVal img As Byte)
        Select Case img
            ' Coordinates are fixed per image, so designer positions of these controls are
            ' overridden whenever this runs.
            Case 1
                Me.BackgroundImage = My.Resources._1
                mnuMain.Location = New Point(285, 35)
                picIcon.Location = New Point(658, 12)
                LabelTitle.Location = New Point(655, 40)
                ButtonClose.Location = New Point(697, 12)
                lblEncoding.Location = New Point(117, 289)
                cbEncoding.Location = New Point(175, 285)
                lblKeyboard.Location = New Point(313, 289)
                cbKeyboard.Location = New Point(373, 285)
                lblOnscreenKeyboard.Location = New Point(149, 416)
                cbOnscreenKeyboard.Location = New Point(256, 413)
                ButtonMinimizetoTray.Location = New Point(700, 470)
            Case 2
                Me.BackgroundImage = My.Resources._2
                mnuMain.Location = New Point(242, 32)
                picIcon.Location = New Point(584, 15)
                LabelTitle.Location = New Point(581, 43)
                ButtonClose.Location = New Point(617, 15)
                lblEncoding.Location = New Point(114, 269)
                cbEncoding.Location = New Point(172, 265)
                lblKeyboard.Location = New Point(310, 269)
                cbKeyboard.Location = New Point(370, 265)
                lblOnscreenKeyboard.Location = New Point(113, 383)
                cbOnscreenKeyboard.Location = New Point(220, 380)
                ButtonMinimizetoTray.Location = New Point(617, 369)
            Case 3
                Me.BackgroundImage = My.Resources._3
                mnuMain.Location = New Point(341, 18)
                picIcon.Location = New Point(261, 63)
                LabelTitle.Location = New Point(236, 90)
                ButtonClose.Location = New Point(572, 72)
                lblEncoding.Location = New Point(218, 302)
                cbEncoding.Location = New Point(235, 325)
                lblKeyboard.Location = New Point(483, 302)
                cbKeyboard.Location = New Point(400, 325)
                lblOnscreenKeyboard.Location = New Point(263, 451)
                cbOnscreenKeyboard.Location = New Point(370, 448)
                ButtonMinimizetoTray.Location = New Point(629, 463)
            Case 4
                Me.BackgroundImage = My.Resources._4
                mnuMain.Location = New Point(198, 70)
                picIcon.Location = New Point(340, 247)
                LabelTitle.Location = New Point(325, 274)
                ButtonClose.Location = New Point(561, 256)
                lblEncoding.Location = New Point(211, 115)
                cbEncoding.Location = New Point(292, 111)
                lblKeyboard.Location = New Point(427, 115)
                cbKeyboard.Location = New Point(536, 111)
                lblOnscreenKeyboard.Location = New Point(429, 76)
                cbOnscreenKeyboard.Location = New Point(536, 72)
                ButtonMinimizetoTray.Location = New Point(472, 427)
            Case 5
                Me.BackgroundImage = My.Resources._5
                mnuMain.Location = New Point(196, 42)
                picIcon.Location = New Point(135, 79)
                LabelTitle.Location = New Point(120, 106)
                ButtonClose.Location = New Point(375, 79)
                lblEncoding.Location = New Point(167, 379)
                cbEncoding.Location = New Point(225, 375)
                lblKeyboard.Location = New Point(365, 379)
                cbKeyboard.Location = New Point(423, 375)
                lblOnscreenKeyboard.Location = New Point(118, 294)
                cbOnscreenKeyboard.Location = New Point(225, 290)
                ButtonMinimizetoTray.Location = New Point(704, 407)
            Case 6
                Me.BackgroundImage = My.Resources._6
                mnuMain.Location = New Point(90, 96)
                picIcon.Location = New Point(589, 96)
                LabelTitle.Location = New Point(574, 123)
                ButtonClose.Location = New Point(749, 96)
                lblEncoding.Location = New Point(167, 379)
                cbEncoding.Location = New Point(225, 375)
                lblKeyboard.Location = New Point(365, 379)
                cbKeyboard.Location = New Point(423, 375)
                lblOnscreenKeyboard.Location = New Point(43, 294)
                cbOnscreenKeyboard.Location = New Point(150, 290)
                ButtonMinimizetoTray.Location = New Point(704, 398)
            Case 7
                Me.BackgroundImage = My.Resources._7
                mnuMain.Location = New Point(363, 49)
                picIcon.Location = New Point(552, 49)
                LabelTitle.Location = New Point(537, 76)
                ButtonClose.Location = New Point(623, 48)
                lblEncoding.Location = New Point(182, 263)
                cbEncoding.Location = New Point(240, 259)
                lblKeyboard.Location = New Point(182, 395)
                cbKeyboard.Location = New Point(240, 391)
                lblOnscreenKeyboard.Location = New Point(212, 103)
                cbOnscreenKeyboard.Location = New Point(319, 99)
                ButtonMinimizetoTray.Location = New Point(524, 435)
            Case 8
                Me.BackgroundImage = My.Resources._8
                mnuMain.Location = New Point(335, 18)
                picIcon.Location = New Point(563, 38)
                LabelTitle.Location = New Point(548, 65)
                ButtonClose.Location = New Point(595, 17)
                lblEncoding.Location = New Point(215, 200)
                cbEncoding.Location = New Point(273, 196)
                lblKeyboard.Location = New Point(215, 312)
                cbKeyboard.Location = New Point(273, 308)
                lblOnscreenKeyboard.Location = New Point(247, 60)
                cbOnscreenKeyboard.Location = New Point(352, 56)
                ButtonMinimizetoTray.Location = New Point(512, 344)
            Case 9
                Me.BackgroundImage = My.Resources._9
                mnuMain.Location = New Point(214, 38)
                picIcon.Location = New Point(400, 162)
                LabelTitle.Location = New Point(385, 189)
                ButtonClose.Location = New Point(565, 38)
                lblEncoding.Location = New Point(192, 433)
                cbEncoding.Location = New Point(250, 429)
                lblKeyboard.Location = New Point(435, 433)
                cbKeyboard.Location = New Point(493, 429)
                lblOnscreenKeyboard.Location = New Point(230, 275)
                cbOnscreenKeyboard.Location = New Point(335, 271)
                ButtonMinimizetoTray.Location = New Point(590, 302)
            Case 10
                Me.BackgroundImage = My.Resources._10
                mnuMain.Location = New Point(324, 27)
                picIcon.Location = New Point(247, 56)
                LabelTitle.Location = New Point(232, 83)
                ButtonClose.Location = New Point(544, 65)
                lblEncoding.Location = New Point(233, 162)
                cbEncoding.Location = New Point(199, 182)
                lblKeyboard.Location = New Point(233, 270)
                cbKeyboard.Location = New Point(199, 290)
                lblOnscreenKeyboard.Location = New Point(251, 434)
                cbOnscreenKeyboard.Location = New Point(241, 454)
                ButtonMinimizetoTray.Location = New Point(527, 392)
            Case 11
                Me.BackgroundImage = My.Resources._11
                mnuMain.Location = New Point(324, 27)
                picIcon.Location = New Point(247, 56)
                LabelTitle.Location = New Point(232, 83)
                ButtonClose.Location = New Point(544, 65)
                lblEncoding.Location = New Point(233, 162)
                cbEncoding.Location = New Point(199, 182)
                lblKeyboard.Location = New Point(233, 270)
                cbKeyboard.Location = New Point(199, 290)
                lblOnscreenKeyboard.Location = New Point(391, 366)
                cbOnscreenKeyboard.Location = New Point(381, 386)
                ButtonMinimizetoTray.Location = New Point(527, 392)
            Case 12
                Me.BackgroundImage = My.Resources._12
                mnuMain.Location = New Point(89, 127)
                picIcon.Location = New Point(31, 197)
                LabelTitle.Location = New Point(16, 224)
                ButtonClose.Location = New Point(739, 122)
                lblEncoding.Location = New Point(530, 143)
                cbEncoding.Location = New Point(588, 139)
                lblKeyboard.Location = New Point(392, 212)
                cbKeyboard.Location = New Point(397, 231)
                lblOnscreenKeyboard.Location = New Point(184, 330)
                cbOnscreenKeyboard.Location = New Point(161, 347)
                ButtonMinimizetoTray.Location = New Point(695, 321)
            Case Else
        End Select
        ' Recolouring always follows and replaces the BackgroundImage set above with a recoloured
        ' copy of the same resource.
        SetImageColor(img)
    End Sub
    ''' <summary>
    ''' Picks the image number from UIType; a UIType other than 0, 1 or 2 leaves the window
    ''' unchanged. Runs at load and after the Options dialog closes with OK.
    ''' </summary>
    Private Sub ChangeScreenUI()
        Select Case UIType
            Case 0
                SetScreenUI(UIFixedChar)
            Case 1
                SetScreenUI(UISequentialChar)
            Case 2
                ' Randomize seeds Rnd from the timer; Rnd is below 1, so Int(12 * Rnd()) is 0 to
                ' 11 and the image 1 to 12, e.g. Rnd 0.99 gives Int(11.88) + 1 = 12.
                Randomize()
                Dim i As Integer = CInt(Int(12 * Rnd()) + 1)
                SetScreenUI(i)
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Recolours a copy of the chosen image into the user's colours, makes it the background and
    ''' sets the label and menu text colours. The loop calls GetPixel and SetPixel per pixel, so its
    ''' cost grows with width times height.
    ''' </summary>
    Private Sub SetImageColor(ByVal UIImage As Byte)
        Dim r, g, b As Byte
        ' When the fore colour matches the form's back colour, the back colour moves to a blend
        ' and becomes the TransparencyKey, so fore-coloured pixels no longer match the key. White
        ' on white: r = (255 + 25.5) / 2 = 140.25 → 140, g = (255 + 76.5) / 2 = 165.75 → 166, b =
        ' (255 + 51) / 2 = 153.
        If ImageForeColor = Me.BackColor Then
            r = (ImageForeColor.R + Me.BackColor.R * 0.1) / 2
            g = (ImageForeColor.G + Me.BackColor.G * 0.3) / 2
            b = (ImageForeColor.B + Me.BackColor.B * 0.2) / 2
            Me.BackColor = Color.FromArgb(r, g, b)
            Me.TransparencyKey = Me.BackColor
        End If
        Dim bmp As Bitmap
        ' New Bitmap draws a separate copy, so SetPixel below never changes the resource image
        ' itself.
        Select Case UIImage
            Case 1
                bmp = New Bitmap(My.Resources._1)
            Case 2
                bmp = New Bitmap(My.Resources._2)
            Case 3
                bmp = New Bitmap(My.Resources._3)
            Case 4
                bmp = New Bitmap(My.Resources._4)
            Case 5
                bmp = New Bitmap(My.Resources._5)
            Case 6
                bmp = New Bitmap(My.Resources._6)
            Case 7
                bmp = New Bitmap(My.Resources._7)
            Case 8
                bmp = New Bitmap(My.Resources._8)
            Case 9
                bmp = New Bitmap(My.Resources._9)
            Case 10
                bmp = New Bitmap(My.Resources._10)
            Case 11
                bmp = New Bitmap(My.Resources._11)
            Case 12
                bmp = New Bitmap(My.Resources._12)
            Case Else
                ' Out-of-range numbers recolour the current background image instead.
                bmp = New Bitmap(Me.BackgroundImage)
        End Select
        For i As Integer = 0 To bmp.Width - 1
            For j As Integer = 0 To bmp.Height - 1
                r = bmp.GetPixel(i, j).R
                g = bmp.GetPixel(i, j).G
                b = bmp.GetPixel(i, j).B
                ' Pure black pixels stay; only the exact 124,160,254 value takes the border
                ' colour, so shades near it become the fore colour like every other non-black
                ' pixel.
                If Not (r = 0 And g = 0 And b = 0) Then
                    If (r = 124 And g = 160 And b = 254) Then
                        bmp.SetPixel(i, j, ImageBorderColor)
                    Else
                        bmp.SetPixel(i, j, ImageForeColor)
                    End If
                End If
            Next
        Next
        Me.BackgroundImage = bmp
        lblEncoding.ForeColor = TextColor
        lblKeyboard.ForeColor = TextColor
        lblOnscreenKeyboard.ForeColor = TextColor
        LabelTitle.ForeColor = TextColor
        mnuFile.ForeColor = TextColor
        mnuTools.ForeColor = TextColor
        mnuHelp.ForeColor = TextColor
    End Sub
#End Region

#Region "Fade"
    Private Delegate Sub FadeStartScreenInvoker()
    ''' <summary>
    ''' Fades the form in from 0 to 1 opacity in 0.05 steps with a 10 ms pause, about 21 steps.
    ''' Called from background threads, it re-enters itself through Invoke so the whole loop,
    ''' Refresh included, runs on the UI thread, which stays busy until the fade ends.
    ''' </summary>
    Public Sub FadeStartScreen()
        If Me.InvokeRequired Then
            Me.Invoke(New FadeStartScreenInvoker(AddressOf FadeStartScreen))
        Else
            Me.Opacity = 0
            For i As Single = 0 To 1 Step 0.05
                Me.Opacity = i
                Me.Refresh()
                System.Threading.Thread.Sleep(10)
            Next
            ' Adding 0.05 as a Single may not land exactly on 1, so full opacity is set
            ' explicitly.
            Me.Opacity = 1
        End If
    End Sub
    Private Delegate Sub FadeOutStartScreenInvoker()
    ''' <summary>
    ''' Same fade in reverse, ending with Hide, so the form stays loaded behind its tray icon.
    ''' </summary>
    Public Sub FadeOutStartScreen()
        If Me.InvokeRequired Then
            Me.Invoke(New FadeOutStartScreenInvoker(AddressOf FadeOutStartScreen))
        Else
            Me.Opacity = 1
            For i As Single = 1 To 0 Step -0.05
                Me.Opacity = i
                Me.Refresh()
                System.Threading.Thread.Sleep(10)
            Next
            Me.Hide()
        End If
    End Sub
    Private Delegate Sub FadeOutCloseInvoker()
    ''' <summary>
    ''' Reverse fade ending with Close, which raises FormClosing and so saves the settings.
    ''' </summary>
    Public Sub FadeOutClose()
        If Me.InvokeRequired Then
            Me.Invoke(New FadeOutCloseInvoker(AddressOf FadeOutClose))
        Else
            Me.Opacity = 1
            For i As Single = 1 To 0 Step -0.05
                Me.Opacity = i
                Me.Refresh()
                System.Threading.Thread.Sleep(10)
            Next
            Me.Close()
        End If
    End Sub
#End Region

#Region "Form Load"
    ''' <summary>
    ''' Custom-encoding items in the tray menus carry only the encoding name; the handler finds that
    ''' text in cbEncoding and selects it, which runs cbEncoding_SelectedIndexChanged. IndexOf
    ''' returns the first match, so two equal names both select the first.
    ''' </summary>
    Private Sub cmLeftMyEncoding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ToolStripMenuItem Then
            Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            cbEncoding.SelectedIndex = cbEncoding.Items.IndexOf(menu.Text)
        End If
    End Sub
    ''' <summary>
    ''' Same text lookup for the other tray menu's copy of the custom-encoding list.
    ''' </summary>
    Private Sub cmMenuMyEncoding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ToolStripMenuItem Then
            Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            cbEncoding.SelectedIndex = cbEncoding.Items.IndexOf(menu.Text)
        End If
    End Sub
    ''' <summary>
    ''' Order matters: custom encodings must be in cbEncoding before the saved index is restored,
    ''' ReadSettings must run before ChangeScreenUI and the combo assignments, and encoding is
    ''' restored before keyboard.
    ''' </summary>
    Private Sub frmStartScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' User painting with double buffering keeps the background image from flickering while the
        ' opacity fades repaint it.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Dim MyEncoding As INIFile = New INIFile(folder + "\MyEncoding.ini")
        ' Each INI section name is one custom encoding, appended after the entries already in
        ' cbEncoding so it gets an index the encoding handler treats as custom, and mirrored into
        ' both tray menus whose click handlers match it back by text.
        Dim list As List(Of String) = MyEncoding.GetSections()
        cmLeftMyEncoding.Enabled = True
        For i As Integer = 0 To list.Count - 1
            cbEncoding.Items.Add(list(i))
            cmLeftMyEncoding.DropDownItems.Add(list(i), Nothing, New System.EventHandler(AddressOf cmLeftMyEncoding_Click))
            CMenuEncoding.DropDownItems.Add(list(i), Nothing, New System.EventHandler(AddressOf cmMenuMyEncoding_Click))
        Next
        Me.Icon = My.Resources.LanrorixIcon
        picIcon.Image = My.Resources.LanrorixIcon.ToBitmap
        NotifyIconCyvoRia.Icon = My.Resources.LanrorixIcon
        ReadSettings()
        ChangeScreenUI()
        ' A minimised start shows only the tray icon and keeps the form off the taskbar;
        ' CMenuShowWindow_Click undoes both.
        If StartMinimized Then
            NotifyIconCyvoRia.Visible = True
            NotifyIconCyvoRia.ShowBalloonTip(10)
            Me.Visible = False
            Me.ShowInTaskbar = False
        End If
        ' Setting SelectedIndex fires the combo handlers. With encoding restored first, the
        ' keyboard handler's SetKeyboardDriver call finds it; were Encoding still 0, it would show
        ' the select-encoding message and reset the keyboard to 0.
        cbEncoding.SelectedIndex = Encoding
        cbKeyboard.SelectedIndex = KeyboardDriver
        ' The saved value is the combo index; no on-screen keyboard is open yet, so the handler
        ' starts from 0 and opens the saved one.
        Dim SavedOSK As Byte = OnScreenKeyboard
        OnScreenKeyboard = False
        cbOnscreenKeyboard.SelectedIndex = SavedOSK
        CMenuAutoCorrect.Checked = AutoCorrect
        CMenuTamilNumbers.Checked = TamNUM
        CMenuEnableHotKey.Checked = EnableHotKey
        CMenuStartatStartup.Checked = StartatStartup


        ToolTip.SetToolTip(ButtonMinimizetoTray, "Minimize CyvoRia Start Screen to System Tray")
        ToolTip.SetToolTip(ButtonClose, "Closes CyvoRia")
        ToolTip.SetToolTip(cbEncoding, "Select Encoding you wish to use here (Unicode / TACE16 / TAM)")
        ToolTip.SetToolTip(cbKeyboard, "Select Keyboard driver you wish to use here (Phonetic / Typewriter / Typewriter After Pulli / Tamil99)")
        ToolTip.SetToolTip(cbOnscreenKeyboard, "Select Onscreen Keyboard you wish to use here (eeZee Tamil / Phonetic / Typewriter / Tamil99)." & vbCrLf & "Selecting Onscreen Keyboard will select necessary Keyboard driver automatically")
        mnuMaatri.ToolTipText = "Launches Maatri - an application for conversion beween different encodings"
        mnuExit.ToolTipText = "Closes CyvoRia"
        mnuOptions.ToolTipText = "Opens Options window"
        mnuNumberinWords.ToolTipText = "Opens Numbers in Words conversion window"
        mnuGetFonts.ToolTipText = "Opens link to download free tamil fonts"
        mnuHelpHelp.ToolTipText = "Opens help window"
        mnuAbout.ToolTipText = "Opens About window"
        ' The automatic check runs on a named background thread so the download doesn't hold up
        ' the window, and Auto keeps an up-to-date result and failures silent.
        If UpdateatStartup Then
            UpdateCheckType = Auto
            Dim ThreadCheckUpdate As New Threading.Thread(AddressOf CheckUpdate) With {.Name = "CheckUpdate", .IsBackground = True}
            ThreadCheckUpdate.Start()
        End If

        ' Starting the fade on another thread defers it: FadeStartScreen invokes back onto the UI
        ' thread, so the fade-in runs when the UI thread next handles messages, after Load
        ' returns.
        Dim thread As New Threading.Thread(AddressOf FadeStartScreen) With {.IsBackground = True}
        thread.Start()

    End Sub
#End Region

#Region "Start Screen - Drag Screen"
    Private Sub frmStartScreen_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' A left press releases mouse capture and then passes the press to SendMessage on this
        ' window's handle; other buttons are ignored.
        If (e.Button = MouseButtons.Left) Then
            ReleaseCapture()
            ' Send Message.
            SendMessage(Handle, _
                161, CType(2, IntPtr), _
                IntPtr.Zero)
        End If
    End Sub
#End Region

#Region "Start Screen - Close, Minimize Buttons"
    ''' <summary>
    ''' Also handles the Exit menu item. The close-option dialog is preloaded with the stored
    ''' choices, and when don't-ask is set the stored choice is acted on directly. Exit fades out
    ''' and closes, minimise sends the form to the tray, and if neither is set nothing happens;
    ''' cancelling the dialog keeps the previous choices.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click, mnuExit.Click
        dlgCloseOption.rbMinimize.Checked = MinimizetoTray
        dlgCloseOption.rbExit.Checked = OptionExit
        dlgCloseOption.cbDontask.Checked = OptionDontAsk
        If Not OptionDontAsk Then
            If dlgCloseOption.ShowDialog = DialogResult.OK Then
                MinimizetoTray = dlgCloseOption.rbMinimize.Checked
                OptionExit = dlgCloseOption.rbExit.Checked
                OptionDontAsk = dlgCloseOption.cbDontask.Checked
                If OptionExit Then
                    CloseFormThread()
                ElseIf MinimizetoTray Then
                    ' PerformClick reuses the tray button's fade-out and tray-icon steps.
                    ButtonMinimizetoTray.PerformClick()
                Else
                End If
            End If
        Else
            If OptionExit Then
                CloseFormThread()
            ElseIf MinimizetoTray Then
                ButtonMinimizetoTray.PerformClick()
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs FadeOutClose on a background thread, which invokes back onto the UI thread to fade and
    ''' close.
    ''' </summary>
    Private Sub CloseFormThread()
        Dim ThreadFade As New Threading.Thread(AddressOf FadeOutClose) With {.IsBackground = True}
        ThreadFade.Start()
    End Sub
    ''' <summary>
    ''' Hover swaps in the hover image, and MouseLeave restores the normal one.
    ''' </summary>
    Private Sub ButtonClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ButtonClose.BackgroundImage = My.Resources.CloseButton_Hover
    End Sub
    Private Sub ButtonClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        ButtonClose.BackgroundImage = My.Resources.CloseButton
    End Sub
    Private Sub ButtonMinimizetoTray_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinimizetoTray.MouseEnter
        ButtonMinimizetoTray.BackgroundImage = My.Resources.Minimizetotray_Hover
    End Sub
    Private Sub ButtonMinimizetoTray_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinimizetoTray.MouseLeave
        ButtonMinimizetoTray.BackgroundImage = My.Resources.Minimizetotray
    End Sub
    ''' <summary>
    ''' The fade-out and Hide are deferred to the UI thread while the tray icon and balloon appear
    ''' at once; the form stays loaded so CMenuShowWindow_Click can bring it back. The close button
    ''' and the on-screen keyboard choice also reach this through PerformClick.
    ''' </summary>
    Private Sub ButtonMinimizetoTray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinimizetoTray.Click
        Dim ThreadFadeOut As New Threading.Thread(AddressOf FadeOutStartScreen) With {.IsBackground = True}
        ThreadFadeOut.Start()
        NotifyIconCyvoRia.Visible = True
        NotifyIconCyvoRia.ShowBalloonTip(50)
    End Sub
    ''' <summary>
    ''' Handles both tray menus' show item: hides the tray icon, shows the form and fades it in, and
    ''' restores the taskbar button a minimised start turned off.
    ''' </summary>
    Private Sub CMenuShowWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuShowWindow.Click, cmLeftShowWindow.Click
        NotifyIconCyvoRia.Visible = False
        MyBase.Show()
        Dim ThreadFade As New Threading.Thread(AddressOf FadeStartScreen) With {.IsBackground = True}
        ThreadFade.Start()
        If Not Me.ShowInTaskbar Then Me.ShowInTaskbar = True
    End Sub
    ''' <summary>
    ''' Closes without the fade; FormClosing still saves the settings.
    ''' </summary>
    Private Sub CMenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuExit.Click
        NotifyIconCyvoRia.Visible = False
        Me.Close()
    End Sub
#End Region

#Region "Start Screen - Change Settings "
    Private Delegate Sub ShowOSKDelegate()
    ''' <summary>
    ''' Opens frmeeZeeTamil on the UI thread; the on-screen keyboard handler calls this from a
    ''' background thread, so the Show is marshalled through Invoke and happens once the UI thread
    ''' handles messages again.
    ''' </summary>
    Public Sub ShowOSK()
        If Me.InvokeRequired Then
            Me.Invoke(New ShowOSKDelegate(AddressOf ShowOSK))
        Else
            frmeeZeeTamil.Show()
        End If
    End Sub
    ''' <summary>
    ''' Keeps OnScreenKeyboard and the open keyboard forms in step with the combo. OnScreenKeyboard
    ''' is False (0) with none open, KeyboardType.eeZeeTamil for frmeeZeeTamil, or 1, 2, 3 for
    ''' frmKeyboard with the layout of combo items 2, 3, 4. Each branch checks which form is open,
    ''' so switching between layouts of frmKeyboard only calls SetKeyboard instead of reopening it.
    ''' </summary>
    Private Sub cbOnscreenKeyboard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOnscreenKeyboard.SelectedIndexChanged
        ' All five ticks are cleared and the chosen one set again, so at most one item stays
        ' ticked.
        CMenuOSKNone.Checked = False
        CMenuOSKeeZeeTamil.Checked = False
        CMenuOSKPhonetic.Checked = False
        CMenuOSKTypewriter.Checked = False
        CMenuOSKTamil99.Checked = False
        Select Case cbOnscreenKeyboard.SelectedIndex
            Case 0
                ' Closes something only when a keyboard is open, choosing the form by the stored
                ' value.
                If Not OnScreenKeyboard = False Then
                    If (OnScreenKeyboard = KeyboardType.eeZeeTamil) Then
                        frmeeZeeTamil.Close()
                    Else
                        frmKeyboard.Close()
                    End If
                    OnScreenKeyboard = False
                End If
                CMenuOSKNone.Checked = True

            Case 1
                ' For this item the start screen goes to the tray before the keyboard form is set
                ' up; cases 2 to 4 do it afterwards.
                If MinimizeAfterOSK Then
                    ButtonMinimizetoTray.PerformClick()
                End If
                ' frmeeZeeTamil runs without a keyboard driver: any hook is removed and the
                ' keyboard combo reset to 0, whose handler then finds nothing left to unload.
                If Not IsNothing(DriverLoaded) Then
                    DriverLoaded.RemoveHook()
                    DriverLoaded = Nothing
                    cbKeyboard.SelectedIndex = 0
                End If
                ' The form opens through a background thread that invokes ShowOSK, so it appears
                ' once the UI thread next handles messages rather than inside this handler.
                If OnScreenKeyboard = False Then
                    Dim ThreadShowOSK As New Threading.Thread(AddressOf ShowOSK) With {.IsBackground = True}
                    ThreadShowOSK.Start()
                    OnScreenKeyboard = KeyboardType.eeZeeTamil
                ElseIf OnScreenKeyboard = 2 Or OnScreenKeyboard = 3 Or OnScreenKeyboard = 1 Then
                    OnScreenKeyboard = KeyboardType.eeZeeTamil
                    frmKeyboard.Close()
                    Dim ThreadShowOSK As New Threading.Thread(AddressOf ShowOSK) With {.IsBackground = True}
                    ThreadShowOSK.Start()
                End If
                CMenuOSKeeZeeTamil.Checked = True
            Case 2
                ' Combo item 2 stores layout 1 and shows frmKeyboard, closing frmeeZeeTamil first
                ' if it was open; cases 3 and 4 do the same with layouts 2 and 3.
                If OnScreenKeyboard = False Then
                    OnScreenKeyboard = 1
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = KeyboardType.eeZeeTamil Then
                    OnScreenKeyboard = 1
                    frmeeZeeTamil.Close()
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = 3 Or OnScreenKeyboard = 2 Then
                    OnScreenKeyboard = 1
                    frmKeyboard.SetKeyboard()
                End If
                ' An on-screen layout needs an encoding, so none (index 0) becomes Unicode;
                ' setting the index runs the encoding handler.
                If (cbEncoding.SelectedIndex = 0) Then
                    cbEncoding.SelectedIndex = Unicode
                End If
                ' Selecting the matching driver runs cbKeyboard_SelectedIndexChanged, which loads
                ' the hook for the current encoding; if the combo already shows that driver no
                ' event fires and the loaded driver stays.
                cbKeyboard.SelectedIndex = DriverPhonetic
                ' frmKeyboard's own layout menu is ticked to match the chosen layout.
                frmKeyboard.mnuPhonetic.Checked = True
                frmKeyboard.mnuTypewriter.Checked = False
                frmKeyboard.mnuTamil99.Checked = False
                CMenuOSKPhonetic.Checked = True
                If MinimizeAfterOSK Then
                    ButtonMinimizetoTray.PerformClick()
                End If
            Case 3
                If OnScreenKeyboard = False Then
                    OnScreenKeyboard = 2
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = KeyboardType.eeZeeTamil Then
                    OnScreenKeyboard = 2
                    frmeeZeeTamil.Close()
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = 1 Or OnScreenKeyboard = 3 Then
                    OnScreenKeyboard = 2
                    frmKeyboard.SetKeyboard()
                End If
                If (cbEncoding.SelectedIndex = 0) Then
                    cbEncoding.SelectedIndex = Unicode
                End If
                cbKeyboard.SelectedIndex = DriverTypewriter
                frmKeyboard.mnuPhonetic.Checked = False
                frmKeyboard.mnuTypewriter.Checked = True
                frmKeyboard.mnuTamil99.Checked = False
                CMenuOSKTypewriter.Checked = True
                If MinimizeAfterOSK Then
                    ButtonMinimizetoTray.PerformClick()
                End If
            ' While a custom encoding is active the Tamil99 item is removed from this combo, so
            ' this index exists only with a built-in encoding.
            Case 4
                If OnScreenKeyboard = False Then
                    OnScreenKeyboard = 3
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = KeyboardType.eeZeeTamil Then
                    OnScreenKeyboard = 3
                    frmeeZeeTamil.Close()
                    frmKeyboard.Show()
                ElseIf OnScreenKeyboard = 1 Or OnScreenKeyboard = 2 Then
                    OnScreenKeyboard = 3
                    frmKeyboard.SetKeyboard()
                End If
                If (cbEncoding.SelectedIndex = 0) Then
                    cbEncoding.SelectedIndex = Unicode
                End If
                cbKeyboard.SelectedIndex = DriverTamil99
                frmKeyboard.mnuPhonetic.Checked = False
                frmKeyboard.mnuTypewriter.Checked = False
                frmKeyboard.mnuTamil99.Checked = True
                CMenuOSKTamil99.Checked = True
                If MinimizeAfterOSK Then
                    ButtonMinimizetoTray.PerformClick()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Restores the keyboard options a custom encoding removed, ticks the matching tray items and
    ''' reloads the driver for the new encoding.
    ''' </summary>
    Private Sub cbEncoding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEncoding.SelectedIndexChanged
        ' Encoding still holds the previous choice here; 100 means it was custom, so the
        ' Typewriter After Pulli and Tamil99 entries removed then are added back before the new
        ' choice is applied. Moving from one custom encoding to another adds them and removes them
        ' again.
        If Encoding = 100 Then
            cbKeyboard.Items.Add("Typewriter After Pulli")
            cbKeyboard.Items.Add("Tamil99")
            cbOnscreenKeyboard.Items.Add("Tamil99")
            CMenuKeyboardTypewriterAfterpulli.Enabled = True
            CMenuKeyboardTamil99.Enabled = True
            cmLeftTypewriterAfterPulli.Enabled = True
            cmLeftTamil99.Enabled = True
        End If
        CMenuEncodingNone.Checked = False
        CMenuEncodingUnicode.Checked = False
        CMenuEncodingTACE16.Checked = False
        CMenuEncodingTAM.Checked = False
        ' For Each casts every drop-down item to ToolStripMenuItem, so these submenus must hold
        ' only menu items; any other item type would raise InvalidCastException.
        For Each menuItem As ToolStripMenuItem In CMenuEncoding.DropDownItems
            menuItem.Checked = False
        Next
        cmLeftEncodingNone.Checked = False
        cmLeftUnicode.Checked = False
        cmLeftTACE16.Checked = False
        cmLeftTAM.Checked = False
        For Each menuItem As ToolStripMenuItem In cmLeftMyEncoding.DropDownItems
            menuItem.Checked = False
        Next
        Encoding = cbEncoding.SelectedIndex
        Select Case Encoding
            Case 0
                CMenuEncodingNone.Checked = True
                cmLeftEncodingNone.Checked = True
            Case Unicode
                CMenuEncodingUnicode.Checked = True
                cmLeftUnicode.Checked = True
            Case TACE16
                CMenuEncodingTACE16.Checked = True
                cmLeftTACE16.Checked = True
            Case TAM
                CMenuEncodingTAM.Checked = True
                cmLeftTAM.Checked = True
            ' Indices from 4 up are the custom encodings Load appended; with none, 4 To Count - 1
            ' matches nothing. Encoding becomes 100 so SetKeyboardDriver picks the custom drivers,
            ' and the item text is kept for the .enc path.
            Case 4 To cbEncoding.Items.Count - 1
                Encoding = 100
                SelectedMyEncoding = cbEncoding.SelectedItem.ToString()
                For Each menuItem As ToolStripMenuItem In CMenuEncoding.DropDownItems
                    If menuItem.Text = SelectedMyEncoding Then
                        menuItem.Checked = True
                        Exit For
                    End If
                Next
                For Each menuItem As ToolStripMenuItem In cmLeftMyEncoding.DropDownItems
                    If menuItem.Text = SelectedMyEncoding Then
                        menuItem.Checked = True
                        Exit For
                    End If
                Next
                ' Custom encodings only have phonetic and typewriter drivers, so a higher
                ' selection drops to none before the extra items are removed; that reset runs the
                ' keyboard handler and unloads the hook.
                If cbKeyboard.SelectedIndex > DriverTypewriter Then cbKeyboard.SelectedIndex = 0
                cbKeyboard.Items.Remove("Tamil99")
                cbKeyboard.Items.Remove("Typewriter After Pulli")
                cbOnscreenKeyboard.Items.Remove("Tamil99")
                CMenuKeyboardTypewriterAfterpulli.Enabled = False
                CMenuKeyboardTamil99.Enabled = False
                cmLeftTypewriterAfterPulli.Enabled = False
                cmLeftTamil99.Enabled = False
        End Select
        ' The driver is reloaded only when one is selected, so the hook follows the encoding
        ' switch at once; with no selection (0 or -1) there is nothing to load.
        If Not (cbKeyboard.SelectedIndex = 0 Or cbKeyboard.SelectedIndex = -1) Then
            SetKeyboardDriver()
        End If
    End Sub
    ''' <summary>
    ''' Ticks the matching keyboard item in both tray menus and reloads the driver; runs for user
    ''' picks, tray clicks through Tag, and every SelectedIndex change made elsewhere in this form.
    ''' </summary>
    Private Sub cbKeyboard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKeyboard.SelectedIndexChanged
        KeyboardDriver = cbKeyboard.SelectedIndex
        CMenuKeyboardNone.Checked = False
        CMenuKeyboardPhonetic.Checked = False
        CMenuKeyboardTypewriter.Checked = False
        CMenuKeyboardTypewriterAfterpulli.Checked = False
        CMenuKeyboardTamil99.Checked = False
        cmLeftKeyboardNone.Checked = False
        cmLeftPhonetic.Checked = False
        cmLeftTypewriter.Checked = False
        cmLeftTypewriterAfterPulli.Checked = False
        cmLeftTamil99.Checked = False

        Select Case KeyboardDriver
            Case 0
                CMenuKeyboardNone.Checked = True
                cmLeftKeyboardNone.Checked = True
            Case DriverPhonetic
                CMenuKeyboardPhonetic.Checked = True
                cmLeftPhonetic.Checked = True
            Case DriverTypewriter
                CMenuKeyboardTypewriter.Checked = True
                cmLeftTypewriter.Checked = True
            Case DriverTypewriterAfterPulli
                CMenuKeyboardTypewriterAfterpulli.Checked = True
                cmLeftTypewriterAfterPulli.Checked = True
            Case DriverTamil99
                CMenuKeyboardTamil99.Checked = True
                cmLeftTamil99.Checked = True
        End Select
        SetKeyboardDriver()
    End Sub
    ''' <summary>
    ''' Chooses the driver class from Encoding and KeyboardDriver, replacing any installed hook.
    ''' Each load removes the old hook, applies options with SetDriverOptions and only then calls
    ''' InstallHook, so the driver starts with the current hot key and flags. Choosing no driver
    ''' turns the driver's status window off before unhooking, and custom encodings (100) have only
    ''' phonetic and typewriter drivers, which take the .enc path.
    ''' </summary>
    Private Sub SetKeyboardDriver()
        Select Case Encoding
            ' With no encoding a loaded driver is removed and the keyboard combo reset; the reset
            ' re-enters this method with DriverLoaded already Nothing and index 0, so it stops
            ' there. Picking a driver without an encoding shows a message and resets the same way.
            Case 0
                If Not IsNothing(DriverLoaded) Then
                    DriverLoaded.setstatuswindowoption(False)
                    DriverLoaded.RemoveHook()
                    DriverLoaded = Nothing
                    cbKeyboard.SelectedIndex = 0
                Else
                    If cbKeyboard.SelectedIndex <> 0 Then
                        MsgBox("Please select Encoding first")
                        cbKeyboard.SelectedIndex = 0
                    End If
                End If
            Case Unicode
                Select Case KeyboardDriver
                    Case 0
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.setstatuswindowoption(False)
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                    Case DriverPhonetic
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.U_Phonetic
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriter
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.U_Typewriter
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriterAfterPulli
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.U_Typewriter_AfterPulli
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTamil99
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.U_Tamil99
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                End Select
            Case TACE16
                Select Case KeyboardDriver
                    Case 0
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.setstatuswindowoption(False)
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                    Case DriverPhonetic
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAC_Phonetic
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriter
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAC_Typewriter
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriterAfterPulli
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAC_TWAfterPulli
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTamil99
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAC_Tamil99
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                End Select
            Case TAM
                Select Case KeyboardDriver
                    Case 0
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.setstatuswindowoption(False)
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                    Case DriverPhonetic
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAM_Phonetic
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriter
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAM_Typewriter
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTypewriterAfterPulli
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAM_TWAfterPulli
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                    Case DriverTamil99
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.TAM_Tamil99
                        SetDriverOptions()
                        DriverLoaded.InstallHook()
                End Select
            Case 100
                Select Case KeyboardDriver
                    Case 0
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.setstatuswindowoption(False)
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                    Case DriverPhonetic
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.My_Phonetic
                        SetDriverOptions()
                        ' With SelectedMyEncoding "Test", the path is the MyEncoding folder plus
                        ' \Test.enc.
                        DriverLoaded.InstallHook(folder + "\" + SelectedMyEncoding + ".enc")
                    Case DriverTypewriter
                        If Not IsNothing(DriverLoaded) Then
                            DriverLoaded.RemoveHook()
                            DriverLoaded = Nothing
                        End If
                        DriverLoaded = New KeyboardDriver.My_Typewriter
                        SetDriverOptions()
                        DriverLoaded.InstallHook(folder + "\" + SelectedMyEncoding + ".enc")
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Pushes the hot key, Tamil numerals, auto-correct and language status window options to the
    ''' loaded driver. Also called when no driver is loaded; then there is nothing to push to.
    ''' </summary>
    Private Sub SetDriverOptions()
        If Not IsNothing(DriverLoaded) Then
            DriverLoaded.EnableHotKey = EnableHotKey
            DriverLoaded.SCRL = SCRL
            DriverLoaded.NUM = NUM
            DriverLoaded.Ctrl = Ctrl
            DriverLoaded.Alt = Alt
            DriverLoaded.Shift = Shift
            DriverLoaded.vKey = vKey
            DriverLoaded.TamNUM = TamNUM
            DriverLoaded.AutoCorrect = AutoCorrect
            DriverLoaded.ShowOption = ShowOption
            DriverLoaded.Time = Time
        End If
    End Sub
    ''' <summary>
    ''' Copies every setting into the Options dialog and, on OK, back again, then refreshes the tray
    ''' ticks, redraws the window and pushes the driver options; Cancel leaves every field
    ''' untouched. Start with Windows reaches the Run key only when SaveSettings runs at close.
    ''' </summary>
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click, CMenuOptions.Click
        dlgSettings.cbEnableHotKey.Checked = EnableHotKey
        dlgSettings.cbSCRL.Checked = SCRL
        dlgSettings.cbNUM.Checked = NUM
        dlgSettings.cbCtrl.Checked = Ctrl
        dlgSettings.cbAlt.Checked = Alt
        dlgSettings.cbShift.Checked = Shift
        Dim i As SByte
        ' vKey maps to the key list index: 0 none, 1 to 12 F1 to F12, 13 to 22 the digits 0 to 9,
        ' 23 to 48 A to Z; e.g. Keys.D5 gives 18 and Keys.C gives 25. Any other key gives -1, no
        ' selection.
        Select Case vKey
            Case 0
                i = 0
            Case Keys.F1
                i = 1
            Case Keys.F2
                i = 2
            Case Keys.F3
                i = 3
            Case Keys.F4
                i = 4
            Case Keys.F5
                i = 5
            Case Keys.F6
                i = 6
            Case Keys.F7
                i = 7
            Case Keys.F8
                i = 8
            Case Keys.F9
                i = 9
            Case Keys.F10
                i = 10
            Case Keys.F11
                i = 11
            Case Keys.F12
                i = 12
            Case Keys.D0
                i = 13
            Case Keys.D1
                i = 14
            Case Keys.D2
                i = 15
            Case Keys.D3
                i = 16
            Case Keys.D4
                i = 17
            Case Keys.D5
                i = 18
            Case Keys.D6
                i = 19
            Case Keys.D7
                i = 20
            Case Keys.D8
                i = 21
            Case Keys.D9
                i = 22
            Case Keys.A
                i = 23
            Case Keys.B
                i = 24
            Case Keys.C
                i = 25
            Case Keys.D
                i = 26
            Case Keys.E
                i = 27
            Case Keys.F
                i = 28
            Case Keys.G
                i = 29
            Case Keys.H
                i = 30
            Case Keys.I
                i = 31
            Case Keys.J
                i = 32
            Case Keys.K
                i = 33
            Case Keys.L
                i = 34
            Case Keys.M
                i = 35
            Case Keys.N
                i = 36
            Case Keys.O
                i = 37
            Case Keys.P
                i = 38
            Case Keys.Q
                i = 39
            Case Keys.R
                i = 40
            Case Keys.S
                i = 41
            Case Keys.T
                i = 42
            Case Keys.U
                i = 43
            Case Keys.V
                i = 44
            Case Keys.W
                i = 45
            Case Keys.X
                i = 46
            Case Keys.Y
                i = 47
            Case Keys.Z
                i = 48
            Case Else
                i = -1
        End Select
        dlgSettings.cboKey.SelectedIndex = i
        dlgSettings.cbTamilNUM.Checked = TamNUM
        dlgSettings.cbAutoCorrect.Checked = AutoCorrect
        dlgSettings.cbMinimizeAferOSK.Checked = MinimizeAfterOSK
        dlgSettings.cbStartup.Checked = StartatStartup
        dlgSettings.cbStartMinimized.Checked = StartMinimized
        dlgSettings.cbUpdate.Checked = UpdateatStartup
        dlgSettings.rbMinimize.Checked = MinimizetoTray
        dlgSettings.rbExit.Checked = OptionExit
        dlgSettings.cbDontAsk.Checked = OptionDontAsk
        dlgSettings.btnForeColor.BackColor = ImageForeColor
        dlgSettings.btnBorderColor.BackColor = ImageBorderColor
        dlgSettings.btnTextColor.BackColor = TextColor
        Select Case ShowOption
            Case 0
                dlgSettings.rbtnNeverShow.Checked = True
            Case 1
                dlgSettings.rbtnAlwaysShow.Checked = True
            Case 2
                dlgSettings.rbtnCloseClick.Checked = True
            Case 3
                dlgSettings.rbtnCloseAfter.Checked = True
        End Select
        ' Time is stored one above the list index, so a Time of 0 gives -1, no selection, and an
        ' unselected list saves back as 0.
        dlgSettings.cboTime.SelectedIndex = Time - 1
        ' In the changing-style list, index 0 is sequential (UIType 1) and index 1 random (UIType
        ' 2).
        Select Case UIType
            Case 0
                dlgSettings.rbtnFixed.Checked = True
                dlgSettings.cbFixedCharacters.SelectedIndex = UIFixedChar - 1
            Case 1
                dlgSettings.rbtnChanging.Checked = True
                dlgSettings.cbChangingStyle.SelectedIndex = 0
            Case 2
                dlgSettings.rbtnChanging.Checked = True
                dlgSettings.cbChangingStyle.SelectedIndex = 1
        End Select
        If (dlgSettings.ShowDialog() = DialogResult.OK) Then
            EnableHotKey = dlgSettings.cbEnableHotKey.Checked
            SCRL = dlgSettings.cbSCRL.Checked
            NUM = dlgSettings.cbNUM.Checked
            Ctrl = dlgSettings.cbCtrl.Checked
            Alt = dlgSettings.cbAlt.Checked
            Shift = dlgSettings.cbShift.Checked
            ' Inverse of the mapping above, e.g. index 18 gives Keys.D5; -1 (nothing selected) and
            ' 0 both clear the key, and an index past 48 leaves vKey unchanged.
            Select Case dlgSettings.cboKey.SelectedIndex
                Case -1, 0
                    vKey = 0
                Case 1
                    vKey = Keys.F1
                Case 2
                    vKey = Keys.F2
                Case 3
                    vKey = Keys.F3
                Case 4
                    vKey = Keys.F4
                Case 5
                    vKey = Keys.F5
                Case 6
                    vKey = Keys.F6
                Case 7
                    vKey = Keys.F7
                Case 8
                    vKey = Keys.F8
                Case 9
                    vKey = Keys.F9
                Case 10
                    vKey = Keys.F10
                Case 11
                    vKey = Keys.F11
                Case 12
                    vKey = Keys.F12
                Case 13
                    vKey = Keys.D0
                Case 14
                    vKey = Keys.D1
                Case 15
                    vKey = Keys.D2
                Case 16
                    vKey = Keys.D3
                Case 17
                    vKey = Keys.D4
                Case 18
                    vKey = Keys.D5
                Case 19
                    vKey = Keys.D6
                Case 20
                    vKey = Keys.D7
                Case 21
                    vKey = Keys.D8
                Case 22
                    vKey = Keys.D9
                Case 23
                    vKey = Keys.A
                Case 24
                    vKey = Keys.B
                Case 25
                    vKey = Keys.C
                Case 26
                    vKey = Keys.D
                Case 27
                    vKey = Keys.E
                Case 28
                    vKey = Keys.F
                Case 29
                    vKey = Keys.G
                Case 30
                    vKey = Keys.H
                Case 31
                    vKey = Keys.I
                Case 32
                    vKey = Keys.J
                Case 33
                    vKey = Keys.K
                Case 34
                    vKey = Keys.L
                Case 35
                    vKey = Keys.M
                Case 36
                    vKey = Keys.N
                Case 37
                    vKey = Keys.O
                Case 38
                    vKey = Keys.P
                Case 39
                    vKey = Keys.Q
                Case 40
                    vKey = Keys.R
                Case 41
                    vKey = Keys.S
                Case 42
                    vKey = Keys.T
                Case 43
                    vKey = Keys.U
                Case 44
                    vKey = Keys.V
                Case 45
                    vKey = Keys.W
                Case 46
                    vKey = Keys.X
                Case 47
                    vKey = Keys.Y
                Case 48
                    vKey = Keys.Z
            End Select
            TamNUM = dlgSettings.cbTamilNUM.Checked
            AutoCorrect = dlgSettings.cbAutoCorrect.Checked
            MinimizeAfterOSK = dlgSettings.cbMinimizeAferOSK.Checked
            StartatStartup = dlgSettings.cbStartup.Checked
            StartMinimized = dlgSettings.cbStartMinimized.Checked
            UpdateatStartup = dlgSettings.cbUpdate.Checked
            MinimizetoTray = dlgSettings.rbMinimize.Checked
            OptionExit = dlgSettings.rbExit.Checked
            OptionDontAsk = dlgSettings.cbDontAsk.Checked
            ' With no radio button checked, ShowOption keeps its old value; the same holds for
            ' UIType below.
            If dlgSettings.rbtnNeverShow.Checked Then
                ShowOption = 0
            ElseIf dlgSettings.rbtnAlwaysShow.Checked Then
                ShowOption = 1
            ElseIf dlgSettings.rbtnCloseClick.Checked Then
                ShowOption = 2
            ElseIf dlgSettings.rbtnCloseAfter.Checked Then
                ShowOption = 3
            End If
            Time = dlgSettings.cboTime.SelectedIndex + 1
            If dlgSettings.rbtnFixed.Checked Then
                UIType = 0
                ' The fixed image list is zero-based and image numbers one-based, so index 0 is
                ' image 1; an unselected list gives 0, which SetScreenUI treats as out of range.
                UIFixedChar = dlgSettings.cbFixedCharacters.SelectedIndex + 1
            ElseIf dlgSettings.rbtnChanging.Checked Then
                If dlgSettings.cbChangingStyle.SelectedIndex = 0 Then
                    UIType = 1
                ElseIf dlgSettings.cbChangingStyle.SelectedIndex = 1 Then
                    UIType = 2
                End If
            End If
            ImageForeColor = dlgSettings.btnForeColor.BackColor
            ImageBorderColor = dlgSettings.btnBorderColor.BackColor
            TextColor = dlgSettings.btnTextColor.BackColor
            CMenuTamilNumbers.Checked = TamNUM
            CMenuAutoCorrect.Checked = AutoCorrect
            CMenuStartatStartup.Checked = StartatStartup
            CMenuEnableHotKey.Checked = EnableHotKey
            ' Applying layout and colours here shows the change without a restart, and
            ' SetDriverOptions updates a loaded driver in place.
            ChangeScreenUI()
            SetDriverOptions()
        End If
    End Sub
    Private Sub mnuNumberinWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNumberinWords.Click, CMenuNumbersinWords.Click
        ' Each click opens a new, non-modal instance.
        Dim frm As New NumberModule.frmNuminWords
        frm.Show()
    End Sub
    ''' <summary>
    ''' Handles all five on-screen keyboard tray items; the Object sender's Tag is read late-bound
    ''' and converted to the cbOnscreenKeyboard index. The item is ticked here because setting an
    ''' unchanged index raises no SelectedIndexChanged, and that handler would otherwise set the
    ''' ticks.
    ''' </summary>
    Private Sub CMenuOSKNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuOSKNone.Click, CMenuOSKeeZeeTamil.Click, CMenuOSKPhonetic.Click, CMenuOSKTypewriter.Click, CMenuOSKTamil99.Click
        CMenuOSKNone.Checked = False
        CMenuOSKeeZeeTamil.Checked = False
        CMenuOSKPhonetic.Checked = False
        CMenuOSKTypewriter.Checked = False
        CMenuOSKTamil99.Checked = False
        sender.checked = True
        cbOnscreenKeyboard.SelectedIndex = sender.tag

    End Sub
    Private Sub CMenuEncodingNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuEncodingNone.Click, CMenuEncodingUnicode.Click, CMenuEncodingTACE16.Click, CMenuEncodingTAM.Click
        ' Tag holds the cbEncoding index; selecting it runs the encoding handler, which sets the
        ' ticks.
        cbEncoding.SelectedIndex = sender.tag
    End Sub
    Private Sub CMenuKeyboardNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuKeyboardNone.Click, CMenuKeyboardPhonetic.Click, CMenuKeyboardTypewriter.Click, CMenuKeyboardTypewriterAfterpulli.Click, CMenuKeyboardTamil99.Click
        ' Tag holds the cbKeyboard index; the keyboard handler sets the ticks and loads the
        ' driver.
        cbKeyboard.SelectedIndex = sender.tag
    End Sub
    Private Sub CMenuEnableHotKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuEnableHotKey.Click
        ' Copies the item's Checked state after the click and pushes it straight to any loaded
        ' driver.
        EnableHotKey = CMenuEnableHotKey.Checked
        SetDriverOptions()
    End Sub
    Private Sub CMenuStartatStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuStartatStartup.Click
        ' Only the field changes here; SaveSettings writes or removes the Run entry at close.
        StartatStartup = CMenuStartatStartup.Checked
    End Sub
    Private Sub CMenuAutoCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuAutoCorrect.Click
        ' Same pattern as the hot key item: field first, then pushed to the driver.
        AutoCorrect = CMenuAutoCorrect.Checked
        SetDriverOptions()
    End Sub
    ''' <summary>
    ''' Starts the Maatri.exe executable from the application's folder; Dispose releases only this
    ''' Process object, not the started program, and any failure, such as a missing file, is shown
    ''' as its exception message.
    ''' </summary>
    Private Sub mnuMaatri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuMaatri.Click, mnuMaatri.Click
        Try
            Dim MaatriApp As New Process
            MaatriApp.StartInfo.FileName = Application.StartupPath + "\Maatri.exe"
            MaatriApp.Start()
            MaatriApp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub CMenuTamilNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuTamilNumbers.Click
        ' Tamil numerals follow the same pattern: field first, then pushed to the driver.
        TamNUM = CMenuTamilNumbers.Checked
        SetDriverOptions()
    End Sub
    Private Sub mnuGetFonts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGetFonts.Click
        ' Opens the font download page with the shell's default handler.
        Process.Start("http://www.tamilvu.org/tkbd/index.htm")
    End Sub
    Private Sub CMenuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click, CMenuHelp.Click
        Try
            Process.Start("http://www.typing-tool.example/Help")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click, CMenuAbout.Click
        frmAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the special characters window, passing it the default frmAbout instance.
    ''' </summary>
    Private Sub mnuSpecialCharacters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpecialCharacters.Click, CMenuSpecialCharacters.Click
        Dim Frm As New SpecialCharacter.frmSpecialCharacter
        Frm.ShowSpecialCharacterWindow(frmAbout)
    End Sub
    Private Sub mnuCheckforUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckforUpdate.Click
        ' Manual makes CheckUpdate report an up-to-date result and failures as well.
        UpdateCheckType = Manual
        Dim ThreadCheckUpdate As New Threading.Thread(AddressOf CheckUpdate) With {.Name = "CheckUpdate", .IsBackground = True}
        ThreadCheckUpdate.Start()
    End Sub
#End Region

#Region "NotifyIcon"
    Private Sub NotifyIconCyvoRia_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIconCyvoRia.MouseDown
        ' A left press assigns cmLeft and opens it by invoking NotifyIcon's non-public
        ' ShowContextMenu through reflection, since NotifyIcon opens its menu by itself only on a
        ' right click; a right press just assigns cmMenu for that built-in behaviour.
        If e.Button = MouseButtons.Left Then
            NotifyIconCyvoRia.ContextMenuStrip = cmLeft
            Dim MI As Reflection.MethodInfo = GetType(NotifyIcon).GetMethod("ShowContextMenu", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            MI.Invoke(NotifyIconCyvoRia, Nothing)
        ElseIf e.Button = MouseButtons.Right Then
            NotifyIconCyvoRia.ContextMenuStrip = cmMenu
        End If
    End Sub
    Private Sub cmLeftEncodingNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLeftEncodingNone.Click, cmLeftUnicode.Click, cmLeftTACE16.Click, cmLeftTAM.Click
        ' Tag holds the cbEncoding index for the left-click menu's built-in encodings.
        cbEncoding.SelectedIndex = sender.tag
    End Sub
    Private Sub cmLeftKeyboardNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLeftKeyboardNone.Click, cmLeftPhonetic.Click, cmLeftTypewriter.Click, cmLeftTypewriterAfterPulli.Click, cmLeftTamil99.Click
        ' Tag holds the cbKeyboard index for the left-click menu's keyboard items.
        cbKeyboard.SelectedIndex = sender.tag
    End Sub
    Private Sub mnuWordstoNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMenuWordstoNumbers.Click, mnuWordstoNumbers.Click
        ' Each click opens a new, non-modal instance.
        Dim frm As New NumberModule.frmWordstoNUM
        frm.Show()
    End Sub
    Private Sub mnuMyEncoding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMyEncoding.Click
        ' Starts MyEncoding.exe from the application's folder; failures are shown as their
        ' exception message.
        Try
            Dim MyEncodingApp As New Process
            MyEncodingApp.StartInfo.FileName = Application.StartupPath + "\MyEncoding.exe"
            MyEncodingApp.Start()
            MyEncodingApp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
