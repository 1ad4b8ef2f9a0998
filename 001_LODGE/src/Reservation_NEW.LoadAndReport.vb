Partial Friend Class Reservation_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a new reservation for the room and date of the selected calendar cell (today when no
    ''' date column is selected): status "Not Confirmed", no guest yet, no deposit, the room list
    ''' and nationalities filled, and a provisional reservation row with the default rate of the
    ''' room's type (CreateRD), whose number the Undo button deletes.
    ''' </summary>
    Private Sub Reservation_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ClearSplitTender()
            Frame1.Visible = False
            TotalAmount = 0
            Status = "Not Confirmed"
            lblDate.Text = Today
            If nCol = 0 Then
                datelbl.Text = Today
            Else
                datelbl.Text = Date.FromOADate(frmMain.fill.GetColumnDate(nCol))
            End If
            MonthView1.Value = CDate(datelbl.Text)
            txtEndDate.Text = ""
            lblRoomNo.Text = arrTag(nRow, 1)
            lblGuestCode.Text = ""
            lblGuestCodeInv.Text = ""
            lblGC.Text = ""
            txtDep.Text = "0.00"

            check_RS()
            rs.Open("select * from room order by room_no asc", Cnn)
            fill()
            FillNationalities(cmbNational)

            blnAdd = True
            Call CreateRD()
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_reservation_rate_tran", "room_res_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->Reservation_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Another room picked from the room list: the reservation's rate rows move to that room and
    ''' its type's rate (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            lblRoomNo.Text = lvroom.SelectedItem.Text
            Call CreateRoomReservationRates()
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_reservation_rate_tran", "room_res_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The window closed before the reservation was reserved: its provisional row, rate copies and
    ''' any prices "Next" wrote go, as Back and Undo remove them.
    ''' </summary>
    Private Sub RollBack()
        Try
            For Each table As String In New String() {"room_reservation_rate_tran", "room_reservation_rate_builder_tran", "room_reservation_rate", "room_reservation_rate_builder", "room_reservation_night_audit", "room_reservation"}
                QueryParams("delete from " & table & " where room_res_no = ?", lblTransCode.Text).Execute()
            Next
        Catch ex As Exception
            WriteLog("There occured an error in Reservation_NEW->RollBack() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        PrintSummary(Me)
    End Sub

    ''' <summary>
    ''' The reservation letter (quotation while no deposit is held) of reservation resNo: e-mailed
    ''' to the guest when bEmail, else shown when bShow.
    ''' </summary>
    Private Sub GenerateReport(ByVal resNo As Integer, ByVal bEmail As Boolean, Optional ByVal bShow As Boolean = True)
        Try
            If bEmail Or bShow Then ReservationLetter(resNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
