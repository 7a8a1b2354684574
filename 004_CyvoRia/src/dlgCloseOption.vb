''' <summary>
''' Asked when the start screen's Close button is pressed: exit CyvoRia or minimize it to the
''' system tray, and whether to ask again. frmStartScreen fills and reads the choices.
''' </summary>
Public Class dlgCloseOption

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
