<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyEncoding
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMyEncoding))
        Me.dgCharacters = New System.Windows.Forms.DataGridView()
        Me.dgFontView = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontView = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TamilCharactersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUnicodeChar = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.cboMyEncodingsList = New System.Windows.Forms.ComboBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlFontControls = New System.Windows.Forms.Panel()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbLeftButtonInserttoCompose = New System.Windows.Forms.RadioButton()
        Me.rbLeftButtonInsert = New System.Windows.Forms.RadioButton()
        Me.btnInsertFromFontView = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbEnterInserttoCompose = New System.Windows.Forms.RadioButton()
        Me.rbEnterInsert = New System.Windows.Forms.RadioButton()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtCharacter = New System.Windows.Forms.TextBox()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.dgCharacters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgFontView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFontControls.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgCharacters
        '
        Me.dgCharacters.AllowUserToAddRows = False
        Me.dgCharacters.AllowUserToDeleteRows = False
        Me.dgCharacters.AllowUserToResizeColumns = False
        Me.dgCharacters.AllowUserToResizeRows = False
        Me.dgCharacters.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCharacters.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgCharacters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCharacters.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCharacters.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgCharacters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCharacters.Location = New System.Drawing.Point(13, 39)
        Me.dgCharacters.MultiSelect = False
        Me.dgCharacters.Name = "dgCharacters"
        Me.dgCharacters.RowHeadersVisible = False
        Me.dgCharacters.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgCharacters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgCharacters.ShowEditingIcon = False
        Me.dgCharacters.ShowRowErrors = False
        Me.dgCharacters.Size = New System.Drawing.Size(746, 469)
        Me.dgCharacters.TabIndex = 0
        '
        'dgFontView
        '
        Me.dgFontView.AllowUserToAddRows = False
        Me.dgFontView.AllowUserToDeleteRows = False
        Me.dgFontView.AllowUserToResizeColumns = False
        Me.dgFontView.AllowUserToResizeRows = False
        Me.dgFontView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgFontView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFontView.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFontView.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgFontView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFontView.Location = New System.Drawing.Point(785, 39)
        Me.dgFontView.MultiSelect = False
        Me.dgFontView.Name = "dgFontView"
        Me.dgFontView.ReadOnly = True
        Me.dgFontView.RowHeadersVisible = False
        Me.dgFontView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgFontView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgFontView.ShowCellErrors = False
        Me.dgFontView.ShowEditingIcon = False
        Me.dgFontView.ShowRowErrors = False
        Me.dgFontView.Size = New System.Drawing.Size(496, 469)
        Me.dgFontView.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 709)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1294, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsStatus
        '
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(120, 17)
        Me.tsStatus.Text = "ToolStripStatusLabel1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.mnuOptions, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1294, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileSave, Me.mnuFileLoad, Me.ToolStripMenuItem1, Me.mnuFileImport, Me.mnuFileExport, Me.ToolStripMenuItem2, Me.mnuFileExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNew.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSave.Text = "S&ave"
        '
        'mnuFileLoad
        '
        Me.mnuFileLoad.Name = "mnuFileLoad"
        Me.mnuFileLoad.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileLoad.Text = "&Load"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFileImport
        '
        Me.mnuFileImport.Name = "mnuFileImport"
        Me.mnuFileImport.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileImport.Text = "&Import"
        '
        'mnuFileExport
        '
        Me.mnuFileExport.Name = "mnuFileExport"
        Me.mnuFileExport.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileExport.Text = "&Export"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFontView, Me.TamilCharactersToolStripMenuItem})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        Me.mnuOptions.Visible = False
        '
        'mnuFontView
        '
        Me.mnuFontView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontSizeToolStripMenuItem, Me.ColorToolStripMenuItem})
        Me.mnuFontView.Name = "mnuFontView"
        Me.mnuFontView.Size = New System.Drawing.Size(162, 22)
        Me.mnuFontView.Text = "&Font View"
        '
        'FontSizeToolStripMenuItem
        '
        Me.FontSizeToolStripMenuItem.Name = "FontSizeToolStripMenuItem"
        Me.FontSizeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FontSizeToolStripMenuItem.Text = "Font Size"
        '
        'ColorToolStripMenuItem
        '
        Me.ColorToolStripMenuItem.Name = "ColorToolStripMenuItem"
        Me.ColorToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ColorToolStripMenuItem.Text = "Color"
        '
        'TamilCharactersToolStripMenuItem
        '
        Me.TamilCharactersToolStripMenuItem.Name = "TamilCharactersToolStripMenuItem"
        Me.TamilCharactersToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.TamilCharactersToolStripMenuItem.Text = "&Tamil Characters"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuAbout.Text = "About"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgFontView, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlFontControls, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgCharacters, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.049127!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 71.53224!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.41863!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1294, 685)
        Me.TableLayoutPanel1.TabIndex = 31
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblFont)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnImport)
        Me.Panel2.Controls.Add(Me.btnExport)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblUnicodeChar)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.cboMyEncodingsList)
        Me.Panel2.Controls.Add(Me.btnLoad)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnSkip)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(13, 514)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(746, 158)
        Me.Panel2.TabIndex = 32
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Olive
        Me.lblFont.Location = New System.Drawing.Point(43, 131)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(51, 17)
        Me.lblFont.TabIndex = 26
        Me.lblFont.Text = "Label1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Font"
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(364, 50)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 25
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(274, 49)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 24
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(381, 6)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(184, 47)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Encodings Installed"
        '
        'lblUnicodeChar
        '
        Me.lblUnicodeChar.AutoSize = True
        Me.lblUnicodeChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnicodeChar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUnicodeChar.Location = New System.Drawing.Point(646, 46)
        Me.lblUnicodeChar.Name = "lblUnicodeChar"
        Me.lblUnicodeChar.Size = New System.Drawing.Size(66, 24)
        Me.lblUnicodeChar.TabIndex = 5
        Me.lblUnicodeChar.Text = "Label1"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(12, 47)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'cboMyEncodingsList
        '
        Me.cboMyEncodingsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMyEncodingsList.FormattingEnabled = True
        Me.cboMyEncodingsList.Location = New System.Drawing.Point(122, 7)
        Me.cboMyEncodingsList.Name = "cboMyEncodingsList"
        Me.cboMyEncodingsList.Size = New System.Drawing.Size(172, 21)
        Me.cboMyEncodingsList.TabIndex = 19
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(300, 6)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 7
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(98, 47)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnSkip
        '
        Me.btnSkip.Location = New System.Drawing.Point(650, 7)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(75, 23)
        Me.btnSkip.TabIndex = 10
        Me.btnSkip.Text = "Skip >>"
        Me.btnSkip.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(542, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Character Selected"
        '
        'pnlFontControls
        '
        Me.pnlFontControls.Controls.Add(Me.lblValue)
        Me.pnlFontControls.Controls.Add(Me.btnClear)
        Me.pnlFontControls.Controls.Add(Me.GroupBox2)
        Me.pnlFontControls.Controls.Add(Me.btnInsertFromFontView)
        Me.pnlFontControls.Controls.Add(Me.GroupBox1)
        Me.pnlFontControls.Controls.Add(Me.btnSelect)
        Me.pnlFontControls.Controls.Add(Me.txtCharacter)
        Me.pnlFontControls.Controls.Add(Me.btnInsert)
        Me.pnlFontControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFontControls.Location = New System.Drawing.Point(785, 514)
        Me.pnlFontControls.Name = "pnlFontControls"
        Me.pnlFontControls.Size = New System.Drawing.Size(496, 158)
        Me.pnlFontControls.TabIndex = 26
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Location = New System.Drawing.Point(392, 7)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(39, 13)
        Me.lblValue.TabIndex = 28
        Me.lblValue.Text = "Label6"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(374, 31)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 29
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbLeftButtonInserttoCompose)
        Me.GroupBox2.Controls.Add(Me.rbLeftButtonInsert)
        Me.GroupBox2.Location = New System.Drawing.Point(240, 87)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(241, 59)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "When I Double Click Mouse Left Button"
        '
        'rbLeftButtonInserttoCompose
        '
        Me.rbLeftButtonInserttoCompose.AutoSize = True
        Me.rbLeftButtonInserttoCompose.Location = New System.Drawing.Point(118, 19)
        Me.rbLeftButtonInserttoCompose.Name = "rbLeftButtonInserttoCompose"
        Me.rbLeftButtonInserttoCompose.Size = New System.Drawing.Size(110, 17)
        Me.rbLeftButtonInserttoCompose.TabIndex = 3
        Me.rbLeftButtonInserttoCompose.TabStop = True
        Me.rbLeftButtonInserttoCompose.Tag = "1"
        Me.rbLeftButtonInserttoCompose.Text = "Insert to Compose"
        Me.rbLeftButtonInserttoCompose.UseVisualStyleBackColor = True
        '
        'rbLeftButtonInsert
        '
        Me.rbLeftButtonInsert.AutoSize = True
        Me.rbLeftButtonInsert.Location = New System.Drawing.Point(26, 19)
        Me.rbLeftButtonInsert.Name = "rbLeftButtonInsert"
        Me.rbLeftButtonInsert.Size = New System.Drawing.Size(51, 17)
        Me.rbLeftButtonInsert.TabIndex = 2
        Me.rbLeftButtonInsert.TabStop = True
        Me.rbLeftButtonInsert.Tag = "0"
        Me.rbLeftButtonInsert.Text = "Insert"
        Me.rbLeftButtonInsert.UseVisualStyleBackColor = True
        '
        'btnInsertFromFontView
        '
        Me.btnInsertFromFontView.Location = New System.Drawing.Point(17, 25)
        Me.btnInsertFromFontView.Name = "btnInsertFromFontView"
        Me.btnInsertFromFontView.Size = New System.Drawing.Size(75, 23)
        Me.btnInsertFromFontView.TabIndex = 11
        Me.btnInsertFromFontView.Text = "<< Insert"
        Me.btnInsertFromFontView.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEnterInserttoCompose)
        Me.GroupBox1.Controls.Add(Me.rbEnterInsert)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 87)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 59)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "When I press Enter"
        '
        'rbEnterInserttoCompose
        '
        Me.rbEnterInserttoCompose.AutoSize = True
        Me.rbEnterInserttoCompose.Location = New System.Drawing.Point(72, 19)
        Me.rbEnterInserttoCompose.Name = "rbEnterInserttoCompose"
        Me.rbEnterInserttoCompose.Size = New System.Drawing.Size(110, 17)
        Me.rbEnterInserttoCompose.TabIndex = 1
        Me.rbEnterInserttoCompose.TabStop = True
        Me.rbEnterInserttoCompose.Tag = "1"
        Me.rbEnterInserttoCompose.Text = "Insert to Compose"
        Me.rbEnterInserttoCompose.UseVisualStyleBackColor = True
        '
        'rbEnterInsert
        '
        Me.rbEnterInsert.AutoSize = True
        Me.rbEnterInsert.Location = New System.Drawing.Point(6, 19)
        Me.rbEnterInsert.Name = "rbEnterInsert"
        Me.rbEnterInsert.Size = New System.Drawing.Size(51, 17)
        Me.rbEnterInsert.TabIndex = 0
        Me.rbEnterInsert.TabStop = True
        Me.rbEnterInsert.Tag = "0"
        Me.rbEnterInsert.Text = "Insert"
        Me.rbEnterInsert.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(98, 14)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(148, 23)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "Insert to Compose >>"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'txtCharacter
        '
        Me.txtCharacter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharacter.Location = New System.Drawing.Point(252, 25)
        Me.txtCharacter.Name = "txtCharacter"
        Me.txtCharacter.Size = New System.Drawing.Size(100, 29)
        Me.txtCharacter.TabIndex = 4
        '
        'btnInsert
        '
        Me.btnInsert.Location = New System.Drawing.Point(98, 42)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(148, 23)
        Me.btnInsert.TabIndex = 9
        Me.btnInsert.Text = "<< Insert Composed Text"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(746, 26)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Tamil Characters"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.Location = New System.Drawing.Point(785, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(496, 26)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Font View"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMyEncoding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1294, 731)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMyEncoding"
        Me.Text = "My Encoding - Lanrorix Tamil"
        CType(Me.dgCharacters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgFontView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlFontControls.ResumeLayout(False)
        Me.pnlFontControls.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgCharacters As System.Windows.Forms.DataGridView
    Friend WithEvents dgFontView As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblUnicodeChar As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents cboMyEncodingsList As System.Windows.Forms.ComboBox
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlFontControls As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLeftButtonInserttoCompose As System.Windows.Forms.RadioButton
    Friend WithEvents rbLeftButtonInsert As System.Windows.Forms.RadioButton
    Friend WithEvents btnInsertFromFontView As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEnterInserttoCompose As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnterInsert As System.Windows.Forms.RadioButton
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents txtCharacter As System.Windows.Forms.TextBox
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents mnuFileImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FontSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TamilCharactersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblValue As System.Windows.Forms.Label

End Class
