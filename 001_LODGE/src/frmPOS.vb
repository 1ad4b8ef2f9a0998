''' <summary>
''' The terminal form of the POS terminal list: the terminal's name (txtPOSName, set by the opener)
''' and the device type and description that the licence cloud stores with it. "Register" runs the
''' cloud registration of the terminal's voucher (frmRegisterPos): the voucher is checked there,
''' then RegisterPOS_OnCloud writes the code the cloud returns into terminals.pos_code.
''' </summary>
Public Class frmPOS
    Public POS_Type As Integer
    Public DeviceInfo As String = ""

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        If Trim(txtPOSName.Text) = "" Then
            MsgBox("Please enter the POS Name!")
            txtPOSName.Focus()
            Exit Sub
        End If
        Dim objfrm As New frmRegisterPos
        objfrm.ShowDialog(Me)
        Try
            objfrm.RegisterPOS_OnCloud(cnnDB)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
