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
            g_SplitCash = 0
            g_SplitDebit = 0
            g_SplitCheque = 0
            g_SplitCredit = 0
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
            cmbNational.Items.Clear()
            check_RS2()
            rs2.Open("select * from country order by cName", Cnn)
            While Not rs2.EOF
                cmbNational.Items.Add(rs2.Fields("cName").Value)
                rs2.MoveNext()
            End While

            blnAdd = True
            Call CreateRD()
            ShowRoomRate()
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
            ShowRoomRate()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>The room's type and the rate this reservation holds in its rate rows.</summary>
    Private Sub ShowRoomRate()
        check_RStemp()
        rstemp.Open(QueryParams("select room_type.typeDesc from room inner join room_type on room.typeID = room_type.typeID where room.room_no = ?", lblRoomNo.Text))
        lblRoomNoCat.Text = If(rstemp.RecordCount = 0, "", rstemp.Fields("typeDesc").Value & "")
        check_RStemp()
        rstemp.Open(QueryParams("select rateID, rateDesc, rateWDay1Adult from room_reservation_rate_tran where room_res_no = ?", lblTransCode.Text))
        If rstemp.RecordCount <> 0 Then
            lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  " & "@" & "  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
            lblRoomRate.Tag = rstemp.Fields("rateID").Value
        Else
            lblRoomRate.Text = "UNKNOWN"
        End If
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
        Dim PrintForm1 As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PrintForm1.Form = Me
        PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        PrintForm1.Print()
    End Sub

    ''' <summary>
    ''' The reservation letter (quotation while no deposit is held) of reservation resNo: e-mailed
    ''' to the guest when bEmail, else shown when bShow.
    ''' </summary>
    Private Sub GenerateReport(ByVal resNo As Short, ByVal bEmail As Boolean, Optional ByVal bShow As Boolean = True)
        Try
            If bEmail Or bShow Then ReservationLetter(resNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
