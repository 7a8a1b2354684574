''' <summary>
''' Asks for a new encoding's name and font (btnNew_Click of frmMyEncoding reads txtEncodingName and
''' cboFonts). OK closes it only with a name given and not taken yet, and with a font chosen.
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
        If name = "" Then
            MsgBox("Please Enter Encoding Name")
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
