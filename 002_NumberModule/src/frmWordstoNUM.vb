''' <summary>
''' Turns Tamil number words typed into txtInWords into digits through GetWordstoNUM and lets the
''' user copy the result. All three buttons start disabled. Typing enables Get and Clear, a
''' successful conversion enables Copy, and Clear disables all three again. Enter in the words box
''' triggers Get, and the result box swallows typed printable characters. Resizing the window is
''' blocked.
''' </summary>
Public Class frmWordstoNUM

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

        MyBase.WndProc(m)
    End Sub

    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumber.KeyPress
        ' Only control characters such as Backspace get through, so nothing can be typed into the
        ' result box, but keys like Ctrl+C still reach it.
        If Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtINWords_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInWords.TextChanged
        If txtInWords.TextLength > 0 Then
            btnGet.Enabled = True
            btnClear.Enabled = True
        Else
            btnGet.Enabled = False
        End If
    End Sub

    Private Sub txtINWords_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInWords.KeyPress

        ' Enter arrives as a carriage return. The keystroke is not marked handled, so the box
        ' still receives it.
        If e.KeyChar.ToString = vbCr Then
            btnGet.PerformClick()
        End If
    End Sub

    Private Sub frmWordstoNUM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnClear.Enabled = False
        btnCopy.Enabled = False
        btnGet.Enabled = False
        lblStatus.Text = Nothing

        ToolTip.SetToolTip(txtNumber, "You will get your number here")
        ToolTip.SetToolTip(txtInWords, "Enter your number in words here")
        ToolTip.SetToolTip(btnClear, "Clears current number")
        ToolTip.SetToolTip(btnCopy, "Copies number to clipboard")
        ToolTip.SetToolTip(btnGet, "Click to get your number")

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtNumber.Clear()
        txtInWords.Clear()
        btnClear.Enabled = False
        btnCopy.Enabled = False
        btnGet.Enabled = False
        lblStatus.Text = Nothing
        txtInWords.Focus()
    End Sub

    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click

        Try
            ' Copy is enabled only when the conversion returns without throwing; a failure clears
            ' the previous result and says why.
            txtNumber.Text = GetWordstoNUM(txtInWords.Text)
            btnCopy.Enabled = True
        Catch ex As Exception
            txtNumber.Clear()
            btnCopy.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Try
            ' If this throws, the message box shows the error and the status label keeps its
            ' previous text.
            My.Computer.Clipboard.SetText(txtNumber.Text)
            lblStatus.Text = "Number Copied to Clipboard"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
