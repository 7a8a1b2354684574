<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyboard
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
        Me.mnuMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFILE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVIEW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSmall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMedium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnglishKeys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWINDOW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPhonetic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTypewriter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTamil99 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHELP = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelKeys = New System.Windows.Forms.Panel()
        Me.ButtonOem3 = New System.Windows.Forms.Button()
        Me.ButtonD1 = New System.Windows.Forms.Button()
        Me.ButtonD2 = New System.Windows.Forms.Button()
        Me.ButtonD3 = New System.Windows.Forms.Button()
        Me.ButtonD4 = New System.Windows.Forms.Button()
        Me.ButtonD5 = New System.Windows.Forms.Button()
        Me.ButtonD6 = New System.Windows.Forms.Button()
        Me.ButtonD7 = New System.Windows.Forms.Button()
        Me.ButtonD8 = New System.Windows.Forms.Button()
        Me.ButtonD9 = New System.Windows.Forms.Button()
        Me.ButtonD0 = New System.Windows.Forms.Button()
        Me.ButtonOemMinus = New System.Windows.Forms.Button()
        Me.ButtonOemPlus = New System.Windows.Forms.Button()
        Me.ButtonBackSpace = New System.Windows.Forms.Button()
        Me.ButtonTab = New System.Windows.Forms.Button()
        Me.ButtonQ = New System.Windows.Forms.Button()
        Me.ButtonW = New System.Windows.Forms.Button()
        Me.ButtonE = New System.Windows.Forms.Button()
        Me.ButtonR = New System.Windows.Forms.Button()
        Me.ButtonT = New System.Windows.Forms.Button()
        Me.ButtonY = New System.Windows.Forms.Button()
        Me.ButtonU = New System.Windows.Forms.Button()
        Me.ButtonI = New System.Windows.Forms.Button()
        Me.ButtonO = New System.Windows.Forms.Button()
        Me.ButtonP = New System.Windows.Forms.Button()
        Me.ButtonOem4 = New System.Windows.Forms.Button()
        Me.ButtonOem6 = New System.Windows.Forms.Button()
        Me.ButtonOem5 = New System.Windows.Forms.Button()
        Me.ButtonCapsLock = New System.Windows.Forms.Button()
        Me.ButtonA = New System.Windows.Forms.Button()
        Me.ButtonS = New System.Windows.Forms.Button()
        Me.ButtonD = New System.Windows.Forms.Button()
        Me.ButtonF = New System.Windows.Forms.Button()
        Me.ButtonG = New System.Windows.Forms.Button()
        Me.ButtonH = New System.Windows.Forms.Button()
        Me.ButtonJ = New System.Windows.Forms.Button()
        Me.ButtonK = New System.Windows.Forms.Button()
        Me.ButtonL = New System.Windows.Forms.Button()
        Me.ButtonOem1 = New System.Windows.Forms.Button()
        Me.ButtonOem7 = New System.Windows.Forms.Button()
        Me.ButtonEnter = New System.Windows.Forms.Button()
        Me.ButtonLShift = New System.Windows.Forms.Button()
        Me.ButtonZ = New System.Windows.Forms.Button()
        Me.ButtonX = New System.Windows.Forms.Button()
        Me.ButtonC = New System.Windows.Forms.Button()
        Me.ButtonV = New System.Windows.Forms.Button()
        Me.ButtonB = New System.Windows.Forms.Button()
        Me.ButtonN = New System.Windows.Forms.Button()
        Me.ButtonM = New System.Windows.Forms.Button()
        Me.ButtonOemComma = New System.Windows.Forms.Button()
        Me.ButtonOemPeriod = New System.Windows.Forms.Button()
        Me.ButtonOem2 = New System.Windows.Forms.Button()
        Me.ButtonRShift = New System.Windows.Forms.Button()
        Me.ButtonLControlKey = New System.Windows.Forms.Button()
        Me.ButtonLWin = New System.Windows.Forms.Button()
        Me.ButtonLMenu = New System.Windows.Forms.Button()
        Me.ButtonSpace = New System.Windows.Forms.Button()
        Me.ButtonRMenu = New System.Windows.Forms.Button()
        Me.ButtonRButton = New System.Windows.Forms.Button()
        Me.ButtonRControlKey = New System.Windows.Forms.Button()
        Me.mnuMenu.SuspendLayout()
        Me.PanelKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMenu
        '
        Me.mnuMenu.BackColor = System.Drawing.Color.Black
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFILE, Me.mnuVIEW, Me.mnuWINDOW, Me.mnuHELP})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(723, 24)
        Me.mnuMenu.TabIndex = 0
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuFILE
        '
        Me.mnuFILE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
        Me.mnuFILE.ForeColor = System.Drawing.Color.Gray
        Me.mnuFILE.Name = "mnuFILE"
        Me.mnuFILE.Text = "&FILE"
        '
        'mnuClose
        '
        Me.mnuClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "&Close"
        '
        'mnuVIEW
        '
        Me.mnuVIEW.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextSize, Me.mnuBold, Me.mnuEnglishKeys})
        Me.mnuVIEW.ForeColor = System.Drawing.Color.Gray
        Me.mnuVIEW.Name = "mnuVIEW"
        Me.mnuVIEW.Text = "&VIEW"
        '
        'mnuTextSize
        '
        Me.mnuTextSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSmall, Me.mnuMedium, Me.mnuLarge})
        Me.mnuTextSize.Name = "mnuTextSize"
        Me.mnuTextSize.Text = "Text Si&ze"
        '
        'mnuSmall
        '
        Me.mnuSmall.CheckOnClick = True
        Me.mnuSmall.Tag = "10"
        Me.mnuSmall.Name = "mnuSmall"
        Me.mnuSmall.Text = "&Small (10 pt)"
        '
        'mnuMedium
        '
        Me.mnuMedium.Checked = True
        Me.mnuMedium.CheckOnClick = True
        Me.mnuMedium.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMedium.Tag = "12"
        Me.mnuMedium.Name = "mnuMedium"
        Me.mnuMedium.Text = "&Medium (12 pt)"
        '
        'mnuLarge
        '
        Me.mnuLarge.CheckOnClick = True
        Me.mnuLarge.Tag = "14"
        Me.mnuLarge.Name = "mnuLarge"
        Me.mnuLarge.Text = "&Large (14 pt)"
        '
        'mnuBold
        '
        Me.mnuBold.CheckOnClick = True
        Me.mnuBold.Name = "mnuBold"
        Me.mnuBold.Text = "&Bold"
        '
        'mnuEnglishKeys
        '
        Me.mnuEnglishKeys.Checked = True
        Me.mnuEnglishKeys.CheckOnClick = True
        Me.mnuEnglishKeys.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuEnglishKeys.Name = "mnuEnglishKeys"
        Me.mnuEnglishKeys.Text = "Show &English Keys"
        '
        'mnuWINDOW
        '
        Me.mnuWINDOW.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPhonetic, Me.mnuTypewriter, Me.mnuTamil99})
        Me.mnuWINDOW.ForeColor = System.Drawing.Color.Gray
        Me.mnuWINDOW.Name = "mnuWINDOW"
        Me.mnuWINDOW.Text = "&WINDOW"
        '
        'mnuPhonetic
        '
        Me.mnuPhonetic.Name = "mnuPhonetic"
        Me.mnuPhonetic.Text = "&Phonetic"
        '
        'mnuTypewriter
        '
        Me.mnuTypewriter.Name = "mnuTypewriter"
        Me.mnuTypewriter.Text = "&Typewriter"
        '
        'mnuTamil99
        '
        Me.mnuTamil99.Name = "mnuTamil99"
        Me.mnuTamil99.Text = "Tamil&99"
        '
        'mnuHELP
        '
        Me.mnuHELP.ForeColor = System.Drawing.Color.Gray
        Me.mnuHELP.Name = "mnuHELP"
        Me.mnuHELP.Text = "&HELP"
        '
        'PanelKeys
        '
        Me.PanelKeys.Controls.Add(Me.ButtonOem3)
        Me.PanelKeys.Controls.Add(Me.ButtonD1)
        Me.PanelKeys.Controls.Add(Me.ButtonD2)
        Me.PanelKeys.Controls.Add(Me.ButtonD3)
        Me.PanelKeys.Controls.Add(Me.ButtonD4)
        Me.PanelKeys.Controls.Add(Me.ButtonD5)
        Me.PanelKeys.Controls.Add(Me.ButtonD6)
        Me.PanelKeys.Controls.Add(Me.ButtonD7)
        Me.PanelKeys.Controls.Add(Me.ButtonD8)
        Me.PanelKeys.Controls.Add(Me.ButtonD9)
        Me.PanelKeys.Controls.Add(Me.ButtonD0)
        Me.PanelKeys.Controls.Add(Me.ButtonOemMinus)
        Me.PanelKeys.Controls.Add(Me.ButtonOemPlus)
        Me.PanelKeys.Controls.Add(Me.ButtonBackSpace)
        Me.PanelKeys.Controls.Add(Me.ButtonTab)
        Me.PanelKeys.Controls.Add(Me.ButtonQ)
        Me.PanelKeys.Controls.Add(Me.ButtonW)
        Me.PanelKeys.Controls.Add(Me.ButtonE)
        Me.PanelKeys.Controls.Add(Me.ButtonR)
        Me.PanelKeys.Controls.Add(Me.ButtonT)
        Me.PanelKeys.Controls.Add(Me.ButtonY)
        Me.PanelKeys.Controls.Add(Me.ButtonU)
        Me.PanelKeys.Controls.Add(Me.ButtonI)
        Me.PanelKeys.Controls.Add(Me.ButtonO)
        Me.PanelKeys.Controls.Add(Me.ButtonP)
        Me.PanelKeys.Controls.Add(Me.ButtonOem4)
        Me.PanelKeys.Controls.Add(Me.ButtonOem6)
        Me.PanelKeys.Controls.Add(Me.ButtonOem5)
        Me.PanelKeys.Controls.Add(Me.ButtonCapsLock)
        Me.PanelKeys.Controls.Add(Me.ButtonA)
        Me.PanelKeys.Controls.Add(Me.ButtonS)
        Me.PanelKeys.Controls.Add(Me.ButtonD)
        Me.PanelKeys.Controls.Add(Me.ButtonF)
        Me.PanelKeys.Controls.Add(Me.ButtonG)
        Me.PanelKeys.Controls.Add(Me.ButtonH)
        Me.PanelKeys.Controls.Add(Me.ButtonJ)
        Me.PanelKeys.Controls.Add(Me.ButtonK)
        Me.PanelKeys.Controls.Add(Me.ButtonL)
        Me.PanelKeys.Controls.Add(Me.ButtonOem1)
        Me.PanelKeys.Controls.Add(Me.ButtonOem7)
        Me.PanelKeys.Controls.Add(Me.ButtonEnter)
        Me.PanelKeys.Controls.Add(Me.ButtonLShift)
        Me.PanelKeys.Controls.Add(Me.ButtonZ)
        Me.PanelKeys.Controls.Add(Me.ButtonX)
        Me.PanelKeys.Controls.Add(Me.ButtonC)
        Me.PanelKeys.Controls.Add(Me.ButtonV)
        Me.PanelKeys.Controls.Add(Me.ButtonB)
        Me.PanelKeys.Controls.Add(Me.ButtonN)
        Me.PanelKeys.Controls.Add(Me.ButtonM)
        Me.PanelKeys.Controls.Add(Me.ButtonOemComma)
        Me.PanelKeys.Controls.Add(Me.ButtonOemPeriod)
        Me.PanelKeys.Controls.Add(Me.ButtonOem2)
        Me.PanelKeys.Controls.Add(Me.ButtonRShift)
        Me.PanelKeys.Controls.Add(Me.ButtonLControlKey)
        Me.PanelKeys.Controls.Add(Me.ButtonLWin)
        Me.PanelKeys.Controls.Add(Me.ButtonLMenu)
        Me.PanelKeys.Controls.Add(Me.ButtonSpace)
        Me.PanelKeys.Controls.Add(Me.ButtonRMenu)
        Me.PanelKeys.Controls.Add(Me.ButtonRButton)
        Me.PanelKeys.Controls.Add(Me.ButtonRControlKey)
        Me.PanelKeys.Location = New System.Drawing.Point(0, 27)
        Me.PanelKeys.Name = "PanelKeys"
        Me.PanelKeys.Size = New System.Drawing.Size(723, 243)
        Me.PanelKeys.TabIndex = 1
        '
        'ButtonOem3
        '
        Me.ButtonOem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem3.FlatAppearance.BorderSize = 0
        Me.ButtonOem3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem3.ForeColor = System.Drawing.Color.White
        Me.ButtonOem3.Location = New System.Drawing.Point(3, 3)
        Me.ButtonOem3.Name = "ButtonOem3"
        Me.ButtonOem3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem3.TabIndex = 2
        Me.ButtonOem3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem3.UseVisualStyleBackColor = False
        '
        'ButtonD1
        '
        Me.ButtonD1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD1.FlatAppearance.BorderSize = 0
        Me.ButtonD1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD1.ForeColor = System.Drawing.Color.White
        Me.ButtonD1.Location = New System.Drawing.Point(51, 3)
        Me.ButtonD1.Name = "ButtonD1"
        Me.ButtonD1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD1.TabIndex = 3
        Me.ButtonD1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD1.UseVisualStyleBackColor = False
        '
        'ButtonD2
        '
        Me.ButtonD2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD2.FlatAppearance.BorderSize = 0
        Me.ButtonD2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD2.ForeColor = System.Drawing.Color.White
        Me.ButtonD2.Location = New System.Drawing.Point(99, 3)
        Me.ButtonD2.Name = "ButtonD2"
        Me.ButtonD2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD2.TabIndex = 4
        Me.ButtonD2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD2.UseVisualStyleBackColor = False
        '
        'ButtonD3
        '
        Me.ButtonD3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD3.FlatAppearance.BorderSize = 0
        Me.ButtonD3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD3.ForeColor = System.Drawing.Color.White
        Me.ButtonD3.Location = New System.Drawing.Point(147, 3)
        Me.ButtonD3.Name = "ButtonD3"
        Me.ButtonD3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD3.TabIndex = 5
        Me.ButtonD3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD3.UseVisualStyleBackColor = False
        '
        'ButtonD4
        '
        Me.ButtonD4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD4.FlatAppearance.BorderSize = 0
        Me.ButtonD4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD4.ForeColor = System.Drawing.Color.White
        Me.ButtonD4.Location = New System.Drawing.Point(195, 3)
        Me.ButtonD4.Name = "ButtonD4"
        Me.ButtonD4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD4.TabIndex = 6
        Me.ButtonD4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD4.UseVisualStyleBackColor = False
        '
        'ButtonD5
        '
        Me.ButtonD5.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD5.FlatAppearance.BorderSize = 0
        Me.ButtonD5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD5.ForeColor = System.Drawing.Color.White
        Me.ButtonD5.Location = New System.Drawing.Point(243, 3)
        Me.ButtonD5.Name = "ButtonD5"
        Me.ButtonD5.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD5.TabIndex = 7
        Me.ButtonD5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD5.UseVisualStyleBackColor = False
        '
        'ButtonD6
        '
        Me.ButtonD6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD6.FlatAppearance.BorderSize = 0
        Me.ButtonD6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD6.ForeColor = System.Drawing.Color.White
        Me.ButtonD6.Location = New System.Drawing.Point(291, 3)
        Me.ButtonD6.Name = "ButtonD6"
        Me.ButtonD6.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD6.TabIndex = 8
        Me.ButtonD6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD6.UseVisualStyleBackColor = False
        '
        'ButtonD7
        '
        Me.ButtonD7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD7.FlatAppearance.BorderSize = 0
        Me.ButtonD7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD7.ForeColor = System.Drawing.Color.White
        Me.ButtonD7.Location = New System.Drawing.Point(339, 3)
        Me.ButtonD7.Name = "ButtonD7"
        Me.ButtonD7.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD7.TabIndex = 9
        Me.ButtonD7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD7.UseVisualStyleBackColor = False
        '
        'ButtonD8
        '
        Me.ButtonD8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD8.FlatAppearance.BorderSize = 0
        Me.ButtonD8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD8.ForeColor = System.Drawing.Color.White
        Me.ButtonD8.Location = New System.Drawing.Point(387, 3)
        Me.ButtonD8.Name = "ButtonD8"
        Me.ButtonD8.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD8.TabIndex = 10
        Me.ButtonD8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD8.UseVisualStyleBackColor = False
        '
        'ButtonD9
        '
        Me.ButtonD9.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD9.FlatAppearance.BorderSize = 0
        Me.ButtonD9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD9.ForeColor = System.Drawing.Color.White
        Me.ButtonD9.Location = New System.Drawing.Point(435, 3)
        Me.ButtonD9.Name = "ButtonD9"
        Me.ButtonD9.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD9.TabIndex = 11
        Me.ButtonD9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD9.UseVisualStyleBackColor = False
        '
        'ButtonD0
        '
        Me.ButtonD0.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD0.FlatAppearance.BorderSize = 0
        Me.ButtonD0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD0.ForeColor = System.Drawing.Color.White
        Me.ButtonD0.Location = New System.Drawing.Point(483, 3)
        Me.ButtonD0.Name = "ButtonD0"
        Me.ButtonD0.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD0.TabIndex = 12
        Me.ButtonD0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD0.UseVisualStyleBackColor = False
        '
        'ButtonOemMinus
        '
        Me.ButtonOemMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOemMinus.FlatAppearance.BorderSize = 0
        Me.ButtonOemMinus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOemMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOemMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOemMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOemMinus.ForeColor = System.Drawing.Color.White
        Me.ButtonOemMinus.Location = New System.Drawing.Point(531, 3)
        Me.ButtonOemMinus.Name = "ButtonOemMinus"
        Me.ButtonOemMinus.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOemMinus.TabIndex = 13
        Me.ButtonOemMinus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOemMinus.UseVisualStyleBackColor = False
        '
        'ButtonOemPlus
        '
        Me.ButtonOemPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOemPlus.FlatAppearance.BorderSize = 0
        Me.ButtonOemPlus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOemPlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOemPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOemPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOemPlus.ForeColor = System.Drawing.Color.White
        Me.ButtonOemPlus.Location = New System.Drawing.Point(579, 3)
        Me.ButtonOemPlus.Name = "ButtonOemPlus"
        Me.ButtonOemPlus.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOemPlus.TabIndex = 14
        Me.ButtonOemPlus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOemPlus.UseVisualStyleBackColor = False
        '
        'ButtonBackSpace
        '
        Me.ButtonBackSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonBackSpace.FlatAppearance.BorderSize = 0
        Me.ButtonBackSpace.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonBackSpace.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonBackSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBackSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBackSpace.ForeColor = System.Drawing.Color.White
        Me.ButtonBackSpace.Location = New System.Drawing.Point(627, 3)
        Me.ButtonBackSpace.Name = "ButtonBackSpace"
        Me.ButtonBackSpace.Size = New System.Drawing.Size(93, 45)
        Me.ButtonBackSpace.TabIndex = 15
        Me.ButtonBackSpace.Text = "Backspace"
        Me.ButtonBackSpace.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonBackSpace.UseVisualStyleBackColor = False
        '
        'ButtonTab
        '
        Me.ButtonTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonTab.FlatAppearance.BorderSize = 0
        Me.ButtonTab.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonTab.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonTab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTab.ForeColor = System.Drawing.Color.White
        Me.ButtonTab.Location = New System.Drawing.Point(3, 51)
        Me.ButtonTab.Name = "ButtonTab"
        Me.ButtonTab.Size = New System.Drawing.Size(69, 45)
        Me.ButtonTab.TabIndex = 16
        Me.ButtonTab.Text = "Tab"
        Me.ButtonTab.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonTab.UseVisualStyleBackColor = False
        '
        'ButtonQ
        '
        Me.ButtonQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonQ.FlatAppearance.BorderSize = 0
        Me.ButtonQ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonQ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonQ.ForeColor = System.Drawing.Color.White
        Me.ButtonQ.Location = New System.Drawing.Point(75, 51)
        Me.ButtonQ.Name = "ButtonQ"
        Me.ButtonQ.Size = New System.Drawing.Size(45, 45)
        Me.ButtonQ.TabIndex = 17
        Me.ButtonQ.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonQ.UseVisualStyleBackColor = False
        '
        'ButtonW
        '
        Me.ButtonW.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonW.FlatAppearance.BorderSize = 0
        Me.ButtonW.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonW.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonW.ForeColor = System.Drawing.Color.White
        Me.ButtonW.Location = New System.Drawing.Point(123, 51)
        Me.ButtonW.Name = "ButtonW"
        Me.ButtonW.Size = New System.Drawing.Size(45, 45)
        Me.ButtonW.TabIndex = 18
        Me.ButtonW.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonW.UseVisualStyleBackColor = False
        '
        'ButtonE
        '
        Me.ButtonE.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonE.FlatAppearance.BorderSize = 0
        Me.ButtonE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonE.ForeColor = System.Drawing.Color.White
        Me.ButtonE.Location = New System.Drawing.Point(171, 51)
        Me.ButtonE.Name = "ButtonE"
        Me.ButtonE.Size = New System.Drawing.Size(45, 45)
        Me.ButtonE.TabIndex = 19
        Me.ButtonE.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonE.UseVisualStyleBackColor = False
        '
        'ButtonR
        '
        Me.ButtonR.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonR.FlatAppearance.BorderSize = 0
        Me.ButtonR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonR.ForeColor = System.Drawing.Color.White
        Me.ButtonR.Location = New System.Drawing.Point(219, 51)
        Me.ButtonR.Name = "ButtonR"
        Me.ButtonR.Size = New System.Drawing.Size(45, 45)
        Me.ButtonR.TabIndex = 20
        Me.ButtonR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonR.UseVisualStyleBackColor = False
        '
        'ButtonT
        '
        Me.ButtonT.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonT.FlatAppearance.BorderSize = 0
        Me.ButtonT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonT.ForeColor = System.Drawing.Color.White
        Me.ButtonT.Location = New System.Drawing.Point(267, 51)
        Me.ButtonT.Name = "ButtonT"
        Me.ButtonT.Size = New System.Drawing.Size(45, 45)
        Me.ButtonT.TabIndex = 21
        Me.ButtonT.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonT.UseVisualStyleBackColor = False
        '
        'ButtonY
        '
        Me.ButtonY.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonY.FlatAppearance.BorderSize = 0
        Me.ButtonY.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonY.ForeColor = System.Drawing.Color.White
        Me.ButtonY.Location = New System.Drawing.Point(315, 51)
        Me.ButtonY.Name = "ButtonY"
        Me.ButtonY.Size = New System.Drawing.Size(45, 45)
        Me.ButtonY.TabIndex = 22
        Me.ButtonY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonY.UseVisualStyleBackColor = False
        '
        'ButtonU
        '
        Me.ButtonU.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonU.FlatAppearance.BorderSize = 0
        Me.ButtonU.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonU.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU.ForeColor = System.Drawing.Color.White
        Me.ButtonU.Location = New System.Drawing.Point(363, 51)
        Me.ButtonU.Name = "ButtonU"
        Me.ButtonU.Size = New System.Drawing.Size(45, 45)
        Me.ButtonU.TabIndex = 23
        Me.ButtonU.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonU.UseVisualStyleBackColor = False
        '
        'ButtonI
        '
        Me.ButtonI.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonI.FlatAppearance.BorderSize = 0
        Me.ButtonI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonI.ForeColor = System.Drawing.Color.White
        Me.ButtonI.Location = New System.Drawing.Point(411, 51)
        Me.ButtonI.Name = "ButtonI"
        Me.ButtonI.Size = New System.Drawing.Size(45, 45)
        Me.ButtonI.TabIndex = 24
        Me.ButtonI.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonI.UseVisualStyleBackColor = False
        '
        'ButtonO
        '
        Me.ButtonO.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonO.FlatAppearance.BorderSize = 0
        Me.ButtonO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonO.ForeColor = System.Drawing.Color.White
        Me.ButtonO.Location = New System.Drawing.Point(459, 51)
        Me.ButtonO.Name = "ButtonO"
        Me.ButtonO.Size = New System.Drawing.Size(45, 45)
        Me.ButtonO.TabIndex = 25
        Me.ButtonO.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonO.UseVisualStyleBackColor = False
        '
        'ButtonP
        '
        Me.ButtonP.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonP.FlatAppearance.BorderSize = 0
        Me.ButtonP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonP.ForeColor = System.Drawing.Color.White
        Me.ButtonP.Location = New System.Drawing.Point(507, 51)
        Me.ButtonP.Name = "ButtonP"
        Me.ButtonP.Size = New System.Drawing.Size(45, 45)
        Me.ButtonP.TabIndex = 26
        Me.ButtonP.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonP.UseVisualStyleBackColor = False
        '
        'ButtonOem4
        '
        Me.ButtonOem4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem4.FlatAppearance.BorderSize = 0
        Me.ButtonOem4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem4.ForeColor = System.Drawing.Color.White
        Me.ButtonOem4.Location = New System.Drawing.Point(555, 51)
        Me.ButtonOem4.Name = "ButtonOem4"
        Me.ButtonOem4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem4.TabIndex = 27
        Me.ButtonOem4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem4.UseVisualStyleBackColor = False
        '
        'ButtonOem6
        '
        Me.ButtonOem6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem6.FlatAppearance.BorderSize = 0
        Me.ButtonOem6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem6.ForeColor = System.Drawing.Color.White
        Me.ButtonOem6.Location = New System.Drawing.Point(603, 51)
        Me.ButtonOem6.Name = "ButtonOem6"
        Me.ButtonOem6.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem6.TabIndex = 28
        Me.ButtonOem6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem6.UseVisualStyleBackColor = False
        '
        'ButtonOem5
        '
        Me.ButtonOem5.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem5.FlatAppearance.BorderSize = 0
        Me.ButtonOem5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem5.ForeColor = System.Drawing.Color.White
        Me.ButtonOem5.Location = New System.Drawing.Point(651, 51)
        Me.ButtonOem5.Name = "ButtonOem5"
        Me.ButtonOem5.Size = New System.Drawing.Size(69, 45)
        Me.ButtonOem5.TabIndex = 29
        Me.ButtonOem5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem5.UseVisualStyleBackColor = False
        '
        'ButtonCapsLock
        '
        Me.ButtonCapsLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonCapsLock.FlatAppearance.BorderSize = 0
        Me.ButtonCapsLock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonCapsLock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonCapsLock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCapsLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCapsLock.ForeColor = System.Drawing.Color.White
        Me.ButtonCapsLock.Location = New System.Drawing.Point(3, 99)
        Me.ButtonCapsLock.Name = "ButtonCapsLock"
        Me.ButtonCapsLock.Size = New System.Drawing.Size(81, 45)
        Me.ButtonCapsLock.TabIndex = 30
        Me.ButtonCapsLock.Text = "Caps Lock"
        Me.ButtonCapsLock.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonCapsLock.UseVisualStyleBackColor = False
        '
        'ButtonA
        '
        Me.ButtonA.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonA.FlatAppearance.BorderSize = 0
        Me.ButtonA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonA.ForeColor = System.Drawing.Color.White
        Me.ButtonA.Location = New System.Drawing.Point(87, 99)
        Me.ButtonA.Name = "ButtonA"
        Me.ButtonA.Size = New System.Drawing.Size(45, 45)
        Me.ButtonA.TabIndex = 31
        Me.ButtonA.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonA.UseVisualStyleBackColor = False
        '
        'ButtonS
        '
        Me.ButtonS.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonS.FlatAppearance.BorderSize = 0
        Me.ButtonS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonS.ForeColor = System.Drawing.Color.White
        Me.ButtonS.Location = New System.Drawing.Point(135, 99)
        Me.ButtonS.Name = "ButtonS"
        Me.ButtonS.Size = New System.Drawing.Size(45, 45)
        Me.ButtonS.TabIndex = 32
        Me.ButtonS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonS.UseVisualStyleBackColor = False
        '
        'ButtonD
        '
        Me.ButtonD.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonD.FlatAppearance.BorderSize = 0
        Me.ButtonD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD.ForeColor = System.Drawing.Color.White
        Me.ButtonD.Location = New System.Drawing.Point(183, 99)
        Me.ButtonD.Name = "ButtonD"
        Me.ButtonD.Size = New System.Drawing.Size(45, 45)
        Me.ButtonD.TabIndex = 33
        Me.ButtonD.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonD.UseVisualStyleBackColor = False
        '
        'ButtonF
        '
        Me.ButtonF.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonF.FlatAppearance.BorderSize = 0
        Me.ButtonF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonF.ForeColor = System.Drawing.Color.White
        Me.ButtonF.Location = New System.Drawing.Point(231, 99)
        Me.ButtonF.Name = "ButtonF"
        Me.ButtonF.Size = New System.Drawing.Size(45, 45)
        Me.ButtonF.TabIndex = 34
        Me.ButtonF.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonF.UseVisualStyleBackColor = False
        '
        'ButtonG
        '
        Me.ButtonG.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonG.FlatAppearance.BorderSize = 0
        Me.ButtonG.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonG.ForeColor = System.Drawing.Color.White
        Me.ButtonG.Location = New System.Drawing.Point(279, 99)
        Me.ButtonG.Name = "ButtonG"
        Me.ButtonG.Size = New System.Drawing.Size(45, 45)
        Me.ButtonG.TabIndex = 35
        Me.ButtonG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonG.UseVisualStyleBackColor = False
        '
        'ButtonH
        '
        Me.ButtonH.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonH.FlatAppearance.BorderSize = 0
        Me.ButtonH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonH.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonH.ForeColor = System.Drawing.Color.White
        Me.ButtonH.Location = New System.Drawing.Point(327, 99)
        Me.ButtonH.Name = "ButtonH"
        Me.ButtonH.Size = New System.Drawing.Size(45, 45)
        Me.ButtonH.TabIndex = 36
        Me.ButtonH.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonH.UseVisualStyleBackColor = False
        '
        'ButtonJ
        '
        Me.ButtonJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonJ.FlatAppearance.BorderSize = 0
        Me.ButtonJ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonJ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJ.ForeColor = System.Drawing.Color.White
        Me.ButtonJ.Location = New System.Drawing.Point(375, 99)
        Me.ButtonJ.Name = "ButtonJ"
        Me.ButtonJ.Size = New System.Drawing.Size(45, 45)
        Me.ButtonJ.TabIndex = 37
        Me.ButtonJ.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonJ.UseVisualStyleBackColor = False
        '
        'ButtonK
        '
        Me.ButtonK.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonK.FlatAppearance.BorderSize = 0
        Me.ButtonK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonK.ForeColor = System.Drawing.Color.White
        Me.ButtonK.Location = New System.Drawing.Point(423, 99)
        Me.ButtonK.Name = "ButtonK"
        Me.ButtonK.Size = New System.Drawing.Size(45, 45)
        Me.ButtonK.TabIndex = 38
        Me.ButtonK.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonK.UseVisualStyleBackColor = False
        '
        'ButtonL
        '
        Me.ButtonL.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonL.FlatAppearance.BorderSize = 0
        Me.ButtonL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonL.ForeColor = System.Drawing.Color.White
        Me.ButtonL.Location = New System.Drawing.Point(471, 99)
        Me.ButtonL.Name = "ButtonL"
        Me.ButtonL.Size = New System.Drawing.Size(45, 45)
        Me.ButtonL.TabIndex = 39
        Me.ButtonL.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonL.UseVisualStyleBackColor = False
        '
        'ButtonOem1
        '
        Me.ButtonOem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem1.FlatAppearance.BorderSize = 0
        Me.ButtonOem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem1.ForeColor = System.Drawing.Color.White
        Me.ButtonOem1.Location = New System.Drawing.Point(519, 99)
        Me.ButtonOem1.Name = "ButtonOem1"
        Me.ButtonOem1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem1.TabIndex = 40
        Me.ButtonOem1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem1.UseVisualStyleBackColor = False
        '
        'ButtonOem7
        '
        Me.ButtonOem7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem7.FlatAppearance.BorderSize = 0
        Me.ButtonOem7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem7.ForeColor = System.Drawing.Color.White
        Me.ButtonOem7.Location = New System.Drawing.Point(567, 99)
        Me.ButtonOem7.Name = "ButtonOem7"
        Me.ButtonOem7.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem7.TabIndex = 41
        Me.ButtonOem7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem7.UseVisualStyleBackColor = False
        '
        'ButtonEnter
        '
        Me.ButtonEnter.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonEnter.FlatAppearance.BorderSize = 0
        Me.ButtonEnter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonEnter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonEnter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonEnter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnter.ForeColor = System.Drawing.Color.White
        Me.ButtonEnter.Location = New System.Drawing.Point(615, 99)
        Me.ButtonEnter.Name = "ButtonEnter"
        Me.ButtonEnter.Size = New System.Drawing.Size(105, 45)
        Me.ButtonEnter.TabIndex = 42
        Me.ButtonEnter.Text = "Enter"
        Me.ButtonEnter.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonEnter.UseVisualStyleBackColor = False
        '
        'ButtonLShift
        '
        Me.ButtonLShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonLShift.FlatAppearance.BorderSize = 0
        Me.ButtonLShift.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonLShift.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonLShift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLShift.ForeColor = System.Drawing.Color.White
        Me.ButtonLShift.Location = New System.Drawing.Point(3, 147)
        Me.ButtonLShift.Name = "ButtonLShift"
        Me.ButtonLShift.Size = New System.Drawing.Size(105, 45)
        Me.ButtonLShift.TabIndex = 43
        Me.ButtonLShift.Text = "Shift"
        Me.ButtonLShift.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonLShift.UseVisualStyleBackColor = False
        '
        'ButtonZ
        '
        Me.ButtonZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonZ.FlatAppearance.BorderSize = 0
        Me.ButtonZ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZ.ForeColor = System.Drawing.Color.White
        Me.ButtonZ.Location = New System.Drawing.Point(111, 147)
        Me.ButtonZ.Name = "ButtonZ"
        Me.ButtonZ.Size = New System.Drawing.Size(45, 45)
        Me.ButtonZ.TabIndex = 44
        Me.ButtonZ.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonZ.UseVisualStyleBackColor = False
        '
        'ButtonX
        '
        Me.ButtonX.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonX.FlatAppearance.BorderSize = 0
        Me.ButtonX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX.ForeColor = System.Drawing.Color.White
        Me.ButtonX.Location = New System.Drawing.Point(159, 147)
        Me.ButtonX.Name = "ButtonX"
        Me.ButtonX.Size = New System.Drawing.Size(45, 45)
        Me.ButtonX.TabIndex = 45
        Me.ButtonX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonX.UseVisualStyleBackColor = False
        '
        'ButtonC
        '
        Me.ButtonC.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonC.FlatAppearance.BorderSize = 0
        Me.ButtonC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonC.ForeColor = System.Drawing.Color.White
        Me.ButtonC.Location = New System.Drawing.Point(207, 147)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(45, 45)
        Me.ButtonC.TabIndex = 46
        Me.ButtonC.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonC.UseVisualStyleBackColor = False
        '
        'ButtonV
        '
        Me.ButtonV.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonV.FlatAppearance.BorderSize = 0
        Me.ButtonV.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonV.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonV.ForeColor = System.Drawing.Color.White
        Me.ButtonV.Location = New System.Drawing.Point(255, 147)
        Me.ButtonV.Name = "ButtonV"
        Me.ButtonV.Size = New System.Drawing.Size(45, 45)
        Me.ButtonV.TabIndex = 47
        Me.ButtonV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonV.UseVisualStyleBackColor = False
        '
        'ButtonB
        '
        Me.ButtonB.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonB.FlatAppearance.BorderSize = 0
        Me.ButtonB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonB.ForeColor = System.Drawing.Color.White
        Me.ButtonB.Location = New System.Drawing.Point(303, 147)
        Me.ButtonB.Name = "ButtonB"
        Me.ButtonB.Size = New System.Drawing.Size(45, 45)
        Me.ButtonB.TabIndex = 48
        Me.ButtonB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonB.UseVisualStyleBackColor = False
        '
        'ButtonN
        '
        Me.ButtonN.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonN.FlatAppearance.BorderSize = 0
        Me.ButtonN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonN.ForeColor = System.Drawing.Color.White
        Me.ButtonN.Location = New System.Drawing.Point(351, 147)
        Me.ButtonN.Name = "ButtonN"
        Me.ButtonN.Size = New System.Drawing.Size(45, 45)
        Me.ButtonN.TabIndex = 49
        Me.ButtonN.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonN.UseVisualStyleBackColor = False
        '
        'ButtonM
        '
        Me.ButtonM.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonM.FlatAppearance.BorderSize = 0
        Me.ButtonM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonM.ForeColor = System.Drawing.Color.White
        Me.ButtonM.Location = New System.Drawing.Point(399, 147)
        Me.ButtonM.Name = "ButtonM"
        Me.ButtonM.Size = New System.Drawing.Size(45, 45)
        Me.ButtonM.TabIndex = 50
        Me.ButtonM.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonM.UseVisualStyleBackColor = False
        '
        'ButtonOemComma
        '
        Me.ButtonOemComma.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOemComma.FlatAppearance.BorderSize = 0
        Me.ButtonOemComma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOemComma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOemComma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOemComma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOemComma.ForeColor = System.Drawing.Color.White
        Me.ButtonOemComma.Location = New System.Drawing.Point(447, 147)
        Me.ButtonOemComma.Name = "ButtonOemComma"
        Me.ButtonOemComma.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOemComma.TabIndex = 51
        Me.ButtonOemComma.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOemComma.UseVisualStyleBackColor = False
        '
        'ButtonOemPeriod
        '
        Me.ButtonOemPeriod.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOemPeriod.FlatAppearance.BorderSize = 0
        Me.ButtonOemPeriod.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOemPeriod.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOemPeriod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOemPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOemPeriod.ForeColor = System.Drawing.Color.White
        Me.ButtonOemPeriod.Location = New System.Drawing.Point(495, 147)
        Me.ButtonOemPeriod.Name = "ButtonOemPeriod"
        Me.ButtonOemPeriod.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOemPeriod.TabIndex = 52
        Me.ButtonOemPeriod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOemPeriod.UseVisualStyleBackColor = False
        '
        'ButtonOem2
        '
        Me.ButtonOem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonOem2.FlatAppearance.BorderSize = 0
        Me.ButtonOem2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonOem2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonOem2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOem2.ForeColor = System.Drawing.Color.White
        Me.ButtonOem2.Location = New System.Drawing.Point(543, 147)
        Me.ButtonOem2.Name = "ButtonOem2"
        Me.ButtonOem2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonOem2.TabIndex = 53
        Me.ButtonOem2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonOem2.UseVisualStyleBackColor = False
        '
        'ButtonRShift
        '
        Me.ButtonRShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonRShift.FlatAppearance.BorderSize = 0
        Me.ButtonRShift.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonRShift.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonRShift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRShift.ForeColor = System.Drawing.Color.White
        Me.ButtonRShift.Location = New System.Drawing.Point(591, 147)
        Me.ButtonRShift.Name = "ButtonRShift"
        Me.ButtonRShift.Size = New System.Drawing.Size(129, 45)
        Me.ButtonRShift.TabIndex = 54
        Me.ButtonRShift.Text = "Shift"
        Me.ButtonRShift.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonRShift.UseVisualStyleBackColor = False
        '
        'ButtonLControlKey
        '
        Me.ButtonLControlKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonLControlKey.FlatAppearance.BorderSize = 0
        Me.ButtonLControlKey.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonLControlKey.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonLControlKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLControlKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLControlKey.ForeColor = System.Drawing.Color.White
        Me.ButtonLControlKey.Location = New System.Drawing.Point(3, 195)
        Me.ButtonLControlKey.Name = "ButtonLControlKey"
        Me.ButtonLControlKey.Size = New System.Drawing.Size(69, 45)
        Me.ButtonLControlKey.TabIndex = 55
        Me.ButtonLControlKey.Text = "Ctrl"
        Me.ButtonLControlKey.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonLControlKey.UseVisualStyleBackColor = False
        '
        'ButtonLWin
        '
        Me.ButtonLWin.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonLWin.FlatAppearance.BorderSize = 0
        Me.ButtonLWin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonLWin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonLWin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLWin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLWin.ForeColor = System.Drawing.Color.White
        Me.ButtonLWin.Location = New System.Drawing.Point(75, 195)
        Me.ButtonLWin.Name = "ButtonLWin"
        Me.ButtonLWin.Size = New System.Drawing.Size(57, 45)
        Me.ButtonLWin.TabIndex = 56
        Me.ButtonLWin.Text = "Win"
        Me.ButtonLWin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonLWin.UseVisualStyleBackColor = False
        '
        'ButtonLMenu
        '
        Me.ButtonLMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonLMenu.FlatAppearance.BorderSize = 0
        Me.ButtonLMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonLMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonLMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLMenu.ForeColor = System.Drawing.Color.White
        Me.ButtonLMenu.Location = New System.Drawing.Point(135, 195)
        Me.ButtonLMenu.Name = "ButtonLMenu"
        Me.ButtonLMenu.Size = New System.Drawing.Size(57, 45)
        Me.ButtonLMenu.TabIndex = 57
        Me.ButtonLMenu.Text = "Alt"
        Me.ButtonLMenu.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonLMenu.UseVisualStyleBackColor = False
        '
        'ButtonSpace
        '
        Me.ButtonSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonSpace.FlatAppearance.BorderSize = 0
        Me.ButtonSpace.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonSpace.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpace.ForeColor = System.Drawing.Color.White
        Me.ButtonSpace.Location = New System.Drawing.Point(195, 195)
        Me.ButtonSpace.Name = "ButtonSpace"
        Me.ButtonSpace.Size = New System.Drawing.Size(333, 45)
        Me.ButtonSpace.TabIndex = 58
        Me.ButtonSpace.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpace.UseVisualStyleBackColor = False
        '
        'ButtonRMenu
        '
        Me.ButtonRMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonRMenu.FlatAppearance.BorderSize = 0
        Me.ButtonRMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonRMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonRMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRMenu.ForeColor = System.Drawing.Color.White
        Me.ButtonRMenu.Location = New System.Drawing.Point(531, 195)
        Me.ButtonRMenu.Name = "ButtonRMenu"
        Me.ButtonRMenu.Size = New System.Drawing.Size(57, 45)
        Me.ButtonRMenu.TabIndex = 59
        Me.ButtonRMenu.Text = "Alt"
        Me.ButtonRMenu.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonRMenu.UseVisualStyleBackColor = False
        '
        'ButtonRButton
        '
        Me.ButtonRButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonRButton.FlatAppearance.BorderSize = 0
        Me.ButtonRButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonRButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonRButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRButton.ForeColor = System.Drawing.Color.White
        Me.ButtonRButton.Location = New System.Drawing.Point(591, 195)
        Me.ButtonRButton.Name = "ButtonRButton"
        Me.ButtonRButton.Size = New System.Drawing.Size(57, 45)
        Me.ButtonRButton.TabIndex = 60
        Me.ButtonRButton.Text = "Menu"
        Me.ButtonRButton.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonRButton.UseVisualStyleBackColor = False
        '
        'ButtonRControlKey
        '
        Me.ButtonRControlKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonRControlKey.FlatAppearance.BorderSize = 0
        Me.ButtonRControlKey.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonRControlKey.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonRControlKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRControlKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRControlKey.ForeColor = System.Drawing.Color.White
        Me.ButtonRControlKey.Location = New System.Drawing.Point(651, 195)
        Me.ButtonRControlKey.Name = "ButtonRControlKey"
        Me.ButtonRControlKey.Size = New System.Drawing.Size(69, 45)
        Me.ButtonRControlKey.TabIndex = 61
        Me.ButtonRControlKey.Text = "Ctrl"
        Me.ButtonRControlKey.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonRControlKey.UseVisualStyleBackColor = False
        '
        'frmKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(723, 272)
        Me.Controls.Add(Me.PanelKeys)
        Me.Controls.Add(Me.mnuMenu)
        Me.MainMenuStrip = Me.mnuMenu
        Me.MaximizeBox = False
        Me.Name = "frmKeyboard"
        Me.Text = "CyvoRia - On-screen Keyboard"
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.PanelKeys.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


