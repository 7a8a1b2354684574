Imports System.Net
Imports System.Data.SqlClient

Public Class frmUpdate

    ''' <summary>
    ''' Set in Load and read again on completion to start the downloaded file.
    ''' </summary>
    Dim filedownload As String
    ''' <summary>
    ''' One client is shared by the load, progress, completion and cancel handlers.
    ''' </summary>
    Dim client As New WebClient

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Messages with code &H112 are dropped when their masked WParam is nonzero; for example,
        ' WParam &HF060 And &HFFF0 gives &HF060, so the base handler never sees it. Every other
        ' message goes to the base handler.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0L) <> 0 Then
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim ret As Integer = MsgBox("Are you sure want to cancel update process...", MsgBoxStyle.YesNo)
        If ret = vbYes Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            ' The result is set before cancelling, and the completion handler then sees
            ' e.Cancelled and only closes the form.
            client.CancelAsync()
            client.Dispose()
            Me.Close()
        End If
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "CyvoRia Update Downloading..."
        AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf client_DownloadFileCompleted
        ' GetTempPath ends with a directory separator, so plain concatenation gives a full file
        ' path.
        filedownload = System.IO.Path.GetTempPath() & "cyvoriasetup.exe"
        client.DownloadFileAsync(New Uri("http://www.updates.example/files/cyvoriasetup.exe"), filedownload)
    End Sub

    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Dim bytesIn As Long = e.BytesReceived
        Dim totalBytes As Long = e.TotalBytesToReceive
        ' A server that sends no length gives -1, and the bar then stays at 0.
        Dim percentage As Double = If(totalBytes > 0, bytesIn / totalBytes * 100, 0)
        ' For example, 524288 of 1048576 bytes shows "512 KB out of 1024 KB received." and 50%.
        lblCompleted.Text = Math.Truncate((bytesIn / 1024)).ToString & " KB out of " & Math.Truncate((totalBytes / 1024)).ToString & " KB received."
        pbstatus.Value = CInt(Math.Truncate(percentage))
        lblPercent.Text = pbstatus.Value & "% completed."

        Me.Text = "CyvoRia Update Downloading... " + pbstatus.Value.ToString + "%"
    End Sub

    Private Sub client_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If Not e.Cancelled Then
            Try
                ' A failed download is reported as the failures below are; nothing is started.
                If e.Error IsNot Nothing Then Throw e.Error
                ' The steps run in order: start the installer, log a row, then set OK. If any step
                ' throws, the later steps are skipped, the result is Cancel, and the message is
                ' shown.
                Process.Start(filedownload)
                Dim connectionString As String = "Server=db.updates.example; Database=cyvoria; User Id=<db-user>; password=<db-password>"
                Using connection As New SqlConnection(connectionString)
                    connection.Open()
                    Using cmd As New SqlCommand

                        cmd.Connection = connection
                        ' The row holds this application's version and the database server's own
                        ' current time.
                        cmd.CommandText = "INSERT INTO UPDOWN VALUES (@version, sysdatetime())"
                        cmd.Parameters.AddWithValue("@version", My.Application.Info.Version.ToString)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                DialogResult = System.Windows.Forms.DialogResult.OK
            Catch ex As Exception
                'just to be sure something is wrong
                DialogResult = System.Windows.Forms.DialogResult.Cancel
                MsgBox(ex.Message)
            End Try


        End If
        ' Runs for every outcome, including a cancelled download.
        Me.Close()
    End Sub


End Class
