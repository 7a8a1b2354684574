' Provides a Windows Forms editor that maps a fixed set of Tamil letters, vowel signs and numerals
' to characters of a chosen font. Each mapping is stored as an encrypted .enc file, one value per
' line, in a per-user application-data folder, and is listed as a section in an INI file there.
' The character grid pairs each read-only reference row with an editable row beneath it. A second
' grid lists the non-control characters the font reports through GDI; inserting copies one of
' them, or text composed in a box, into the current editable cell and advances the cursors. New or
' Load must run first to build the grid and enable editing, while Save, Close, Delete, Import and
' form closing keep the INI sections, files, combo and menus in step, with a dirty flag driving
' the save prompts.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.ComponentModel
Public Class frmMyEncoding

    ''' <summary>
    ''' Set only by edits to editable (odd) grid rows; cleared after a save, load or close, and
    ''' checked before New, Load, Close and form closing to offer a save.
    ''' </summary>
    Private ContentChanged As Boolean = False
    ''' <summary>
    ''' Set whenever an encoding is saved, imported or deleted; read only when the form closes, to
    ''' decide whether to offer restarting another running program.
    ''' </summary>
    Private EncodingAddedorDeleted As Boolean = False
    ''' <summary>
    ''' Number of reference characters placed by AddUnicodeChars; it is written into the header as
    ''' the character count.
    ''' </summary>
    Private CharCount As UShort = 0
    ''' <summary>
    ''' Header lines of the .enc file: index 0 holds the header line count, 1 the encoding name, 2 a
    ''' GUID, 3 the font name and 4 the character count. Loading re-dimensions it to whatever count
    ''' the file declares.
    ''' </summary>
    Private Header(7) As String
    Private EncodingName As String
    Private FontName As String
    ''' <summary>
    ''' The four option flags mirror the radio buttons: Load copies them into the buttons and each
    ''' CheckedChanged handler copies back.
    ''' </summary>
    Private EnterKeyInsert As Boolean = True
    Private EnterKeyInserttoCompose As Boolean = False
    Private MouseLeftInsert As Boolean = False
    Private MouseLeftInserttoCompose As Boolean = True
    ''' <summary>
    ''' Per-user folder for the INI file and all .enc files; the trailing backslash lets file names
    ''' be appended directly.
    ''' </summary>
    Private folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MyEncoding\"

    ''' <summary>
    ''' Lets SaveCharsToFile re-invoke itself on the UI thread when a worker thread calls it.
    ''' </summary>
    Private Delegate Sub SaveCharstoFileDelegate(ByVal FileName As String)

