Partial Friend Class frmGuestInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The guest picked in the edit frame becomes the guest of the reservation ("R") or stay ("C")
    ''' shown, as the unused toolbar's "Edit" (Toolbar2_ButtonClick) sets out; the screen is then
    ''' read again from the database.
    ''' </summary>
    Private Sub SaveGuestChange()
        Try
            If Val(lblGuestCode.Text) = 0 Then Exit Sub
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Cnn
            If localTypeR = "C" Then
                cmd.CommandText = "UPDATE room_transaction SET guest_id = ? where room_trans_no = ?"
            Else
                cmd.CommandText = "UPDATE room_reservation SET guest_id = ? where room_res_no = ?"
            End If
            cmd.Parameters.Append(cmd.CreateParameter("guest_id", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(Val(lblGuestCode.Text))))
            cmd.Parameters.Append(cmd.CreateParameter("no", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(localroomRes)))
            cmd.Execute()
            depA(localroomRes, localTypeR)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGuestInfo->SaveGuestChange() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
