Option Strict Off
Option Explicit On
Partial Friend Class frmGroupReservation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the new guest typed in the guest frame under the next guest id (lblGC) and hands it to
    ''' the field that opened the frame, as a double click on an existing guest does: 1 the
    ''' reservation guest, 2 the group guest, 3 the invoice guest.
    ''' </summary>
    Private Sub cmdGSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGSave.Click
        Try
            If Option1.Checked Then
                If Trim(txtLN.Text) = "" Or Trim(txtFN.Text) = "" Then
                    MsgBox("Please Enter the Last and First Name...")
                    Exit Sub
                End If
                GroupCommand("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                             lblGC.Text, txtLN.Text, txtFN.Text, txtMI.Text, txtAddress.Text, txtAge.Text, txtSex.Text, txtNationality.Text, txtTelNo.Text, txtCompany.Text, _
                             IIf(txtCellNo.Text = "", "0", txtCellNo.Text), IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text), IIf(txtEmail.Text = "", "none", txtEmail.Text), IIf(txtTaxNo.Text = "", "Nill", txtTaxNo.Text)).Execute()
                If CallInt = 1 Then
                    txtGuestID.Text = lblGC.Text
                    txtGuestName.Text = txtFN.Text & " " & txtLN.Text
                ElseIf CallInt = 2 Then
                    txtGrGuestID.Text = lblGC.Text
                    txtGrpGuestName.Text = txtFN.Text & " " & txtLN.Text
                ElseIf CallInt = 3 Then
                    lblGuestCodeInv.Text = lblGC.Text
                    lblGuestInvoiceToName.Text = txtFN.Text & " " & txtLN.Text
                End If
                G = G + 1
                Clear_Text()
            End If
            framGuest.Visible = False
            If CallInt = 1 Then framGroupReservation.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGroupReservation->cmdGSave_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>The room picked for the next allocation, with its type's default rate.</summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            lblRoomNo.Text = lvroom.SelectedItem.Text
            lblRoomNoCat.Text = lvroom.SelectedItem.SubItems(1)
            check_RStemp()
            rstemp.Open(GroupCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rateWDay1Adult FROM room INNER JOIN room_rate ON room.typeID = room_rate.typeID WHERE room.room_no = ? AND IsNull(room_rate.rateDefault,0)=1", lblRoomNo.Text))
            If rstemp.RecordCount <> 0 Then
                lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                lblRoomRate.Tag = rstemp.Fields("rateID").Value
            Else
                lblRoomRate.Text = "UNKNOWN"
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGroupReservation->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "Next" of the room allocation: reserves the room picked for the group guest (else the
    ''' reservation guest) over the group's dates, invoiced to the invoice guest, with the room's
    ''' rate copied and one priced night-audit row per night (weekday or weekend price of one adult
    ''' from the rate builder). The allocation is then ready for the next room.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim guestID As String
        Dim resNo As Integer
        Dim nights, n As Integer
        Dim night As Date
        Dim price As Decimal
        Try
            guestID = IIf(Trim(txtGrGuestID.Text) <> "", txtGrGuestID.Text, txtGuestID.Text)
            If lblRoomNo.Text = "" Or lblRoomRate.Text = "UNKNOWN" Then
                MsgBox("Please select a Room with a Room Rate from the Rooms List.")
                Exit Sub
            End If
            If Trim(guestID) = "" Then
                MsgBox("Please select/create guest in order to make Reservation.")
                Exit Sub
            End If
            If Not IsDate(lblGrpCheckInDate.Text) Or Not IsDate(txtGroupCheckOutDate.Text) Then
                MsgBox("Please select the Check In and Checkout Date.")
                Exit Sub
            End If
            If CDate(txtGroupCheckOutDate.Text) <= CDate(lblGrpCheckInDate.Text) Then
                MsgBox("Checkout date must be higher than reserved date...", MsgBoxStyle.Information)
                Exit Sub
            End If
            check_RStemp()
            rstemp.Open(GroupCommand("select * from room_reservation where status <> 'CHECKED-IN' and room_no = ? and date_reserved < ? and lenght_of_stay > ?", lblRoomNo.Text, txtGroupCheckOutDate.Text, lblGrpCheckInDate.Text))
            If rstemp.RecordCount <> 0 Then
                MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & lblRoomNo.Text, MsgBoxStyle.Information, "Conflict Detected")
                Exit Sub
            End If
            nights = DateDiff(DateInterval.Day, CDate(lblGrpCheckInDate.Text), CDate(txtGroupCheckOutDate.Text))
            check_RStemp()
            rstemp.Open(GroupCommand("select count(*) as nCover from room_rate where rateID = ? and cast(rateFromDate as date) <= ? and cast(rateToDate as date) >= ?", CStr(lblRoomRate.Tag), lblGrpCheckInDate.Text, CStr(DateAdd(DateInterval.Day, nights - 1, CDate(lblGrpCheckInDate.Text)))))
            If rstemp.Fields("nCover").Value = 0 Then
                MsgBox("You do not have any Room Rate available for the selected dates. Please create Room Rate which covers required dates in order to make Reservation.")
                Exit Sub
            End If

            GroupCommand("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status, rate_changed, rate_new, snotes, room_res_DeclarationID, room_res_PersonID, room_adults, room_childs, inv_guest_id, NightAuditID) values (?, ?, ?, ?, ?, 'Not Confirmed', 0, 0, 'none', ?, ?, 1, 0, ?, ?)", _
                         guestID, lblRoomNo.Text, CStr(Today), lblGrpCheckInDate.Text, txtGroupCheckOutDate.Text, CStr(GetDecID()), CStr(UserID), IIf(lblGuestCodeInv.Text = "", guestID, lblGuestCodeInv.Text), CStr(GetNewNightAuditID)).Execute()
            check_RStemp()
            rstemp.Open("SELECT @@IDENTITY AS id", Cnn)
            resNo = rstemp.Fields("id").Value
            GroupCommand("insert into room_reservation_rate (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & _
                         "select ?, ?, rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy from room_rate where rateID = ?", _
                         CStr(resNo), lblRoomNo.Text, CStr(lblRoomRate.Tag)).Execute()
            GroupCommand("insert into room_reservation_rate_builder (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                         "select ?, ?, rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults from rate_builder where rateBuilderRateID = ?", _
                         CStr(resNo), lblRoomNo.Text, CStr(lblRoomRate.Tag)).Execute()

            night = CDate(lblGrpCheckInDate.Text)
            For n = 1 To nights
                check_RStemp()
                rstemp.Open(GroupCommand("select IsNull(Sum(rateBuilderAllocatedAccPrice),0) AS Ttotal from room_reservation_rate_builder where room_res_no = ? and rateBuilderAType = 0 and rateBuilderAdults = 1 and rateBuilderWType = ?", _
                                         CStr(resNo), IIf(Weekday(night, FirstDayOfWeek.Sunday) = vbSaturday Or Weekday(night, FirstDayOfWeek.Sunday) = vbSunday, "1", "0")))
                price = rstemp.Fields("Ttotal").Value
                GroupCommand("insert into room_reservation_night_audit (room_res_no,reservation_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) select ?, ?, ?, rateID, ?, ?, rate_ChargeTourLevy from room_rate where rateID = ?", _
                             CStr(resNo), lblGrpCheckInDate.Text, lblRoomNo.Text, CStr(night), CStr(price), CStr(lblRoomRate.Tag)).Execute()
                night = night.AddDays(1)
            Next n
            AuditTrack(userLogin & " has  made a group reservation for room " & lblRoomNo.Text & " from " & lblGrpCheckInDate.Text & " to " & txtGroupCheckOutDate.Text & " for Guest " & guestID)

            lblReservationNo.Text = resNo
            lblGuestNo.Text = guestID
            lblRoomNo.Text = ""
            lblRoomNoCat.Text = ""
            lblRoomRate.Text = "UNKNOWN"
            txtGrGuestID.Text = ""
            txtGrpGuestName.Text = ""
            fill()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGroupReservation->Command1_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the guests whose field chosen in cmbsearch holds the text typed (equals it with
    ''' "Exact Match"), with the columns fillg shows.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        Dim fields() As String = {"guest_id", "last_name", "first_name", "mi", "address", "age", "sex", "nationality", "tel_no", "company"}
        Dim x As Short
        Try
            If Trim(txtsearch.Text) = "" Then
                MsgBox("Please type something to search!..")
                Exit Sub
            End If
            If cmbsearch.SelectedIndex = -1 Then cmbsearch.SelectedIndex = 0
            check_RS()
            If chkE.CheckState = CheckState.Checked Then
                rs.Open(GroupCommand("select * from guest where " & fields(cmbsearch.SelectedIndex) & " = ? order by " & fields(cmbsearch.SelectedIndex), Trim(txtsearch.Text)))
            Else
                rs.Open(GroupCommand("select * from guest where " & fields(cmbsearch.SelectedIndex) & " like ? order by " & fields(cmbsearch.SelectedIndex), "%" & Trim(txtsearch.Text) & "%"))
            End If
            l.ListItems.Clear()
            Do While Not rs.EOF
                lst = l.ListItems.Add(, , rs.Fields(0))
                For x = 1 To 9
                    lst.SubItems(x) = IIf(IsDBNull(rs.Fields(x).Value), "", rs.Fields(x).Value)
                Next
                rs.MoveNext()
            Loop
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGroupReservation->cmdSearch_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "..." of the room allocation: the rate picker lists the rates of the picked room's type that
    ''' cover the group's dates; the one double-clicked becomes the rate Command1 reserves with.
    ''' </summary>
    Private Sub cmdRateSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRateSelect.Click
        Dim ID As Integer
        Try
            If lblRoomNo.Text = "" Then
                MsgBox("Please select a Room from the Rooms List.")
                Exit Sub
            End If
            If Not IsDate(lblGrpCheckInDate.Text) Or Not IsDate(txtGroupCheckOutDate.Text) Then
                MsgBox("Please select the Check In and Checkout Date.")
                Exit Sub
            End If
            check_RStemp()
            rstemp.Open(GroupCommand("select typeID from room where room_no = ?", lblRoomNo.Text))
            If rstemp.RecordCount = 0 Then Exit Sub
            frmRoomRateSelect.Dispose()
            frmRoomRateSelect.CallInt = 4
            ID = frmRoomRateSelect.fillType(rstemp.Fields("typeID").Value, lblGrpCheckInDate.Text, txtGroupCheckOutDate.Text)
            If ID = 0 Then Exit Sub
            check_RStemp()
            rstemp.Open(GroupCommand("select rateID, rateDesc, rateWDay1Adult from room_rate where rateID = ?", CStr(ID)))
            If rstemp.RecordCount <> 0 Then
                lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                lblRoomRate.Tag = rstemp.Fields("rateID").Value
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmGroupReservation->cmdRateSelect_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>A text command on the shared connection; the ? marks take the values in order, as text.</summary>
    Private Function GroupCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As String In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Next
        Return cmd
    End Function

End Class
