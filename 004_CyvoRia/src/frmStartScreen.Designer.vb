<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartScreen))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonMinimizetoTray = New System.Windows.Forms.Button()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaatri = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMyEncoding = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNumberinWords = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWordstoNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpecialCharacters = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGetFonts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckforUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.cbOnscreenKeyboard = New System.Windows.Forms.ComboBox()
        Me.cbEncoding = New System.Windows.Forms.ComboBox()
        Me.cbKeyboard = New System.Windows.Forms.ComboBox()
        Me.lblEncoding = New System.Windows.Forms.Label()
        Me.lblKeyboard = New System.Windows.Forms.Label()
        Me.lblOnscreenKeyboard = New System.Windows.Forms.Label()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.NotifyIconCyvoRia = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuShowWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuMaatri = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuEncoding = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEncodingNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEncodingUnicode = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEncodingTACE16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEncodingTAM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboardNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboardPhonetic = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboardTypewriter = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboardTypewriterAfterpulli = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuKeyboardTamil99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuOnScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuOSKNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuOSKeeZeeTamil = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuOSKPhonetic = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuOSKTypewriter = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuOSKTamil99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuAutoCorrect = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuTamilNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuNumbersinWords = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuWordstoNumbers = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuSpecialCharacters = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuEnableHotKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuStartatStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmLeft = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmLeftShowWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.EncodingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmLeftEncodingNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftUnicode = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftTACE16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftTAM = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftMyEncoding = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.KeyboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmLeftKeyboardNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftPhonetic = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftTypewriter = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftTypewriterAfterPulli = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLeftTamil99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmMenu.SuspendLayout()
        Me.cmLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.BackgroundImage = CType(resources.GetObject("ButtonClose.BackgroundImage"), System.Drawing.Image)
        Me.ButtonClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonClose.FlatAppearance.BorderSize = 0
        Me.ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonClose.Location = New System.Drawing.Point(739, 122)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(35, 15)
        Me.ButtonClose.TabIndex = 4
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonMinimizetoTray
        '
        Me.ButtonMinimizetoTray.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMinimizetoTray.BackgroundImage = CType(resources.GetObject("ButtonMinimizetoTray.BackgroundImage"), System.Drawing.Image)
        Me.ButtonMinimizetoTray.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonMinimizetoTray.FlatAppearance.BorderSize = 0
        Me.ButtonMinimizetoTray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMinimizetoTray.Location = New System.Drawing.Point(695, 321)
        Me.ButtonMinimizetoTray.Name = "ButtonMinimizetoTray"
        Me.ButtonMinimizetoTray.Size = New System.Drawing.Size(35, 15)
        Me.ButtonMinimizetoTray.TabIndex = 5
        Me.ButtonMinimizetoTray.UseVisualStyleBackColor = False
        '
        'mnuMain
        '
        Me.mnuMain.BackColor = System.Drawing.Color.Transparent
        Me.mnuMain.Dock = System.Windows.Forms.DockStyle.None
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(89, 127)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(242, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMaatri, Me.ToolStripMenuItem17, Me.mnuMyEncoding, Me.ToolStripMenuItem18, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(40, 20)
        Me.mnuFile.Text = "&FILE"
        '
        'mnuMaatri
        '
        Me.mnuMaatri.Image = CType(resources.GetObject("mnuMaatri.Image"), System.Drawing.Image)
        Me.mnuMaatri.Name = "mnuMaatri"
        Me.mnuMaatri.Size = New System.Drawing.Size(152, 22)
        Me.mnuMaatri.Text = "Maatri"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(149, 6)
        '
        'mnuMyEncoding
        '
        Me.mnuMyEncoding.Image = CType(resources.GetObject("mnuMyEncoding.Image"), System.Drawing.Image)
        Me.mnuMyEncoding.Name = "mnuMyEncoding"
        Me.mnuMyEncoding.Size = New System.Drawing.Size(152, 22)
        Me.mnuMyEncoding.Text = "My Encoding"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNumberinWords, Me.mnuWordstoNumbers, Me.ToolStripMenuItem16, Me.mnuSpecialCharacters, Me.ToolStripMenuItem9, Me.mnuOptions, Me.ToolStripMenuItem10, Me.mnuGetFonts})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(55, 20)
        Me.mnuTools.Text = "TOOLS"
        '
        'mnuNumberinWords
        '
        Me.mnuNumberinWords.Name = "mnuNumberinWords"
        Me.mnuNumberinWords.Size = New System.Drawing.Size(183, 22)
        Me.mnuNumberinWords.Text = "Number in Words..."
        '
        'mnuWordstoNumbers
        '
        Me.mnuWordstoNumbers.Name = "mnuWordstoNumbers"
        Me.mnuWordstoNumbers.Size = New System.Drawing.Size(183, 22)
        Me.mnuWordstoNumbers.Text = "Words to Numbers..."
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(180, 6)
        '
        'mnuSpecialCharacters
        '
        Me.mnuSpecialCharacters.Image = CType(resources.GetObject("mnuSpecialCharacters.Image"), System.Drawing.Image)
        Me.mnuSpecialCharacters.Name = "mnuSpecialCharacters"
        Me.mnuSpecialCharacters.Size = New System.Drawing.Size(183, 22)
        Me.mnuSpecialCharacters.Text = "Special Characters..."
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(180, 6)
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = CType(resources.GetObject("mnuOptions.Image"), System.Drawing.Image)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(183, 22)
        Me.mnuOptions.Text = "&Options..."
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(180, 6)
        '
        'mnuGetFonts
        '
        Me.mnuGetFonts.Image = CType(resources.GetObject("mnuGetFonts.Image"), System.Drawing.Image)
        Me.mnuGetFonts.Name = "mnuGetFonts"
        Me.mnuGetFonts.Size = New System.Drawing.Size(183, 22)
        Me.mnuGetFonts.Text = "Get Fonts"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpHelp, Me.mnuCheckforUpdate, Me.ToolStripMenuItem11, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(47, 20)
        Me.mnuHelp.Text = "HELP"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Image = CType(resources.GetObject("mnuHelpHelp.Image"), System.Drawing.Image)
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(175, 22)
        Me.mnuHelpHelp.Text = "&Help"
        '
        'mnuCheckforUpdate
        '
        Me.mnuCheckforUpdate.Name = "mnuCheckforUpdate"
        Me.mnuCheckforUpdate.Size = New System.Drawing.Size(175, 22)
        Me.mnuCheckforUpdate.Text = "Check for Update..."
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(172, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(175, 22)
        Me.mnuAbout.Text = "&About"
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitle.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.Location = New System.Drawing.Point(16, 224)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(57, 13)
        Me.LabelTitle.TabIndex = 3
        Me.LabelTitle.Text = "CyvoRia"
        '
        'cbOnscreenKeyboard
        '
        Me.cbOnscreenKeyboard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOnscreenKeyboard.FormattingEnabled = True
        Me.cbOnscreenKeyboard.Items.AddRange(New Object() {"None", "eeZee Tamil", "Phonetic", "Typewriter", "Tamil99"})
        Me.cbOnscreenKeyboard.Location = New System.Drawing.Point(161, 347)
        Me.cbOnscreenKeyboard.Name = "cbOnscreenKeyboard"
        Me.cbOnscreenKeyboard.Size = New System.Drawing.Size(121, 21)
        Me.cbOnscreenKeyboard.TabIndex = 3
        '
        'cbEncoding
        '
        Me.cbEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEncoding.FormattingEnabled = True
        Me.cbEncoding.Items.AddRange(New Object() {"None", "Unicode", "TACE16", "TAM"})
        Me.cbEncoding.Location = New System.Drawing.Point(588, 139)
        Me.cbEncoding.Name = "cbEncoding"
        Me.cbEncoding.Size = New System.Drawing.Size(121, 21)
        Me.cbEncoding.TabIndex = 1
        '
        'cbKeyboard
        '
        Me.cbKeyboard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKeyboard.FormattingEnabled = True
        Me.cbKeyboard.Items.AddRange(New Object() {"None", "Phonetic", "Typewriter", "Typewriter After Pulli", "Tamil99"})
        Me.cbKeyboard.Location = New System.Drawing.Point(397, 231)
        Me.cbKeyboard.Name = "cbKeyboard"
        Me.cbKeyboard.Size = New System.Drawing.Size(121, 21)
        Me.cbKeyboard.TabIndex = 2
        '
        'lblEncoding
        '
        Me.lblEncoding.AutoSize = True
        Me.lblEncoding.BackColor = System.Drawing.Color.Transparent
        Me.lblEncoding.Location = New System.Drawing.Point(530, 143)
        Me.lblEncoding.Name = "lblEncoding"
        Me.lblEncoding.Size = New System.Drawing.Size(52, 13)
        Me.lblEncoding.TabIndex = 7
        Me.lblEncoding.Text = "Encoding"
        '
        'lblKeyboard
        '
        Me.lblKeyboard.AutoSize = True
        Me.lblKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.lblKeyboard.Location = New System.Drawing.Point(392, 212)
        Me.lblKeyboard.Name = "lblKeyboard"
        Me.lblKeyboard.Size = New System.Drawing.Size(52, 13)
        Me.lblKeyboard.TabIndex = 8
        Me.lblKeyboard.Text = "Keyboard"
        '
        'lblOnscreenKeyboard
        '
        Me.lblOnscreenKeyboard.AutoSize = True
        Me.lblOnscreenKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.lblOnscreenKeyboard.Location = New System.Drawing.Point(184, 330)
        Me.lblOnscreenKeyboard.Name = "lblOnscreenKeyboard"
        Me.lblOnscreenKeyboard.Size = New System.Drawing.Size(101, 13)
        Me.lblOnscreenKeyboard.TabIndex = 9
        Me.lblOnscreenKeyboard.Text = "Onscreen Keyboard"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(31, 197)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(24, 24)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcon.TabIndex = 10
        Me.picIcon.TabStop = False
        '
        'NotifyIconCyvoRia
        '
        Me.NotifyIconCyvoRia.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIconCyvoRia.BalloonTipText = "CyvoRia is running here"
        Me.NotifyIconCyvoRia.BalloonTipTitle = "CyvoRia"
        Me.NotifyIconCyvoRia.ContextMenuStrip = Me.cmMenu
        Me.NotifyIconCyvoRia.Text = "CyvoRia"
        '
        'cmMenu
        '
        Me.cmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuShowWindow, Me.ToolStripMenuItem7, Me.CMenuMaatri, Me.ToolStripMenuItem1, Me.CMenuEncoding, Me.CMenuKeyboard, Me.ToolStripMenuItem2, Me.CMenuOnScreen, Me.ToolStripMenuItem3, Me.CMenuAutoCorrect, Me.CMenuTamilNumbers, Me.ToolStripMenuItem8, Me.CMenuNumbersinWords, Me.CMenuWordstoNumbers, Me.CMenuSpecialCharacters, Me.ToolStripMenuItem6, Me.CMenuEnableHotKey, Me.CMenuStartatStartup, Me.ToolStripMenuItem5, Me.CMenuOptions, Me.CMenuHelp, Me.CMenuAbout, Me.ToolStripMenuItem4, Me.CMenuExit})
        Me.cmMenu.Name = "ContextMenu"
        Me.cmMenu.Size = New System.Drawing.Size(205, 404)
        '
        'CMenuShowWindow
        '
        Me.CMenuShowWindow.Name = "CMenuShowWindow"
        Me.CMenuShowWindow.Size = New System.Drawing.Size(204, 22)
        Me.CMenuShowWindow.Text = "Show Window"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuMaatri
        '
        Me.CMenuMaatri.Name = "CMenuMaatri"
        Me.CMenuMaatri.Size = New System.Drawing.Size(204, 22)
        Me.CMenuMaatri.Text = "Maatri..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuEncoding
        '
        Me.CMenuEncoding.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuEncodingNone, Me.CMenuEncodingUnicode, Me.CMenuEncodingTACE16, Me.CMenuEncodingTAM})
        Me.CMenuEncoding.Name = "CMenuEncoding"
        Me.CMenuEncoding.Size = New System.Drawing.Size(204, 22)
        Me.CMenuEncoding.Text = "Encoding"
        '
        'CMenuEncodingNone
        '
        Me.CMenuEncodingNone.CheckOnClick = True
        Me.CMenuEncodingNone.Name = "CMenuEncodingNone"
        Me.CMenuEncodingNone.Size = New System.Drawing.Size(118, 22)
        Me.CMenuEncodingNone.Tag = "0"
        Me.CMenuEncodingNone.Text = "None"
        '
        'CMenuEncodingUnicode
        '
        Me.CMenuEncodingUnicode.CheckOnClick = True
        Me.CMenuEncodingUnicode.Name = "CMenuEncodingUnicode"
        Me.CMenuEncodingUnicode.Size = New System.Drawing.Size(118, 22)
        Me.CMenuEncodingUnicode.Tag = "1"
        Me.CMenuEncodingUnicode.Text = "Unicode"
        '
        'CMenuEncodingTACE16
        '
        Me.CMenuEncodingTACE16.CheckOnClick = True
        Me.CMenuEncodingTACE16.Name = "CMenuEncodingTACE16"
        Me.CMenuEncodingTACE16.Size = New System.Drawing.Size(118, 22)
        Me.CMenuEncodingTACE16.Tag = "2"
        Me.CMenuEncodingTACE16.Text = "TACE16"
        '
        'CMenuEncodingTAM
        '
        Me.CMenuEncodingTAM.CheckOnClick = True
        Me.CMenuEncodingTAM.Name = "CMenuEncodingTAM"
        Me.CMenuEncodingTAM.Size = New System.Drawing.Size(118, 22)
        Me.CMenuEncodingTAM.Tag = "3"
        Me.CMenuEncodingTAM.Text = "TAM"
        '
        'CMenuKeyboard
        '
        Me.CMenuKeyboard.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuKeyboardNone, Me.CMenuKeyboardPhonetic, Me.CMenuKeyboardTypewriter, Me.CMenuKeyboardTypewriterAfterpulli, Me.CMenuKeyboardTamil99})
        Me.CMenuKeyboard.Name = "CMenuKeyboard"
        Me.CMenuKeyboard.Size = New System.Drawing.Size(204, 22)
        Me.CMenuKeyboard.Text = "Keyboard"
        '
        'CMenuKeyboardNone
        '
        Me.CMenuKeyboardNone.CheckOnClick = True
        Me.CMenuKeyboardNone.Name = "CMenuKeyboardNone"
        Me.CMenuKeyboardNone.Size = New System.Drawing.Size(181, 22)
        Me.CMenuKeyboardNone.Tag = "0"
        Me.CMenuKeyboardNone.Text = "None"
        '
        'CMenuKeyboardPhonetic
        '
        Me.CMenuKeyboardPhonetic.CheckOnClick = True
        Me.CMenuKeyboardPhonetic.Name = "CMenuKeyboardPhonetic"
        Me.CMenuKeyboardPhonetic.Size = New System.Drawing.Size(181, 22)
        Me.CMenuKeyboardPhonetic.Tag = "1"
        Me.CMenuKeyboardPhonetic.Text = "Phonetic"
        '
        'CMenuKeyboardTypewriter
        '
        Me.CMenuKeyboardTypewriter.CheckOnClick = True
        Me.CMenuKeyboardTypewriter.Name = "CMenuKeyboardTypewriter"
        Me.CMenuKeyboardTypewriter.Size = New System.Drawing.Size(181, 22)
        Me.CMenuKeyboardTypewriter.Tag = "2"
        Me.CMenuKeyboardTypewriter.Text = "Typewriter"
        '
        'CMenuKeyboardTypewriterAfterpulli
        '
        Me.CMenuKeyboardTypewriterAfterpulli.CheckOnClick = True
        Me.CMenuKeyboardTypewriterAfterpulli.Name = "CMenuKeyboardTypewriterAfterpulli"
        Me.CMenuKeyboardTypewriterAfterpulli.Size = New System.Drawing.Size(181, 22)
        Me.CMenuKeyboardTypewriterAfterpulli.Tag = "3"
        Me.CMenuKeyboardTypewriterAfterpulli.Text = "Typewriter AfterPulli"
        '
        'CMenuKeyboardTamil99
        '
        Me.CMenuKeyboardTamil99.CheckOnClick = True
        Me.CMenuKeyboardTamil99.Name = "CMenuKeyboardTamil99"
        Me.CMenuKeyboardTamil99.Size = New System.Drawing.Size(181, 22)
        Me.CMenuKeyboardTamil99.Tag = "4"
        Me.CMenuKeyboardTamil99.Text = "Tamil99"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuOnScreen
        '
        Me.CMenuOnScreen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuOSKNone, Me.CMenuOSKeeZeeTamil, Me.CMenuOSKPhonetic, Me.CMenuOSKTypewriter, Me.CMenuOSKTamil99})
        Me.CMenuOnScreen.Name = "CMenuOnScreen"
        Me.CMenuOnScreen.Size = New System.Drawing.Size(204, 22)
        Me.CMenuOnScreen.Text = "OnScreen"
        '
        'CMenuOSKNone
        '
        Me.CMenuOSKNone.CheckOnClick = True
        Me.CMenuOSKNone.Name = "CMenuOSKNone"
        Me.CMenuOSKNone.Size = New System.Drawing.Size(137, 22)
        Me.CMenuOSKNone.Tag = "0"
        Me.CMenuOSKNone.Text = "None"
        '
        'CMenuOSKeeZeeTamil
        '
        Me.CMenuOSKeeZeeTamil.CheckOnClick = True
        Me.CMenuOSKeeZeeTamil.Name = "CMenuOSKeeZeeTamil"
        Me.CMenuOSKeeZeeTamil.Size = New System.Drawing.Size(137, 22)
        Me.CMenuOSKeeZeeTamil.Tag = "1"
        Me.CMenuOSKeeZeeTamil.Text = "eeZee Tamil"
        '
        'CMenuOSKPhonetic
        '
        Me.CMenuOSKPhonetic.CheckOnClick = True
        Me.CMenuOSKPhonetic.Name = "CMenuOSKPhonetic"
        Me.CMenuOSKPhonetic.Size = New System.Drawing.Size(137, 22)
        Me.CMenuOSKPhonetic.Tag = "2"
        Me.CMenuOSKPhonetic.Text = "Phonetic"
        '
        'CMenuOSKTypewriter
        '
        Me.CMenuOSKTypewriter.CheckOnClick = True
        Me.CMenuOSKTypewriter.Name = "CMenuOSKTypewriter"
        Me.CMenuOSKTypewriter.Size = New System.Drawing.Size(137, 22)
        Me.CMenuOSKTypewriter.Tag = "3"
        Me.CMenuOSKTypewriter.Text = "Typewriter"
        '
        'CMenuOSKTamil99
        '
        Me.CMenuOSKTamil99.CheckOnClick = True
        Me.CMenuOSKTamil99.Name = "CMenuOSKTamil99"
        Me.CMenuOSKTamil99.Size = New System.Drawing.Size(137, 22)
        Me.CMenuOSKTamil99.Tag = "4"
        Me.CMenuOSKTamil99.Text = "Tamil99"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuAutoCorrect
        '
        Me.CMenuAutoCorrect.CheckOnClick = True
        Me.CMenuAutoCorrect.Name = "CMenuAutoCorrect"
        Me.CMenuAutoCorrect.Size = New System.Drawing.Size(204, 22)
        Me.CMenuAutoCorrect.Text = "Auto Correct"
        '
        'CMenuTamilNumbers
        '
        Me.CMenuTamilNumbers.CheckOnClick = True
        Me.CMenuTamilNumbers.Name = "CMenuTamilNumbers"
        Me.CMenuTamilNumbers.Size = New System.Drawing.Size(204, 22)
        Me.CMenuTamilNumbers.Text = "Tamil Numbers for NUM"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuNumbersinWords
        '
        Me.CMenuNumbersinWords.Name = "CMenuNumbersinWords"
        Me.CMenuNumbersinWords.Size = New System.Drawing.Size(204, 22)
        Me.CMenuNumbersinWords.Text = "Numbers in Words..."
        '
        'CMenuWordstoNumbers
        '
        Me.CMenuWordstoNumbers.Name = "CMenuWordstoNumbers"
        Me.CMenuWordstoNumbers.Size = New System.Drawing.Size(204, 22)
        Me.CMenuWordstoNumbers.Text = "Words to Numbers..."
        '
        'CMenuSpecialCharacters
        '
        Me.CMenuSpecialCharacters.Name = "CMenuSpecialCharacters"
        Me.CMenuSpecialCharacters.Size = New System.Drawing.Size(204, 22)
        Me.CMenuSpecialCharacters.Text = "Special Characters..."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuEnableHotKey
        '
        Me.CMenuEnableHotKey.CheckOnClick = True
        Me.CMenuEnableHotKey.Name = "CMenuEnableHotKey"
        Me.CMenuEnableHotKey.Size = New System.Drawing.Size(204, 22)
        Me.CMenuEnableHotKey.Text = "Enable HotKey"
        '
        'CMenuStartatStartup
        '
        Me.CMenuStartatStartup.CheckOnClick = True
        Me.CMenuStartatStartup.Name = "CMenuStartatStartup"
        Me.CMenuStartatStartup.Size = New System.Drawing.Size(204, 22)
        Me.CMenuStartatStartup.Text = "Start at Startup"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuOptions
        '
        Me.CMenuOptions.Name = "CMenuOptions"
        Me.CMenuOptions.Size = New System.Drawing.Size(204, 22)
        Me.CMenuOptions.Text = "Options"
        '
        'CMenuHelp
        '
        Me.CMenuHelp.Name = "CMenuHelp"
        Me.CMenuHelp.Size = New System.Drawing.Size(204, 22)
        Me.CMenuHelp.Text = "Help"
        '
        'CMenuAbout
        '
        Me.CMenuAbout.Name = "CMenuAbout"
        Me.CMenuAbout.Size = New System.Drawing.Size(204, 22)
        Me.CMenuAbout.Text = "About"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(201, 6)
        '
        'CMenuExit
        '
        Me.CMenuExit.Name = "CMenuExit"
        Me.CMenuExit.Size = New System.Drawing.Size(204, 22)
        Me.CMenuExit.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(624, 458)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Language"
        Me.Label1.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Tamil", "English"})
        Me.ComboBox1.Location = New System.Drawing.Point(682, 455)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox1.TabIndex = 12
        Me.ComboBox1.Visible = False
        '
        'cmLeft
        '
        Me.cmLeft.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmLeftShowWindow, Me.ToolStripMenuItem15, Me.EncodingToolStripMenuItem, Me.ToolStripMenuItem12, Me.cmLeftEncodingNone, Me.cmLeftUnicode, Me.cmLeftTACE16, Me.cmLeftTAM, Me.cmLeftMyEncoding, Me.ToolStripMenuItem13, Me.KeyboardToolStripMenuItem, Me.ToolStripMenuItem14, Me.cmLeftKeyboardNone, Me.cmLeftPhonetic, Me.cmLeftTypewriter, Me.cmLeftTypewriterAfterPulli, Me.cmLeftTamil99})
        Me.cmLeft.Name = "cmLeft"
        Me.cmLeft.Size = New System.Drawing.Size(182, 314)
        '
        'cmLeftShowWindow
        '
        Me.cmLeftShowWindow.Name = "cmLeftShowWindow"
        Me.cmLeftShowWindow.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftShowWindow.Text = "Show Window"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(178, 6)
        '
        'EncodingToolStripMenuItem
        '
        Me.EncodingToolStripMenuItem.BackColor = System.Drawing.Color.Silver
        Me.EncodingToolStripMenuItem.Enabled = False
        Me.EncodingToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.EncodingToolStripMenuItem.Name = "EncodingToolStripMenuItem"
        Me.EncodingToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.EncodingToolStripMenuItem.Text = "Encoding"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(178, 6)
        '
        'cmLeftEncodingNone
        '
        Me.cmLeftEncodingNone.Name = "cmLeftEncodingNone"
        Me.cmLeftEncodingNone.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftEncodingNone.Tag = "0"
        Me.cmLeftEncodingNone.Text = "None"
        '
        'cmLeftUnicode
        '
        Me.cmLeftUnicode.Name = "cmLeftUnicode"
        Me.cmLeftUnicode.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftUnicode.Tag = "1"
        Me.cmLeftUnicode.Text = "Unicode"
        '
        'cmLeftTACE16
        '
        Me.cmLeftTACE16.Name = "cmLeftTACE16"
        Me.cmLeftTACE16.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftTACE16.Tag = "2"
        Me.cmLeftTACE16.Text = "TACE16"
        '
        'cmLeftTAM
        '
        Me.cmLeftTAM.Name = "cmLeftTAM"
        Me.cmLeftTAM.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftTAM.Tag = "3"
        Me.cmLeftTAM.Text = "TAM"
        '
        'cmLeftMyEncoding
        '
        Me.cmLeftMyEncoding.Name = "cmLeftMyEncoding"
        Me.cmLeftMyEncoding.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftMyEncoding.Text = "My Encoding"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(178, 6)
        '
        'KeyboardToolStripMenuItem
        '
        Me.KeyboardToolStripMenuItem.BackColor = System.Drawing.Color.Silver
        Me.KeyboardToolStripMenuItem.Enabled = False
        Me.KeyboardToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.KeyboardToolStripMenuItem.Name = "KeyboardToolStripMenuItem"
        Me.KeyboardToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.KeyboardToolStripMenuItem.Text = "Keyboard"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(178, 6)
        '
        'cmLeftKeyboardNone
        '
        Me.cmLeftKeyboardNone.Name = "cmLeftKeyboardNone"
        Me.cmLeftKeyboardNone.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftKeyboardNone.Tag = "0"
        Me.cmLeftKeyboardNone.Text = "None"
        '
        'cmLeftPhonetic
        '
        Me.cmLeftPhonetic.Name = "cmLeftPhonetic"
        Me.cmLeftPhonetic.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftPhonetic.Tag = "1"
        Me.cmLeftPhonetic.Text = "Phonetic"
        '
        'cmLeftTypewriter
        '
        Me.cmLeftTypewriter.Name = "cmLeftTypewriter"
        Me.cmLeftTypewriter.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftTypewriter.Tag = "2"
        Me.cmLeftTypewriter.Text = "Typewriter"
        '
        'cmLeftTypewriterAfterPulli
        '
        Me.cmLeftTypewriterAfterPulli.Name = "cmLeftTypewriterAfterPulli"
        Me.cmLeftTypewriterAfterPulli.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftTypewriterAfterPulli.Tag = "3"
        Me.cmLeftTypewriterAfterPulli.Text = "Typewriter Afterpulli"
        '
        'cmLeftTamil99
        '
        Me.cmLeftTamil99.Name = "cmLeftTamil99"
        Me.cmLeftTamil99.Size = New System.Drawing.Size(181, 22)
        Me.cmLeftTamil99.Tag = "4"
        Me.cmLeftTamil99.Text = "Tamil99"
        '
        'frmStartScreen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = My.Resources._12
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.lblOnscreenKeyboard)
        Me.Controls.Add(Me.lblKeyboard)
        Me.Controls.Add(Me.lblEncoding)
        Me.Controls.Add(Me.cbKeyboard)
        Me.Controls.Add(Me.cbEncoding)
        Me.Controls.Add(Me.cbOnscreenKeyboard)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.ButtonMinimizetoTray)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.mnuMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmStartScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CyvoRia"
        Me.TransparencyKey = System.Drawing.Color.Silver
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmMenu.ResumeLayout(False)
        Me.cmLeft.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonMinimizetoTray As System.Windows.Forms.Button
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents cbOnscreenKeyboard As System.Windows.Forms.ComboBox
    Friend WithEvents cbEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents cbKeyboard As System.Windows.Forms.ComboBox
    Friend WithEvents lblEncoding As System.Windows.Forms.Label
    Friend WithEvents lblKeyboard As System.Windows.Forms.Label
    Friend WithEvents lblOnscreenKeyboard As System.Windows.Forms.Label
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents mnuMaatri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIconCyvoRia As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuShowWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNumberinWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEncoding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEncodingNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEncodingUnicode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEncodingTACE16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEncodingTAM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboardNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboardPhonetic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboardTypewriter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboardTypewriterAfterpulli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuKeyboardTamil99 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuOnScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOSKNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOSKeeZeeTamil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOSKPhonetic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOSKTypewriter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOSKTamil99 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CMenuStartatStartup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEnableHotKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuAutoCorrect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuTamilNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGetFonts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuMaatri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuNumbersinWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents mnuSpecialCharacters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuSpecialCharacters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckforUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmLeft As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EncodingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmLeftUnicode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftTACE16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftTAM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KeyboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmLeftPhonetic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftTypewriter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftTypewriterAfterPulli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftTamil99 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftShowWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmLeftEncodingNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftKeyboardNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWordstoNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuWordstoNumbers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmLeftMyEncoding As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripSeparator
    Friend WithEvents mnuMyEncoding As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As ToolStripSeparator
End Class
