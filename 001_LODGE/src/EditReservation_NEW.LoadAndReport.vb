Partial Friend Class EditReservation_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the reservation of the selected calendar cell (GetReservationINfor), copies its live
    ''' rates into the edit tables (CreateRD) and fills the room list and nationalities. A
    ''' reservation that cannot be read closes the form again.
    ''' </summary>
    Private Sub EditReservation_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ClearSplitTender()
            Frame1.Visible = False
            TabControl1.Visible = False
            Call GetReservationINfor()
            If strReservationNo = "" Then
                MsgBox("The reservation could not be found.", MsgBoxStyle.Information)
                Me.Close()
                Exit Sub
            End If
            T = CInt(lblTransCode.Text)
            Call CreateRD()
            fill()
            FillNationalities(cmbNational)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->EditReservation_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Another room picked from the room list: the edited rate rows move to that room and its
    ''' type's rate (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            lblRoomNo.Text = lvroom.SelectedItem.Text
            Call CreateRoomReservationRates()
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_reservation_rate_tran_temp", "room_res_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        PrintSummary(Me)
    End Sub

    ''' <summary>
    ''' The reservation letter (quotation while no deposit is held) of reservation resNo: e-mailed
    ''' to the guest when bEmail, else shown. Public: the main window calls it too.
    ''' </summary>
    Public Sub GenerateReport(ByVal resNo As Integer, ByVal bEmail As Boolean)
        Try
            ReservationLetter(resNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
