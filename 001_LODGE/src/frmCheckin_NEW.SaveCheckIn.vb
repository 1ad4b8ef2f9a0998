Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Dim varTotal As Decimal
        Dim iMaxAllow As Short
        Dim child As Short
        Dim ltotal As Decimal
        Dim daystay As Short
        Dim arrDates(,) As String
        Dim decID, adult As Short
        Dim i, j, daystay2 As Integer
        Dim dayIndex As Short
        Dim sql As String
        Dim daydate As Object

        Try
            If lblRoomRate.Text = "UNKNOWN" Then
                MsgBox("You do not have any Room Rate available for selected date. Please select/create Room Rate in order to Check-In")
                Exit Sub
            End If

            If lblRoomNo.Text = "" Then
                MsgBox("Please select a Room from the Rooms List at right side.")
                Exit Sub
            End If

            If IsNumeric(txtDep.Text) = True Then
                If InStr(txtDep.Text, ".") = 0 Then
                    MyLostFocus(txtDep, 2)
                End If
            End If


            Guest = "old"

            '******checking status of guest ********
            If lblGuestCode.Text = "" Then
                MsgBox("Please select/create guest in order to Check-In")
                Exit Sub
            End If

            If Guest = "old" Then
                check_RStemp()
                rstemp.Open("SELECT * FROM guest WHERE guest.guest_id=" & lblGuestCode.Text & ";", Cnn)
                If rstemp.RecordCount = 0 Then
                    MsgBox("Please select/create guest in order to Check-In")
                    Exit Sub
                End If
            End If
            '*****************************************

            '****************STEP 2 check validate date******************************
            If ValidDataT() = False Then Exit Sub
            '************************************************************************

            '******************STEP 1 check end-date is not equal to start date
            If CDate(datelbl.Text) = CDate(txtEndDate.Text) Then
                MsgBox("Check-In date and Check-Out date can not be same.", MsgBoxStyle.Information)
                txtEndDate.Focus()
                Exit Sub
            End If
            '***************************************

            '******************STEP 3 chk for condition previous bookings corresponds to dates ******************
            daystay = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))) 'total number of days stay
            'Making a temprory Array

            ReDim arrDates(daystay, 1)

            daydate = CDate(datelbl.Text)

            For i = 0 To daystay - 1
                If daydate = CDate(datelbl.Text) Then
                    arrDates(i, 0) = daydate   'Start
                    arrDates(i, 1) = "S"
                ElseIf daydate = CDate(txtEndDate.Text) Then
                    arrDates(i, 0) = daydate 'End
                    arrDates(i, 1) = "E"
                Else
                    arrDates(i, 0) = daydate      'In between
                    arrDates(i, 1) = "A"
                End If
                daydate = CDate(daydate).AddDays(1)
            Next i

            'Check for date conflicts now
            check_RStemp()
            rstemp.Open("select * from room_reservation where status <> 'CHECKED-IN' and room_no = '" & lblRoomNo.Text & "' order by room_res_no asc", Cnn)

            Do While rstemp.EOF = False
                daystay = 0
                For daystay = 0 To UBound(arrDates)
                    If arrDates(daystay, 0) = rstemp.Fields("date_reserved").Value Then
                        If arrDates(daystay, 1) = "E" Then
                        Else
                            MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                            rstemp.MoveLast()
                            rstemp.MoveNext()
                            'Getting Out Of Loop
                            Exit Sub
                        End If
                    ElseIf arrDates(daystay, 0) = rstemp.Fields("lenght_of_stay").Value Then
                        If arrDates(daystay, 1) = "S" Then
                            GoTo nextcheck
                        Else
                            MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                            rstemp.MoveLast()
                            rstemp.MoveNext()
                            'Getting Out Of Loop
                            Exit Sub
                        End If
                    Else
                        GoTo nextcheck
                    End If
