<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSettings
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cbEnableHotKey = New System.Windows.Forms.CheckBox()
        Me.gbHotKey = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboKey = New System.Windows.Forms.ComboBox()
        Me.cbAlt = New System.Windows.Forms.CheckBox()
        Me.cbCtrl = New System.Windows.Forms.CheckBox()
        Me.cbShift = New System.Windows.Forms.CheckBox()
        Me.cbNUM = New System.Windows.Forms.CheckBox()
        Me.cbSCRL = New System.Windows.Forms.CheckBox()
        Me.cbTamilNUM = New System.Windows.Forms.CheckBox()
        Me.cbStartup = New System.Windows.Forms.CheckBox()
        Me.cbStartMinimized = New System.Windows.Forms.CheckBox()
        Me.cbAutoCorrect = New System.Windows.Forms.CheckBox()
        Me.cbMinimizeAferOSK = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbExit = New System.Windows.Forms.RadioButton()
        Me.rbMinimize = New System.Windows.Forms.RadioButton()
        Me.cbDontAsk = New System.Windows.Forms.CheckBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbUpdate = New System.Windows.Forms.CheckBox()
        Me.pnlHotKey = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlGeneralOptions = New System.Windows.Forms.Panel()
        Me.pnlUpdate = New System.Windows.Forms.Panel()
        Me.btnCheckUpdate = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlClose = New System.Windows.Forms.Panel()
        Me.pnlLanguageStatus = New System.Windows.Forms.Panel()
        Me.cboTime = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtnCloseAfter = New System.Windows.Forms.RadioButton()
        Me.rbtnNeverShow = New System.Windows.Forms.RadioButton()
        Me.rbtnCloseClick = New System.Windows.Forms.RadioButton()
        Me.rbtnAlwaysShow = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.splitSettings = New System.Windows.Forms.SplitContainer()
        Me.lnklblStartScreenInterface = New System.Windows.Forms.LinkLabel()
        Me.lnklblLanguageStatus = New System.Windows.Forms.LinkLabel()
        Me.lnklblCloseButton = New System.Windows.Forms.LinkLabel()
        Me.lnklblUpdate = New System.Windows.Forms.LinkLabel()
        Me.lnklblGeneral = New System.Windows.Forms.LinkLabel()
        Me.lnklblHotKey = New System.Windows.Forms.LinkLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.pnlStartScreenInterface = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnTextColor = New System.Windows.Forms.Button()
        Me.btnBorderColor = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnForeColor = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbChangingStyle = New System.Windows.Forms.ComboBox()
        Me.cbFixedCharacters = New System.Windows.Forms.ComboBox()
        Me.rbtnChanging = New System.Windows.Forms.RadioButton()
        Me.rbtnFixed = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbHotKey.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlHotKey.SuspendLayout()
        Me.pnlGeneralOptions.SuspendLayout()
        Me.pnlUpdate.SuspendLayout()
        Me.pnlClose.SuspendLayout()
        Me.pnlLanguageStatus.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.splitSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitSettings.Panel1.SuspendLayout()
        Me.splitSettings.Panel2.SuspendLayout()
        Me.splitSettings.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlStartScreenInterface.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(738, 506)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.Control
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 16
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 17
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'cbEnableHotKey
        '
        Me.cbEnableHotKey.AutoSize = True
        Me.cbEnableHotKey.Location = New System.Drawing.Point(34, 69)
        Me.cbEnableHotKey.Name = "cbEnableHotKey"
        Me.cbEnableHotKey.Size = New System.Drawing.Size(100, 17)
        Me.cbEnableHotKey.TabIndex = 1
        Me.cbEnableHotKey.Text = "Enable Hot Key"
        Me.cbEnableHotKey.UseVisualStyleBackColor = True
        '
        'gbHotKey
        '
        Me.gbHotKey.Controls.Add(Me.Label1)
        Me.gbHotKey.Controls.Add(Me.cboKey)
        Me.gbHotKey.Controls.Add(Me.cbAlt)
        Me.gbHotKey.Controls.Add(Me.cbCtrl)
        Me.gbHotKey.Controls.Add(Me.cbShift)
        Me.gbHotKey.Controls.Add(Me.cbNUM)
        Me.gbHotKey.Controls.Add(Me.cbSCRL)
        Me.gbHotKey.Location = New System.Drawing.Point(34, 98)
        Me.gbHotKey.Name = "gbHotKey"
        Me.gbHotKey.Size = New System.Drawing.Size(209, 104)
        Me.gbHotKey.TabIndex = 2
        Me.gbHotKey.TabStop = False
        Me.gbHotKey.Text = "Hot Key"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Key"
        '
        'cboKey
        '
        Me.cboKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey.FormattingEnabled = True
        Me.cboKey.Items.AddRange(New Object() {"None", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cboKey.Location = New System.Drawing.Point(57, 73)
        Me.cboKey.Name = "cboKey"
        Me.cboKey.Size = New System.Drawing.Size(121, 21)
        Me.cboKey.TabIndex = 7
        '
        'cbAlt
        '
        Me.cbAlt.AutoSize = True
        Me.cbAlt.Location = New System.Drawing.Point(57, 44)
        Me.cbAlt.Name = "cbAlt"
        Me.cbAlt.Size = New System.Drawing.Size(38, 17)
        Me.cbAlt.TabIndex = 5
        Me.cbAlt.Text = "Alt"
        Me.cbAlt.UseVisualStyleBackColor = True
        '
        'cbCtrl
        '
        Me.cbCtrl.AutoSize = True
        Me.cbCtrl.Location = New System.Drawing.Point(10, 44)
        Me.cbCtrl.Name = "cbCtrl"
        Me.cbCtrl.Size = New System.Drawing.Size(41, 17)
        Me.cbCtrl.TabIndex = 4
        Me.cbCtrl.Text = "Ctrl"
        Me.cbCtrl.UseVisualStyleBackColor = True
        '
        'cbShift
        '
        Me.cbShift.AutoSize = True
        Me.cbShift.Location = New System.Drawing.Point(105, 44)
        Me.cbShift.Name = "cbShift"
        Me.cbShift.Size = New System.Drawing.Size(47, 17)
        Me.cbShift.TabIndex = 6
        Me.cbShift.Text = "Shift"
        Me.cbShift.UseVisualStyleBackColor = True
        '
        'cbNUM
        '
        Me.cbNUM.AutoSize = True
        Me.cbNUM.Location = New System.Drawing.Point(105, 17)
        Me.cbNUM.Name = "cbNUM"
        Me.cbNUM.Size = New System.Drawing.Size(51, 17)
        Me.cbNUM.TabIndex = 3
        Me.cbNUM.Text = "NUM"
        Me.cbNUM.UseVisualStyleBackColor = True
        '
        'cbSCRL
        '
        Me.cbSCRL.AutoSize = True
        Me.cbSCRL.Location = New System.Drawing.Point(10, 17)
        Me.cbSCRL.Name = "cbSCRL"
        Me.cbSCRL.Size = New System.Drawing.Size(57, 17)
        Me.cbSCRL.TabIndex = 2
        Me.cbSCRL.Text = "SCRL "
        Me.cbSCRL.UseVisualStyleBackColor = True
        '
        'cbTamilNUM
        '
        Me.cbTamilNUM.AutoSize = True
        Me.cbTamilNUM.Location = New System.Drawing.Point(51, 70)
        Me.cbTamilNUM.Name = "cbTamilNUM"
        Me.cbTamilNUM.Size = New System.Drawing.Size(163, 17)
        Me.cbTamilNUM.TabIndex = 8
        Me.cbTamilNUM.Text = "Tamil Numbers for Num Lock"
        Me.cbTamilNUM.UseVisualStyleBackColor = True
        '
        'cbStartup
        '
        Me.cbStartup.AutoSize = True
        Me.cbStartup.Location = New System.Drawing.Point(51, 233)
        Me.cbStartup.Name = "cbStartup"
        Me.cbStartup.Size = New System.Drawing.Size(97, 17)
        Me.cbStartup.TabIndex = 11
        Me.cbStartup.Text = "Start at Startup"
        Me.cbStartup.UseVisualStyleBackColor = True
        '
        'cbStartMinimized
        '
        Me.cbStartMinimized.AutoSize = True
        Me.cbStartMinimized.Location = New System.Drawing.Point(171, 233)
        Me.cbStartMinimized.Name = "cbStartMinimized"
        Me.cbStartMinimized.Size = New System.Drawing.Size(97, 17)
        Me.cbStartMinimized.TabIndex = 12
        Me.cbStartMinimized.Text = "Start Minimized"
        Me.cbStartMinimized.UseVisualStyleBackColor = True
        '
        'cbAutoCorrect
        '
        Me.cbAutoCorrect.AutoSize = True
        Me.cbAutoCorrect.Location = New System.Drawing.Point(51, 123)
        Me.cbAutoCorrect.Name = "cbAutoCorrect"
        Me.cbAutoCorrect.Size = New System.Drawing.Size(85, 17)
        Me.cbAutoCorrect.TabIndex = 9
        Me.cbAutoCorrect.Text = "Auto Correct"
        Me.cbAutoCorrect.UseVisualStyleBackColor = True
        '
        'cbMinimizeAferOSK
        '
        Me.cbMinimizeAferOSK.AutoSize = True
        Me.cbMinimizeAferOSK.Location = New System.Drawing.Point(51, 173)
        Me.cbMinimizeAferOSK.Name = "cbMinimizeAferOSK"
        Me.cbMinimizeAferOSK.Size = New System.Drawing.Size(224, 17)
        Me.cbMinimizeAferOSK.TabIndex = 10
        Me.cbMinimizeAferOSK.Text = "Minimize after loading Onscreen Keyboard"
        Me.cbMinimizeAferOSK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbExit)
        Me.GroupBox1.Controls.Add(Me.rbMinimize)
        Me.GroupBox1.Controls.Add(Me.cbDontAsk)
        Me.GroupBox1.Location = New System.Drawing.Point(42, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "When I press Close Button"
        '
        'rbExit
        '
        Me.rbExit.AutoSize = True
        Me.rbExit.Location = New System.Drawing.Point(19, 46)
        Me.rbExit.Name = "rbExit"
        Me.rbExit.Size = New System.Drawing.Size(42, 17)
        Me.rbExit.TabIndex = 14
        Me.rbExit.TabStop = True
        Me.rbExit.Text = "Exit"
        Me.rbExit.UseVisualStyleBackColor = True
        '
        'rbMinimize
        '
        Me.rbMinimize.AutoSize = True
        Me.rbMinimize.Location = New System.Drawing.Point(19, 21)
        Me.rbMinimize.Name = "rbMinimize"
        Me.rbMinimize.Size = New System.Drawing.Size(138, 17)
        Me.rbMinimize.TabIndex = 13
        Me.rbMinimize.TabStop = True
        Me.rbMinimize.Text = "Minimize to System Tray"
        Me.rbMinimize.UseVisualStyleBackColor = True
        '
        'cbDontAsk
        '
        Me.cbDontAsk.AutoSize = True
        Me.cbDontAsk.Location = New System.Drawing.Point(19, 74)
        Me.cbDontAsk.Name = "cbDontAsk"
        Me.cbDontAsk.Size = New System.Drawing.Size(119, 17)
        Me.cbDontAsk.TabIndex = 15
        Me.cbDontAsk.Text = "Dont Ask Everytime"
        Me.cbDontAsk.UseVisualStyleBackColor = True
        '
        'cbUpdate
        '
        Me.cbUpdate.AutoSize = True
        Me.cbUpdate.Location = New System.Drawing.Point(44, 40)
        Me.cbUpdate.Name = "cbUpdate"
        Me.cbUpdate.Size = New System.Drawing.Size(157, 17)
        Me.cbUpdate.TabIndex = 14
        Me.cbUpdate.Text = "Check for update at Startup"
        Me.cbUpdate.UseVisualStyleBackColor = True
        '
        'pnlHotKey
        '
        Me.pnlHotKey.Controls.Add(Me.Label2)
        Me.pnlHotKey.Controls.Add(Me.cbEnableHotKey)
        Me.pnlHotKey.Controls.Add(Me.gbHotKey)
        Me.pnlHotKey.Location = New System.Drawing.Point(30, 45)
        Me.pnlHotKey.Name = "pnlHotKey"
        Me.pnlHotKey.Size = New System.Drawing.Size(409, 231)
        Me.pnlHotKey.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(30, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(362, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Options for Hot Key to switch between Languages"
        '
        'pnlGeneralOptions
        '
        Me.pnlGeneralOptions.Controls.Add(Me.pnlUpdate)
        Me.pnlGeneralOptions.Controls.Add(Me.pnlClose)
        Me.pnlGeneralOptions.Controls.Add(Me.Label7)
        Me.pnlGeneralOptions.Controls.Add(Me.Label6)
        Me.pnlGeneralOptions.Controls.Add(Me.Label5)
        Me.pnlGeneralOptions.Controls.Add(Me.Label4)
        Me.pnlGeneralOptions.Controls.Add(Me.Label3)
        Me.pnlGeneralOptions.Controls.Add(Me.cbTamilNUM)
        Me.pnlGeneralOptions.Controls.Add(Me.cbStartup)
        Me.pnlGeneralOptions.Controls.Add(Me.cbStartMinimized)
        Me.pnlGeneralOptions.Controls.Add(Me.cbAutoCorrect)
        Me.pnlGeneralOptions.Controls.Add(Me.cbMinimizeAferOSK)
        Me.pnlGeneralOptions.Location = New System.Drawing.Point(166, 7)
        Me.pnlGeneralOptions.Name = "pnlGeneralOptions"
        Me.pnlGeneralOptions.Size = New System.Drawing.Size(438, 308)
        Me.pnlGeneralOptions.TabIndex = 16
        '
        'pnlUpdate
        '
        Me.pnlUpdate.Controls.Add(Me.btnCheckUpdate)
        Me.pnlUpdate.Controls.Add(Me.Label8)
        Me.pnlUpdate.Controls.Add(Me.cbUpdate)
        Me.pnlUpdate.Location = New System.Drawing.Point(47, 60)
        Me.pnlUpdate.Name = "pnlUpdate"
        Me.pnlUpdate.Size = New System.Drawing.Size(454, 270)
        Me.pnlUpdate.TabIndex = 17
        '
        'btnCheckUpdate
        '
        Me.btnCheckUpdate.AutoSize = True
        Me.btnCheckUpdate.Location = New System.Drawing.Point(140, 86)
        Me.btnCheckUpdate.Name = "btnCheckUpdate"
        Me.btnCheckUpdate.Size = New System.Drawing.Size(131, 23)
        Me.btnCheckUpdate.TabIndex = 16
        Me.btnCheckUpdate.Text = "Check for Updates Now"
        Me.btnCheckUpdate.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(30, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(177, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Check for New Updates"
        '
        'pnlClose
        '
        Me.pnlClose.Controls.Add(Me.pnlLanguageStatus)
        Me.pnlClose.Controls.Add(Me.Label9)
        Me.pnlClose.Controls.Add(Me.GroupBox1)
        Me.pnlClose.Location = New System.Drawing.Point(154, 44)
        Me.pnlClose.Name = "pnlClose"
        Me.pnlClose.Size = New System.Drawing.Size(436, 323)
        Me.pnlClose.TabIndex = 17
        '
        'pnlLanguageStatus
        '
        Me.pnlLanguageStatus.Controls.Add(Me.pnlHotKey)
        Me.pnlLanguageStatus.Controls.Add(Me.cboTime)
        Me.pnlLanguageStatus.Controls.Add(Me.Label10)
        Me.pnlLanguageStatus.Controls.Add(Me.GroupBox2)
        Me.pnlLanguageStatus.Location = New System.Drawing.Point(196, 44)
        Me.pnlLanguageStatus.Name = "pnlLanguageStatus"
        Me.pnlLanguageStatus.Size = New System.Drawing.Size(444, 250)
        Me.pnlLanguageStatus.TabIndex = 0
        '
        'cboTime
        '
        Me.cboTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTime.FormattingEnabled = True
        Me.cboTime.Items.AddRange(New Object() {"1 Second", "2 Second", "3 Second", "4 Second", "5 Second", "6 Second", "7 Second", "8 Second", "9 Second", "10 Second"})
        Me.cboTime.Location = New System.Drawing.Point(313, 152)
        Me.cboTime.Name = "cboTime"
        Me.cboTime.Size = New System.Drawing.Size(121, 21)
        Me.cboTime.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(19, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(251, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Language Status Window Options"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnCloseAfter)
        Me.GroupBox2.Controls.Add(Me.rbtnNeverShow)
        Me.GroupBox2.Controls.Add(Me.rbtnCloseClick)
        Me.GroupBox2.Controls.Add(Me.rbtnAlwaysShow)
        Me.GroupBox2.Location = New System.Drawing.Point(30, 52)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(409, 186)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Language Status Window"
        '
        'rbtnCloseAfter
        '
        Me.rbtnCloseAfter.AutoSize = True
        Me.rbtnCloseAfter.Location = New System.Drawing.Point(21, 101)
        Me.rbtnCloseAfter.Name = "rbtnCloseAfter"
        Me.rbtnCloseAfter.Size = New System.Drawing.Size(256, 17)
        Me.rbtnCloseAfter.TabIndex = 3
        Me.rbtnCloseAfter.TabStop = True
        Me.rbtnCloseAfter.Text = "Show when Language Changes  and close after "
        Me.rbtnCloseAfter.UseVisualStyleBackColor = True
        '
        'rbtnNeverShow
        '
        Me.rbtnNeverShow.AutoSize = True
        Me.rbtnNeverShow.Location = New System.Drawing.Point(21, 31)
        Me.rbtnNeverShow.Name = "rbtnNeverShow"
        Me.rbtnNeverShow.Size = New System.Drawing.Size(84, 17)
        Me.rbtnNeverShow.TabIndex = 2
        Me.rbtnNeverShow.TabStop = True
        Me.rbtnNeverShow.Text = "Never Show"
        Me.rbtnNeverShow.UseVisualStyleBackColor = True
        '
        'rbtnCloseClick
        '
        Me.rbtnCloseClick.AutoSize = True
        Me.rbtnCloseClick.Location = New System.Drawing.Point(21, 77)
        Me.rbtnCloseClick.Name = "rbtnCloseClick"
        Me.rbtnCloseClick.Size = New System.Drawing.Size(186, 17)
        Me.rbtnCloseClick.TabIndex = 1
        Me.rbtnCloseClick.TabStop = True
        Me.rbtnCloseClick.Text = "Close when I click on the Window"
        Me.rbtnCloseClick.UseVisualStyleBackColor = True
        '
        'rbtnAlwaysShow
        '
        Me.rbtnAlwaysShow.AutoSize = True
        Me.rbtnAlwaysShow.Location = New System.Drawing.Point(21, 54)
        Me.rbtnAlwaysShow.Name = "rbtnAlwaysShow"
        Me.rbtnAlwaysShow.Size = New System.Drawing.Size(88, 17)
        Me.rbtnAlwaysShow.TabIndex = 0
        Me.rbtnAlwaysShow.TabStop = True
        Me.rbtnAlwaysShow.Text = "Always Show"
        Me.rbtnAlwaysShow.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(26, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(272, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "What to do if Close Button is Pressed"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(48, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Startup Options for CyvoRia"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(334, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Whether to minimize Start Screen after displaying Onscreen Keyboard"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(324, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Enable Auto Correct Option to correct simple mistakes automatically"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(330, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Numeric Keypad Behaviour. If enabled Tamil Numerals will be shown"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(28, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "General Options"
        '
        'splitSettings
        '
        Me.splitSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSettings.Location = New System.Drawing.Point(0, 0)
        Me.splitSettings.Name = "splitSettings"
        '
        'splitSettings.Panel1
        '
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblStartScreenInterface)
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblLanguageStatus)
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblCloseButton)
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblUpdate)
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblGeneral)
        Me.splitSettings.Panel1.Controls.Add(Me.lnklblHotKey)
        '
        'splitSettings.Panel2
        '
        Me.splitSettings.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.splitSettings.Panel2.Controls.Add(Me.Panel3)
        Me.splitSettings.Panel2.Controls.Add(Me.pnlStartScreenInterface)
        Me.splitSettings.Size = New System.Drawing.Size(896, 547)
        Me.splitSettings.SplitterDistance = 277
        Me.splitSettings.TabIndex = 17
        '
        'lnklblStartScreenInterface
        '
        Me.lnklblStartScreenInterface.AutoSize = True
        Me.lnklblStartScreenInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblStartScreenInterface.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblStartScreenInterface.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblStartScreenInterface.Location = New System.Drawing.Point(13, 167)
        Me.lnklblStartScreenInterface.Name = "lnklblStartScreenInterface"
        Me.lnklblStartScreenInterface.Size = New System.Drawing.Size(124, 15)
        Me.lnklblStartScreenInterface.TabIndex = 5
        Me.lnklblStartScreenInterface.TabStop = True
        Me.lnklblStartScreenInterface.Text = "Start Screen Interface"
        '
        'lnklblLanguageStatus
        '
        Me.lnklblLanguageStatus.AutoSize = True
        Me.lnklblLanguageStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblLanguageStatus.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblLanguageStatus.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblLanguageStatus.Location = New System.Drawing.Point(13, 139)
        Me.lnklblLanguageStatus.Name = "lnklblLanguageStatus"
        Me.lnklblLanguageStatus.Size = New System.Drawing.Size(192, 15)
        Me.lnklblLanguageStatus.TabIndex = 4
        Me.lnklblLanguageStatus.TabStop = True
        Me.lnklblLanguageStatus.Text = "Language Status Window Options"
        '
        'lnklblCloseButton
        '
        Me.lnklblCloseButton.AutoSize = True
        Me.lnklblCloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblCloseButton.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblCloseButton.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblCloseButton.Location = New System.Drawing.Point(13, 111)
        Me.lnklblCloseButton.Name = "lnklblCloseButton"
        Me.lnklblCloseButton.Size = New System.Drawing.Size(121, 15)
        Me.lnklblCloseButton.TabIndex = 3
        Me.lnklblCloseButton.TabStop = True
        Me.lnklblCloseButton.Text = "Close Button Options"
        '
        'lnklblUpdate
        '
        Me.lnklblUpdate.AutoSize = True
        Me.lnklblUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblUpdate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblUpdate.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblUpdate.Location = New System.Drawing.Point(13, 83)
        Me.lnklblUpdate.Name = "lnklblUpdate"
        Me.lnklblUpdate.Size = New System.Drawing.Size(92, 15)
        Me.lnklblUpdate.TabIndex = 2
        Me.lnklblUpdate.TabStop = True
        Me.lnklblUpdate.Text = "Update Options"
        '
        'lnklblGeneral
        '
        Me.lnklblGeneral.AutoSize = True
        Me.lnklblGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblGeneral.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblGeneral.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblGeneral.Location = New System.Drawing.Point(13, 55)
        Me.lnklblGeneral.Name = "lnklblGeneral"
        Me.lnklblGeneral.Size = New System.Drawing.Size(96, 15)
        Me.lnklblGeneral.TabIndex = 1
        Me.lnklblGeneral.TabStop = True
        Me.lnklblGeneral.Text = "General Options"
        '
        'lnklblHotKey
        '
        Me.lnklblHotKey.AutoSize = True
        Me.lnklblHotKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblHotKey.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblHotKey.LinkColor = System.Drawing.Color.MediumBlue
        Me.lnklblHotKey.Location = New System.Drawing.Point(13, 27)
        Me.lnklblHotKey.Name = "lnklblHotKey"
        Me.lnklblHotKey.Size = New System.Drawing.Size(89, 15)
        Me.lnklblHotKey.TabIndex = 0
        Me.lnklblHotKey.TabStop = True
        Me.lnklblHotKey.Text = "Hotkey Options"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.pnlGeneralOptions)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Location = New System.Drawing.Point(42, 490)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(409, 231)
        Me.Panel3.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Location = New System.Drawing.Point(3, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(444, 250)
        Me.Panel2.TabIndex = 0
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"1 Second", "2 Second", "3 Second", "4 Second", "5 Second", "6 Second", "7 Second", "8 Second", "9 Second", "10 Second"})
        Me.ComboBox2.Location = New System.Drawing.Point(313, 152)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(19, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(251, 20)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Language Status Window Options"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Location = New System.Drawing.Point(30, 52)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(409, 186)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Language Status Window"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(21, 101)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(256, 17)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Show when Language Changes  and close after "
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(21, 31)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(84, 17)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Never Show"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(21, 77)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(186, 17)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Close when I click on the Window"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(21, 54)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(88, 17)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Always Show"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(30, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(362, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Options for Hot Key to switch between Languages"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(34, 69)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Enable Hot Key"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.CheckBox4)
        Me.GroupBox3.Controls.Add(Me.CheckBox5)
        Me.GroupBox3.Controls.Add(Me.CheckBox6)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(209, 104)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hot Key"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Key"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"None", "F1", "F2", "F3", "F3", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBox1.Location = New System.Drawing.Point(57, 73)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 7
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(57, 44)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(38, 17)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Alt"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(10, 44)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(41, 17)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "Ctrl"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(105, 44)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "Shift"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(105, 17)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox5.TabIndex = 3
        Me.CheckBox5.Text = "NUM"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(10, 17)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox6.TabIndex = 2
        Me.CheckBox6.Text = "SCRL "
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'pnlStartScreenInterface
        '
        Me.pnlStartScreenInterface.Controls.Add(Me.GroupBox6)
        Me.pnlStartScreenInterface.Controls.Add(Me.Label17)
        Me.pnlStartScreenInterface.Controls.Add(Me.Label14)
        Me.pnlStartScreenInterface.Controls.Add(Me.GroupBox5)
        Me.pnlStartScreenInterface.Location = New System.Drawing.Point(19, 27)
        Me.pnlStartScreenInterface.Name = "pnlStartScreenInterface"
        Me.pnlStartScreenInterface.Size = New System.Drawing.Size(437, 388)
        Me.pnlStartScreenInterface.TabIndex = 18
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnReset)
        Me.GroupBox6.Controls.Add(Me.btnTextColor)
        Me.GroupBox6.Controls.Add(Me.btnBorderColor)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.btnForeColor)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Location = New System.Drawing.Point(42, 221)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(294, 133)
        Me.GroupBox6.TabIndex = 22
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Image Color"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(194, 94)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 19
        Me.btnReset.Text = "Reset Color"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnTextColor
        '
        Me.btnTextColor.Location = New System.Drawing.Point(92, 77)
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.Size = New System.Drawing.Size(25, 25)
        Me.btnTextColor.TabIndex = 24
        Me.btnTextColor.UseVisualStyleBackColor = True
        '
        'btnBorderColor
        '
        Me.btnBorderColor.Location = New System.Drawing.Point(226, 33)
        Me.btnBorderColor.Name = "btnBorderColor"
        Me.btnBorderColor.Size = New System.Drawing.Size(25, 25)
        Me.btnBorderColor.TabIndex = 20
        Me.btnBorderColor.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(34, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Text Color"
        '
        'btnForeColor
        '
        Me.btnForeColor.Location = New System.Drawing.Point(92, 33)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(25, 25)
        Me.btnForeColor.TabIndex = 19
        Me.btnForeColor.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(158, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Border Color"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(34, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Fore Color"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label17.Location = New System.Drawing.Point(26, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(316, 20)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Start Screen User Interface Color Selection"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(26, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(349, 20)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Start Screen User Interface Character Selection"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbChangingStyle)
        Me.GroupBox5.Controls.Add(Me.cbFixedCharacters)
        Me.GroupBox5.Controls.Add(Me.rbtnChanging)
        Me.GroupBox5.Controls.Add(Me.rbtnFixed)
        Me.GroupBox5.Location = New System.Drawing.Point(42, 57)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(294, 118)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "How to display User Interface"
        '
        'cbChangingStyle
        '
        Me.cbChangingStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChangingStyle.FormattingEnabled = True
        Me.cbChangingStyle.Items.AddRange(New Object() {"Sequentially", "Randomly"})
        Me.cbChangingStyle.Location = New System.Drawing.Point(130, 66)
        Me.cbChangingStyle.Name = "cbChangingStyle"
        Me.cbChangingStyle.Size = New System.Drawing.Size(121, 21)
        Me.cbChangingStyle.TabIndex = 16
        '
        'cbFixedCharacters
        '
        Me.cbFixedCharacters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFixedCharacters.FormattingEnabled = True
        Me.cbFixedCharacters.Items.AddRange(New Object() {"அ", "ஆ", "இ", "ஈ", "உ", "ஊ", "எ", "ஏ", "ஐ", "ஒ", "ஓ", "ஔ"})
        Me.cbFixedCharacters.Location = New System.Drawing.Point(130, 27)
        Me.cbFixedCharacters.Name = "cbFixedCharacters"
        Me.cbFixedCharacters.Size = New System.Drawing.Size(121, 21)
        Me.cbFixedCharacters.TabIndex = 15
        '
        'rbtnChanging
        '
        Me.rbtnChanging.AutoSize = True
        Me.rbtnChanging.Location = New System.Drawing.Point(36, 70)
        Me.rbtnChanging.Name = "rbtnChanging"
        Me.rbtnChanging.Size = New System.Drawing.Size(70, 17)
        Me.rbtnChanging.TabIndex = 14
        Me.rbtnChanging.TabStop = True
        Me.rbtnChanging.Text = "Changing"
        Me.rbtnChanging.UseVisualStyleBackColor = True
        '
        'rbtnFixed
        '
        Me.rbtnFixed.AutoSize = True
        Me.rbtnFixed.Location = New System.Drawing.Point(36, 27)
        Me.rbtnFixed.Name = "rbtnFixed"
        Me.rbtnFixed.Size = New System.Drawing.Size(50, 17)
        Me.rbtnFixed.TabIndex = 13
        Me.rbtnFixed.TabStop = True
        Me.rbtnFixed.Text = "Fixed"
        Me.rbtnFixed.UseVisualStyleBackColor = True
        '
        'dlgSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(896, 547)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.splitSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CyvoRia - Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbHotKey.ResumeLayout(False)
        Me.gbHotKey.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlHotKey.ResumeLayout(False)
        Me.pnlHotKey.PerformLayout()
        Me.pnlGeneralOptions.ResumeLayout(False)
        Me.pnlGeneralOptions.PerformLayout()
        Me.pnlUpdate.ResumeLayout(False)
        Me.pnlUpdate.PerformLayout()
        Me.pnlClose.ResumeLayout(False)
        Me.pnlClose.PerformLayout()
        Me.pnlLanguageStatus.ResumeLayout(False)
        Me.pnlLanguageStatus.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.splitSettings.Panel1.ResumeLayout(False)
        Me.splitSettings.Panel1.PerformLayout()
        Me.splitSettings.Panel2.ResumeLayout(False)
        CType(Me.splitSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSettings.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlStartScreenInterface.ResumeLayout(False)
        Me.pnlStartScreenInterface.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cbEnableHotKey As System.Windows.Forms.CheckBox
    Friend WithEvents gbHotKey As System.Windows.Forms.GroupBox
    Friend WithEvents cboKey As System.Windows.Forms.ComboBox
    Friend WithEvents cbAlt As System.Windows.Forms.CheckBox
    Friend WithEvents cbCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents cbShift As System.Windows.Forms.CheckBox
    Friend WithEvents cbNUM As System.Windows.Forms.CheckBox
    Friend WithEvents cbSCRL As System.Windows.Forms.CheckBox
    Friend WithEvents cbTamilNUM As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartup As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbAutoCorrect As System.Windows.Forms.CheckBox
    Friend WithEvents cbMinimizeAferOSK As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbExit As System.Windows.Forms.RadioButton
    Friend WithEvents rbMinimize As System.Windows.Forms.RadioButton
    Friend WithEvents cbDontAsk As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cbUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents pnlHotKey As System.Windows.Forms.Panel
    Friend WithEvents pnlGeneralOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlLanguageStatus As System.Windows.Forms.Panel
    Friend WithEvents pnlClose As System.Windows.Forms.Panel
    Friend WithEvents pnlUpdate As System.Windows.Forms.Panel
    Friend WithEvents splitSettings As System.Windows.Forms.SplitContainer
    Friend WithEvents lnklblLanguageStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblCloseButton As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblGeneral As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblHotKey As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnCloseClick As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAlwaysShow As System.Windows.Forms.RadioButton
    Friend WithEvents btnCheckUpdate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbtnNeverShow As System.Windows.Forms.RadioButton
    Friend WithEvents cboTime As System.Windows.Forms.ComboBox
    Friend WithEvents rbtnCloseAfter As System.Windows.Forms.RadioButton
    Friend WithEvents lnklblStartScreenInterface As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlStartScreenInterface As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnChanging As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFixed As System.Windows.Forms.RadioButton
    Friend WithEvents cbChangingStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cbFixedCharacters As System.Windows.Forms.ComboBox
    Friend WithEvents btnBorderColor As System.Windows.Forms.Button
    Friend WithEvents btnForeColor As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnTextColor As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
End Class
