' Handles the form's file-saving, editing, view, formatting, help and shortcut-key commands for
' its two rich text boxes, a source box and a converted box. Saving starts on a background thread
' that at once hands its work back to the UI thread, where it shows the save dialog and writes the
' converted box. The field trd is shared state: a new save starts only while it is Nothing.
' ProcessKeyPreview reads trd to cancel a running format job on Escape. Most edit commands act on
' whichever box has focus or a selection, checking the source box first.
Imports System.Windows.Forms.RichTextBoxStreamType
Imports System.Threading
Imports System.Runtime.InteropServices

Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

#Region " Fields "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Entered on the worker thread started by mnuSave_Click, so InvokeRequired is true there and
    ''' the whole body re-runs on the UI thread, where the dialog and the RichTextBox can be used.
    ''' </summary>
    Private Sub SaveThread()
        If rtxtConvert.InvokeRequired Then
            rtxtConvert.Invoke(New SaveThreadDelegate(AddressOf SaveThread))
            Exit Sub
        Else
            SaveFileDialog.Filter = "Text file (*.txt)|*.txt|Rich Text File (*.rtf) |*.rtf"
            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' FilterIndex counts from 1, so 1 is the "*.txt" entry and saves Unicode plain
                ' text; any other index saves RTF with formatting.
                If SaveFileDialog.FilterIndex = 1 Then
                    rtxtConvert.SaveFile(SaveFileDialog.FileName, UnicodePlainText)
                Else
                    rtxtConvert.SaveFile(SaveFileDialog.FileName, RichText)
                End If
            End If
        End If
        ' Runs once, inside the marshalled call; the worker only waits for it, so it never clears
        ' trd after a new job has taken it.
        SetStatusText("Ready")
        trd = Nothing
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when called from Dispose, not from a finalizer; the Finally
        ' lets the base class release the form even if that disposal throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region


