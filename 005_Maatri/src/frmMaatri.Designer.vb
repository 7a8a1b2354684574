Partial Class frmMaatri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaatri))
        Me.mnuMaatraan = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvertNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSplitVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSplitHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSource = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewConverted = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.splitTextbox = New System.Windows.Forms.SplitContainer()
        Me.rtxtSource = New System.Windows.Forms.RichTextBox()
        Me.CmenuS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmSOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmSCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmSClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtxtConvert = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tsMaatraan = New System.Windows.Forms.ToolStrip()
        Me.tsNew = New System.Windows.Forms.ToolStripButton()
        Me.tsOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsSave = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.tsCut = New System.Windows.Forms.ToolStripButton()
        Me.tsCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsPaste = New System.Windows.Forms.ToolStripButton()
        Me.tsClear = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblFrom = New System.Windows.Forms.ToolStripLabel()
        Me.tscboFrom = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblTo = New System.Windows.Forms.ToolStripLabel()
        Me.tscboTo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnConvert = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFormat = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton()
        Me.ssMaatri = New System.Windows.Forms.StatusStrip()
        Me.tsStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspProcess = New System.Windows.Forms.ToolStripProgressBar()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.mnuMaatraan.SuspendLayout
        CType(Me.splitTextbox,System.ComponentModel.ISupportInitialize).BeginInit
        Me.splitTextbox.Panel1.SuspendLayout
        Me.splitTextbox.Panel2.SuspendLayout
        Me.splitTextbox.SuspendLayout
        Me.CmenuS.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        Me.tsMaatraan.SuspendLayout
        Me.ssMaatri.SuspendLayout
        Me.SuspendLayout
        '
        'mnuMaatraan
        '
        Me.mnuMaatraan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuConvert, Me.mnuView, Me.HelpToolStripMenuItem})
        Me.mnuMaatraan.Location = New System.Drawing.Point(0, 0)
        Me.mnuMaatraan.Name = "mnuMaatraan"
        Me.mnuMaatraan.Size = New System.Drawing.Size(787, 24)
        Me.mnuMaatraan.TabIndex = 0
        Me.mnuMaatraan.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.toolStripSeparator5, Me.mnuSave, Me.toolStripSeparator6, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"),System.Drawing.Image)
        Me.mnuNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(152, 22)
        Me.mnuNew.Text = "&New"
        Me.mnuNew.ToolTipText = "Clears Source and Converted Text"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"),System.Drawing.Image)
        Me.mnuOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.mnuOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuOpen.Text = "&Open"
        Me.mnuOpen.ToolTipText = "Opens a file"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(149, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"),System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuSave.Text = "&Save"
        Me.mnuSave.ToolTipText = "Saves the converted file"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(149, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "E&xit"
        Me.mnuExit.ToolTipText = "Closes this application"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.toolStripSeparator9, Me.mnuSelectAll, Me.mnuClear})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"),System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X),System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(164, 22)
        Me.mnuCut.Text = "Cu&t"
        Me.mnuCut.ToolTipText = "Cuts the selected text"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"),System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C),System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(164, 22)
        Me.mnuCopy.Text = "&Copy"
        Me.mnuCopy.ToolTipText = "Copies the selected text"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"),System.Drawing.Image)
        Me.mnuPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V),System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(164, 22)
        Me.mnuPaste.Text = "&Paste"
        Me.mnuPaste.ToolTipText = "Pastes from clipboard"
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(161, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(164, 22)
        Me.mnuSelectAll.Text = "Select &All"
        Me.mnuSelectAll.ToolTipText = "Selects all text "
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete),System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(164, 22)
        Me.mnuClear.Text = "C&lear"
        Me.mnuClear.ToolTipText = "Clears selected text"
        '
        'mnuConvert
        '
        Me.mnuConvert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConvertNow, Me.mnuFormat})
        Me.mnuConvert.Name = "mnuConvert"
        Me.mnuConvert.Size = New System.Drawing.Size(61, 20)
        Me.mnuConvert.Text = "&Convert"
        '
        'mnuConvertNow
        '
        Me.mnuConvertNow.Name = "mnuConvertNow"
        Me.mnuConvertNow.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.T),System.Windows.Forms.Keys)
        Me.mnuConvertNow.Size = New System.Drawing.Size(217, 22)
        Me.mnuConvertNow.Text = "Conver&t Now"
        '
        'mnuFormat
        '
        Me.mnuFormat.Name = "mnuFormat"
        Me.mnuFormat.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.R),System.Windows.Forms.Keys)
        Me.mnuFormat.Size = New System.Drawing.Size(217, 22)
        Me.mnuFormat.Text = "Fo&rmat Now"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SplitToolStripMenuItem, Me.DocumentToolStripMenuItem})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'SplitToolStripMenuItem
        '
        Me.SplitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSplitVertical, Me.mnuSplitHorizontal})
        Me.SplitToolStripMenuItem.Name = "SplitToolStripMenuItem"
        Me.SplitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SplitToolStripMenuItem.Text = "Split"
        Me.SplitToolStripMenuItem.ToolTipText = "Selects how Source and Converted text box are to splitted"
        '
        'mnuSplitVertical
        '
        Me.mnuSplitVertical.Name = "mnuSplitVertical"
        Me.mnuSplitVertical.Size = New System.Drawing.Size(129, 22)
        Me.mnuSplitVertical.Text = "Veritcal"
        '
        'mnuSplitHorizontal
        '
        Me.mnuSplitHorizontal.Name = "mnuSplitHorizontal"
        Me.mnuSplitHorizontal.Size = New System.Drawing.Size(129, 22)
        Me.mnuSplitHorizontal.Text = "Horizontal"
        '
        'DocumentToolStripMenuItem
        '
        Me.DocumentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewSource, Me.mnuViewConverted})
        Me.DocumentToolStripMenuItem.Name = "DocumentToolStripMenuItem"
        Me.DocumentToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DocumentToolStripMenuItem.Text = "Document"
        Me.DocumentToolStripMenuItem.ToolTipText = "Select which documents to show"
        '
        'mnuViewSource
        '
        Me.mnuViewSource.CheckOnClick = true
        Me.mnuViewSource.Name = "mnuViewSource"
        Me.mnuViewSource.Size = New System.Drawing.Size(129, 22)
        Me.mnuViewSource.Text = "Source"
        '
        'mnuViewConverted
        '
        Me.mnuViewConverted.CheckOnClick = true
        Me.mnuViewConverted.Name = "mnuViewConverted"
        Me.mnuViewConverted.Size = New System.Drawing.Size(129, 22)
        Me.mnuViewConverted.Text = "Converted"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpHelp, Me.toolStripSeparator10, Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Image = CType(resources.GetObject("mnuHelpHelp.Image"),System.Drawing.Image)
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpHelp.Text = "&Help"
        '
        'toolStripSeparator10
        '
        Me.toolStripSeparator10.Name = "toolStripSeparator10"
        Me.toolStripSeparator10.Size = New System.Drawing.Size(149, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuAbout.Text = "&About..."
        '
        'splitTextbox
        '
        Me.splitTextbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTextbox.Location = New System.Drawing.Point(3, 28)
        Me.splitTextbox.Name = "splitTextbox"
        '
        'splitTextbox.Panel1
        '
        Me.splitTextbox.Panel1.Controls.Add(Me.rtxtSource)
        '
        'splitTextbox.Panel2
        '
        Me.splitTextbox.Panel2.Controls.Add(Me.rtxtConvert)
        Me.splitTextbox.Size = New System.Drawing.Size(781, 399)
        Me.splitTextbox.SplitterDistance = 259
        Me.splitTextbox.TabIndex = 1
        '
        'rtxtSource
        '
        Me.rtxtSource.ContextMenuStrip = Me.CmenuS
        Me.rtxtSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtSource.Location = New System.Drawing.Point(0, 0)
        Me.rtxtSource.Name = "rtxtSource"
        Me.rtxtSource.Size = New System.Drawing.Size(259, 399)
        Me.rtxtSource.TabIndex = 0
        Me.rtxtSource.Text = ""
        '
        'CmenuS
        '
        Me.CmenuS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmSOpen, Me.cmSFont, Me.ToolStripMenuItem3, Me.cmSCut, Me.cmSCopy, Me.cmSPaste, Me.ToolStripMenuItem2, Me.cmSClear, Me.cmSSelectAll})
        Me.CmenuS.Name = "Cmenu"
        Me.CmenuS.Size = New System.Drawing.Size(180, 170)
        '
        'CmSOpen
        '
        Me.CmSOpen.Name = "CmSOpen"
        Me.CmSOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.CmSOpen.Size = New System.Drawing.Size(179, 22)
        Me.CmSOpen.Text = "Open"
        '
        'cmSFont
        '
        Me.cmSFont.Image = CType(resources.GetObject("cmSFont.Image"),System.Drawing.Image)
        Me.cmSFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmSFont.Name = "cmSFont"
        Me.cmSFont.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F),System.Windows.Forms.Keys)
        Me.cmSFont.Size = New System.Drawing.Size(179, 22)
        Me.cmSFont.Text = "&Font..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(176, 6)
        '
        'cmSCut
        '
        Me.cmSCut.Image = CType(resources.GetObject("cmSCut.Image"),System.Drawing.Image)
        Me.cmSCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmSCut.Name = "cmSCut"
        Me.cmSCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X),System.Windows.Forms.Keys)
        Me.cmSCut.Size = New System.Drawing.Size(179, 22)
        Me.cmSCut.Text = "Cu&t"
        '
        'cmSCopy
        '
        Me.cmSCopy.Image = CType(resources.GetObject("cmSCopy.Image"),System.Drawing.Image)
        Me.cmSCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmSCopy.Name = "cmSCopy"
        Me.cmSCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C),System.Windows.Forms.Keys)
        Me.cmSCopy.Size = New System.Drawing.Size(179, 22)
        Me.cmSCopy.Text = "&Copy"
        '
        'cmSPaste
        '
        Me.cmSPaste.Image = CType(resources.GetObject("cmSPaste.Image"),System.Drawing.Image)
        Me.cmSPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmSPaste.Name = "cmSPaste"
        Me.cmSPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V),System.Windows.Forms.Keys)
        Me.cmSPaste.Size = New System.Drawing.Size(179, 22)
        Me.cmSPaste.Text = "&Paste"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(176, 6)
        '
        'cmSClear
        '
        Me.cmSClear.Image = CType(resources.GetObject("cmSClear.Image"),System.Drawing.Image)
        Me.cmSClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmSClear.Name = "cmSClear"
        Me.cmSClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete),System.Windows.Forms.Keys)
        Me.cmSClear.Size = New System.Drawing.Size(179, 22)
        Me.cmSClear.Text = "C&lear"
        '
        'cmSSelectAll
        '
        Me.cmSSelectAll.Name = "cmSSelectAll"
        Me.cmSSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.cmSSelectAll.Size = New System.Drawing.Size(179, 22)
        Me.cmSSelectAll.Text = "Select &All"
        '
        'rtxtConvert
        '
        Me.rtxtConvert.ContextMenuStrip = Me.CmenuS
        Me.rtxtConvert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtConvert.Location = New System.Drawing.Point(0, 0)
        Me.rtxtConvert.Name = "rtxtConvert"
        Me.rtxtConvert.Size = New System.Drawing.Size(518, 399)
        Me.rtxtConvert.TabIndex = 0
        Me.rtxtConvert.Text = ""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = true
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.splitTextbox, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tsMaatraan, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ssMaatri, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(787, 452)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'tsMaatraan
        '
        Me.tsMaatraan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsNew, Me.tsOpen, Me.tsSave, Me.toolStripSeparator, Me.tsCut, Me.tsCopy, Me.tsPaste, Me.tsClear, Me.toolStripSeparator1, Me.tsFont, Me.ToolStripSeparator7, Me.tslblFrom, Me.tscboFrom, Me.tslblTo, Me.tscboTo, Me.ToolStripSeparator2, Me.tsbtnConvert, Me.ToolStripSeparator3, Me.tsbFormat, Me.ToolStripSeparator4, Me.tsbHelp})
        Me.tsMaatraan.Location = New System.Drawing.Point(0, 0)
        Me.tsMaatraan.Name = "tsMaatraan"
        Me.tsMaatraan.Size = New System.Drawing.Size(787, 25)
        Me.tsMaatraan.TabIndex = 2
        Me.tsMaatraan.TabStop = true
        Me.tsMaatraan.Text = "ToolStrip1"
        '
        'tsNew
        '
        Me.tsNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsNew.Image = CType(resources.GetObject("tsNew.Image"),System.Drawing.Image)
        Me.tsNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsNew.Name = "tsNew"
        Me.tsNew.Size = New System.Drawing.Size(23, 22)
        Me.tsNew.Text = "&New"
        Me.tsNew.ToolTipText = "Clears Source and Converted Text"
        '
        'tsOpen
        '
        Me.tsOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOpen.Image = CType(resources.GetObject("tsOpen.Image"),System.Drawing.Image)
        Me.tsOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOpen.Name = "tsOpen"
        Me.tsOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsOpen.Text = "&Open"
        Me.tsOpen.ToolTipText = "Open a file"
        '
        'tsSave
        '
        Me.tsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSave.Image = CType(resources.GetObject("tsSave.Image"),System.Drawing.Image)
        Me.tsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(23, 22)
        Me.tsSave.Text = "&Save"
        Me.tsSave.ToolTipText = "Save the converted text"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tsCut
        '
        Me.tsCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCut.Image = CType(resources.GetObject("tsCut.Image"),System.Drawing.Image)
        Me.tsCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCut.Name = "tsCut"
        Me.tsCut.Size = New System.Drawing.Size(23, 22)
        Me.tsCut.Text = "C&ut"
        Me.tsCut.ToolTipText = "Cuts the selected text"
        '
        'tsCopy
        '
        Me.tsCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCopy.Image = CType(resources.GetObject("tsCopy.Image"),System.Drawing.Image)
        Me.tsCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCopy.Name = "tsCopy"
        Me.tsCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsCopy.Text = "&Copy"
        Me.tsCopy.ToolTipText = "Copies the selected text to clipboard"
        '
        'tsPaste
        '
        Me.tsPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPaste.Image = CType(resources.GetObject("tsPaste.Image"),System.Drawing.Image)
        Me.tsPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPaste.Name = "tsPaste"
        Me.tsPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsPaste.Text = "&Paste"
        Me.tsPaste.ToolTipText = "Pastes the text"
        '
        'tsClear
        '
        Me.tsClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsClear.Image = CType(resources.GetObject("tsClear.Image"),System.Drawing.Image)
        Me.tsClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsClear.Name = "tsClear"
        Me.tsClear.Size = New System.Drawing.Size(23, 22)
        Me.tsClear.Text = "Clear"
        Me.tsClear.ToolTipText = "Clears the selected text"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsFont
        '
        Me.tsFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsFont.Image = CType(resources.GetObject("tsFont.Image"),System.Drawing.Image)
        Me.tsFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFont.Name = "tsFont"
        Me.tsFont.Size = New System.Drawing.Size(23, 22)
        Me.tsFont.Text = "Font"
        Me.tsFont.ToolTipText = "Shows Font window"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tslblFrom
        '
        Me.tslblFrom.Name = "tslblFrom"
        Me.tslblFrom.Size = New System.Drawing.Size(35, 22)
        Me.tslblFrom.Text = "From"
        '
        'tscboFrom
        '
        Me.tscboFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscboFrom.Items.AddRange(New Object() {"Unicode", "TACE16", "ShreeLipi", "Anu/Senthamizh", "Vanavil", "TAM", "TAB", "TSCII", "Bhamini, Tharmini, etc", "Indoword"})
        Me.tscboFrom.Name = "tscboFrom"
        Me.tscboFrom.Size = New System.Drawing.Size(121, 25)
        Me.tscboFrom.ToolTipText = "Select Source encoding type here"
        '
        'tslblTo
        '
        Me.tslblTo.Name = "tslblTo"
        Me.tslblTo.Size = New System.Drawing.Size(20, 22)
        Me.tslblTo.Text = "To"
        '
        'tscboTo
        '
        Me.tscboTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscboTo.Items.AddRange(New Object() {"Unicode", "TACE16", "ShreeLipi", "Anu/Senthamizh", "Vanavil", "TAM", "TAB", "TSCII", "Bhamini, Tharmini, etc", "Indoword"})
        Me.tscboTo.Name = "tscboTo"
        Me.tscboTo.Size = New System.Drawing.Size(121, 25)
        Me.tscboTo.ToolTipText = "Select encoding to be converted here"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnConvert
        '
        Me.tsbtnConvert.Image = CType(resources.GetObject("tsbtnConvert.Image"),System.Drawing.Image)
        Me.tsbtnConvert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnConvert.Name = "tsbtnConvert"
        Me.tsbtnConvert.Size = New System.Drawing.Size(69, 22)
        Me.tsbtnConvert.Text = "Convert"
        Me.tsbtnConvert.ToolTipText = "Click to convert"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFormat
        '
        Me.tsbFormat.BackColor = System.Drawing.SystemColors.Control
        Me.tsbFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsbFormat.Image = CType(resources.GetObject("tsbFormat.Image"),System.Drawing.Image)
        Me.tsbFormat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFormat.Name = "tsbFormat"
        Me.tsbFormat.Size = New System.Drawing.Size(65, 22)
        Me.tsbFormat.Text = "Format"
        Me.tsbFormat.ToolTipText = "Click to Format converted text"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbHelp
        '
        Me.tsbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"),System.Drawing.Image)
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsbHelp.Text = "He&lp"
        Me.tsbHelp.ToolTipText = "Shows Help"
        '
        'ssMaatri
        '
        Me.ssMaatri.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsStatus, Me.tspProcess})
        Me.ssMaatri.Location = New System.Drawing.Point(0, 430)
        Me.ssMaatri.Name = "ssMaatri"
        Me.ssMaatri.Size = New System.Drawing.Size(787, 22)
        Me.ssMaatri.TabIndex = 3
        Me.ssMaatri.Text = "StatusStrip1"
        '
        'tsStatus
        '
        Me.tsStatus.Name = "tsStatus"
        Me.tsStatus.Size = New System.Drawing.Size(39, 17)
        Me.tsStatus.Text = "Ready"
        '
        'tspProcess
        '
        Me.tspProcess.Name = "tspProcess"
        Me.tspProcess.Size = New System.Drawing.Size(100, 16)
        Me.tspProcess.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'frmMaatri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 476)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.mnuMaatraan)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMaatraan
        Me.Name = "frmMaatri"
        Me.Text = "CyvoRia - Maatri"
        Me.mnuMaatraan.ResumeLayout(false)
        Me.mnuMaatraan.PerformLayout
        Me.splitTextbox.Panel1.ResumeLayout(false)
        Me.splitTextbox.Panel2.ResumeLayout(false)
        CType(Me.splitTextbox,System.ComponentModel.ISupportInitialize).EndInit
        Me.splitTextbox.ResumeLayout(false)
        Me.CmenuS.ResumeLayout(false)
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        Me.tsMaatraan.ResumeLayout(false)
        Me.tsMaatraan.PerformLayout
        Me.ssMaatri.ResumeLayout(false)
        Me.ssMaatri.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
