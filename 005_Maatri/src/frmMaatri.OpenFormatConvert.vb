' Opens files into the source box, converts its text between Tamil encodings, and can copy
' per-word formatting from the source box onto the converted text. The open and formatting jobs
' run on a worker thread held in trd, which is Nothing when idle. No starter launches a second job
' while trd is set, and each job sets trd back to Nothing at its end. Worker code reaches the
' controls only through the Invoke-based helpers. Formatting passes both texts to the worker as
' RTF files named source and convert in the temp folder; the worker loads its result back into
' rtxtConvert and then deletes both files.
Imports System.Threading
Imports Microsoft.Office.Interop
Imports Maatri.Tam
Imports Maatri.Tab
Imports Maatri.Tharmini
Imports Maatri.TSCII
Imports Maatri.ShreeLipi
Imports Maatri.Anu
Imports Maatri.Vanavil
Imports Maatri.Indoword

Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Started on a worker by mnuOpen_Click, but the dialog and the text box belong to the UI
    ''' thread. So the first call runs itself again through rtxtSource.Invoke, and the worker blocks
    ''' there until the whole open has finished.
    ''' </summary>
    Private Sub OpenThread()
        If rtxtSource.InvokeRequired Then
            rtxtSource.Invoke(New OpenThreadDelegate(AddressOf OpenThread))
            Exit Sub
        Else
            ' The order of the filter entries fixes the FilterIndex values 1 to 4 tested below.
            ' Reordering or adding entries means changing the Select Case to match.
            OpenFileDialog.Filter = "Text files (*.txt)|*.txt|Rich Text files (*.rtf)|*.rtf|Microsoft Word 97-2003 Document (*.doc)|*.doc|Microsoft Word Document (*.docx) |*.docx"
            ' Clearing the name keeps the dialog from offering the previously opened file.
            OpenFileDialog.FileName = Nothing
            If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetStatusText("Opening...")
                ' FilterIndex is the filter chosen in the dialog, not the extension of the file.
                ' An .rtf picked while the text filter is active is loaded as plain text.
                Select Case OpenFileDialog.FilterIndex
                    Case 1
                        rtxtSource.LoadFile(OpenFileDialog.FileName, RichTextBoxStreamType.PlainText)
                    Case 2
                        rtxtSource.LoadFile(OpenFileDialog.FileName, RichTextBoxStreamType.RichText)
                    ' Word documents go through Word automation: Word opens the file invisibly,
                    ' the whole document is selected and copied to the clipboard, and the
                    ' clipboard is pasted into the box. The user's clipboard content is replaced
                    ' along the way.
                    Case 3, 4
                        Dim objApp As Word.Application = Nothing
                        Try
                            objApp = New Word.Application
                            objApp.Visible = False
                            Dim objDoc As Word.Document
                            objDoc = objApp.Documents.Open(OpenFileDialog.FileName)
                            ' Selecting the document object selects its entire body, so Copy takes
                            ' everything rather than the caret position.
                            objDoc.Select()
                            objApp.Selection.Copy()
                            ' Clearing first makes the paste replace the old text instead of being
                            ' inserted at the caret.
                            rtxtSource.Clear()
                            rtxtSource.Paste()
                            objDoc.Close()
                            objDoc = Nothing
                            ' Quit ends the Word instance created above; without it a hidden Word
                            ' process would stay running after each open.
                            objApp.Quit()
                        Catch ex As Exception
                            ' Word is quit after a failed open or copy as well.
                            If objApp IsNot Nothing Then objApp.Quit()
                            ' If the failure happens after Clear, the box is left empty. If it
                            ' happens earlier, the box keeps its previous text.
                            MsgBox(ex.Message)
                        End Try

                End Select
            End If
        End If
        ' Reached once, inside the marshalled call; the worker only waits for it, so it never
        ' clears trd after a new job has taken it.
        SetStatusText("Ready")
        trd = Nothing
    End Sub


    ''' <summary>
    ''' Shared by the menu, toolbar and context-menu Open entries. A click while any job still holds
    ''' trd does nothing.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click, tsOpen.Click, CmSOpen.Click
        If IsNothing(trd) Then
            trd = New Thread(AddressOf OpenThread)
            trd.Name = "Open"
            trd.IsBackground = True
            trd.Start()

        End If
    End Sub
    ''' <summary>
    ''' Changes only the split direction, and unchecks the other split entry so that exactly one of
    ''' the two stays checked.
    ''' </summary>
    Private Sub mnuSplitVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSplitVertical.Click
        splitTextbox.Orientation = Orientation.Vertical
        mnuSplitVertical.Checked = True
        mnuSplitHorizontal.Checked = False
    End Sub
    ''' <summary>
    ''' Mirror of the vertical handler: the two Checked flags are always set as a pair.
    ''' </summary>
    Private Sub mnuSplitHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSplitHorizontal.Click
        splitTextbox.Orientation = Orientation.Horizontal
        mnuSplitHorizontal.Checked = True
        mnuSplitVertical.Checked = False
    End Sub

    ''' <summary>
    ''' Can be called from any thread. From a worker it re-enters itself on the UI thread through
    ''' Me.Invoke, which blocks until the label is set. Status updates therefore stay in step with
    ''' the worker loop.
    ''' </summary>
    Private Sub SetStatusText(ByVal statustext As String)
        If Me.InvokeRequired Then
            Me.Invoke(New SetStatusTextDelegate(AddressOf SetStatusText), statustext)
        Else
            tsStatus.Text = statustext
        End If
    End Sub


    ''' <summary>
    ''' Shows or hides the progress bar, marshalled to the UI thread in the same way as
    ''' SetStatusText.
    ''' </summary>
    Private Sub ProcessVisible(ByVal provis As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New ProcessVisibleDelegate(AddressOf ProcessVisible), provis)
        Else
            tspProcess.Visible = provis
        End If
    End Sub

    ''' <summary>
    ''' Loads the temp convert file into the visible rtxtConvert on the UI thread. LoadFile without
    ''' a stream type expects RTF, which matches how the workers save that file.
    ''' </summary>
    Private Sub SetConvertFile()
        If rtxtConvert.InvokeRequired Then
            rtxtConvert.Invoke(New SetConvertFileDelegate(AddressOf SetConvertFile))
        Else
            rtxtConvert.LoadFile(System.IO.Path.GetTempPath() + "\convert")
        End If
    End Sub

    ''' <summary>
    ''' The Byte parameter holds 0 to 255. Callers pass a percentage between 0 and 100, which suits
    ''' the bar's value.
    ''' </summary>
    Private Sub SetProcessValue(ByVal pv As Byte)
        If Me.InvokeRequired Then
            Me.Invoke(New SetProcessValuedelegate(AddressOf SetProcessValue), pv)
        Else
            tspProcess.Value = pv
        End If
    End Sub

    ''' <summary>
    ''' Forces the status strip to repaint at once, so progress shows while the worker keeps the
    ''' loop busy.
    ''' </summary>
    Private Sub RefreshStatus()
        If Me.InvokeRequired Then
            Me.Invoke(New RefreshStatusDelegate(AddressOf RefreshStatus))
        Else
            ssMaatri.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Copies formatting word by word: the n-th word of the converted text receives the font,
    ''' colour and paragraph settings of the n-th word of the source. It walks the converted text in
    ''' the outer loop, so FormatAsSource starts it when the converted text is at least as long as
    ''' the source.
    ''' </summary>
    Private Sub FormatAsSourceThread()
        SetStatusText("Formatting...")
        ProcessVisible(True)
        Dim k As Long = 0
        Dim m As Long = 0
        ' These boxes are created on the worker and never shown. Selecting and restyling them
        ' never touches the visible controls, and the result reaches the UI only through the
        ' convert file.
        Dim rtxtSourceCopy As New RichTextBox
        Dim rtxtConvertCopy As New RichTextBox
        rtxtSourceCopy.LoadFile(System.IO.Path.GetTempPath + "\source")
        rtxtConvertCopy.LoadFile(System.IO.Path.GetTempPath + "\convert")
        ' m marks the start of the current converted word and k the start of the next unpaired
        ' source word. A separator, or the last character, closes a converted word.
        For i As Integer = 0 To rtxtConvertCopy.TextLength - 1
            Dim slco As Integer = AscW(rtxtConvertCopy.Text.Substring(i, 1))
            'find the local chars
            If slco = 32 Or slco = 10 Or slco = 13 Or i = rtxtConvertCopy.TextLength - 1 Then
                ' Selects from the start of the current word up to, but not including, the
                ' separator (the last character is taken when it is no separator), then moves m
                ' past the separator. Example: for "ab cd", at i = 2 this selects (0, 2) = "ab" and
                ' m becomes 3; at i = 4 it selects (3, 2) = "cd".
                rtxtConvertCopy.Select(m, If(slco = 32 Or slco = 10 Or slco = 13, i, i + 1) - m)
                m = i + 1
                ' The scan resumes at k and stops at the end of one source word (Exit For), so
                ' each converted word consumes exactly one source word. Consecutive separators
                ' yield empty words that still consume one. For "a  b" with two spaces, the empty
                ' word at index 2 takes the second source word. Once k passes the end of the
                ' source, the loop body never runs and the remaining converted words keep their
                ' own formatting.
                For j As Integer = k To rtxtSourceCopy.TextLength - 1
                    Dim slcs As Integer = AscW(rtxtSourceCopy.Text.Substring(j, 1))
                    If slcs = 32 Or slcs = 10 Or slcs = 13 Or j = rtxtSourceCopy.TextLength - 1 Then
                        rtxtSourceCopy.Select(k, If(slcs = 32 Or slcs = 10 Or slcs = 13, j, j + 1) - k)
                        ' SelectionFont is Nothing when the selection spans more than one font.
                        ' Dropping characters from the right until one font remains means the word
                        ' takes the font of its leading run. If "ab" has a in one font and b in
                        ' another, the selection shrinks to "a" and that font is copied.
                        While rtxtSourceCopy.SelectionFont Is Nothing
                            Dim len As Integer = rtxtSourceCopy.SelectionLength
                            rtxtSourceCopy.Select(k, len - 1)
                        End While
                        ' k moves past the separator before the copy, so the next converted word
                        ' pairs with the following source word even when the copy throws.
                        k = j + 1
                        ' One Try covers all property copies. An exception skips the rest of the
                        ' properties for this word only, shows a message box from the worker, and
                        ' the outer loop goes on.
                        Try
                            rtxtConvertCopy.SelectionFont = rtxtSourceCopy.SelectionFont
                            rtxtConvertCopy.SelectionColor = rtxtSourceCopy.SelectionColor
                            rtxtConvertCopy.SelectionAlignment = rtxtSourceCopy.SelectionAlignment
                            rtxtConvertCopy.SelectionBullet = rtxtSourceCopy.SelectionBullet
                            rtxtConvertCopy.SelectionIndent = rtxtSourceCopy.SelectionIndent
                            rtxtConvertCopy.SelectionHangingIndent = rtxtSourceCopy.SelectionHangingIndent
                            rtxtConvertCopy.SelectionCharOffset = rtxtSourceCopy.SelectionCharOffset
                            rtxtConvertCopy.SelectionRightIndent = rtxtSourceCopy.SelectionRightIndent
                            rtxtConvertCopy.SelectionTabs = rtxtSourceCopy.SelectionTabs
                            ' ShowSelectionMargin is a setting of the whole box, not of the
                            ' selection, so this copies the same value on every word.
                            rtxtConvertCopy.ShowSelectionMargin = rtxtSourceCopy.ShowSelectionMargin
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        Exit For
                    End If
                Next
            End If
            ' Progress is the current index as a share of the converted length. With 200
            ' characters, i = 50 gives 0.25 * 100 = 25. The final index gives 99.5, which CByte
            ' rounds to 100.
            SetProcessValue(CByte((i / rtxtConvertCopy.TextLength) * 100))
            ' Reads the bar value just set through SetProcessValue, so the label shows the same
            ' percentage as the bar.
            SetStatusText("Formatting... (" + tspProcess.Value.ToString + "%). Press ESC to cancel")
            RefreshStatus()

        Next
        ' The order matters: the result is saved to the convert file, SetConvertFile reads that
        ' file on the UI thread and blocks until it is loaded, and only then are both temp files
        ' deleted.
        rtxtConvertCopy.SaveFile(System.IO.Path.GetTempPath + "\convert", RichTextBoxStreamType.RichText)
        SetConvertFile()
        System.IO.File.Delete(System.IO.Path.GetTempPath + "\convert")
        System.IO.File.Delete(System.IO.Path.GetTempPath + "\source")

        SetStatusText("Ready")
        ProcessVisible(False)
        ' Frees the single-job guard so that Open or another formatting pass can start.
        trd = Nothing
    End Sub

    ''' <summary>
    ''' Takes RTF snapshots of both visible boxes on the UI thread, so the worker works only on file
    ''' copies. The files are written before the trd check, so they are also written when a job is
    ''' already running and no worker starts.
    ''' </summary>
    Private Sub FormatAsSource()
        rtxtSource.SaveFile(System.IO.Path.GetTempPath + "\source", RichTextBoxStreamType.RichText)
        rtxtConvert.SaveFile(System.IO.Path.GetTempPath + "\convert", RichTextBoxStreamType.RichText)
        If IsNothing(trd) Then
            trd = New Thread(AddressOf FormatAsSourceThread)
            trd.Name = "FormatAsSource"
            trd.IsBackground = True
            trd.Start()

        End If
    End Sub

    ''' <summary>
    ''' Same word pairing as FormatAsSourceThread with the roles swapped: the outer loop walks
    ''' source words (m) and the inner loop walks converted words (k). It is used when the source is
    ''' longer, so that the longer text drives the outer loop.
    ''' </summary>
    Private Sub FormatAsSource_SourceLengthThread()
        SetStatusText("Formatting...")
        ProcessVisible(True)
        Dim k As Long = 0
        Dim m As Long = 0
        Dim rtxtSourceCopy As New RichTextBox
        Dim rtxtConvertCopy As New RichTextBox
        rtxtSourceCopy.LoadFile(System.IO.Path.GetTempPath + "\source")
        rtxtConvertCopy.LoadFile(System.IO.Path.GetTempPath + "\convert")
        For i As Integer = 0 To rtxtSourceCopy.TextLength - 1
            Dim slco As Integer = AscW(rtxtSourceCopy.Text.Substring(i, 1))
            'find the local chars
            If slco = 32 Or slco = 10 Or slco = 13 Or i = rtxtSourceCopy.TextLength - 1 Then
                rtxtSourceCopy.Select(m, If(slco = 32 Or slco = 10 Or slco = 13, i, i + 1) - m)
                m = i + 1
                For j As Integer = k To rtxtConvertCopy.TextLength - 1
                    Dim slcs As Integer = AscW(rtxtConvertCopy.Text.Substring(j, 1))
                    If slcs = 32 Or slcs = 10 Or slcs = 13 Or j = rtxtConvertCopy.TextLength - 1 Then
                        rtxtConvertCopy.Select(k, If(slcs = 32 Or slcs = 10 Or slcs = 13, j, j + 1) - k)
                        ' The shrink keeps the source word's own start through SelectionStart,
                        ' because k here indexes the converted text, not the source.
                        While rtxtSourceCopy.SelectionFont Is Nothing
                            Dim len As Integer = rtxtSourceCopy.SelectionLength
                            rtxtSourceCopy.Select(rtxtSourceCopy.SelectionStart, len - 1)
                        End While
                        ' k moves to the converted word after the separator, so the next source
                        ' word is paired with the next converted word.
                        k = j + 1
                        Try
                            rtxtConvertCopy.SelectionFont = rtxtSourceCopy.SelectionFont
                            rtxtConvertCopy.SelectionColor = rtxtSourceCopy.SelectionColor
                            rtxtConvertCopy.SelectionAlignment = rtxtSourceCopy.SelectionAlignment
                            rtxtConvertCopy.SelectionBullet = rtxtSourceCopy.SelectionBullet
                            rtxtConvertCopy.SelectionIndent = rtxtSourceCopy.SelectionIndent
                            rtxtConvertCopy.SelectionHangingIndent = rtxtSourceCopy.SelectionHangingIndent
                            rtxtConvertCopy.SelectionCharOffset = rtxtSourceCopy.SelectionCharOffset
                            rtxtConvertCopy.SelectionRightIndent = rtxtSourceCopy.SelectionRightIndent
                            rtxtConvertCopy.SelectionTabs = rtxtSourceCopy.SelectionTabs
                            rtxtConvertCopy.ShowSelectionMargin = rtxtSourceCopy.ShowSelectionMargin
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        Exit For
                    End If
                Next
            End If
            ' Progress here is measured against the source length, the text that drives the outer
            ' loop.
            SetProcessValue(CByte((i / rtxtSourceCopy.TextLength) * 100))
            SetStatusText("Formatting... (" + tspProcess.Value.ToString + "%). Press ESC to cancel")
            RefreshStatus()
        Next
        rtxtConvertCopy.SaveFile(System.IO.Path.GetTempPath + "\convert", RichTextBoxStreamType.RichText)
        SetConvertFile()

        System.IO.File.Delete(System.IO.Path.GetTempPath + "\convert")
        System.IO.File.Delete(System.IO.Path.GetTempPath + "\source")

        SetStatusText("Ready")
        ProcessVisible(False)
        trd = Nothing
    End Sub

    ''' <summary>
    ''' Same snapshot as FormatAsSource, but it starts the variant whose outer loop walks the source
    ''' words.
    ''' </summary>
    Private Sub FormatAsSource_SourceLength()
        rtxtSource.SaveFile(System.IO.Path.GetTempPath + "\source", RichTextBoxStreamType.RichText)
        rtxtConvert.SaveFile(System.IO.Path.GetTempPath + "\convert", RichTextBoxStreamType.RichText)
        If IsNothing(trd) Then
            trd = New Thread(AddressOf FormatAsSource_SourceLengthThread)
            trd.IsBackground = True
            trd.Name = "FormatAsSourceLength"
            trd.Start()
        End If
    End Sub

    ''' <summary>
    ''' Empty: the check state of tcbAutoFormat is read directly when Convert runs, so toggling it
    ''' does nothing by itself.
    ''' </summary>
    Private Sub tcbAutoFormat_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcbAutoFormat.CheckedChanged
    End Sub

    ''' <summary>
    ''' Converts the whole source text according to the two combo boxes, whose SelectedIndex values
    ''' are compared with the encoding constants such as Unicode, TAM and TSCII. Assigning Text
    ''' drops all formatting in rtxtConvert, and the optional auto-format pass copies it back from
    ''' the source.
    ''' </summary>
    Private Sub tsbtnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnConvert.Click, mnuConvertNow.Click
        ' Same encoding: the text is copied unchanged, and formatting follows tcbAutoFormat as
        ' for the other pairs.
        If tscboFrom.SelectedIndex = tscboTo.SelectedIndex Then
            ' Text holds only the plain characters, so even an unchanged copy loses the source
            ' formatting until auto-format runs.
            rtxtConvert.Text = rtxtSource.Text
            If tcbAutoFormat.Checked Then
                rtxtConvert.UseWaitCursor = True
                ' WM_SETREDRAW with 0 stops rtxtConvert from repainting. The call with 1 further
                ' down enables it again, and Invalidate forces a full repaint.
                SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 0, 0)
                rtxtSource.HideSelection = True
                ' The longer text drives the outer loop. A source of 120 characters and a
                ' converted text of 90 choose FormatAsSource_SourceLength; equal lengths choose
                ' FormatAsSource.
                If rtxtSource.TextLength > rtxtConvert.TextLength Then
                    FormatAsSource_SourceLength()
                Else
                    FormatAsSource()
                End If
                ' These steps run as soon as the worker has been started; they do not wait for it.
                ' The formatted text reaches rtxtConvert later, when the worker calls
                ' SetConvertFile.
                rtxtSource.Select(0, 0)
                rtxtConvert.Select(0, 0)
                SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 1, 0)
                rtxtConvert.Invalidate()
                rtxtSource.HideSelection = False
                rtxtConvert.UseWaitCursor = False
            End If
        Else
            ' Unicode is the pivot. A non-Unicode source goes through its own to-Unicode function
            ' and then through the Unicode-to-target function. TSCII to Vanavil, for example, is
            ' UnicodetoVanavil(TSCIItoUnicode(text)). A pair that matches no case leaves
            ' rtxtConvert unchanged.
            Select Case tscboFrom.SelectedIndex
                ' A Unicode source needs only one call, straight to the target encoding.
                Case Unicode
                    Select Case tscboTo.SelectedIndex
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(rtxtSource.Text)
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(rtxtSource.Text)
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(rtxtSource.Text)
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(rtxtSource.Text)
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(rtxtSource.Text)
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(rtxtSource.Text)
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(rtxtSource.Text)
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(rtxtSource.Text)
                    End Select
                ' Each TACE16 source is first turned into Unicode by TACE16toUnicode, and the
                ' target function then works on that result.
                Case TACE16
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = TACE16toUnicode(rtxtSource.Text)
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(TACE16toUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(TACE16toUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(TACE16toUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(TACE16toUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(TACE16toUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(TACE16toUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(TACE16toUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(TACE16toUnicode(rtxtSource.Text))
                    End Select
                ' The TAM source pattern is the same: TamtoUnicode first, then the target encoder.
                Case TAM
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = TamtoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(TamtoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(TamtoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(TamtoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(TamtoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(TamtoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(TamtoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(TamtoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(TamtoUnicode(rtxtSource.Text))
                    End Select
                Case TAB
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = TabtoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(TabtoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(TabtoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(TabtoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(TabtoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(TabtoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(TabtoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(TabtoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(TabtoUnicode(rtxtSource.Text))
                    End Select
                Case Bhamini
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = TharminitoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(TharminitoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(TharminitoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(TharminitoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(TharminitoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(TharminitoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(TharminitoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(TharminitoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(TharminitoUnicode(rtxtSource.Text))

                    End Select
                Case TSCII
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = TSCIItoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(TSCIItoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(TSCIItoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(TSCIItoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(TSCIItoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(TSCIItoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(TSCIItoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(TSCIItoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(TSCIItoUnicode(rtxtSource.Text))
                    End Select
                Case ShreeLipi
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = ShreeLipitoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(ShreeLipitoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(ShreeLipitoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(ShreeLipitoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(ShreeLipitoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(ShreeLipitoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(ShreeLipitoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(ShreeLipitoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(ShreeLipitoUnicode(rtxtSource.Text))
                    End Select
                Case AnuStmzh
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = AnutoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(AnutoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(AnutoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(AnutoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(AnutoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(AnutoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(AnutoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(AnutoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(AnutoUnicode(rtxtSource.Text))
                    End Select
                Case Vanavil
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = VanaviltoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(VanaviltoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(VanaviltoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(VanaviltoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(VanaviltoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(VanaviltoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(VanaviltoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(VanaviltoUnicode(rtxtSource.Text))
                        Case Indoword
                            rtxtConvert.Text = UnicodetoIndoword(VanaviltoUnicode(rtxtSource.Text))
                    End Select
                ' Indoword, the last source, follows the same two-step path through
                ' IndowordtoUnicode.
                Case Indoword
                    Select Case tscboTo.SelectedIndex
                        Case Unicode
                            rtxtConvert.Text = IndowordtoUnicode(rtxtSource.Text)
                        Case TACE16
                            rtxtConvert.Text = UnicodetoTACE16(IndowordtoUnicode(rtxtSource.Text))
                        Case TAM
                            rtxtConvert.Text = UnicodetoTam(IndowordtoUnicode(rtxtSource.Text))
                        Case TAB
                            rtxtConvert.Text = UnicodetoTab(IndowordtoUnicode(rtxtSource.Text))
                        Case TSCII
                            rtxtConvert.Text = UnicodetoTSCII(IndowordtoUnicode(rtxtSource.Text))
                        Case Bhamini
                            rtxtConvert.Text = UnicodetoTharmini(IndowordtoUnicode(rtxtSource.Text))
                        Case ShreeLipi
                            rtxtConvert.Text = UnicodetoShreeLipi(IndowordtoUnicode(rtxtSource.Text))
                        Case AnuStmzh
                            rtxtConvert.Text = UnicodetoAnu(IndowordtoUnicode(rtxtSource.Text))
                        Case Vanavil
                            rtxtConvert.Text = UnicodetoVanavil(IndowordtoUnicode(rtxtSource.Text))
                    End Select
            End Select
            ' The same formatting sequence as in the equal-encoding branch. It runs after any
            ' converted text has been placed in rtxtConvert, so the word pairing compares the
            ' source with its converted form.
            If tcbAutoFormat.Checked Then
                rtxtConvert.UseWaitCursor = True
                SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 0, 0)
                rtxtSource.HideSelection = True
                If rtxtSource.TextLength > rtxtConvert.TextLength Then
                    FormatAsSource_SourceLength()
                Else
                    FormatAsSource()
                End If
                rtxtSource.Select(0, 0)
                rtxtConvert.Select(0, 0)
                SendMessage(rtxtConvert.Handle, WM_SETREDRAW, 1, 0)
                rtxtConvert.Invalidate()
                rtxtSource.HideSelection = False
                rtxtConvert.UseWaitCursor = False

            End If
        End If
    End Sub

End Class
