''' <summary>
''' Keeps the download progress window open by refusing user close requests and showing a wait
''' message.
''' </summary>
Public Class frmShowDownloadProgress
    Private Sub frmShowDownloadProgress_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for other reasons, such as Application.Exit, still go through.
        If e.CloseReason = CloseReason.UserClosing And e.CloseReason <> CloseReason.ApplicationExitCall Then
            MsgBox("Download is in Progress, Please wait !...")
            ' Cancelling keeps the form open.
            e.Cancel = True
        End If
    End Sub
End Class