#Region " Event Handler "

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsSave.Click
        ' Only one job runs at a time: the click is ignored while trd still holds a thread, and
        ' SaveThread is what sets it back to Nothing.
        If IsNothing(trd) Then
            trd = New Thread(AddressOf SaveThread)
            ' A background thread does not keep the process alive if the form closes during the
            ' save.
            trd.IsBackground = True
            SetStatusText("Saving...")
            trd.Start()
        End If
    End Sub

    Private Sub cmFont_Click(sender As Object, e As EventArgs) Handles tsFont.Click, cmSFont.Click
        ' Focus picks the target box; if neither box has focus the click does nothing. The new
        ' Font copies only name, size and style from the dialog's font.
        If rtxtSource.Focused Then
            FontDialog.Font = rtxtSource.SelectionFont
            If FontDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                rtxtSource.SelectionFont = New Font(FontDialog.Font.Name, FontDialog.Font.Size, FontDialog.Font.Style)
            End If
        ElseIf rtxtConvert.Focused Then
            FontDialog.Font = rtxtConvert.SelectionFont
            If FontDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                rtxtConvert.SelectionFont = New Font(FontDialog.Font.Name, FontDialog.Font.Size, FontDialog.Font.Style)
            End If
        End If
    End Sub

    Private Sub frmMaatri_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        tsStatus.Text = "Saving Settings... Please wait"
        ' Runs synchronously, so settings are written before the form finishes closing.
        SaveSettings()
    End Sub

    Private Sub frmMaatri_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Menu, toolbar and context-menu items that share a command are given the same icon.
        CmSOpen.Image = mnuOpen.Image
        tsClear.Image = cmSClear.Image
        mnuClear.Image = cmSClear.Image
        tsFont.Image = cmSFont.Image
        mnuFormat.Image = tsbFormat.Image
        mnuConvertNow.Image = tsbtnConvert.Image
        'Auto Format check box
        tcbAutoFormat.Text = "Auto Format"
        tcbAutoFormat.BackColor = Color.Transparent
        ' Inserting at Count - 1 puts each new item before the strip's last item. For example,
        ' with 5 items the checkbox goes to index 4; the count is then 6, so the separator goes to
        ' index 5, between the checkbox and that last item.
        tsMaatraan.Items.Insert(tsMaatraan.Items.Count - 1, tcbAutoFormat)
        Dim oSep As New ToolStripSeparator
        tsMaatraan.Items.Insert(tsMaatraan.Items.Count - 1, oSep)
        tspProcess.Visible = False
        ' Settings are read after the toolbar is built; both view items are then checked.
        ReadSettings()
        mnuViewSource.Checked = True
        mnuViewConverted.Checked = True
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNew.Click, tsNew.Click
        If MsgBox("Are you sure want to clear converted text?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            rtxtConvert.Clear()
            rtxtSource.Clear()
        End If
    End Sub

    Private Sub mnuViewSource_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewSource.Click
        ' At least one panel stays visible: if the converted panel is already collapsed,
        ' unchecking Source is undone and Panel1 stays shown. mnuViewConverted_Click mirrors this.
        If Not splitTextbox.Panel2Collapsed Then
            splitTextbox.Panel1Collapsed = Not mnuViewSource.Checked
        Else
            mnuViewSource.Checked = True
        End If
    End Sub

    Private Sub mnuViewConverted_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewConverted.Click
        If Not splitTextbox.Panel1Collapsed Then
            splitTextbox.Panel2Collapsed = Not mnuViewConverted.Checked
        Else
            mnuViewConverted.Checked = True
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCut.Click, tsCut.Click, cmSCut.Click
        ' The source box is checked first, so when both boxes have a selection only the source box
        ' is cut. Copy and Clear follow the same order.
        If rtxtSource.SelectionLength <> 0 Then
            rtxtSource.Cut()
        ElseIf rtxtConvert.SelectionLength <> 0 Then
            rtxtConvert.Cut()
        End If
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click, tsCopy.Click, cmSCopy.Click
        If rtxtSource.SelectionLength <> 0 Then
            rtxtSource.Copy()
        ElseIf rtxtConvert.SelectionLength <> 0 Then
            rtxtConvert.Copy()
        End If
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click, tsPaste.Click, cmSPaste.Click
        If rtxtSource.Focused Then
            rtxtSource.Paste()
        ElseIf rtxtConvert.Focused Then
            rtxtConvert.Paste()
        End If
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectAll.Click, cmSSelectAll.Click
        If rtxtSource.Focused Then
            rtxtSource.SelectAll()
        ElseIf rtxtConvert.Focused Then
            rtxtConvert.SelectAll()
        End If
    End Sub

    Private Sub mnuClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClear.Click, cmSClear.Click, tsClear.Click
        If rtxtSource.SelectionLength <> 0 Then
            ' The selection only chooses the box; Clear empties all of that box's text.
            rtxtSource.Clear()
        ElseIf rtxtConvert.SelectionLength <> 0 Then
            rtxtConvert.Clear()
        End If
    End Sub

    Private Sub tsbFormat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbFormat.Click, mnuFormat.Click
        If rtxtConvert.TextLength <> 0 Then
            rtxtConvert.UseWaitCursor = True
            ' WM_SETREDRAW with 0 stops both boxes from repainting during the format pass; the
            ' matching calls with 1 and the Invalidate calls below turn repainting back on and
            ' force one redraw.
            SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 0, 0)
            SendMessage(rtxtSource.Handle, WM_SETREDRAW, 0, 0)
            rtxtSource.HideSelection = True
            ' The longer box picks the routine: with 120 source characters and 100 converted,
            ' FormatAsSource_SourceLength runs; with equal lengths, FormatAsSource runs.
            If rtxtSource.TextLength > rtxtConvert.TextLength Then
                FormatAsSource_SourceLength()
            Else
                FormatAsSource()
            End If
            ' Resetting both carets to the start clears any selection the format pass left.
            rtxtSource.Select(0, 0)
            rtxtConvert.Select(0, 0)
            SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 1, 0)
            SendMessage(rtxtSource.Handle, WM_SETREDRAW, 1, 0)
            rtxtConvert.Invalidate()
            rtxtSource.Invalidate()
            rtxtSource.HideSelection = False
            rtxtConvert.UseWaitCursor = False
        End If
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpHelp.Click, tsbHelp.Click
        Try
            Process.Start("http://www.textconverter.example/Help#Maatri")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

#Region "Shortcut Key"

    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        If Not IsNothing(trd) Then
            ' Only threads named as one of the two format jobs can be cancelled; a save thread in
            ' trd is left alone.
            If trd.Name = "FormatAsSource" Or trd.Name = "FormatAsSourceLength" Then
                Try
                    ' &H100 is WM_KEYDOWN, so only a key press of Escape matches.
                    If m.Msg = &H100 AndAlso m.WParam = System.Windows.Forms.Keys.Escape Then
                        If trd.IsAlive Then
                            trd.Abort()
                            ' The temporary "convert" and "source" files in the temp folder are
                            ' deleted after the abort, if present.
                            If IO.File.Exists(IO.Path.GetTempPath & "\convert") Then
                                IO.File.Delete(IO.Path.GetTempPath & "\convert")
                            End If
                            If IO.File.Exists(IO.Path.GetTempPath & "\source") Then
                                IO.File.Delete(IO.Path.GetTempPath & "\source")
                            End If
                            SetStatusText("Ready")
                            ProcessVisible(False)
                            trd = Nothing
                            ' Returning True consumes the Escape key, and trd set to Nothing lets
                            ' a new job start.
                            Return True
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
        ' Every other key, or Escape with no running format job, goes on to normal handling.
        Return MyBase.ProcessKeyPreview(m)
    End Function

#End Region

#End Region

End Class
