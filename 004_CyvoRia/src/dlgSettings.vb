' A settings dialog that checks the hot-key and timed-close choices before it returns OK, and lets
' the user switch between option pages. Each page is a panel moved into the right pane of a split
' container at the same origin, so switching pages is just hiding all panels and showing one while
' the matching link label in the left pane is drawn bold. The CheckedChanged handlers enable and
' disable controls so that SCRL, NUM and the modifier keys stay mutually exclusive. The dialog
' stores nothing itself; it only sets DialogResult after validation or on Cancel.
Imports System.ComponentModel

Public Class dlgSettings

    ''' <summary>
    ''' Runs three checks in order. On the first failure it shows a message, switches to the page
    ''' holding the faulty control, bolds that page's link and exits without setting DialogResult,
    ''' so the dialog stays open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Fails when the hot key is enabled but none of SCRL, NUM, Ctrl, Alt or Shift is ticked.
        If cbEnableHotKey.Checked = True AndAlso (cbSCRL.Checked Or cbNUM.Checked Or cbAlt.Checked Or cbCtrl.Checked Or cbShift.Checked) = False Then
            MsgBox("Please select Hot Key", MsgBoxStyle.Information)
            HideAllPanels()
            pnlHotKey.Show()
            ResetLinkLabels()
            SetLinkLabels(lnklblHotKey)
            Exit Sub
        End If

        ' And binds tighter than Or, so with any modifier ticked this fails when no key is picked
        ' (index -1), when index 0 is picked, or when the modifiers include neither Ctrl+Alt nor
        ' Ctrl+Shift. For example, Ctrl+Alt with key index 3 passes, while Alt+Shift or Ctrl alone
        ' with index 3 fails.
        If (cbCtrl.Checked Or cbAlt.Checked Or cbShift.Checked) = True AndAlso (cboKey.SelectedIndex = 0 Or cboKey.SelectedIndex = -1 Or (cbCtrl.Checked And cbAlt.Checked) = False And (cbCtrl.Checked And cbShift.Checked) = False And ((cbCtrl.Checked And cbAlt.Checked And cbShift.Checked) = False)) Then
            MsgBox("Please Select a correct Key Combination", MsgBoxStyle.Exclamation)
            HideAllPanels()
            pnlHotKey.Show()
            ResetLinkLabels()
            SetLinkLabels(lnklblHotKey)
            Exit Sub
        End If

        ' A time is required only when closing after a delay is chosen. On failure the code
        ' switches to the language status page.
        If rbtnCloseAfter.Checked Then
            If cboTime.SelectedIndex = -1 Then
                MsgBox("Please select Time duration", MsgBoxStyle.Exclamation)
                HideAllPanels()
                pnlLanguageStatus.Show()
                ResetLinkLabels()
                SetLinkLabels(lnklblLanguageStatus)
                Exit Sub
            End If
        End If

        ' Setting DialogResult before Close lets the caller of ShowDialog read OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cbEnableHotKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnableHotKey.CheckedChanged
        gbHotKey.Enabled = cbEnableHotKey.Checked
    End Sub

    ''' <summary>
    ''' Brings the dependent controls into line with the check states the dialog opens with, before
    ''' any change event runs.
    ''' </summary>
    Private Sub dlgSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        gbHotKey.Enabled = cbEnableHotKey.Checked
        cboTime.Enabled = rbtnCloseAfter.Checked

        ToolTip.SetToolTip(cbEnableHotKey, "Enables Hot key")
        ToolTip.SetToolTip(cbSCRL, "Selects SCRL Key for Hot Key")
        ToolTip.SetToolTip(cbNUM, "Selects NUM Key for Hot Key")
        ToolTip.SetToolTip(cbCtrl, "Selects Control Key as an option for Hot Key")
        ToolTip.SetToolTip(cbAlt, "Selects Alt Key as an option for Hot Key")
        ToolTip.SetToolTip(cbShift, "Selects Shift Key as an option for Hot Key")
        ToolTip.SetToolTip(cboKey, "Select any other key you wish to use as hot key here")
        ToolTip.SetToolTip(cbTamilNUM, "Select if you wish to get Tamil Numerals for Numeric Key pad")
        ToolTip.SetToolTip(cbAutoCorrect, "Select if you wish to enable autocorrection")
        ToolTip.SetToolTip(cbMinimizeAferOSK, "Select to minimize start screen after showing Onscreen Keyboard")
        ToolTip.SetToolTip(cbStartup, "Select to start CyvoRia when Windows starts")
        ToolTip.SetToolTip(cbStartMinimized, "Select to start CyvoRia in Minimized and shown in System Tray")
        ToolTip.SetToolTip(rbMinimize, "Minimizes CyvoRia to System Tray")
        ToolTip.SetToolTip(rbExit, "Closes CyvoRia")
        ToolTip.SetToolTip(cbDontAsk, "If you select this won't be asked next time. The option you have selected above will be carried")
        ToolTip.SetToolTip(rbtnFixed, "Select if you want to get a Fixed User Interface i.e. a single character at all times")
        ToolTip.SetToolTip(rbtnChanging, "Select if you want to get a different User Interface at every start up of the application")
        ToolTip.SetToolTip(cbFixedCharacters, "Select the fixed character you want as User Interface")
        ToolTip.SetToolTip(cbChangingStyle, "Select how User Interface is to be changed. Sequentially - Tamil Letters Orderly. Randomly - Tamil Letters Randomly")
        ToolTip.SetToolTip(OK_Button, "Saves the above options and closes")
        ToolTip.SetToolTip(Cancel_Button, "Cancels the above operation and closes")

        ' All six panels share Panel2 at (0,0) and overlap exactly. Which page is visible depends
        ' only on Hide and Show.
        pnlClose.Parent = splitSettings.Panel2
        pnlGeneralOptions.Parent = splitSettings.Panel2
        pnlHotKey.Parent = splitSettings.Panel2
        pnlLanguageStatus.Parent = splitSettings.Panel2
        pnlUpdate.Parent = splitSettings.Panel2
        pnlStartScreenInterface.Parent = splitSettings.Panel2

        pnlClose.Location = New Point(0, 0)
        pnlGeneralOptions.Location = New Point(0, 0)
        pnlHotKey.Location = New Point(0, 0)
        pnlLanguageStatus.Location = New Point(0, 0)
        pnlUpdate.Location = New Point(0, 0)
        pnlStartScreenInterface.Location = New Point(0, 0)

        ' The dialog always opens on the hot-key page with its link bolded.
        HideAllPanels()
        pnlHotKey.Show()

        SetLinkLabels(lnklblHotKey)

        Me.Height = 430
        Me.Width = 740

    End Sub

    ''' <summary>
    ''' Ticking SCRL disables every other hot-key option. Unticking it re-enables all of them,
    ''' including cboKey, even when no modifier is ticked.
    ''' </summary>
    Private Sub cbSCRL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSCRL.CheckedChanged
        cbNUM.Enabled = Not cbSCRL.Checked
        cbCtrl.Enabled = Not cbSCRL.Checked
        cbAlt.Enabled = Not cbSCRL.Checked
        cbShift.Enabled = Not cbSCRL.Checked
        cboKey.Enabled = Not cbSCRL.Checked
    End Sub

    ''' <summary>
    ''' NUM follows the same rule as SCRL, with SCRL among the options it disables.
    ''' </summary>
    Private Sub cbNUM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNUM.CheckedChanged
        cbSCRL.Enabled = Not cbNUM.Checked
        cbCtrl.Enabled = Not cbNUM.Checked
        cbAlt.Enabled = Not cbNUM.Checked
        cbShift.Enabled = Not cbNUM.Checked
        cboKey.Enabled = Not cbNUM.Checked
    End Sub

    ''' <summary>
    ''' A single handler serves all three modifiers. Any ticked modifier disables SCRL and NUM and
    ''' enables the key list; for example, unticking the last of Ctrl, Alt and Shift re-enables SCRL
    ''' and NUM and disables cboKey.
    ''' </summary>
    Private Sub cbCtrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCtrl.CheckedChanged, cbAlt.CheckedChanged, cbShift.CheckedChanged
        cbSCRL.Enabled = Not (cbCtrl.Checked Or cbAlt.Checked Or cbShift.Checked)
        cbNUM.Enabled = Not (cbCtrl.Checked Or cbAlt.Checked Or cbShift.Checked)
        cboKey.Enabled = (cbCtrl.Checked Or cbAlt.Checked Or cbShift.Checked)
    End Sub

    ''' <summary>
    ''' Callers always follow this with a Show on exactly one panel.
    ''' </summary>
    Private Sub HideAllPanels()
        pnlClose.Hide()
        pnlGeneralOptions.Hide()
        pnlHotKey.Hide()
        pnlLanguageStatus.Hide()
        pnlUpdate.Hide()
        pnlStartScreenInterface.Hide()
    End Sub

    Private Sub ResetLinkLabels()
        Dim lnklbl As LinkLabel
        ' The loop variable is typed LinkLabel, so every control in Panel1 must be a LinkLabel for
        ' the cast to succeed. Each label gets a new regular font with the same name and size.
        For Each lnklbl In splitSettings.Panel1.Controls
            'To set the state Link Label to its normal state
            Dim font As New Drawing.Font(lnklbl.Font.Name, lnklbl.Font.Size, FontStyle.Regular)
            lnklbl.Font = font
        Next
    End Sub

    ''' <summary>
    ''' Bolding marks the current page. Callers call ResetLinkLabels first, so only one label is
    ''' bold at a time.
    ''' </summary>
    Private Sub SetLinkLabels(ByVal lbl As LinkLabel)
        Dim font As New Drawing.Font(lbl.Font.Name, lbl.Font.Size, FontStyle.Bold)
        lbl.Font = font
    End Sub

    ''' <summary>
    ''' Each link handler passes sender, the clicked label, straight to SetLinkLabels, relying on
    ''' the implicit conversion from Object.
    ''' </summary>
    Private Sub lnklblHotKey_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblHotKey.LinkClicked
        HideAllPanels()
        pnlHotKey.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    Private Sub lnklblGeneral_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblGeneral.LinkClicked
        HideAllPanels()
        pnlGeneralOptions.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    Private Sub lnklblUpdate_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblUpdate.LinkClicked
        HideAllPanels()
        pnlUpdate.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    Private Sub lnklblCloseButton_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblCloseButton.LinkClicked
        HideAllPanels()
        pnlClose.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    Private Sub lnklblLanguageStatus_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblLanguageStatus.LinkClicked
        HideAllPanels()
        pnlLanguageStatus.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    Private Sub btnCheckUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnCheckUpdate.Click
        ' The update check is delegated to the start screen's menu item by simulating a click on
        ' it through the form's default instance.
        frmStartScreen.mnuCheckforUpdate.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears the bold state so the next showing starts with plain labels before Load bolds the
    ''' hot-key link.
    ''' </summary>
    Private Sub dlgSettings_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ResetLinkLabels()
    End Sub

    Private Sub rbtnCloseAfter_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtnCloseAfter.CheckedChanged
        cboTime.Enabled = rbtnCloseAfter.Checked
    End Sub

    Private Sub lnklblStartScreenInterface_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblStartScreenInterface.LinkClicked
        HideAllPanels()
        pnlStartScreenInterface.Show()
        ResetLinkLabels()
        SetLinkLabels(sender)
    End Sub

    ''' <summary>
    ''' Fixed and changing are a radio pair, so only one of the two character combos is usable at a
    ''' time.
    ''' </summary>
    Private Sub rbtnFixed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtnFixed.CheckedChanged
        cbFixedCharacters.Enabled = rbtnFixed.Checked
        cbChangingStyle.Enabled = Not rbtnFixed.Checked
    End Sub

    Private Sub rbtnChanging_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtnChanging.CheckedChanged
        cbChangingStyle.Enabled = rbtnChanging.Checked
        cbFixedCharacters.Enabled = Not rbtnChanging.Checked
    End Sub

    ''' <summary>
    ''' The button's BackColor is both the visible swatch and the stored value. FullOpen shows the
    ''' custom-colour section, and cancelling the picker leaves the colour unchanged.
    ''' </summary>
    Private Sub btnForeColor_Click(sender As System.Object, e As System.EventArgs) Handles btnForeColor.Click
        Dim dlg As New ColorDialog
        dlg.FullOpen = True
        dlg.Color = btnForeColor.BackColor
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnForeColor.BackColor = dlg.Color
        End If
    End Sub

    Private Sub btnBorderColor_Click(sender As System.Object, e As System.EventArgs) Handles btnBorderColor.Click
        Dim dlg As New ColorDialog
        dlg.FullOpen = True
        dlg.Color = btnBorderColor.BackColor
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnBorderColor.BackColor = dlg.Color
        End If
    End Sub

    Private Sub btnTextColor_Click(sender As System.Object, e As System.EventArgs) Handles btnTextColor.Click
        Dim dlg As New ColorDialog
        dlg.FullOpen = True
        dlg.Color = btnTextColor.BackColor
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnTextColor.BackColor = dlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Restores the default colours: black text, a light blue border (124, 160, 254) and a white
    ''' fore colour.
    ''' </summary>
    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        btnTextColor.BackColor = Color.Black
        btnBorderColor.BackColor = Color.FromArgb(124, 160, 254)
        btnForeColor.BackColor = Color.FromArgb(255, 255, 255)
    End Sub

End Class