#Region "SupportFunctions"

    ''' <summary>
    ''' Inclusive range of UTF-16 code units supported by a font.
    ''' </summary>
    Structure FontRange
        Dim Low As UInt16
        Dim High As UInt16
    End Structure
    ''' <summary>
    ''' Queries GDI for the Unicode ranges a font supports. The first GetFontUnicodeRanges call,
    ''' with a null buffer, returns the needed byte size; the second fills the GLYPHSET there. Its
    ''' range count sits at offset 12, and 4-byte entries of start code and glyph count begin at
    ''' offset 16. The GDI objects are released in reverse order of acquisition.
    ''' </summary>
    Public Function GetUnicodeRangesForFont(ByVal font As Font) As List(Of FontRange)
        ' A screen device context, taken from the null window handle, is enough to select the font
        ' and query it.
        Dim G As Graphics = Graphics.FromHwnd(IntPtr.Zero)
        Dim Hdc As IntPtr = G.GetHdc()
        Dim HFont As IntPtr = font.ToHfont()
        Dim OldObject As IntPtr = SelectObject(Hdc, HFont)
        Dim Pointer As IntPtr = Marshal.AllocHGlobal(CType(GetFontUnicodeRanges(Hdc, IntPtr.Zero), Integer))
        GetFontUnicodeRanges(Hdc, Pointer)
        Dim Collection As New List(Of FontRange)
        ' Reads the range count from offset 12, so entry i lies at 16 + 4*i.
        For i As Integer = 0 To Marshal.ReadInt32(Pointer, 12) - 1
            Dim Range As New FontRange
            Range.Low = Unsign(Marshal.ReadInt16(Pointer, 16 + i * 4))
            ' The second field is a glyph count, so the last code is start + count - 1; for
            ' example a range starting at 0x20 with 95 glyphs gives High 0x7E.
            Range.High = Range.Low + Unsign(CType(Marshal.ReadInt16(Pointer, 16 + 2 + i * 4) - 1, Int16))
            Collection.Add(Range)
        Next
        ' The previous object is restored before the font handle is deleted, so GDI never holds a
        ' deleted selected object.
        SelectObject(Hdc, OldObject)
        DeleteObject(HFont)
        Marshal.FreeHGlobal(Pointer)
        G.ReleaseHdc(Hdc)
        G.Dispose()
        Return Collection
    End Function

    ''' <summary>
    ''' Compares fully resolved paths, so a name containing parent-folder segments that resolves
    ''' outside the encodings folder yields False.
    ''' </summary>
    Private Function IsInsideFolder(ByVal filePath As String) As Boolean
        Dim basePath As String = Path.GetFullPath(folder)
        Return Path.GetFullPath(filePath).StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Reinterprets the bits of a signed 16-bit value as unsigned. For a negative input, Not gives
    ''' its magnitude minus one, so -1 becomes 65535 - 0 = 65535 and -2 becomes 65535 - 1 = 65534.
    ''' </summary>
    Protected Function Unsign(Input As Int16) As UInt16
        If Input > -1 Then
            Return CType(Input, UInt16)
        Else
            Return CType(UShort.MaxValue - (Not Input), UShort)
        End If
    End Function

    <DllImport("gdi32.dll")> _
    Public Shared Function GetFontUnicodeRanges(hds As IntPtr, lpgs As IntPtr) As UInteger
    End Function

    <DllImport("gdi32.dll")> _
    Public Shared Function SelectObject(hDc As IntPtr, hObject As IntPtr) As IntPtr
    End Function

    <DllImport("gdi32.dll")> _
    Public Shared Function DeleteObject(hObject As IntPtr) As Boolean
    End Function

    Public Sub SaveCharsToFile(ByVal FileName As String)

        ' Saving is started on a worker thread by the Save button; grid and control access is
        ' marshalled back to the UI thread here.
        If dgCharacters.InvokeRequired Then
            dgCharacters.Invoke(New SaveCharstoFileDelegate(AddressOf SaveCharsToFile), New Object() {FileName})
        Else
            ' Collects the 13 editable cells of each odd row in row order; the same order is read
            ' back by ReadCharsFromFile.
            Dim chars As New List(Of String)
            Dim RowCount As Integer = dgCharacters.RowCount
            For i As Integer = 1 To RowCount Step 2
                For j As Integer = 0 To 12
                    chars.Add(dgCharacters(j, i).Value)
                Next
            Next
            'Write to Setting File
            Dim setting As New INIFile(folder & "MyEncoding.ini")
            ' The INI section is keyed by the encoding name, so saving the same name again
            ' overwrites its section.
            setting.WriteString(Header(1), "Name", Header(1))
            setting.WriteString(Header(1), "GUID", Header(2))
            setting.WriteString(Header(1), "FontName", Header(3))
            setting.WriteString(Header(1), "CharCount", Header(4))
            setting.WriteString(Header(1), "File", FileName)

            ' File layout: signature line, each header line, then each character, every line
            ' encrypted separately so lines can be decrypted independently.
            Dim FileWrite As New System.IO.StreamWriter(FileName)
            FileWrite.WriteLine(EncodeDecode.Encrypt("IT-MyEncoding-Y0T5A1A2"))
            For i As Integer = 0 To Header.Length - 1
                FileWrite.WriteLine(EncodeDecode.Encrypt(Header(i)))
            Next

            For Each s As String In chars
                FileWrite.WriteLine(EncodeDecode.Encrypt(s))
            Next

            FileWrite.Close()
            ' The second flag tells the closing handler that installed encodings changed.
            ContentChanged = False
            EncodingAddedorDeleted = True
            ' Rebuilding the list adds a newly saved encoding, and reselecting it enables Load,
            ' Delete and Export for it.
            ReadInstalledEncodings()
            cboMyEncodingsList.SelectedItem = EncodingName
            tsStatus.Text = "File Saved"
        End If

    End Sub

    Private Function ReadCharsFromFile(ByVal FileName As String) As Boolean

        Dim chars As New List(Of String)
        Dim Font_Name_Index As Byte = 3
        Dim HeaderCountIndex As Byte = 0
        Dim Encoding_Name_Index As Byte = 1

        Dim FileRead As New StreamReader(FileName)
        While FileRead.Peek >= 0
            chars.Add(EncodeDecode.Decrypt(FileRead.ReadLine))
        End While
        FileRead.Close()

        If chars(0) = "IT-MyEncoding-Y0T5A1A2" Then
            chars.RemoveAt(0)
        Else
            MsgBox("Not compatible file")
            Return False
        End If

        Dim UnicodeIndex As UShort = UShort.Parse(chars(HeaderCountIndex))

        ' Header takes the length declared by the file, not a fixed eight.
        ReDim Header(UnicodeIndex - 1)

        For i As Integer = 0 To UnicodeIndex - 1
            Header(i) = chars(i)
        Next

        EncodingName = chars(Encoding_Name_Index)
        FontName = chars(Font_Name_Index)

        SetFontforGrids()

        ' After Close or Delete the grid has no columns, so the reference layout is rebuilt, using
        ' the font name just read.
        If dgCharacters.ColumnCount = 0 Then
            AddUnicodeChars()
        End If

        ' Filling editable cells raises CellValueChanged and marks the content changed;
        ' LoadMyEncoding clears that flag afterwards.
        For row As Integer = 1 To dgCharacters.RowCount Step 2
            For col As Integer = 0 To dgCharacters.ColumnCount - 1
                dgCharacters(col, row).Value = chars(UnicodeIndex)
                UnicodeIndex += 1
            Next
        Next

        tsStatus.Text = ""
        Return True
    End Function

    ''' <summary>
    ''' Each INI section is one encoding. The combo and both menus are filled in the same order, so
    ''' the combo's index also addresses the matching menu item, which btnDelete_Click relies on.
    ''' </summary>
    Private Sub ReadInstalledEncodings()
        Dim setting As New INIFile(folder & "MyEncoding.ini")
        Dim sections As List(Of String) = setting.GetSections()
        cboMyEncodingsList.Items.Clear()
        mnuFileLoad.DropDownItems.Clear()
        mnuFileExport.DropDownItems.Clear()
        For i As Integer = 0 To sections.Count - 1
            cboMyEncodingsList.Items.Add(sections(i))
            mnuFileLoad.DropDownItems.Add(sections(i), Nothing, AddressOf LoadMenu_Click)
            mnuFileExport.DropDownItems.Add(sections(i), Nothing, AddressOf ExportMenu_Click)
        Next
    End Sub

    ''' <summary>
    ''' If the menu text is not in the combo, IndexOf gives -1 and btnLoad_Click asks for a
    ''' selection.
    ''' </summary>
    Private Sub LoadMenu_Click(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripMenuItem Then
            Dim selectedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ' Loads as the Load button does, which first offers to save unsaved edits.
            cboMyEncodingsList.SelectedIndex = cboMyEncodingsList.Items.IndexOf(selectedItem.Text)
            btnLoad_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Exports by name straight from the menu, without changing the combo selection.
    ''' </summary>
    Private Sub ExportMenu_Click(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripMenuItem Then
            Dim selectedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ExportEncoding(selectedItem.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds the reference layout: characters go 13 per row into even rows, and each is followed
    ''' by an editable row in the same columns. Character i lands in column i Mod 13 of row 2*(i \
    ''' 13); index 14, for example, goes to column 1 of row 2, with its editable cell in row 3.
    ''' </summary>
    Private Sub AddUnicodeChars()
        Dim CharList As New List(Of String) From {"அ", "ஆ", "இ", "ஈ", "உ", "ஊ", "எ", "ஏ", "ஐ", "ஒ", "ஓ", "ஔ", "ஃ", "க", "கா", "கி", "கீ", "கு", "கூ", "கெ", "கே", "கை", "கொ", "கோ", "கௌ", "க்", "ங", "ஙா", "ஙி", "ஙீ", "ஙு", "ஙூ", "ஙெ", "ஙே", "ஙை", "ஙொ", "ஙோ", "ஙௌ", "ங்", "ச", "சா", "சி", "சீ", "சு", "சூ", "செ", "சே", "சை", "சொ", "சோ", "சௌ", "ச்", "ஞ", "ஞா", "ஞி", "ஞீ", "ஞு", "ஞூ", "ஞெ", "ஞே", "ஞை", "ஞொ", "ஞோ", "ஞௌ", "ஞ்", "ட", "டா", "டி", "டீ", "டு", "டூ", "டெ", "டே", "டை", "டொ", "டோ", "டௌ", "ட்", "ண", "ணா", "ணி", "ணீ", "ணு", "ணூ", "ணெ", "ணே", "ணை", "ணொ", "ணோ", "ணௌ", "ண்", "த", "தா", "தி", "தீ", "து", "தூ", "தெ", "தே", "தை", "தொ", "தோ", "தௌ", "த்", "ந", "நா", "நி", "நீ", "நு", "நூ", "நெ", "நே", "நை", "நொ", "நோ", "நௌ", "ந்", "ப", "பா", "பி", "பீ", "பு", "பூ", "பெ", "பே", "பை", "பொ", "போ", "பௌ", "ப்", "ம", "மா", "மி", "மீ", "மு", "மூ", "மெ", "மே", "மை", "மொ", "மோ", "மௌ", "ம்", "ய", "யா", "யி", "யீ", "யு", "யூ", "யெ", "யே", "யை", "யொ", "யோ", "யௌ", "ய்", "ர", "ரா", "ரி", "ரீ", "ரு", "ரூ", "ரெ", "ரே", "ரை", "ரொ", "ரோ", "ரௌ", "ர்", "ல", "லா", "லி", "லீ", "லு", "லூ", "லெ", "லே", "லை", "லொ", "லோ", "லௌ", "ல்", "வ", "வா", "வி", "வீ", "வு", "வூ", "வெ", "வே", "வை", "வொ", "வோ", "வௌ", "வ்", "ழ", "ழா", "ழி", "ழீ", "ழு", "ழூ", "ழெ", "ழே", "ழை", "ழொ", "ழோ", "ழௌ", "ழ்", "ள", "ளா", "ளி", "ளீ", "ளு", "ளூ", "ளெ", "ளே", "ளை", "ளொ", "ளோ", "ளௌ", "ள்", "ற", "றா", "றி", "றீ", "று", "றூ", "றெ", "றே", "றை", "றொ", "றோ", "றௌ", "ற்", "ன", "னா", "னி", "னீ", "னு", "னூ", "னெ", "னே", "னை", "னொ", "னோ", "னௌ", "ன்", "ஜ", "ஜா", "ஜி", "ஜீ", "ஜு", "ஜூ", "ஜெ", "ஜே", "ஜை", "ஜொ", "ஜோ", "ஜௌ", "ஜ்", "ஸ", "ஸா", "ஸி", "ஸீ", "ஸு", "ஸூ", "ஸெ", "ஸே", "ஸை", "ஸொ", "ஸோ", "ஸௌ", "ஸ்", "ஹ", "ஹா", "ஹி", "ஹீ", "ஹு", "ஹூ", "ஹெ", "ஹே", "ஹை", "ஹொ", "ஹோ", "ஹௌ", "ஹ்", "ஷ", "ஷா", "ஷி", "ஷீ", "ஷு", "ஷூ", "ஷெ", "ஷே", "ஷை", "ஷொ", "ஷோ", "ஷௌ", "ஷ்", "ஶ", "ஶா", "ஶி", "ஶீ", "ஶு", "ஶூ", "ஶெ", "ஶே", "ஶை", "ஶொ", "ஶோ", "ஶௌ", "ஶ்", "க்ஷ", "க்ஷா", "க்ஷி", "க்ஷீ", "க்ஷு", "க்ஷூ", "க்ஷெ", "க்ஷே", "க்ஷை", "க்ஷொ", "க்ஷோ", "க்ஷௌ", "க்ஷ்", "ஶ்ரீ", "ா", "ி", "ீ", "ு", "ூ", "ெ", "ே", "ை", "ொ", "ோ", "ௌ", "்", "௦", "௧", "௨", "௩", "௪", "௫", "௬", "௭", "௮", "௯", "௰", "௱", "௲", "௳", "௴", "௵", "௶", "௷", "௸", "௹", "௺", "ௐ"}

        CharCount = CType(CharList.Count, UShort)

        'Fill Characters column
        dgCharacters.ColumnCount = 13

        Dim col As Byte = 0
        Dim row As Short = -1

        For i As Integer = 0 To CharList.Count - 1
            ' row starts at -1 so the first character also adds a row pair; each time 13 columns
            ' are filled, two more rows are added and row points at the new editable row.
            If col > 12 Or row = -1 Then
                col = 0
                dgCharacters.Rows.Add()
                row += 1
                dgCharacters.Rows.Add()
                row += 1
            End If
            ' row indexes the editable row, so the reference character goes one row above it.
            dgCharacters(col, row - 1).Value = CharList(i)
            col += 1
        Next

        ' Rows are made as tall as the first column is wide, giving square cells.
        For Each item In dgCharacters.Rows
            DirectCast(item, DataGridViewRow).Height = dgCharacters.Columns(0).Width
        Next

        ' Even rows hold reference characters and are locked; only odd rows are edited.
        For i As Integer = 0 To dgCharacters.RowCount - 1 Step 2
            dgCharacters.Rows(i).ReadOnly = True
        Next

        ' The chosen font applies only to editable rows; reference rows keep the grid's own font.
        Dim myCharactersFont = New Font(FontName, 14, FontStyle.Regular)

        For i As Integer = 1 To dgCharacters.RowCount - 1 Step 2
            dgCharacters.Rows(i).DefaultCellStyle.Font = myCharactersFont
            dgCharacters.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
            dgCharacters.Rows(i).DefaultCellStyle.ForeColor = Color.DarkBlue
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Editing controls stay disabled until New or Load builds a grid and enables them.
    ''' </summary>
    Private Sub frmMyEncoding_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.EIcon
        mnuOptions.Visible = False
        tsStatus.Text = ""
        lblUnicodeChar.Text = ""
        lblFont.Text = ""
        lblValue.Text = ""

        'Set dgFontView col count
        dgFontView.ColumnCount = 10

        'Create Directory
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
        End If

        ' Fills the combo and menus from the INI file created in the folder just ensured.
        ReadInstalledEncodings()
        rbEnterInsert.Checked = EnterKeyInsert
        rbEnterInserttoCompose.Checked = EnterKeyInserttoCompose
        rbLeftButtonInsert.Checked = MouseLeftInsert
        rbLeftButtonInserttoCompose.Checked = MouseLeftInserttoCompose
        btnSave.Enabled = False
        mnuFileSave.Enabled = False
        btnClose.Enabled = False
        btnLoad.Enabled = False
        btnExport.Enabled = False
        btnDelete.Enabled = False
        btnSkip.Enabled = False
        pnlFontControls.Enabled = False
    End Sub


    ''' <summary>
    ''' Rebuilds the font view with every non-control character the font reports, ten per row. The
    ''' last row is added after the final character and may stay partly or fully empty.
    ''' </summary>
    Private Sub SetFontView()
        If FontName = "" Then
            Exit Sub
        End If
        lblFont.Text = FontName
        Dim myCharactersFont As New Font(FontName, 12, FontStyle.Regular)
        dgFontView.Font = myCharactersFont
        ' Ranges come from GDI at 12 points; only coverage matters, not size.
        Dim Ranges As List(Of FontRange) = GetUnicodeRangesForFont(myCharactersFont)
        dgFontView.Rows.Clear()
        Dim row As Integer = 0
        Dim col As Byte = 0

        dgFontView.Rows.Add()
        For Each item In Ranges
            For i As UInt16 = item.Low To item.High
                ' Control characters have no visible glyph and are skipped, so they take no cell.
                If Char.GetUnicodeCategory(ChrW(i)) = UnicodeCategory.Control Then Continue For
                dgFontView(col, row).Value = ChrW(i)
                col += 1
                ' After the tenth column a new row is added at once, so a row always exists for
                ' the next character.
                If col > 9 Then
                    col = 0
                    dgFontView.Rows.Add()
                    row += 1
                End If
            Next
        Next

        For Each item In dgFontView.Rows
            DirectCast(item, DataGridViewRow).Height = dgFontView.Columns(1).Width
        Next

    End Sub


    ''' <summary>
    ''' Appends the selected font-view character to the composition box without moving any cursor.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        txtCharacter.Text = txtCharacter.Text & dgFontView.SelectedCells(0).Value
    End Sub

    ''' <summary>
    ''' Matches the exact stored text; encoding names are stored in upper case.
    ''' </summary>
    Public Function CheckEncodingExists(ByVal EncodingNameExists As String) As Boolean
        Return cboMyEncodingsList.Items.Contains(EncodingNameExists)
    End Function

    ''' <summary>
    ''' Offers to save the current edits, then creates an empty encoding from the dialog's name and
    ''' font, rebuilds the grid and writes a fresh header. Cancel in either prompt leaves the
    ''' current work untouched.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click, mnuFileNew.Click
        'If Content Changed then Ask to Save
        If ContentChanged Then
            Dim msgres As DialogResult = CType(MsgBox("Do you want to save changes?", MsgBoxStyle.YesNoCancel), DialogResult)
            If msgres = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf msgres = Windows.Forms.DialogResult.Yes Then
                tsStatus.Text = "Saving Please wait..."
                SaveCharsToFile(folder & EncodingName & ".enc")
            End If
        End If

        Dim NewEncoding As New dlgNew
        If NewEncoding.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'GetInfo
            EncodingName = NewEncoding.txtEncodingName.Text.ToUpper
            FontName = NewEncoding.cboFonts.SelectedItem.ToString

            ' Rows are cleared first because AddUnicodeChars only appends rows.
            dgCharacters.Rows.Clear()
            AddUnicodeChars()
            lblUnicodeChar.Text = dgCharacters(0, 0).Value
            dgCharacters(0, 1).Selected = True

            'Create Header
            Header(0) = "8"
            Header(1) = EncodingName
            Header(2) = Guid.NewGuid().ToString
            Header(3) = FontName
            ' CharCount was set by AddUnicodeChars just above.
            Header(4) = CharCount.ToString
            Header(5) = "Line6"
            Header(6) = "Line7"
            Header(7) = "Line8"

            ' The new encoding is not yet listed, so the selection is cleared and Load, Delete and
            ' Export stay disabled.
            cboMyEncodingsList.SelectedIndex = -1
            btnSave.Enabled = True
            mnuFileSave.Enabled = True
            btnClose.Enabled = True
            btnSkip.Enabled = True
            pnlFontControls.Enabled = True
            SetFontforGrids()
        End If

    End Sub

    ''' <summary>
    ''' Even rows are reference rows; inserting is allowed only in editable odd rows.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        If dgCharacters.CurrentCell.RowIndex Mod 2 = 0 Then
            MsgBox("Please Select Valid Cell")
            Exit Sub
        End If
        InsertCustomCharToGrid(txtCharacter.Text)
        txtCharacter.Clear()
    End Sub


#Region "Move Cell Selection in dgchar when insert"

    Private Sub dgFontView_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgFontView.CellMouseDoubleClick
        If MouseLeftInserttoCompose Then
            txtCharacter.Text = txtCharacter.Text & dgFontView.SelectedCells(0).Value
        Else
            btnInsertFromFontView.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Writes into the current editable cell, then advances and shows the reference character above
    ''' the new cell.
    ''' </summary>
    Private Sub InsertCustomCharToGrid(ByVal c As String)
        dgCharacters.CurrentCell.Value = c
        MoveToNextCell()
        ' The cursor always sits on an odd row here, so the row above exists.
        If dgCharacters.CurrentCell.RowIndex <> 0 Then
            lblUnicodeChar.Text = dgCharacters(dgCharacters.CurrentCell.ColumnIndex, dgCharacters.CurrentCell.RowIndex - 1).Value 'Display the Previous Row Unicode
            dgCharacters.CurrentCell.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Moves one cell right in the current editable row; from column 12 it jumps two rows to column
    ''' 0 of the next editable row, so (12,3) goes to (0,5). At column 12 of the last editable row
    ''' the cell stays where it is.
    ''' </summary>
    Private Sub MoveToNextCell()
        Dim col As Byte = dgCharacters.CurrentCell.ColumnIndex
        If col = 12 Then
            Dim row As Short = dgCharacters.CurrentCell.RowIndex
            row += 2
            If row <= dgCharacters.RowCount - 1 Then
                col = 0
                dgCharacters.CurrentCell = dgCharacters(col, row)
            End If
        Else
            col += 1
            dgCharacters.CurrentCell = dgCharacters(col, dgCharacters.CurrentCell.RowIndex)
        End If
    End Sub

#End Region

#Region "File Handling- Save/Load/RadioButton.Checked"

    ''' <summary>
    ''' Advances to the next editable cell without writing, leaving the current value unchanged.
    ''' </summary>
    Private Sub btnSkip_Click(sender As Object, e As EventArgs) Handles btnSkip.Click
        MoveToNextCell()
        dgCharacters.CurrentCell.Selected = True
    End Sub

    ''' <summary>
    ''' The save runs on a background thread; the status text is set first so it shows while saving.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, mnuFileSave.Click

        tsStatus.Text = "Saving Please wait..."
        ' Thread.Start passes the file name as an Object, which reaches SaveCharsToFile's string
        ' parameter.
        Dim newsave As New Thread(AddressOf SaveCharsToFile)
        newsave.IsBackground = True
        newsave.Start(folder & EncodingName & ".enc")

    End Sub

    ''' <summary>
    ''' Loads the encoding selected in the combo, first offering to save unsaved edits; Cancel stops
    ''' the load.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        If cboMyEncodingsList.SelectedIndex = -1 Then
            MsgBox("Please Select Encoding First")
            Exit Sub
        End If
        ' The chosen name is kept because saving reselects the saved encoding in the combo.
        Dim EncName As String = cboMyEncodingsList.SelectedItem.ToString
        If ContentChanged Then
            Dim res As MsgBoxResult = MsgBox("Do you want to save", MsgBoxStyle.YesNoCancel)
            If res = MsgBoxResult.Yes Then
                tsStatus.Text = "Saving Please wait..."
                SaveCharsToFile(folder & EncodingName & ".enc")
                ' Saving selects the saved encoding in the combo, so the chosen one is selected again.
                cboMyEncodingsList.SelectedItem = EncName
            ElseIf res = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' Loading overwrites the grid's editable cells, so the dirty flag is reset afterwards.
        LoadMyEncoding(cboMyEncodingsList.SelectedItem.ToString)
        ContentChanged = False
    End Sub

    ''' <summary>
    ''' Status and enabled state change only when the file passes the signature check; otherwise
    ''' only the status text is cleared.
    ''' </summary>
    Private Sub LoadMyEncoding(ByVal EncName As String)
        tsStatus.Text = "Loading..."
        If ReadCharsFromFile(folder & EncName & ".enc") Then
            tsStatus.Text = ""
            ' Shows the first reference character and selects its editable cell, so inserting
            ' starts at the beginning.
            lblUnicodeChar.Text = dgCharacters(0, 0).Value
            dgCharacters(0, 1).Selected = True
            ContentChanged = False
            btnSave.Enabled = True
            mnuFileSave.Enabled = True
            btnClose.Enabled = True
            btnSkip.Enabled = True
            pnlFontControls.Enabled = True
        Else
            tsStatus.Text = ""
        End If
    End Sub
#End Region

#Region "GridView-Handle Focus and ComposeSelected"

    ''' <summary>
    ''' Copies the font-view current cell into the current editable cell, then advances both
    ''' cursors, so repeated inserts map consecutive font characters to consecutive reference slots.
    ''' </summary>
    Private Sub btnInsertFromFontView_Click(sender As Object, e As EventArgs) Handles btnInsertFromFontView.Click
        If dgCharacters.CurrentCell.RowIndex Mod 2 = 0 Then
            MsgBox("Please Select Valid Cell")
            Exit Sub
        End If
        InsertCustomCharToGrid(dgFontView.CurrentCell.Value)
        FontViewMovetoNextCell()
    End Sub

    ''' <summary>
    ''' Unlike MoveToNextCell, the font view has no reference rows, so wrapping moves down a single
    ''' row; the last cell stays put.
    ''' </summary>
    Private Sub FontViewMovetoNextCell()
        Dim col As Byte = dgFontView.CurrentCell.ColumnIndex
        If col = dgFontView.ColumnCount - 1 Then
            Dim row As Short = dgFontView.CurrentCell.RowIndex
            row += 1
            If row <= dgFontView.RowCount - 1 Then
                col = 0
                dgFontView.CurrentCell = dgFontView(col, row)
            End If
        Else
            col += 1
            dgFontView.CurrentCell = dgFontView(col, dgFontView.CurrentCell.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Only odd-row edits count as changes, so filling reference rows does not mark the encoding
    ''' dirty.
    ''' </summary>
    Private Sub dgCharacters_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgCharacters.CellValueChanged
        If e.RowIndex Mod 2 <> 0 Then
            ContentChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Enter either inserts directly or appends to the composition box, depending only on
    ''' EnterKeyInsert.
    ''' </summary>
    Private Sub dgFontView_KeyDown(sender As Object, e As KeyEventArgs) Handles dgFontView.KeyDown
        If e.KeyCode = Keys.Enter Then
            If EnterKeyInsert Then
                btnInsertFromFontView.PerformClick()
                ' Marking the key handled stops the grid's own Enter handling from moving the
                ' selection down a row.
                e.Handled = True
            Else
                txtCharacter.Text = txtCharacter.Text & dgFontView.SelectedCells(0).Value
                FontViewMovetoNextCell()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub dgCharacters_SelectionChanged(sender As Object, e As EventArgs) Handles dgCharacters.SelectionChanged
        ' Close, Delete and New clear the rows, which leaves no current cell.
        If dgCharacters.CurrentCell Is Nothing Then Exit Sub
        ' Only row 0 is skipped; on any other row the label shows the cell directly above, which
        ' for an editable row is its reference character.
        If dgCharacters.CurrentCell.RowIndex = 0 And dgCharacters.CurrentCell.RowIndex Mod 2 = 0 Then

        Else
            lblUnicodeChar.Text = dgCharacters(dgCharacters.CurrentCell.ColumnIndex, dgCharacters.CurrentCell.RowIndex - 1).Value ''to fetch from previous row in the Datagrid view column
        End If
    End Sub

    ''' <summary>
    ''' Each handler copies its radio button's state into the flag read by the key and mouse
    ''' handlers.
    ''' </summary>
    Private Sub rbEnterInsert_CheckedChanged(sender As Object, e As EventArgs) Handles rbEnterInsert.CheckedChanged
        EnterKeyInsert = rbEnterInsert.Checked
    End Sub

    Private Sub rbEnterInserttoCompose_CheckedChanged(sender As Object, e As EventArgs) Handles rbEnterInserttoCompose.CheckedChanged
        EnterKeyInserttoCompose = rbEnterInserttoCompose.Checked
    End Sub

    Private Sub rbLeftButtonInsert_CheckedChanged(sender As Object, e As EventArgs) Handles rbLeftButtonInsert.CheckedChanged
        MouseLeftInsert = rbLeftButtonInsert.Checked
    End Sub

    Private Sub rbLeftButtonInserttoCompose_CheckedChanged(sender As Object, e As EventArgs) Handles rbLeftButtonInserttoCompose.CheckedChanged
        MouseLeftInserttoCompose = rbLeftButtonInserttoCompose.Checked
    End Sub

#End Region

#Region "UpperMenu Handling"

    ''' <summary>
    ''' Offers to save, then resets to the empty startup state. Columns are also cleared so the next
    ''' load rebuilds the reference layout through AddUnicodeChars.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If ContentChanged Then
            Dim msgres As DialogResult = CType(MsgBox("Do you want to save changes?", MsgBoxStyle.YesNoCancel), DialogResult)
            If msgres = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            ElseIf msgres = Windows.Forms.DialogResult.Yes Then
                tsStatus.Text = "Saving Please wait..."
                SaveCharsToFile(folder & EncodingName & ".enc")
            End If
        End If
        'Clear Datagrid's and other controls
        EncodingName = ""
        FontName = ""
        cboMyEncodingsList.SelectedIndex = -1
        dgCharacters.Rows.Clear()
        dgCharacters.Columns.Clear()
        dgFontView.Rows.Clear()
        lblUnicodeChar.Text = ""
        lblFont.Text = ""
        ContentChanged = False
        btnSave.Enabled = False
        mnuFileSave.Enabled = False
        btnClose.Enabled = False
        btnLoad.Enabled = False
        btnExport.Enabled = False
        btnDelete.Enabled = False
        btnSkip.Enabled = False
        pnlFontControls.Enabled = False

    End Sub

    ''' <summary>
    ''' Removes the selected encoding's INI section, its .enc file and its combo and menu entries.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If cboMyEncodingsList.SelectedIndex = -1 Then
            MsgBox("Please Select Encoding")
            Exit Sub
        End If
        Dim res As MsgBoxResult = MsgBox("Are you sure want to delete " & cboMyEncodingsList.SelectedItem.ToString & " Encoding?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        If res = MsgBoxResult.Yes Then
            ' The menus are removed before the combo entry because removing the combo entry
            ' changes SelectedIndex; that change fires SelectedIndexChanged, which disables Load,
            ' Delete and Export.
            Dim DeletedName As String = cboMyEncodingsList.SelectedItem.ToString
            'Delete Entry in INI file
            Dim setting As New INIFile(folder & "MyEncoding.ini")
            setting.DeleteSection(cboMyEncodingsList.SelectedItem)

            'Delete File
            File.Delete(folder & cboMyEncodingsList.SelectedItem.ToString & ".enc")

            'Remove From Menu
            mnuFileLoad.DropDownItems.RemoveAt(cboMyEncodingsList.SelectedIndex)
            mnuFileExport.DropDownItems.RemoveAt(cboMyEncodingsList.SelectedIndex)

            'Remove from Combo
            cboMyEncodingsList.Items.RemoveAt(cboMyEncodingsList.SelectedIndex)
            ' Tells the closing handler that installed encodings changed.
            EncodingAddedorDeleted = True

            ' The encoding that is loaded stays, with its edits, unless it is the one deleted.
            If DeletedName <> EncodingName Then Exit Sub

            'Clear Datagrid's and other controls
            EncodingName = ""
            FontName = ""
            cboMyEncodingsList.SelectedIndex = -1
            dgCharacters.Rows.Clear()
            dgCharacters.Columns.Clear()
            dgFontView.Rows.Clear()
            ContentChanged = False
            btnSave.Enabled = False
            mnuFileSave.Enabled = False
            btnClose.Enabled = False
            btnLoad.Enabled = False
            btnExport.Enabled = False
            btnDelete.Enabled = False
            btnSkip.Enabled = False
            pnlFontControls.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Load, Delete and Export need a selected encoding; with none selected they are disabled.
    ''' </summary>
    Private Sub cboMyEncodingsList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMyEncodingsList.SelectedIndexChanged
        If cboMyEncodingsList.SelectedIndex = -1 Then
            btnLoad.Enabled = False
            btnDelete.Enabled = False
            btnExport.Enabled = False
            Exit Sub
        End If
        btnLoad.Enabled = True
        btnDelete.Enabled = True
        btnExport.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' Applies the current font to the font view, the editable rows and the composition box; with
    ''' no font name nothing changes.
    ''' </summary>
    Private Sub SetFontforGrids()
        If FontName = "" Then
            Exit Sub
        End If
        ' SetFontView rebuilds the font-view grid from the font's ranges.
        SetFontView()
        Dim myCharactersFont = New Font(FontName, 14, FontStyle.Regular)
        For i As Integer = 1 To dgCharacters.RowCount - 1 Step 2
            dgCharacters.Rows(i).DefaultCellStyle.Font = myCharactersFont
        Next
        txtCharacter.Font = myCharactersFont
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtCharacter.Clear()
    End Sub


#Region "Import, Export , Closing Font"

    ''' <summary>
    ''' Uses the combo selection; the button is enabled only while an item is selected.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ExportEncoding(cboMyEncodingsList.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Copies the stored .enc file as is, still encrypted, to the chosen path, replacing any
    ''' existing file there; copy errors are shown rather than thrown.
    ''' </summary>
    Private Sub ExportEncoding(ByVal EncName As String)
        Dim sfile As New SaveFileDialog
        sfile.Filter = "Encoding File (*.enc)|*.enc|All Files (*.*)|*.*"
        sfile.FilterIndex = 1
        sfile.FileName = EncName
        sfile.RestoreDirectory = True
        If sfile.ShowDialog = DialogResult.OK Then
            Try
                File.Copy(folder & EncName & ".enc", sfile.FileName, True)
                MsgBox("File Exported")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates an .enc file by its signature and header, copies it unchanged into the encodings
    ''' folder under its encoding name, and registers it in the INI file. A duplicate name, a path
    ''' outside the folder or an existing file stops the import with no changes.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click, mnuFileImport.Click

        Dim ofile As New OpenFileDialog
        ofile.Filter = "Encoding File (*.enc)|*.enc|All Files (*.*)|*.*"
        ofile.FilterIndex = 1
        ofile.RestoreDirectory = True
        If ofile.ShowDialog = DialogResult.OK Then
            Dim encfile As New StreamReader(ofile.FileName)
            ' Only the header lines are read, one at a time; the characters are not decrypted
            ' because the file is copied whole.
            If EncodeDecode.Decrypt(encfile.ReadLine) = "IT-MyEncoding-Y0T5A1A2" Then
                'Header count
                encfile.ReadLine()

                'EncodingName
                Dim enm As String = EncodeDecode.Decrypt(encfile.ReadLine)
                ' Names are stored in upper case, so the check upper-cases the imported name.
                If cboMyEncodingsList.Items.Contains(enm.ToUpper) Then
                    MsgBox("Encoding Name Already Exists")
                    encfile.Close()
                    Exit Sub
                End If

                'GUID
                Dim eguid As String = EncodeDecode.Decrypt(encfile.ReadLine)
                'FontName
                Dim efont As String = EncodeDecode.Decrypt(encfile.ReadLine)
                'CharCount
                Dim ecount As String = EncodeDecode.Decrypt(encfile.ReadLine)

                'Get Installed Fonts
                Dim ifc As New Drawing.Text.InstalledFontCollection
                Dim infonts As New List(Of String)
                For Each iff As FontFamily In ifc.Families
                    infonts.Add(iff.Name)
                Next
                ' A missing font only warns; the import still goes on.
                If Not infonts.Contains(efont) Then
                    MsgBox("Font does not Exist. Encoding will be imported and will work only after installing the required font.")
                End If

                ' The encoding name becomes part of a file path, so a name that resolves outside
                ' the encodings folder is rejected.
                If Not IsInsideFolder(folder & enm & ".enc") Then
                    MsgBox("Not Compatible File")
                    encfile.Close()
                    Exit Sub
                End If

                If File.Exists(folder & enm & ".enc") Then
                    MsgBox("File already Exists")
                    encfile.Close()
                    Exit Sub
                End If
                ' The reader is still open on the source file here; it is closed after the INI
                ' entries are written.
                File.Copy(ofile.FileName, folder & enm & ".enc")

                'Write to Setting File
                Dim setting As New INIFile(folder & "MyEncoding.ini")
                ' The INI entries match those SaveCharsToFile writes, so the imported encoding is
                ' listed like one saved here.
                setting.WriteString(enm, "Name", enm)
                setting.WriteString(enm, "GUID", eguid)
                setting.WriteString(enm, "FontName", efont)
                setting.WriteString(enm, "CharCount", ecount)
                setting.WriteString(enm, "File", folder & enm & ".enc")
                EncodingAddedorDeleted = True

                MsgBox("File Imported Successfully")

            Else
                MsgBox("Not Compatible File")
            End If
            encfile.Close()

            ' The list is rebuilt after any completed dialog, whether or not the import succeeded.
            ReadInstalledEncodings()
        End If

    End Sub

    ''' <summary>
    ''' Offers to save before closing, where Cancel keeps the form open. If encodings changed and a
    ''' particular other process is running, it also offers to close that program's main window and
    ''' start it again from the same executable.
    ''' </summary>
    Private Sub frmMyEncoding_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If ContentChanged Then
            Dim res As MsgBoxResult = MsgBox("Do you want to save", MsgBoxStyle.YesNoCancel)
            If res = MsgBoxResult.Yes Then
                tsStatus.Text = "Saving Please wait..."
                SaveCharsToFile(folder & EncodingName & ".enc")
            ElseIf res = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' The restart prompt appears only when an encoding was saved, imported or deleted in this
        ' session.
        If Process.GetProcessesByName("CyvoRia").Count > 0 And EncodingAddedorDeleted Then
            Dim res As MsgBoxResult = MsgBox("Lanrorix Tamil is running now." & vbCrLf & "It needs to be closed and reopen for My Encoding changes to take effect." & vbCrLf & "Do you wish to close and restart Lanrorix Tamil", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question)
            If res = MsgBoxResult.Yes Then
                ' The executable path is read before the main window is asked to close, so the
                ' program can be started again from it.
                Dim path As String = Process.GetProcessesByName("CyvoRia")(0).MainModule.FileName
                Process.GetProcessesByName("CyvoRia")(0).CloseMainWindow()
                Try
                    'Using Graceful Exit and ReStart
                    Dim restart As New Process()
                    ' Starting errors are shown rather than thrown, so the form still closes.
                    restart.StartInfo.FileName = path
                    restart.Start()
                    restart.Dispose()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub

#End Region

    Private Sub mnuFileExit_Click(sender As Object, e As EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the selected character's code in hexadecimal, so "A" shows 41.
    ''' </summary>
    Private Sub dgFontView_SelectionChanged(sender As Object, e As EventArgs) Handles dgFontView.SelectionChanged
        ' The last row's cells past the font's last character are empty.
        If dgFontView.SelectedCells.Count > 0 AndAlso dgFontView.SelectedCells(0).Value IsNot Nothing Then
            lblValue.Text = Hex(AscW(dgFontView.SelectedCells(0).Value))
        Else
            lblValue.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the help page with the system's default handler; a failure is shown as a message.
    ''' </summary>
    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click
        Try
            Process.Start("http://www.typinghelp.example/EncodingHelp#MyEncoding")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The About form is shown modally, blocking this form until it closes.
    ''' </summary>
    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

End Class
