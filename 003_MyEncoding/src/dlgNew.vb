Imports System.IO

''' <summary>
''' Asks for a new encoding's name and font (btnNew_Click of frmMyEncoding reads txtEncodingName and
''' cboFonts). OK closes it only with a name that can be a file name and an INI section and is not
''' taken yet, and with a font chosen.
''' </summary>
Public Class dlgNew

    Private Sub dlgNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono lists a family once per style; each name is offered once.
        For Each family As FontFamily In New Drawing.Text.InstalledFontCollection().Families
            If Not cboFonts.Items.Contains(family.Name) Then cboFonts.Items.Add(family.Name)
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim name As String = txtEncodingName.Text.ToUpper
        Dim reserved As New List(Of String) From {"CON", "PRN", "AUX", "NUL", "COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9", "LPT1", "LPT2", "LPT3", "LPT4", "LPT5", "LPT6", "LPT7", "LPT8", "LPT9"}
        If name.Trim = "" Or name <> name.Trim Or name.EndsWith(".") Or name.IndexOfAny("\/:*?""<>|[];=".ToCharArray) >= 0 _
            Or name.Any(Function(c) AscW(c) < 32) Or reserved.Contains(name) Then
            MsgBox("Please enter a name that can be a file name (no \ / : * ? "" < > | [ ] ; =)")
        ElseIf frmMyEncoding.CheckEncodingExists(name) Then
            MsgBox("Encoding Name Already Exists")
        ElseIf cboFonts.SelectedIndex = -1 Then
            MsgBox("Please Select Font")
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
