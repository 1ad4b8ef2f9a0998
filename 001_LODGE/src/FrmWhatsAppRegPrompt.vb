''' <summary>
''' Shown by the main window at load on a registered server that has not applied for WhatsApp
''' (frmMain.14). "Apply Now" opens the application form, which disposes this prompt when it is
''' done; "Later" closes the prompt and it comes again at the next start.
''' </summary>
Friend Class FrmWhatsAppRegPrompt

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        FrmCompanyContactDetailsForWhatsApp.ShowMe()
        If Not Me.IsDisposed Then Me.Close()
    End Sub

    Private Sub cmdLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLater.Click
        Me.Close()
    End Sub
End Class