nextcheck:
                Next daystay
                ' A booking that begins before the stay and ends on or after its departure meets none of its dates.
                If CDate(datelbl.Text) > rstemp.Fields("date_reserved").Value And CDate(txtEndDate.Text) <= rstemp.Fields("lenght_of_stay").Value Then
                    MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                    Exit Sub
                End If
                rstemp.MoveNext()
            Loop
            '******************STEP 3 closing  chk for condition previous bookings corresponds to dates ******************

            '*****************step 4 check room rates******************************


            'This function checks for rate by stepping through each date from Start of today and ending at the end date.
            daystay2 = DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))
            If daystay2 = 0 Then daystay2 = 1
            daydate = CDate(datelbl.Text)
            For j = 0 To daystay2 - 1

                check_RStemp()
                rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE ((cast(room_rate.rateFromDate as date)<='" & daydate & "') AND (cast(room_rate.rateToDate as date)>='" & daydate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)

                If rstemp.RecordCount <> 0 Then

                Else
                    MsgBox("You do not have any Room Rate available for '" & VB6.Format(daydate, "Long Date") & "'. Please create a Room Rate which covers required dates in order to Check-In.")
                    Exit Sub
                End If
                daydate = CDate(daydate).AddDays(1)
            Next j

            check_RStemp()
            rstemp.Open("select * from archive", Cnn)

            decID = GetDecID()

            '************ end step 4*********************************************

            check_RS2()
            rs2.Open("select * from room_transaction", Cnn)


            sql = "UPDATE room_transaction set room_trans_date =?, guest_id=?, room_no=?, lenght_of_stay=?, total_charges=?, rate_changed=0, rate_new=0, snotes=?, room_trans_DeclarationID=" & decID & ", room_trans_PersonID=" & UserID & ", room_adults=" & CInt(txtAdults.Text) & ", " & "room_childs=" & CInt(txtChilds.Text) & ", " & "inv_guest_id=? Where room_trans_no = ?"

            Dim cmdUpdate As New ADODB.Command
            cmdUpdate.ActiveConnection = Cnn
            cmdUpdate.CommandType = ADODB.CommandTypeEnum.adCmdText
            cmdUpdate.CommandText = sql
            AddTextParameter(cmdUpdate, datelbl.Text)
            AddTextParameter(cmdUpdate, lblGuestCode.Text)
            AddTextParameter(cmdUpdate, lblRoomNo.Text)
            AddTextParameter(cmdUpdate, txtEndDate.Text)
            AddTextParameter(cmdUpdate, lblCharges.Text)
            AddTextParameter(cmdUpdate, CStr(IIf(txtNote.Text = "", "none", txtNote.Text)))
            AddTextParameter(cmdUpdate, CStr(IIf(lblGuestCodeInv.Text = "", lblGuestCode.Text, lblGuestCodeInv.Text)))
            AddTextParameter(cmdUpdate, lblTransCode.Text)
            cmdUpdate.Execute()

            Dim IsRoomRateNotAllowed As Boolean = False
            Dim IndvRateRoomWiseRate As Double = 0
            Dim rsRoomRate As New ADODB.Recordset
            rsRoomRate.Open("SELECT IsNull(rateWDay1Adult,0) AS rateWDay1Adult, IsNull(IsRoomWiseRate,0) As IsRoomWiseRate FROM room_rate WHERE rateID=" & lblRoomRate.Tag & " AND IsNull(IsRoomWiseRate,0)=1", Cnn)
            If rsRoomRate.RecordCount <> 0 Then
                IndvRateRoomWiseRate = rsRoomRate.Fields("rateWDay1Adult").Value
                IsRoomRateNotAllowed = rsRoomRate.Fields("IsRoomWiseRate").Value
            End If


            daystay = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))) 'total number of days stay
            dayIndex = 0
            lstDaily.ListItems.Clear()
            lstRate.ListItems.Clear()

            daydate = CDate(datelbl.Text)
            For dayIndex = 0 To daystay - 1
                check_RStemp()
                rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateID)=" & lblRoomRate.Tag & ") AND ((room_rate.rateFromDate)<='" & daydate & "') AND ((room_rate.rateToDate)>='" & daydate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
                If rstemp.RecordCount <> 0 Then

                    check_RS2()
                    rs2.Open("select * from room_transaction_rate where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
                    If rs2.RecordCount = 0 Then
                        lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                        Cnn.Execute("insert into room_transaction_rate (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & " Select room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran Where room_trans_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' ")
                        Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & "select room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults From room_transaction_rate_builder_tran Where room_trans_no = " & T & " AND (room_transaction_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " ")

                    End If
                    ltotal = 0
                    If IsRoomRateNotAllowed = False Then
                        '*********************  STEP  1 CHECK WHETHER THE DAY IS SATURY OR SUNDAY added on 5.8.98 later on
                        If Weekday(CDate(daydate), vbSunday) = 7 Or Weekday(CDate(daydate), vbSunday) = 1 Then
                            '*****************************************  STEP 2 CHECK ADULTS COUNTS
                            check_RS2()
                            rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                            If rs2.RecordCount > 0 Then
                                iMaxAllow = rs2.Fields("maxAdult").Value
                            End If

                            If CDbl(txtAdults.Text) > iMaxAllow Then
                                For adult = 1 To iMaxAllow
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    End If
                                Next adult
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                If rs2.RecordCount > 0 Then
                                    ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                End If

                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                If rs2.RecordCount > 0 Then
                                    child = rs2.Fields("rateChildNotChargable").Value

                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                End If
                            Else
                                For adult = 1 To CInt(txtAdults.Text)
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                    If rs2.RecordCount > 0 Then
                                        ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    End If
                                Next adult

                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                If rs2.RecordCount > 0 Then
                                    child = rs2.Fields("rateChildNotChargable").Value

                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                End If
                            End If
                            '****************************************************************
                        Else
                            '*****************************************  STEP 2 CHECK ADULTS COUNTS
                            check_RS2()
                            rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                            If rs2.RecordCount > 0 Then
                                iMaxAllow = rs2.Fields("maxAdult").Value
                            End If

                            If CDbl(txtAdults.Text) > iMaxAllow Then
                                For adult = 1 To iMaxAllow
                                    If rs2.RecordCount > 0 Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                Next adult

                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                If rs2.RecordCount > 0 Then
                                    ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                End If

                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                If rs2.RecordCount > 0 Then
                                    child = rs2.Fields("rateChildNotChargable").Value

                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                End If
                            Else
                                For adult = 1 To CInt(txtAdults.Text)
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                    If rs2.RecordCount > 0 Then
                                        ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    End If
                                Next adult
                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & lblTransCode.Text, Cnn)

                                If rs2.RecordCount > 0 Then
                                    child = rs2.Fields("rateChildNotChargable").Value

                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ltotal = ltotal + IndvRateRoomWiseRate
                    End If

                    'save it in database for invoice design
                    Cnn.Execute("insert into room_transaction_night_audit (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy)" & " values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & daydate & "', " & ltotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                    lst = lstDaily.ListItems.Add(, , datelbl.Text)
                    lst.SubItems(1) = lblRoomNo.Text
                    lst.SubItems(2) = rstemp.Fields("rateDesc").Value

                    lst.SubItems(3) = daydate & "        " & dayName(Weekday(daydate, vbSunday))
                    lst.SubItems(4) = FormatNumber(ltotal, 2)


                    varTotal += ltotal
                Else
                    check_RStemp()
                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<='" & daydate & "') AND ((room_rate.rateToDate)>='" & daydate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
                    If rstemp.RecordCount <> 0 Then

                        'this transaction has been done to save the parent reference to the transaction. 
                        check_RS2()
                        rs2.Open("select * from room_transaction_rate where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
                        If rs2.RecordCount = 0 Then
                            lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                            Cnn.Execute("insert into room_transaction_rate (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & " Select room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran Where room_trans_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' ")
                            Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & "select room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults From room_transaction_rate_builder_tran Where room_trans_no = " & T & " AND (room_transaction_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " ")
                        End If
                        ltotal = 0
                        If IsRoomRateNotAllowed = False Then

                            '*********************  STEP  1 CHECK WHETHER THE DAY IS SATURY OR SUNDAY added on 5.8.98 later on
                            If Weekday(CDate(daydate), vbSunday) = 7 Or Weekday(CDate(daydate), vbSunday) = 1 Then
                                '*****************************************  STEP 2 CHECK ADULTS COUNTS
                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                If rs2.RecordCount > 0 Then
                                    iMaxAllow = rs2.Fields("maxAdult").Value
                                End If


                                If CDbl(txtAdults.Text) > iMaxAllow Then
                                    For adult = 1 To iMaxAllow
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next adult
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    End If

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        child = rs2.Fields("rateChildNotChargable").Value
                                    End If
                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                Else
                                    For adult = 1 To CInt(txtAdults.Text)
                                        check_RS2()
                                        rs2.Open("select isnull(Sum([rateBuilderAllocatedAccPrice]),0) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + rs2.Fields("Ttotal").Value
                                        End If
                                    Next adult

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                    If rs2.RecordCount > 0 Then
                                        child = rs2.Fields("rateChildNotChargable").Value
                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()
                                            rs2.Open("select isnull(Sum([rateBuilderAllocatedAccPrice]),0) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * rs2.Fields("Ttotal").Value
                                            End If
                                        End If
                                    End If
                                End If
                                '****************************************************************
                            Else
                                '*****************************************  STEP 2 CHECK ADULTS COUNTS
                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                If rs2.RecordCount > 0 Then
                                    iMaxAllow = rs2.Fields("maxAdult").Value
                                End If

                                If CDbl(txtAdults.Text) > iMaxAllow Then
                                    For adult = 1 To iMaxAllow
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    Next adult
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    End If

                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                    If rs2.RecordCount > 0 Then
                                        child = rs2.Fields("rateChildNotChargable").Value
                                    End If
                                    If CDbl(txtChilds.Text) > child Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                    End If
                                Else
                                    For adult = 1 To CInt(txtAdults.Text)
                                        check_RS2()
                                        rs2.Open("select isnull(Sum([rateBuilderAllocatedAccPrice]),0) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + rs2.Fields("Ttotal").Value
                                        End If
                                    Next adult
                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                    If rs2.RecordCount > 0 Then
                                        child = rs2.Fields("rateChildNotChargable").Value

                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ltotal = ltotal + IndvRateRoomWiseRate
                        End If


                        'save it in database for invoice design
                        Cnn.Execute("insert into room_transaction_night_audit (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy)" & " values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & daydate & "', " & ltotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                        lst = lstDaily.ListItems.Add(, , datelbl.Text)
                        lst.SubItems(1) = lblRoomNo.Text
                        lst.SubItems(2) = rstemp.Fields("rateDesc").Value

                        lst.SubItems(3) = daydate & "        " & dayName(Weekday(daydate, vbSunday))
                        lst.SubItems(4) = FormatNumber(ltotal, 2)


                        varTotal += ltotal
                    Else
                        check_RStemp()
                        rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & daydate & "') AND ((room_rate.rateToDate)>='" & daydate & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
                        If rstemp.RecordCount <> 0 Then
                            check_RS2()
                            rs2.Open("select * from room_transaction_rate where room_trans_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
                            If rs2.RecordCount = 0 Then
                                lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                                Cnn.Execute("insert into room_transaction_rate (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & " Select room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_transaction_rate_tran Where room_trans_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' ")
                                Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & "select room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults From room_transaction_rate_builder_tran Where room_trans_no = " & T & " AND (room_transaction_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " ")

                            End If
                            ltotal = 0
                            If IsRoomRateNotAllowed = False Then

                                '*********************  STEP  1 CHECK WHETHER THE DAY IS SATURY OR SUNDAY added on 5.8.98 later on
                                If Weekday(CDate(daydate), vbSunday) = 7 Or Weekday(CDate(daydate), vbSunday) = 1 Then
                                    '*****************************************  STEP 2 CHECK ADULTS COUNTS
                                    check_RS2()
                                    rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount > 0 Then
                                        iMaxAllow = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > iMaxAllow Then
                                        For adult = 1 To iMaxAllow
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next adult
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            child = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()

                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        End If
                                    Else
                                        For adult = 1 To CInt(txtAdults.Text)
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next adult

                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            child = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        End If
                                    End If
                                    '****************************************************************
                                Else
                                    '*****************************************  STEP 2 CHECK ADULTS COUNTS
                                    check_RS2()
                                    rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                                    If rs2.RecordCount > 0 Then
                                        iMaxAllow = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > iMaxAllow Then
                                        For adult = 1 To iMaxAllow
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)
                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next adult
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            ltotal = ltotal + (CDbl(txtAdults.Text) - iMaxAllow) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If
                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)
                                        If rs2.RecordCount > 0 Then
                                            child = rs2.Fields("rateChildNotChargable").Value
                                        End If
                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        End If
                                    Else
                                        For adult = 1 To CInt(txtAdults.Text)
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & adult & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        Next adult
                                        check_RS2()
                                        rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & T, Cnn)

                                        If rs2.RecordCount > 0 Then
                                            child = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > child Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & T, Cnn)

                                            If rs2.RecordCount > 0 Then
                                                ltotal = ltotal + (CDbl(txtChilds.Text) - child) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ltotal = ltotal + IndvRateRoomWiseRate
                            End If


                            'save it in database for invoice design
                            Cnn.Execute("insert into room_transaction_night_audit (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy)" & " values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & daydate & "', " & ltotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
                            lst = lstDaily.ListItems.Add(, , datelbl.Text)
                            lst.SubItems(1) = lblRoomNo.Text
                            lst.SubItems(2) = rstemp.Fields("rateDesc").Value

                            lst.SubItems(3) = daydate & "        " & dayName(Weekday(daydate, vbSunday))
                            lst.SubItems(4) = FormatNumber(ltotal, 2)

                            varTotal += ltotal
                        End If
                    End If
                End If
                daydate = CDate(daydate).AddDays(1)
            Next dayIndex

            '************************************* NEW CODE FOR INITIALISING CONTROLS IN TAB 1 ***********************************
            datelbl2.Text = datelbl.Text & "      " & dayName(Weekday(datelbl.Text, vbSunday))
            lblNights2.Text = lblNights.Text
            txtEndDate2.Text = txtEndDate.Text & "      " & dayName(Weekday(txtEndDate.Text, vbSunday))
            txtDep2.Text = txtDep.Text
            lblRoomNo2.Text = lblRoomNo.Text

            lblTotal.Text = FormatNumber(varTotal, 2)
            lblAvgNight.Text = FormatNumber(CDbl(varTotal) / CDbl(lblNights.Text), 2)

            '*********************************************************************************************************************

            filll()


            TotalAmount = TotalAmount + Val(lblRoomRate.Text)

            rs1.Requery(ADODB.CommandTypeEnum.adCmdText)

            If Guest = "old" Then

                rs1.Requery(ADODB.CommandTypeEnum.adCmdText)
            ElseIf Guest = "new" Then
                rs1.Requery(ADODB.CommandTypeEnum.adCmdText)

            End If

            frmRate.Visible = False
            frmSumm.Visible = True
            TabControl1.Visible = True

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->cmdClose_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub AddTextParameter(ByVal command As ADODB.Command, ByVal value As String)
        command.Parameters.Append(command.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
    End Sub
End Class
