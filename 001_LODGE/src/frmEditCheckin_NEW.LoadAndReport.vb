Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the stay of the selected calendar cell (GetReservationINfor), copies its live rates
    ''' into the edit tables (CreateRD) and fills the room list and nationalities. The stay keeps
    ''' its room occupied (Status). A stay that cannot be read closes the form again.
    ''' </summary>
    Private Sub frmEditCheckin_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ClearSplitTender()
            Frame1.Visible = False
            Status = "OCCUPIED"
            Call GetReservationINfor()
            If strReservationNo = "" Then
                MsgBox("The room transaction could not be found.", MsgBoxStyle.Information)
                Me.Close()
                Exit Sub
            End If
            T = CInt(lblTransCode.Text)
            Call CreateRD()
            fill()
            FillNationalities(cmbNational)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->frmEditCheckin_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A room picked from the room list: an occupied room other than the stay's own is refused,
    ''' else the edited rate rows move to that room and its type's rate
    ''' (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            check_RStemp()
            rstemp.Open(TextCommand("select status from room where room_no = ?", lvroom.SelectedItem.Text))
            If rstemp.RecordCount <> 0 Then
                If rstemp.Fields("status").Value & "" = "OCCUPIED" And lvroom.SelectedItem.Text <> strRoomNo Then
                    MsgBox("Room No. " & lvroom.SelectedItem.Text & " is occupied.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            lblRoomNo.Text = lvroom.SelectedItem.Text
            Call CreateRoomReservationRates()
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_transaction_rate_tran_temp", "room_trans_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        PrintSummary(Me)
    End Sub

    ''' <summary>
    ''' The registration card (sign-in sheet) of stay transNo: e-mailed to the guest when bEmail,
    ''' else shown.
    ''' </summary>
    Private Sub GenerateReport(ByVal transNo As Integer, ByVal bEmail As Boolean)
        Try
            RegistrationCard(transNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
