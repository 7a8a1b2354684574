<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpecialCharacter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpecialCharacter))
        Me.mnuSpecialCharacter = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontSize8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontSize10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontSize12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnicode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTACE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpContent = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstSpecialChars = New System.Windows.Forms.ListView()
        Me.Character = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DescriptioninEnglish = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSelected = New System.Windows.Forms.TextBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.statusstripspecialchar = New System.Windows.Forms.StatusStrip()
        Me.tsStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuSpecialCharacter.SuspendLayout
        Me.statusstripspecialchar.SuspendLayout
        Me.SuspendLayout
        '
        'mnuSpecialCharacter
        '
        Me.mnuSpecialCharacter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuFormat, Me.mnuHelp})
        Me.mnuSpecialCharacter.Location = New System.Drawing.Point(0, 0)
        Me.mnuSpecialCharacter.Name = "mnuSpecialCharacter"
        Me.mnuSpecialCharacter.Size = New System.Drawing.Size(502, 24)
        Me.mnuSpecialCharacter.TabIndex = 0
        Me.mnuSpecialCharacter.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4),System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(134, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuFormat
        '
        Me.mnuFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSize, Me.mnuFont})
        Me.mnuFormat.Name = "mnuFormat"
        Me.mnuFormat.Size = New System.Drawing.Size(57, 20)
        Me.mnuFormat.Text = "Format"
        '
        'mnuSize
        '
        Me.mnuSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFontSize8, Me.mnuFontSize10, Me.mnuFontSize12})
        Me.mnuSize.Name = "mnuSize"
        Me.mnuSize.Size = New System.Drawing.Size(151, 22)
        Me.mnuSize.Text = "Size"
        '
        'mnuFontSize8
        '
        Me.mnuFontSize8.CheckOnClick = true
        Me.mnuFontSize8.Name = "mnuFontSize8"
        Me.mnuFontSize8.Size = New System.Drawing.Size(156, 22)
        Me.mnuFontSize8.Tag = "8"
        Me.mnuFontSize8.Text = "Small (8 pt)"
        '
        'mnuFontSize10
        '
        Me.mnuFontSize10.CheckOnClick = true
        Me.mnuFontSize10.Name = "mnuFontSize10"
        Me.mnuFontSize10.Size = New System.Drawing.Size(156, 22)
        Me.mnuFontSize10.Tag = "10"
        Me.mnuFontSize10.Text = "Medium (10 pt)"
        '
        'mnuFontSize12
        '
        Me.mnuFontSize12.CheckOnClick = true
        Me.mnuFontSize12.Name = "mnuFontSize12"
        Me.mnuFontSize12.Size = New System.Drawing.Size(156, 22)
        Me.mnuFontSize12.Tag = "12"
        Me.mnuFontSize12.Text = "Large (12 pt)"
        '
        'mnuFont
        '
        Me.mnuFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUnicode, Me.mnuTACE})
        Me.mnuFont.Name = "mnuFont"
        Me.mnuFont.Size = New System.Drawing.Size(151, 22)
        Me.mnuFont.Text = "Font Encoding"
        '
        'mnuUnicode
        '
        Me.mnuUnicode.CheckOnClick = true
        Me.mnuUnicode.Name = "mnuUnicode"
        Me.mnuUnicode.Size = New System.Drawing.Size(118, 22)
        Me.mnuUnicode.Tag = "0"
        Me.mnuUnicode.Text = "Unicode"
        '
        'mnuTACE
        '
        Me.mnuTACE.CheckOnClick = true
        Me.mnuTACE.Name = "mnuTACE"
        Me.mnuTACE.Size = New System.Drawing.Size(118, 22)
        Me.mnuTACE.Tag = "1"
        Me.mnuTACE.Text = "TACE"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContent, Me.ToolStripMenuItem1, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContent
        '
        Me.mnuHelpContent.Image = CType(resources.GetObject("mnuHelpContent.Image"),System.Drawing.Image)
        Me.mnuHelpContent.Name = "mnuHelpContent"
        Me.mnuHelpContent.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpContent.Size = New System.Drawing.Size(136, 22)
        Me.mnuHelpContent.Text = "&Content"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(136, 22)
        Me.mnuAbout.Text = "&About"
        '
        'lstSpecialChars
        '
        Me.lstSpecialChars.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Character, Me.Description, Me.DescriptioninEnglish})
        Me.lstSpecialChars.FullRowSelect = true
        Me.lstSpecialChars.GridLines = true
        Me.lstSpecialChars.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstSpecialChars.Location = New System.Drawing.Point(0, 27)
        Me.lstSpecialChars.MultiSelect = false
        Me.lstSpecialChars.Name = "lstSpecialChars"
        Me.lstSpecialChars.Size = New System.Drawing.Size(502, 382)
        Me.lstSpecialChars.TabIndex = 1
        Me.lstSpecialChars.UseCompatibleStateImageBehavior = false
        Me.lstSpecialChars.View = System.Windows.Forms.View.Details
        '
        'Character
        '
        Me.Character.Text = "Character"
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 227
        '
        'DescriptioninEnglish
        '
        Me.DescriptioninEnglish.Text = "Description in English"
        Me.DescriptioninEnglish.Width = 121
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(12, 430)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Characters to copy :"
        '
        'txtSelected
        '
        Me.txtSelected.Location = New System.Drawing.Point(120, 427)
        Me.txtSelected.Name = "txtSelected"
        Me.txtSelected.Size = New System.Drawing.Size(136, 20)
        Me.txtSelected.TabIndex = 3
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(262, 425)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 4
        Me.btnSelect.Text = "Select"
        Me.btnSelect.UseVisualStyleBackColor = true
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(343, 425)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 5
        Me.btnCopy.Text = "&Copy"
        Me.btnCopy.UseVisualStyleBackColor = true
        '
        'statusstripspecialchar
        '
        Me.statusstripspecialchar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsStatus})
        Me.statusstripspecialchar.Location = New System.Drawing.Point(0, 466)
        Me.statusstripspecialchar.Name = "statusstripspecialchar"
        Me.statusstripspecialchar.Size = New System.Drawing.Size(502, 22)
        Me.statusstripspecialchar.SizingGrip = false
        Me.statusstripspecialchar.TabIndex = 6
        Me.statusstripspecialchar.Text = "StatusStrip1"
        '
        'tsStatus
        '
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(0, 17)
        '
        'frmSpecialCharacter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 488)
        Me.Controls.Add(Me.statusstripspecialchar)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtSelected)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstSpecialChars)
        Me.Controls.Add(Me.mnuSpecialCharacter)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuSpecialCharacter
        Me.MaximizeBox = false
        Me.Name = "frmSpecialCharacter"
        Me.Text = "CyvoRia - Special Character"
        Me.mnuSpecialCharacter.ResumeLayout(false)
        Me.mnuSpecialCharacter.PerformLayout
        Me.statusstripspecialchar.ResumeLayout(false)
        Me.statusstripspecialchar.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents mnuSpecialCharacter As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpContent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstSpecialChars As System.Windows.Forms.ListView
    Friend WithEvents Character As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontSize8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontSize10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontSize12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnicode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTACE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescriptioninEnglish As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSelected As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents statusstripspecialchar As System.Windows.Forms.StatusStrip
    Friend WithEvents tsStatus As System.Windows.Forms.ToolStripStatusLabel
End Class
