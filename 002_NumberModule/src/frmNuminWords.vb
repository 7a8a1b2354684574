''' <summary>
''' Converts a number typed as digits into words with GetNumberinWords, and lets the user copy the
''' result to the clipboard, on a form whose size cannot be changed. The buttons' enabled states
''' carry the flow: Get needs text in the number box, only a successful conversion turns Copy on,
''' and Clear puts every box and button back to the state Load sets up. Key filtering lets the
''' number box take only digits and control keys, while the result box takes no typed characters.
''' </summary>
Public Class frmNuminWords

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_SIZE As Integer = &HF000

    ''' <summary>
    ''' To disable resizing of the main form
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_SYSCOMMAND Then

            'Check if size operation
            If ((m.WParam.ToInt32() And &HFFF0) = SC_SIZE) Then
                Return
            End If

        End If

        ' Every other message, including other system commands such as move or close, gets the
        ' default handling.
        MyBase.WndProc(m)
    End Sub

    Private Sub txtInWords_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInWords.KeyPress
        ' Only control characters pass, so typing cannot change the result while shortcuts such as
        ' Ctrl+C still reach the box.
        If Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
        ' Clear stays enabled even after the box is emptied, until Clear itself turns it off.
        If txtNumber.TextLength > 0 Then
            btnGet.Enabled = True
            btnClear.Enabled = True
        Else
            btnGet.Enabled = False
        End If
    End Sub

    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumber.KeyPress

        ' Enter runs the conversion as a click on Get would; after it, only digits and control
        ' keys such as Backspace reach the box.
        If e.KeyChar.ToString = vbCr Then
            btnGet.PerformClick()
        ElseIf Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmNuminWords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnClear.Enabled = False
        btnCopy.Enabled = False
        btnGet.Enabled = False
        ' lblStatus stays empty until a copy succeeds, and Clear empties it again.
        lblStatus.Text = Nothing

        ToolTip.SetToolTip(txtNumber, "Enter your number here")
        ToolTip.SetToolTip(txtInWords, "You will get your number in words here")
        ToolTip.SetToolTip(btnClear, "Clears current number")
        ToolTip.SetToolTip(btnCopy, "Copies number in words to clipboard")
        ToolTip.SetToolTip(btnGet, "Click to get your number in words")

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtNumber.Clear()
        txtInWords.Clear()
        btnClear.Enabled = False
        btnCopy.Enabled = False
        btnGet.Enabled = False
        lblStatus.Text = Nothing
        ' Focus returns to the number box so the next number can be typed at once.
        txtNumber.Focus()
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click

        Try
            ' A number too large for Long throws; that clears the previous result and says why.
            txtInWords.Text = GetNumberinWords(txtNumber.Text)
            btnCopy.Enabled = True
        Catch ex As Exception
            txtInWords.Clear()
            btnCopy.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Try
            ' Any failure here, such as another program holding the clipboard, goes to the message
            ' box and leaves lblStatus unchanged.
            My.Computer.Clipboard.SetText(txtInWords.Text)
            lblStatus.Text = "Number in Words Copied to Clipboard"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