#Region " TOOLSTRIP MENU "

    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFILE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVIEW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMedium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWINDOW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHELP As System.Windows.Forms.ToolStripMenuItem

#End Region

    Friend WithEvents PanelKeys As System.Windows.Forms.Panel
    Friend WithEvents ButtonM As Button
    Friend WithEvents ButtonC As Button
    Friend WithEvents ButtonV As Button
    Friend WithEvents ButtonOem5 As Button
    Friend WithEvents ButtonOem7 As Button
    Friend WithEvents ButtonOem1 As Button
    Friend WithEvents ButtonL As Button
    Friend WithEvents ButtonK As Button
    Friend WithEvents ButtonJ As Button
    Friend WithEvents ButtonH As Button
    Friend WithEvents ButtonG As Button
    Friend WithEvents ButtonF As Button
    Friend WithEvents ButtonD As Button
    Friend WithEvents ButtonS As Button
    Friend WithEvents ButtonA As Button
    Friend WithEvents ButtonLShift As Button
    Friend WithEvents ButtonOem6 As Button
    Friend WithEvents ButtonOem4 As Button
    Friend WithEvents ButtonP As Button
    Friend WithEvents ButtonO As Button
    Friend WithEvents ButtonI As System.Windows.Forms.Button
    Friend WithEvents ButtonU As System.Windows.Forms.Button
    Friend WithEvents ButtonY As System.Windows.Forms.Button
    Friend WithEvents ButtonT As System.Windows.Forms.Button
    Friend WithEvents ButtonR As System.Windows.Forms.Button
    Friend WithEvents ButtonE As System.Windows.Forms.Button
    Friend WithEvents ButtonW As System.Windows.Forms.Button
    Friend WithEvents ButtonQ As System.Windows.Forms.Button
    Friend WithEvents ButtonTab As System.Windows.Forms.Button
    Friend WithEvents ButtonCapsLock As System.Windows.Forms.Button
    Friend WithEvents ButtonB As System.Windows.Forms.Button
    Friend WithEvents ButtonZ As System.Windows.Forms.Button
    Friend WithEvents ButtonN As System.Windows.Forms.Button
    Friend WithEvents ButtonX As System.Windows.Forms.Button
    Friend WithEvents ButtonOemPlus As System.Windows.Forms.Button
    Friend WithEvents ButtonOemMinus As System.Windows.Forms.Button
    Friend WithEvents ButtonD0 As System.Windows.Forms.Button
    Friend WithEvents ButtonD9 As System.Windows.Forms.Button
    Friend WithEvents ButtonD8 As System.Windows.Forms.Button
    Friend WithEvents ButtonD7 As System.Windows.Forms.Button
    Friend WithEvents ButtonD6 As System.Windows.Forms.Button
    Friend WithEvents ButtonD5 As System.Windows.Forms.Button
    Friend WithEvents ButtonD4 As System.Windows.Forms.Button
    Friend WithEvents ButtonD3 As System.Windows.Forms.Button
    Friend WithEvents ButtonD2 As System.Windows.Forms.Button
    Friend WithEvents ButtonD1 As System.Windows.Forms.Button
    Friend WithEvents ButtonOem3 As System.Windows.Forms.Button
    Friend WithEvents ButtonBackSpace As System.Windows.Forms.Button
    Friend WithEvents ButtonEnter As System.Windows.Forms.Button
    Friend WithEvents ButtonRShift As System.Windows.Forms.Button
    Friend WithEvents ButtonLControlKey As System.Windows.Forms.Button
    Friend WithEvents ButtonRControlKey As System.Windows.Forms.Button
    Friend WithEvents ButtonLMenu As System.Windows.Forms.Button
    Friend WithEvents ButtonRMenu As System.Windows.Forms.Button
    Friend WithEvents ButtonLWin As System.Windows.Forms.Button
    Friend WithEvents ButtonRButton As System.Windows.Forms.Button
    Friend WithEvents ButtonSpace As System.Windows.Forms.Button
    Friend WithEvents ButtonOemComma As System.Windows.Forms.Button
    Friend WithEvents ButtonOemPeriod As System.Windows.Forms.Button
    Friend WithEvents ButtonOem2 As System.Windows.Forms.Button
    Friend WithEvents mnuPhonetic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTypewriter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTamil99 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnglishKeys As System.Windows.Forms.ToolStripMenuItem
End Class
