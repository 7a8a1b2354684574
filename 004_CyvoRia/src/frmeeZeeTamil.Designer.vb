<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeeZeeTamil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmeeZeeTamil))
        Me.ButtonSpace = New System.Windows.Forms.Button()
        Me.ButtonEnter = New System.Windows.Forms.Button()
        Me.ButtonBackSpace = New System.Windows.Forms.Button()
        Me.mnuMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFILE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVIEW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSmall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMedium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHELP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelKeys = New System.Windows.Forms.Panel()
        Me.ButtonSpecial4 = New System.Windows.Forms.Button()
        Me.ButtonSpecial3 = New System.Windows.Forms.Button()
        Me.ButtonSpecial2 = New System.Windows.Forms.Button()
        Me.ButtonSpecial1 = New System.Windows.Forms.Button()
        Me.ButtonModifierAyutham = New System.Windows.Forms.Button()
        Me.ButtonModifier11 = New System.Windows.Forms.Button()
        Me.ButtonModifier10 = New System.Windows.Forms.Button()
        Me.ButtonModifier9 = New System.Windows.Forms.Button()
        Me.ButtonModifier8 = New System.Windows.Forms.Button()
        Me.ButtonModifier7 = New System.Windows.Forms.Button()
        Me.ButtonModifier6 = New System.Windows.Forms.Button()
        Me.ButtonModifier5 = New System.Windows.Forms.Button()
        Me.ButtonModifier4 = New System.Windows.Forms.Button()
        Me.ButtonModifier3 = New System.Windows.Forms.Button()
        Me.ButtonModifier2 = New System.Windows.Forms.Button()
        Me.ButtonModifier1 = New System.Windows.Forms.Button()
        Me.ButtonAyutham = New System.Windows.Forms.Button()
        Me.ButtonUyir12 = New System.Windows.Forms.Button()
        Me.ButtonUyir11 = New System.Windows.Forms.Button()
        Me.ButtonUyir10 = New System.Windows.Forms.Button()
        Me.ButtonUyir9 = New System.Windows.Forms.Button()
        Me.ButtonUyir8 = New System.Windows.Forms.Button()
        Me.ButtonUyir7 = New System.Windows.Forms.Button()
        Me.ButtonUyir6 = New System.Windows.Forms.Button()
        Me.ButtonUyir5 = New System.Windows.Forms.Button()
        Me.ButtonUyir4 = New System.Windows.Forms.Button()
        Me.ButtonUyir3 = New System.Windows.Forms.Button()
        Me.ButtonUyir2 = New System.Windows.Forms.Button()
        Me.ButtonUyir1 = New System.Windows.Forms.Button()
        Me.ButtonMei18 = New System.Windows.Forms.Button()
        Me.ButtonMei17 = New System.Windows.Forms.Button()
        Me.ButtonMei16 = New System.Windows.Forms.Button()
        Me.ButtonMei15 = New System.Windows.Forms.Button()
        Me.ButtonMei14 = New System.Windows.Forms.Button()
        Me.ButtonMei13 = New System.Windows.Forms.Button()
        Me.ButtonMei12 = New System.Windows.Forms.Button()
        Me.ButtonMei11 = New System.Windows.Forms.Button()
        Me.ButtonMei10 = New System.Windows.Forms.Button()
        Me.ButtonMei9 = New System.Windows.Forms.Button()
        Me.ButtonMei8 = New System.Windows.Forms.Button()
        Me.ButtonMei7 = New System.Windows.Forms.Button()
        Me.ButtonMei6 = New System.Windows.Forms.Button()
        Me.ButtonMei5 = New System.Windows.Forms.Button()
        Me.ButtonMei4 = New System.Windows.Forms.Button()
        Me.ButtonMei3 = New System.Windows.Forms.Button()
        Me.ButtonMei2 = New System.Windows.Forms.Button()
        Me.ButtonMei1 = New System.Windows.Forms.Button()
        Me.mnuMenu.SuspendLayout()
        Me.PanelKeys.SuspendLayout()
        Me.SuspendLayout()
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
        Me.ButtonSpace.Location = New System.Drawing.Point(296, 189)
        Me.ButtonSpace.Name = "ButtonSpace"
        Me.ButtonSpace.Size = New System.Drawing.Size(293, 45)
        Me.ButtonSpace.TabIndex = 83
        Me.ButtonSpace.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpace.UseVisualStyleBackColor = False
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
        Me.ButtonEnter.Location = New System.Drawing.Point(606, 189)
        Me.ButtonEnter.Name = "ButtonEnter"
        Me.ButtonEnter.Size = New System.Drawing.Size(125, 45)
        Me.ButtonEnter.TabIndex = 84
        Me.ButtonEnter.Text = "Button1"
        Me.ButtonEnter.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonEnter.UseVisualStyleBackColor = False
        '
        'ButtonBackSpace
        '
        Me.ButtonBackSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonBackSpace.FlatAppearance.BorderSize = 0
        Me.ButtonBackSpace.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonBackSpace.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonBackSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBackSpace.Font = New System.Drawing.Font("Wingdings", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.ButtonBackSpace.ForeColor = System.Drawing.Color.White
        Me.ButtonBackSpace.Location = New System.Drawing.Point(154, 189)
        Me.ButtonBackSpace.Name = "ButtonBackSpace"
        Me.ButtonBackSpace.Size = New System.Drawing.Size(125, 45)
        Me.ButtonBackSpace.TabIndex = 85
        Me.ButtonBackSpace.Text = "Õ"
        Me.ButtonBackSpace.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonBackSpace.UseVisualStyleBackColor = False
        '
        'mnuMenu
        '
        Me.mnuMenu.BackColor = System.Drawing.Color.Black
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFILE, Me.mnuVIEW, Me.mnuHELP})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(884, 24)
        Me.mnuMenu.TabIndex = 86
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuFILE
        '
        Me.mnuFILE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
        Me.mnuFILE.ForeColor = System.Drawing.Color.Gray
        Me.mnuFILE.Name = "mnuFILE"
        Me.mnuFILE.Size = New System.Drawing.Size(40, 20)
        Me.mnuFILE.Text = "&FILE"
        '
        'mnuClose
        '
        Me.mnuClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(103, 22)
        Me.mnuClose.Text = "&Close"
        '
        'mnuVIEW
        '
        Me.mnuVIEW.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextSize, Me.mnuBold})
        Me.mnuVIEW.ForeColor = System.Drawing.Color.Gray
        Me.mnuVIEW.Name = "mnuVIEW"
        Me.mnuVIEW.Size = New System.Drawing.Size(46, 20)
        Me.mnuVIEW.Text = "&VIEW"
        '
        'mnuTextSize
        '
        Me.mnuTextSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSmall, Me.mnuMedium, Me.mnuLarge})
        Me.mnuTextSize.Name = "mnuTextSize"
        Me.mnuTextSize.Size = New System.Drawing.Size(118, 22)
        Me.mnuTextSize.Text = "Text Si&ze"
        '
        'mnuSmall
        '
        Me.mnuSmall.CheckOnClick = True
        Me.mnuSmall.Name = "mnuSmall"
        Me.mnuSmall.Size = New System.Drawing.Size(156, 22)
        Me.mnuSmall.Tag = "10"
        Me.mnuSmall.Text = "&Small (10 pt)"
        '
        'mnuMedium
        '
        Me.mnuMedium.CheckOnClick = True
        Me.mnuMedium.Name = "mnuMedium"
        Me.mnuMedium.Size = New System.Drawing.Size(156, 22)
        Me.mnuMedium.Tag = "12"
        Me.mnuMedium.Text = "&Medium (12 pt)"
        '
        'mnuLarge
        '
        Me.mnuLarge.CheckOnClick = True
        Me.mnuLarge.Name = "mnuLarge"
        Me.mnuLarge.Size = New System.Drawing.Size(156, 22)
        Me.mnuLarge.Tag = "14"
        Me.mnuLarge.Text = "&Large (14 pt)"
        '
        'mnuBold
        '
        Me.mnuBold.CheckOnClick = True
        Me.mnuBold.Name = "mnuBold"
        Me.mnuBold.Size = New System.Drawing.Size(118, 22)
        Me.mnuBold.Text = "&Bold"
        '
        'mnuHELP
        '
        Me.mnuHELP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpHelp, Me.mnuAbout})
        Me.mnuHELP.ForeColor = System.Drawing.Color.Gray
        Me.mnuHELP.Name = "mnuHELP"
        Me.mnuHELP.Size = New System.Drawing.Size(47, 20)
        Me.mnuHELP.Text = "&HELP"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuAbout.Text = "&About"
        '
        'PanelKeys
        '
        Me.PanelKeys.Controls.Add(Me.ButtonSpecial4)
        Me.PanelKeys.Controls.Add(Me.ButtonSpecial3)
        Me.PanelKeys.Controls.Add(Me.ButtonSpecial2)
        Me.PanelKeys.Controls.Add(Me.ButtonSpecial1)
        Me.PanelKeys.Controls.Add(Me.ButtonModifierAyutham)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier11)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier10)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier9)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier8)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier7)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier6)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier5)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier4)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier3)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier2)
        Me.PanelKeys.Controls.Add(Me.ButtonModifier1)
        Me.PanelKeys.Controls.Add(Me.ButtonAyutham)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir12)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir11)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir10)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir9)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir8)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir7)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir6)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir5)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir4)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir3)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir2)
        Me.PanelKeys.Controls.Add(Me.ButtonUyir1)
        Me.PanelKeys.Controls.Add(Me.ButtonMei18)
        Me.PanelKeys.Controls.Add(Me.ButtonMei17)
        Me.PanelKeys.Controls.Add(Me.ButtonMei16)
        Me.PanelKeys.Controls.Add(Me.ButtonMei15)
        Me.PanelKeys.Controls.Add(Me.ButtonMei14)
        Me.PanelKeys.Controls.Add(Me.ButtonMei13)
        Me.PanelKeys.Controls.Add(Me.ButtonMei12)
        Me.PanelKeys.Controls.Add(Me.ButtonMei11)
        Me.PanelKeys.Controls.Add(Me.ButtonMei10)
        Me.PanelKeys.Controls.Add(Me.ButtonMei9)
        Me.PanelKeys.Controls.Add(Me.ButtonMei8)
        Me.PanelKeys.Controls.Add(Me.ButtonMei7)
        Me.PanelKeys.Controls.Add(Me.ButtonMei6)
        Me.PanelKeys.Controls.Add(Me.ButtonMei5)
        Me.PanelKeys.Controls.Add(Me.ButtonMei4)
        Me.PanelKeys.Controls.Add(Me.ButtonMei3)
        Me.PanelKeys.Controls.Add(Me.ButtonMei2)
        Me.PanelKeys.Controls.Add(Me.ButtonMei1)
        Me.PanelKeys.Location = New System.Drawing.Point(0, 27)
        Me.PanelKeys.Name = "PanelKeys"
        Me.PanelKeys.Size = New System.Drawing.Size(883, 156)
        Me.PanelKeys.TabIndex = 87
        '
        'ButtonSpecial4
        '
        Me.ButtonSpecial4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonSpecial4.FlatAppearance.BorderSize = 0
        Me.ButtonSpecial4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonSpecial4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonSpecial4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpecial4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpecial4.ForeColor = System.Drawing.Color.White
        Me.ButtonSpecial4.Location = New System.Drawing.Point(731, 107)
        Me.ButtonSpecial4.Name = "ButtonSpecial4"
        Me.ButtonSpecial4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonSpecial4.TabIndex = 129
        Me.ButtonSpecial4.Text = "Button1"
        Me.ButtonSpecial4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpecial4.UseVisualStyleBackColor = False
        '
        'ButtonSpecial3
        '
        Me.ButtonSpecial3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonSpecial3.FlatAppearance.BorderSize = 0
        Me.ButtonSpecial3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonSpecial3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonSpecial3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpecial3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpecial3.ForeColor = System.Drawing.Color.White
        Me.ButtonSpecial3.Location = New System.Drawing.Point(683, 107)
        Me.ButtonSpecial3.Name = "ButtonSpecial3"
        Me.ButtonSpecial3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonSpecial3.TabIndex = 128
        Me.ButtonSpecial3.Text = "Button1"
        Me.ButtonSpecial3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpecial3.UseVisualStyleBackColor = False
        '
        'ButtonSpecial2
        '
        Me.ButtonSpecial2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonSpecial2.FlatAppearance.BorderSize = 0
        Me.ButtonSpecial2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonSpecial2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonSpecial2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpecial2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpecial2.ForeColor = System.Drawing.Color.White
        Me.ButtonSpecial2.Location = New System.Drawing.Point(731, 56)
        Me.ButtonSpecial2.Name = "ButtonSpecial2"
        Me.ButtonSpecial2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonSpecial2.TabIndex = 127
        Me.ButtonSpecial2.Text = "Button1"
        Me.ButtonSpecial2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpecial2.UseVisualStyleBackColor = False
        '
        'ButtonSpecial1
        '
        Me.ButtonSpecial1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonSpecial1.FlatAppearance.BorderSize = 0
        Me.ButtonSpecial1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonSpecial1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonSpecial1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpecial1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpecial1.ForeColor = System.Drawing.Color.White
        Me.ButtonSpecial1.Location = New System.Drawing.Point(683, 56)
        Me.ButtonSpecial1.Name = "ButtonSpecial1"
        Me.ButtonSpecial1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonSpecial1.TabIndex = 126
        Me.ButtonSpecial1.Text = "Button1"
        Me.ButtonSpecial1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonSpecial1.UseVisualStyleBackColor = False
        '
        'ButtonModifierAyutham
        '
        Me.ButtonModifierAyutham.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifierAyutham.FlatAppearance.BorderSize = 0
        Me.ButtonModifierAyutham.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifierAyutham.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifierAyutham.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifierAyutham.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifierAyutham.ForeColor = System.Drawing.Color.White
        Me.ButtonModifierAyutham.Location = New System.Drawing.Point(611, 107)
        Me.ButtonModifierAyutham.Name = "ButtonModifierAyutham"
        Me.ButtonModifierAyutham.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifierAyutham.TabIndex = 125
        Me.ButtonModifierAyutham.Text = "Button1"
        Me.ButtonModifierAyutham.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifierAyutham.UseVisualStyleBackColor = False
        '
        'ButtonModifier11
        '
        Me.ButtonModifier11.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier11.FlatAppearance.BorderSize = 0
        Me.ButtonModifier11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier11.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier11.Location = New System.Drawing.Point(563, 107)
        Me.ButtonModifier11.Name = "ButtonModifier11"
        Me.ButtonModifier11.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier11.TabIndex = 124
        Me.ButtonModifier11.Text = "Button1"
        Me.ButtonModifier11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier11.UseVisualStyleBackColor = False
        '
        'ButtonModifier10
        '
        Me.ButtonModifier10.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier10.FlatAppearance.BorderSize = 0
        Me.ButtonModifier10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier10.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier10.Location = New System.Drawing.Point(515, 107)
        Me.ButtonModifier10.Name = "ButtonModifier10"
        Me.ButtonModifier10.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier10.TabIndex = 123
        Me.ButtonModifier10.Text = "Button1"
        Me.ButtonModifier10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier10.UseVisualStyleBackColor = False
        '
        'ButtonModifier9
        '
        Me.ButtonModifier9.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier9.FlatAppearance.BorderSize = 0
        Me.ButtonModifier9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier9.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier9.Location = New System.Drawing.Point(467, 107)
        Me.ButtonModifier9.Name = "ButtonModifier9"
        Me.ButtonModifier9.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier9.TabIndex = 122
        Me.ButtonModifier9.Text = "Button1"
        Me.ButtonModifier9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier9.UseVisualStyleBackColor = False
        '
        'ButtonModifier8
        '
        Me.ButtonModifier8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier8.FlatAppearance.BorderSize = 0
        Me.ButtonModifier8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier8.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier8.Location = New System.Drawing.Point(419, 107)
        Me.ButtonModifier8.Name = "ButtonModifier8"
        Me.ButtonModifier8.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier8.TabIndex = 121
        Me.ButtonModifier8.Text = "Button1"
        Me.ButtonModifier8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier8.UseVisualStyleBackColor = False
        '
        'ButtonModifier7
        '
        Me.ButtonModifier7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier7.FlatAppearance.BorderSize = 0
        Me.ButtonModifier7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier7.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier7.Location = New System.Drawing.Point(371, 107)
        Me.ButtonModifier7.Name = "ButtonModifier7"
        Me.ButtonModifier7.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier7.TabIndex = 120
        Me.ButtonModifier7.Text = "Button1"
        Me.ButtonModifier7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier7.UseVisualStyleBackColor = False
        '
        'ButtonModifier6
        '
        Me.ButtonModifier6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier6.FlatAppearance.BorderSize = 0
        Me.ButtonModifier6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier6.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier6.Location = New System.Drawing.Point(323, 107)
        Me.ButtonModifier6.Name = "ButtonModifier6"
        Me.ButtonModifier6.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier6.TabIndex = 119
        Me.ButtonModifier6.Text = "Button1"
        Me.ButtonModifier6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier6.UseVisualStyleBackColor = False
        '
        'ButtonModifier5
        '
        Me.ButtonModifier5.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier5.FlatAppearance.BorderSize = 0
        Me.ButtonModifier5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier5.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier5.Location = New System.Drawing.Point(275, 107)
        Me.ButtonModifier5.Name = "ButtonModifier5"
        Me.ButtonModifier5.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier5.TabIndex = 118
        Me.ButtonModifier5.Text = "Button1"
        Me.ButtonModifier5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier5.UseVisualStyleBackColor = False
        '
        'ButtonModifier4
        '
        Me.ButtonModifier4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier4.FlatAppearance.BorderSize = 0
        Me.ButtonModifier4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier4.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier4.Location = New System.Drawing.Point(227, 107)
        Me.ButtonModifier4.Name = "ButtonModifier4"
        Me.ButtonModifier4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier4.TabIndex = 117
        Me.ButtonModifier4.Text = "Button1"
        Me.ButtonModifier4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier4.UseVisualStyleBackColor = False
        '
        'ButtonModifier3
        '
        Me.ButtonModifier3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier3.FlatAppearance.BorderSize = 0
        Me.ButtonModifier3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier3.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier3.Location = New System.Drawing.Point(179, 107)
        Me.ButtonModifier3.Name = "ButtonModifier3"
        Me.ButtonModifier3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier3.TabIndex = 116
        Me.ButtonModifier3.Text = "Button1"
        Me.ButtonModifier3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier3.UseVisualStyleBackColor = False
        '
        'ButtonModifier2
        '
        Me.ButtonModifier2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier2.FlatAppearance.BorderSize = 0
        Me.ButtonModifier2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier2.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier2.Location = New System.Drawing.Point(131, 107)
        Me.ButtonModifier2.Name = "ButtonModifier2"
        Me.ButtonModifier2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier2.TabIndex = 115
        Me.ButtonModifier2.Text = "Button1"
        Me.ButtonModifier2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier2.UseVisualStyleBackColor = False
        '
        'ButtonModifier1
        '
        Me.ButtonModifier1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonModifier1.FlatAppearance.BorderSize = 0
        Me.ButtonModifier1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonModifier1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonModifier1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonModifier1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier1.ForeColor = System.Drawing.Color.White
        Me.ButtonModifier1.Location = New System.Drawing.Point(83, 107)
        Me.ButtonModifier1.Name = "ButtonModifier1"
        Me.ButtonModifier1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonModifier1.TabIndex = 114
        Me.ButtonModifier1.Text = "Button1"
        Me.ButtonModifier1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonModifier1.UseVisualStyleBackColor = False
        '
        'ButtonAyutham
        '
        Me.ButtonAyutham.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonAyutham.FlatAppearance.BorderSize = 0
        Me.ButtonAyutham.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonAyutham.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonAyutham.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAyutham.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyutham.ForeColor = System.Drawing.Color.White
        Me.ButtonAyutham.Location = New System.Drawing.Point(611, 56)
        Me.ButtonAyutham.Name = "ButtonAyutham"
        Me.ButtonAyutham.Size = New System.Drawing.Size(45, 45)
        Me.ButtonAyutham.TabIndex = 113
        Me.ButtonAyutham.Text = "Button1"
        Me.ButtonAyutham.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonAyutham.UseVisualStyleBackColor = False
        '
        'ButtonUyir12
        '
        Me.ButtonUyir12.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir12.FlatAppearance.BorderSize = 0
        Me.ButtonUyir12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir12.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir12.Location = New System.Drawing.Point(563, 56)
        Me.ButtonUyir12.Name = "ButtonUyir12"
        Me.ButtonUyir12.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir12.TabIndex = 112
        Me.ButtonUyir12.Text = "Button1"
        Me.ButtonUyir12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir12.UseVisualStyleBackColor = False
        '
        'ButtonUyir11
        '
        Me.ButtonUyir11.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir11.FlatAppearance.BorderSize = 0
        Me.ButtonUyir11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir11.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir11.Location = New System.Drawing.Point(515, 56)
        Me.ButtonUyir11.Name = "ButtonUyir11"
        Me.ButtonUyir11.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir11.TabIndex = 111
        Me.ButtonUyir11.Text = "Button1"
        Me.ButtonUyir11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir11.UseVisualStyleBackColor = False
        '
        'ButtonUyir10
        '
        Me.ButtonUyir10.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir10.FlatAppearance.BorderSize = 0
        Me.ButtonUyir10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir10.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir10.Location = New System.Drawing.Point(467, 56)
        Me.ButtonUyir10.Name = "ButtonUyir10"
        Me.ButtonUyir10.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir10.TabIndex = 110
        Me.ButtonUyir10.Text = "Button1"
        Me.ButtonUyir10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir10.UseVisualStyleBackColor = False
        '
        'ButtonUyir9
        '
        Me.ButtonUyir9.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir9.FlatAppearance.BorderSize = 0
        Me.ButtonUyir9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir9.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir9.Location = New System.Drawing.Point(419, 56)
        Me.ButtonUyir9.Name = "ButtonUyir9"
        Me.ButtonUyir9.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir9.TabIndex = 109
        Me.ButtonUyir9.Text = "Button1"
        Me.ButtonUyir9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir9.UseVisualStyleBackColor = False
        '
        'ButtonUyir8
        '
        Me.ButtonUyir8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir8.FlatAppearance.BorderSize = 0
        Me.ButtonUyir8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir8.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir8.Location = New System.Drawing.Point(371, 56)
        Me.ButtonUyir8.Name = "ButtonUyir8"
        Me.ButtonUyir8.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir8.TabIndex = 108
        Me.ButtonUyir8.Text = "Button1"
        Me.ButtonUyir8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir8.UseVisualStyleBackColor = False
        '
        'ButtonUyir7
        '
        Me.ButtonUyir7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir7.FlatAppearance.BorderSize = 0
        Me.ButtonUyir7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir7.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir7.Location = New System.Drawing.Point(323, 56)
        Me.ButtonUyir7.Name = "ButtonUyir7"
        Me.ButtonUyir7.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir7.TabIndex = 107
        Me.ButtonUyir7.Text = "Button1"
        Me.ButtonUyir7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir7.UseVisualStyleBackColor = False
        '
        'ButtonUyir6
        '
        Me.ButtonUyir6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir6.FlatAppearance.BorderSize = 0
        Me.ButtonUyir6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir6.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir6.Location = New System.Drawing.Point(275, 56)
        Me.ButtonUyir6.Name = "ButtonUyir6"
        Me.ButtonUyir6.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir6.TabIndex = 106
        Me.ButtonUyir6.Text = "Button1"
        Me.ButtonUyir6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir6.UseVisualStyleBackColor = False
        '
        'ButtonUyir5
        '
        Me.ButtonUyir5.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir5.FlatAppearance.BorderSize = 0
        Me.ButtonUyir5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir5.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir5.Location = New System.Drawing.Point(227, 56)
        Me.ButtonUyir5.Name = "ButtonUyir5"
        Me.ButtonUyir5.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir5.TabIndex = 105
        Me.ButtonUyir5.Text = "Button1"
        Me.ButtonUyir5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir5.UseVisualStyleBackColor = False
        '
        'ButtonUyir4
        '
        Me.ButtonUyir4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir4.FlatAppearance.BorderSize = 0
        Me.ButtonUyir4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir4.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir4.Location = New System.Drawing.Point(179, 56)
        Me.ButtonUyir4.Name = "ButtonUyir4"
        Me.ButtonUyir4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir4.TabIndex = 104
        Me.ButtonUyir4.Text = "Button1"
        Me.ButtonUyir4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir4.UseVisualStyleBackColor = False
        '
        'ButtonUyir3
        '
        Me.ButtonUyir3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir3.FlatAppearance.BorderSize = 0
        Me.ButtonUyir3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir3.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir3.Location = New System.Drawing.Point(131, 56)
        Me.ButtonUyir3.Name = "ButtonUyir3"
        Me.ButtonUyir3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir3.TabIndex = 103
        Me.ButtonUyir3.Text = "Button1"
        Me.ButtonUyir3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir3.UseVisualStyleBackColor = False
        '
        'ButtonUyir2
        '
        Me.ButtonUyir2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir2.FlatAppearance.BorderSize = 0
        Me.ButtonUyir2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir2.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir2.Location = New System.Drawing.Point(83, 56)
        Me.ButtonUyir2.Name = "ButtonUyir2"
        Me.ButtonUyir2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir2.TabIndex = 102
        Me.ButtonUyir2.Text = "Button1"
        Me.ButtonUyir2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir2.UseVisualStyleBackColor = False
        '
        'ButtonUyir1
        '
        Me.ButtonUyir1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonUyir1.FlatAppearance.BorderSize = 0
        Me.ButtonUyir1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonUyir1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonUyir1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUyir1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUyir1.ForeColor = System.Drawing.Color.White
        Me.ButtonUyir1.Location = New System.Drawing.Point(35, 56)
        Me.ButtonUyir1.Name = "ButtonUyir1"
        Me.ButtonUyir1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonUyir1.TabIndex = 101
        Me.ButtonUyir1.Text = "Button1"
        Me.ButtonUyir1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonUyir1.UseVisualStyleBackColor = False
        '
        'ButtonMei18
        '
        Me.ButtonMei18.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei18.FlatAppearance.BorderSize = 0
        Me.ButtonMei18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei18.ForeColor = System.Drawing.Color.White
        Me.ButtonMei18.Location = New System.Drawing.Point(827, 5)
        Me.ButtonMei18.Name = "ButtonMei18"
        Me.ButtonMei18.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei18.TabIndex = 100
        Me.ButtonMei18.Text = "Button1"
        Me.ButtonMei18.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei18.UseVisualStyleBackColor = False
        '
        'ButtonMei17
        '
        Me.ButtonMei17.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei17.FlatAppearance.BorderSize = 0
        Me.ButtonMei17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei17.ForeColor = System.Drawing.Color.White
        Me.ButtonMei17.Location = New System.Drawing.Point(779, 5)
        Me.ButtonMei17.Name = "ButtonMei17"
        Me.ButtonMei17.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei17.TabIndex = 99
        Me.ButtonMei17.Text = "Button1"
        Me.ButtonMei17.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei17.UseVisualStyleBackColor = False
        '
        'ButtonMei16
        '
        Me.ButtonMei16.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei16.FlatAppearance.BorderSize = 0
        Me.ButtonMei16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei16.ForeColor = System.Drawing.Color.White
        Me.ButtonMei16.Location = New System.Drawing.Point(731, 5)
        Me.ButtonMei16.Name = "ButtonMei16"
        Me.ButtonMei16.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei16.TabIndex = 98
        Me.ButtonMei16.Text = "Button1"
        Me.ButtonMei16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei16.UseVisualStyleBackColor = False
        '
        'ButtonMei15
        '
        Me.ButtonMei15.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei15.FlatAppearance.BorderSize = 0
        Me.ButtonMei15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei15.ForeColor = System.Drawing.Color.White
        Me.ButtonMei15.Location = New System.Drawing.Point(683, 5)
        Me.ButtonMei15.Name = "ButtonMei15"
        Me.ButtonMei15.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei15.TabIndex = 97
        Me.ButtonMei15.Text = "Button1"
        Me.ButtonMei15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei15.UseVisualStyleBackColor = False
        '
        'ButtonMei14
        '
        Me.ButtonMei14.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei14.FlatAppearance.BorderSize = 0
        Me.ButtonMei14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei14.ForeColor = System.Drawing.Color.White
        Me.ButtonMei14.Location = New System.Drawing.Point(635, 5)
        Me.ButtonMei14.Name = "ButtonMei14"
        Me.ButtonMei14.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei14.TabIndex = 96
        Me.ButtonMei14.Text = "Button1"
        Me.ButtonMei14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei14.UseVisualStyleBackColor = False
        '
        'ButtonMei13
        '
        Me.ButtonMei13.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei13.FlatAppearance.BorderSize = 0
        Me.ButtonMei13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei13.ForeColor = System.Drawing.Color.White
        Me.ButtonMei13.Location = New System.Drawing.Point(587, 5)
        Me.ButtonMei13.Name = "ButtonMei13"
        Me.ButtonMei13.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei13.TabIndex = 95
        Me.ButtonMei13.Text = "Button1"
        Me.ButtonMei13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei13.UseVisualStyleBackColor = False
        '
        'ButtonMei12
        '
        Me.ButtonMei12.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei12.FlatAppearance.BorderSize = 0
        Me.ButtonMei12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei12.ForeColor = System.Drawing.Color.White
        Me.ButtonMei12.Location = New System.Drawing.Point(539, 5)
        Me.ButtonMei12.Name = "ButtonMei12"
        Me.ButtonMei12.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei12.TabIndex = 94
        Me.ButtonMei12.Text = "Button1"
        Me.ButtonMei12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei12.UseVisualStyleBackColor = False
        '
        'ButtonMei11
        '
        Me.ButtonMei11.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei11.FlatAppearance.BorderSize = 0
        Me.ButtonMei11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei11.ForeColor = System.Drawing.Color.White
        Me.ButtonMei11.Location = New System.Drawing.Point(491, 5)
        Me.ButtonMei11.Name = "ButtonMei11"
        Me.ButtonMei11.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei11.TabIndex = 93
        Me.ButtonMei11.Text = "Button1"
        Me.ButtonMei11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei11.UseVisualStyleBackColor = False
        '
        'ButtonMei10
        '
        Me.ButtonMei10.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei10.FlatAppearance.BorderSize = 0
        Me.ButtonMei10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei10.ForeColor = System.Drawing.Color.White
        Me.ButtonMei10.Location = New System.Drawing.Point(443, 5)
        Me.ButtonMei10.Name = "ButtonMei10"
        Me.ButtonMei10.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei10.TabIndex = 92
        Me.ButtonMei10.Text = "Button1"
        Me.ButtonMei10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei10.UseVisualStyleBackColor = False
        '
        'ButtonMei9
        '
        Me.ButtonMei9.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei9.FlatAppearance.BorderSize = 0
        Me.ButtonMei9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei9.ForeColor = System.Drawing.Color.White
        Me.ButtonMei9.Location = New System.Drawing.Point(395, 5)
        Me.ButtonMei9.Name = "ButtonMei9"
        Me.ButtonMei9.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei9.TabIndex = 91
        Me.ButtonMei9.Text = "Button1"
        Me.ButtonMei9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei9.UseVisualStyleBackColor = False
        '
        'ButtonMei8
        '
        Me.ButtonMei8.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei8.FlatAppearance.BorderSize = 0
        Me.ButtonMei8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei8.ForeColor = System.Drawing.Color.White
        Me.ButtonMei8.Location = New System.Drawing.Point(347, 5)
        Me.ButtonMei8.Name = "ButtonMei8"
        Me.ButtonMei8.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei8.TabIndex = 90
        Me.ButtonMei8.Text = "Button1"
        Me.ButtonMei8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei8.UseVisualStyleBackColor = False
        '
        'ButtonMei7
        '
        Me.ButtonMei7.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei7.FlatAppearance.BorderSize = 0
        Me.ButtonMei7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei7.ForeColor = System.Drawing.Color.White
        Me.ButtonMei7.Location = New System.Drawing.Point(299, 5)
        Me.ButtonMei7.Name = "ButtonMei7"
        Me.ButtonMei7.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei7.TabIndex = 89
        Me.ButtonMei7.Text = "Button1"
        Me.ButtonMei7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei7.UseVisualStyleBackColor = False
        '
        'ButtonMei6
        '
        Me.ButtonMei6.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei6.FlatAppearance.BorderSize = 0
        Me.ButtonMei6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei6.ForeColor = System.Drawing.Color.White
        Me.ButtonMei6.Location = New System.Drawing.Point(251, 5)
        Me.ButtonMei6.Name = "ButtonMei6"
        Me.ButtonMei6.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei6.TabIndex = 88
        Me.ButtonMei6.Text = "Button1"
        Me.ButtonMei6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei6.UseVisualStyleBackColor = False
        '
        'ButtonMei5
        '
        Me.ButtonMei5.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei5.FlatAppearance.BorderSize = 0
        Me.ButtonMei5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei5.ForeColor = System.Drawing.Color.White
        Me.ButtonMei5.Location = New System.Drawing.Point(203, 5)
        Me.ButtonMei5.Name = "ButtonMei5"
        Me.ButtonMei5.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei5.TabIndex = 87
        Me.ButtonMei5.Text = "Button1"
        Me.ButtonMei5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei5.UseVisualStyleBackColor = False
        '
        'ButtonMei4
        '
        Me.ButtonMei4.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei4.FlatAppearance.BorderSize = 0
        Me.ButtonMei4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei4.ForeColor = System.Drawing.Color.White
        Me.ButtonMei4.Location = New System.Drawing.Point(155, 5)
        Me.ButtonMei4.Name = "ButtonMei4"
        Me.ButtonMei4.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei4.TabIndex = 86
        Me.ButtonMei4.Text = "Button1"
        Me.ButtonMei4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei4.UseVisualStyleBackColor = False
        '
        'ButtonMei3
        '
        Me.ButtonMei3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei3.FlatAppearance.BorderSize = 0
        Me.ButtonMei3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei3.ForeColor = System.Drawing.Color.White
        Me.ButtonMei3.Location = New System.Drawing.Point(107, 5)
        Me.ButtonMei3.Name = "ButtonMei3"
        Me.ButtonMei3.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei3.TabIndex = 85
        Me.ButtonMei3.Text = "Button1"
        Me.ButtonMei3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei3.UseVisualStyleBackColor = False
        '
        'ButtonMei2
        '
        Me.ButtonMei2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei2.FlatAppearance.BorderSize = 0
        Me.ButtonMei2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei2.ForeColor = System.Drawing.Color.White
        Me.ButtonMei2.Location = New System.Drawing.Point(59, 5)
        Me.ButtonMei2.Name = "ButtonMei2"
        Me.ButtonMei2.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei2.TabIndex = 84
        Me.ButtonMei2.Text = "Button1"
        Me.ButtonMei2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei2.UseVisualStyleBackColor = False
        '
        'ButtonMei1
        '
        Me.ButtonMei1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ButtonMei1.FlatAppearance.BorderSize = 0
        Me.ButtonMei1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonMei1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButtonMei1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMei1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMei1.ForeColor = System.Drawing.Color.White
        Me.ButtonMei1.Location = New System.Drawing.Point(11, 5)
        Me.ButtonMei1.Name = "ButtonMei1"
        Me.ButtonMei1.Size = New System.Drawing.Size(45, 45)
        Me.ButtonMei1.TabIndex = 83
        Me.ButtonMei1.Text = "Button1"
        Me.ButtonMei1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonMei1.UseVisualStyleBackColor = False
        '
        'frmeeZeeTamil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(884, 261)
        Me.Controls.Add(Me.PanelKeys)
        Me.Controls.Add(Me.ButtonBackSpace)
        Me.Controls.Add(Me.ButtonEnter)
        Me.Controls.Add(Me.ButtonSpace)
        Me.Controls.Add(Me.mnuMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmeeZeeTamil"
        Me.Text = "CyvoRia - eeZee Tamil Keyboard"
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.PanelKeys.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSpace As System.Windows.Forms.Button
    Friend WithEvents ButtonEnter As System.Windows.Forms.Button
    Friend WithEvents ButtonBackSpace As System.Windows.Forms.Button
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFILE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVIEW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMedium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHELP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelKeys As System.Windows.Forms.Panel
    Friend WithEvents ButtonSpecial4 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpecial3 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpecial2 As System.Windows.Forms.Button
    Friend WithEvents ButtonSpecial1 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifierAyutham As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier11 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier10 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier9 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier8 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier7 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier6 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier5 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier4 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier3 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier2 As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier1 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyutham As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir12 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir11 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir10 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir9 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir8 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir7 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir6 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir5 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir4 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir3 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUyir1 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei18 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei17 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei16 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei15 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei14 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei13 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei12 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei11 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei10 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei9 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei8 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei7 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei6 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei5 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei4 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei3 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei2 As System.Windows.Forms.Button
    Friend WithEvents ButtonMei1 As System.Windows.Forms.Button
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem

End Class
