Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.eTools
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        T = lblTransCode.Text
        'check data is entered   
        If lblRoomRate.Text = "UNKNOWN" Then
            MsgBox("You do not have any Room Rate available for selected date. Please select/create Room Rate in order to Check-In")
            Exit Sub
        End If

        If lblRoomNo.Text = "" Then
            MsgBox("Please select a Room from the Rooms List at right side.")
            Exit Sub
        End If

        If IsNumeric(txtDep.Text) Then
            If InStr(txtDep.Text, ".") Then
            Else
                MyLostFocus(txtDep, 2)
            End If
        End If
        Guest = "old"
        If lblGuestCode.Text = "" Then
            MsgBox("Please select/create guest in order to Check-In")
            Exit Sub

        Else
            If Guest = "old" Then
                check_RStemp()
                rstemp.Open("SELECT * FROM guest WHERE guest.guest_id=" & lblGuestCode.Text & ";", Cnn)
                If rstemp.RecordCount = 0 Then
                    MsgBox("Please select/create guest in order to Check-In")
                    Exit Sub
                End If
            End If
        End If

        'end of checks

        If CDate(datelbl.Text) = CDate(txtEndDate.Text) Then

            MsgBox("Check-In date and Check-Out date can not be same.", MsgBoxStyle.Information)
            txtEndDate.Focus()
            Exit Sub
        End If
        Dim room_nightlist(,) As String
        Dim startDate As Object
        Dim flag As Boolean
        Try

            If ValidDataT() = True Then
                Dim nights As Short
                nights = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                ReDim room_nightlist(nights, 1)
                startDate = CDate(datelbl.Text)

                Dim i As Short
                For i = 0 To nights - 1
                    If startDate = CDate(datelbl.Text) Then

                        room_nightlist(i, 0) = startDate
                        room_nightlist(i, 1) = "S"

                    ElseIf startDate = CDate(txtEndDate.Text) Then

                        room_nightlist(i, 0) = startDate
                        room_nightlist(i, 1) = "E"

                    Else
                        room_nightlist(i, 0) = startDate
                        room_nightlist(i, 1) = "A"

                    End If

                    startDate = CDate(startDate).AddDays(1)

                Next

                For i = 0 To UBound(room_nightlist, 1)
                    If room_nightlist(i, 1) = "E" Then
                        flag = CheckDates(CDate(room_nightlist(i, 0)), lblRoomNo.Text, 2)

                    End If
                    If flag Then Exit Sub
                Next


                'check reservation conflictn 
                check_RStemp()

                rstemp.Open("select * from room_reservation where status <> 'CHECKED-IN' and room_no = '" & lblRoomNo.Text & "' order by room_res_no asc", Cnn)

                While Not rstemp.EOF
                    For i = 0 To UBound(room_nightlist, 1)
                        If room_nightlist(i, 0) = rstemp.Fields("date_reserved").Value Then
                            If room_nightlist(i, 1) = "E" Then
                            Else
                                If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            End If

                        ElseIf room_nightlist(i, 0) = rstemp.Fields("lenght_of_stay").Value Then
                            If room_nightlist(i, 1) = "S" Then
                                Continue For
                            Else
                                If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                    ' A booking that begins before the stay and ends on or after its departure meets none of its dates.
                    If CDate(datelbl.Text) > rstemp.Fields("date_reserved").Value And CDate(txtEndDate.Text) <= rstemp.Fields("lenght_of_stay").Value Then
                        MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                        Exit Sub
                    End If
                    rstemp.MoveNext()
                End While


                Dim diff As Integer
                Dim tempRoomRateRS As ADODB.Recordset

                Dim roomTotal As Double

                diff = DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))
                If diff = 0 Then diff = 1

                startDate = CDate(datelbl.Text)
                For i = 0 To diff - 1
                    check_RStemp()

                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc " & _
                        "FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID " & _
                        "WHERE ((cast(room_rate.rateFromDate as date)<='" & startDate & "') AND (cast(room_rate.rateToDate as date)>='" & startDate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)

                    If Not rstemp.RecordCount = 0 Then
                    Else
                        MsgBox("You do not have any Room Rate available for '" & VB6.Format(startDate, "Long Date") & "'. Please create a Room Rate which covers required dates in order to Check-In.")
                        Exit Sub
                    End If
                    startDate = CDate(startDate).AddDays(1)
                Next


                Dim declarationID As Short
                declarationID = GetDecID()

                check_RS2()
                rs2.Open("select * from room_transaction", Cnn)


                txtNote.Text = Replace(txtNote.Text, "'", "''")
                Cnn.Execute("delete from room_transaction_temp Where room_trans_no =  " & T)
                Cnn.Execute("insert into room_transaction_temp (room_trans_no,room_trans_date,guest_id,room_no,lenght_of_stay,total_charges,rate_changed,rate_new,snotes,room_trans_DeclarationID,room_trans_PersonID,room_adults,room_childs,inv_guest_id) values (" & T & ",'" & datelbl.Text & "', '" & lblGuestCode.Text & "', '" & lblRoomNo.Text & "', '" & txtEndDate.Text & "', '" & lblCharges.Text & "', '" & 0 & "', '" & 0 & "', '" & IIf(txtNote.Text = "", "none", txtNote.Text) & "', " & declarationID & ", " & UserID & ", " & Val(txtAdults.Text) & ", " & Val(txtChilds.Text) & ",'" & IIf(lblGuestCodeInv.Text = "", lblGuestCode.Text, lblGuestCodeInv.Text) & "')")
                If Not System.Convert.ToString(StrGuestID) = "" Then

                    If Not StrGuestID = lblGuestCode.Text Then
                        If MsgBox(" The Invoiced To Guest has been verified as correct? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                End If
                nights = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                Dim c As Short
                c = 0

                lstDaily.ListItems.Clear()
                lstRate.ListItems.Clear()

                Cnn.Execute(" delete from room_transaction_rate_temp  WHERE room_trans_no = " & T)
                Cnn.Execute(" delete from room_transaction_rate_builder_temp  WHERE room_trans_no = " & T)
                Cnn.Execute(" Delete from room_transaction_night_audit_temp Where room_trans_no = " & T)


                flag = False
                roomTotal = 0
                tempRoomRateRS = New ADODB.Recordset
                tempRoomRateRS.Open("SELECT IsNull(rateWDay1Adult,0) AS rateWDay1Adult, IsNull(IsRoomWiseRate,0) As IsRoomWiseRate" _
                        & " FROM room_rate WHERE rateID=" & lblRoomRate.Tag & " AND IsNull(IsRoomWiseRate,0)=1",
                        Cnn)
                If Not tempRoomRateRS.RecordCount = 0 Then
                    roomTotal = tempRoomRateRS.Fields("rateWDay1Adult").Value
                    flag = tempRoomRateRS.Fields("IsRoomWiseRate").Value
                End If


                nights = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                c = 0

                lstDaily.ListItems.Clear()
                lstRate.ListItems.Clear()

                startDate = CDate(datelbl.Text)
                Dim tmpRoomCharge As Decimal
                Dim roomCharges As Decimal
                Dim rs_MaxAdult, rs_MaxChild As Short
                For c = 0 To nights - 1


                    'check room rate
                    check_RStemp()

                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy " & _
                        "FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID " & _
                        "WHERE (((room_rate.rateID)=" & lblRoomRate.Tag & ") AND ((room_rate.rateFromDate)<='" & startDate & "') AND ((room_rate.rateToDate)>='" & startDate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)


                    If Not rstemp.RecordCount = 0 Then
                        check_RS2()
                        rs2.Open("select * from room_transaction_rate_temp where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)

                        If rs2.RecordCount = 0 Then
                            lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                            Cnn.Execute("insert into room_transaction_rate_temp (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & _
                                 " SELECT room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran_temp WHERE room_trans_no =" & T)
                            Cnn.Execute("insert into room_transaction_rate_builder_temp (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults FROM room_transaction_rate_builder_tran_temp Where room_trans_no= " & T)

                        End If

                        tmpRoomCharge = 0

                        If flag = False Then
                            If Weekday(startDate, 1) = vbSaturday Or Weekday(startDate, 1) = vbSunday Then
                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                If rs2.RecordCount <> 0 Then
                                    rs_MaxAdult = rs2.Fields("maxAdult").Value
                                End If

                                If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                    For i = 1 To rs_MaxAdult
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    End If

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If
                                    If CDbl(txtChilds.Text) > rs_MaxChild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If
                                    End If
                                Else
                                    For i = 1 To CInt(txtAdults.Text)
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If
                                    End If
                                End If

                            Else

                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                If rs2.RecordCount <> 0 Then
                                    rs_MaxAdult = rs2.Fields("maxAdult").Value
                                End If

                                If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                    For i = 1 To rs_MaxAdult
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    End If

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If
                                    If CDbl(txtChilds.Text) > rs_MaxChild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If
                                    End If
                                Else
                                    For i = 1 To CInt(txtAdults.Text)
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T & " AND room_no ='" & lblRoomNo.Text & "'", Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If
                                    End If


                                End If


                            End If

                        Else
                            tmpRoomCharge = tmpRoomCharge + roomTotal
                        End If


                        Cnn.Execute("insert into room_transaction_night_audit_temp (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & startDate & "', " & tmpRoomCharge & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                        lst = lstDaily.ListItems.Add(, , datelbl.Text)
                        lst.SubItems(1) = lblRoomNo.Text
                        lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                        lst.SubItems(3) = startDate & "        " & dayName(Weekday(startDate, 1))
                        lst.SubItems(4) = FormatNumber(tmpRoomCharge, 2)
                        roomCharges = roomCharges + tmpRoomCharge
                    Else


                        check_RStemp()

                        rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy " & _
                            "FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID " & _
                            "WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<='" & startDate & "') AND ((room_rate.rateToDate)>='" & startDate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)

                        If Not rstemp.RecordCount = 0 Then
                            check_RS2()
                            rs2.Open("select * from room_transaction_rate_temp where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)

                            If rs2.RecordCount = 0 Then
                                lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                                Cnn.Execute("insert into room_transaction_rate_temp (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & _
                                     " SELECT room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran_temp WHERE room_trans_no =" & T)
                                Cnn.Execute("insert into room_transaction_rate_builder_temp (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults FROM room_transaction_rate_builder_tran_temp Where room_trans_no= " & T)

                            End If

                            tmpRoomCharge = Nothing
                            If flag = False Then
                                If Weekday(startDate, 1) = vbSaturday Or Weekday(startDate, 1) = vbSunday Then
                                    check_RS2()
                                    rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        rs_MaxAdult = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                        For i = 1 To rs_MaxAdult
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If
                                    Else
                                        For i = 1 To CInt(txtAdults.Text)
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next
                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If
                                    End If

                                Else

                                    check_RS2()
                                    rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount <> 0 Then
                                        rs_MaxAdult = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                        For i = 1 To rs_MaxAdult
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If

                                    Else
                                        For i = 1 To CInt(txtAdults.Text)
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next

                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > rs_MaxChild Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If
                                        End If
                                    End If

                                End If

                            Else
                                tmpRoomCharge = tmpRoomCharge + roomTotal
                            End If

                            Cnn.Execute("insert into room_transaction_night_audit_temp (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & startDate & "', " & tmpRoomCharge & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                            lst = lstDaily.ListItems.Add(, , datelbl.Text)
                            lst.SubItems(1) = lblRoomNo.Text
                            lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                            lst.SubItems(3) = startDate & "        " & dayName(Weekday(startDate, 1))
                            lst.SubItems(4) = FormatNumber(tmpRoomCharge, 2)
                            roomCharges = roomCharges + tmpRoomCharge

                        Else
                            check_RStemp()

                            rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy " & _
                                "FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID " & _
                                "WHERE (((room_rate.rateFromDate)<='" & startDate & "') AND ((room_rate.rateToDate)>='" & startDate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
                            If Not rstemp.RecordCount = 0 Then
                                check_RS2()
                                rs2.Open("select * from room_transaction_rate_temp where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)

                                If rs2.RecordCount = 0 Then
                                    lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                                    Cnn.Execute("insert into room_transaction_rate_temp (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & _
                                         " SELECT room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran_temp WHERE room_trans_no =" & T)
                                    Cnn.Execute("insert into room_transaction_rate_builder_temp (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                        " SELECT room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults FROM room_transaction_rate_builder_tran_temp Where room_trans_no= " & T)
                                End If

                                tmpRoomCharge = Nothing
                                If flag = False Then
                                    If Weekday(startDate, 1) = vbSaturday Or Weekday(startDate, 1) = vbSunday Then
                                        check_RS2()
                                        rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxAdult = rs2.Fields("maxAdult").Value
                                        End If

                                        If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                            For i = 1 To rs_MaxAdult
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_Temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If
                                            Next
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                            check_RS2()
                                            rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If
                                            If CDbl(txtChilds.Text) > rs_MaxChild Then
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If
                                            End If
                                        Else
                                            For i = 1 To CInt(txtAdults.Text)
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If
                                            Next
                                            check_RS2()
                                            rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If
                                            If CDbl(txtChilds.Text) > rs_MaxChild Then
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If
                                            End If
                                        End If

                                    Else

                                        check_RS2()
                                        rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                        If rs2.RecordCount <> 0 Then
                                            rs_MaxAdult = rs2.Fields("maxAdult").Value
                                        End If

                                        If CDbl(txtAdults.Text) > rs_MaxAdult Then
                                            For i = 1 To rs_MaxAdult
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If
                                            Next

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                tmpRoomCharge = tmpRoomCharge + ((CDbl(txtAdults.Text) - rs_MaxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                            check_RS2()
                                            rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If
                                            If CDbl(txtChilds.Text) > rs_MaxChild Then
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If
                                            End If

                                        Else
                                            For i = 1 To CInt(txtAdults.Text)
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If
                                            Next

                                            check_RS2()
                                            rs2.Open("select rateChildNotChargable from room_transaction_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount <> 0 Then
                                                rs_MaxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If
                                            If CDbl(txtChilds.Text) > rs_MaxChild Then
                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder_temp where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                                If rs2.RecordCount <> 0 Then
                                                    tmpRoomCharge = tmpRoomCharge + ((CDbl(txtChilds.Text) - rs_MaxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If
                                            End If
                                        End If

                                    End If

                                Else
                                    tmpRoomCharge = tmpRoomCharge + roomTotal
                                End If

                                Cnn.Execute("insert into room_transaction_night_audit_temp (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & startDate & "', " & tmpRoomCharge & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                                lst = lstDaily.ListItems.Add(, , datelbl.Text)
                                lst.SubItems(1) = lblRoomNo.Text
                                lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                                lst.SubItems(3) = startDate & "        " & dayName(Weekday(startDate, 1))
                                lst.SubItems(4) = FormatNumber(tmpRoomCharge, 2)
                                roomCharges = roomCharges + tmpRoomCharge


                            End If

                        End If
                    End If


                    startDate = CDate(startDate).AddDays(1)

                Next

                datelbl2.Text = datelbl.Text & "      " & dayName(Weekday(datelbl.Text, 1))
                lblNights2.Text = lblNights.Text
                txtEndDate2.Text = txtEndDate.Text & "      " & dayName(Weekday(txtEndDate.Text, 1))
                txtDep2.Text = txtDep.Text
                lblRoomNo2.Text = lblRoomNo.Text
                lblTotal.Text = FormatNumber(roomCharges, 2)
                lblAvgNight.Text = FormatNumber(roomCharges / lblNights.Text, 2)

                filll()

                TotalAmount = TotalAmount + Val(lblRoomRate.Text)

                rs1.Requery(1)

                If Guest = "old" Then
                    rs1.Requery(1)
                ElseIf Guest = "new" Then
                    rs1.Requery(1)
                End If
                Frame1.Visible = False
                frmRate.Visible = False
                frmSumm.Visible = True
                TabControl1.Visible = True
                Exit Sub


            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->cmdClose_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub
End Class
