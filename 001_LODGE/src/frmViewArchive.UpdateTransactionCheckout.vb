Partial Friend Class frmViewArchive
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim myday As Object
        Dim myints As Object
        Dim x As Short
        Dim totalprice As Decimal
        Dim grandtotal As Decimal
        If ronald = "guapo" Then
            If Label2.Text = "" Then GoTo bye
            If DTPicker1.Value < Today Then
                MsgBox("Checkout Date cannot be updated due to passed date!", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim tempdays As Short = DateDiff(DateInterval.Day, CDate(datelbl.Text), DTPicker1.Value)
            If tempdays = 0 Then
                GoTo bye
            ElseIf tempdays < 0 Then
                Cnn.Execute("delete from room_transaction_night_audit where room_trans_no = " & strno & " and room_night_audit_date >= '" & DTPicker1.Value & "'")
                Cnn.Execute("update room_transaction set lenght_of_stay = '" & DTPicker1.Value & "' where room_trans_no = " & strno)
                Cnn.Execute("update archive set checkout_date = '" & DTPicker1.Value & "' where room_trans_no = " & strno)
                Cnn.Execute("update room_reservation set lenght_of_stay = '" & DTPicker1.Value & "' where date_reserved = '" & datelbl.Tag & "' and lenght_of_stay = '" & datelbl.Text & "' and room_no = '" & Label2.Text & "' and status = 'CHECKED-IN'")
                Call fillt()
                MsgBox("Checkout Date in transaction Updated!", MsgBoxStyle.Information)
                ronald = "pangit"
            Else
                'check conflict in reservation & transaction
                ReDim myints(tempdays, 1)
                tempdays = 0
                For dd As Double = CDate(datelbl.Text).ToOADate To DTPicker1.Value.ToOADate : myday = Date.FromOADate(dd)
                    If myday = CDate(datelbl.Text) Then
                        myints(tempdays, 0) = CStr(myday)
                        myints(tempdays, 1) = "S"
                    ElseIf myday = DTPicker1.Value Then
                        myints(tempdays, 0) = CStr(myday)
                        myints(tempdays, 1) = "E"
                    Else
                        myints(tempdays, 0) = CStr(myday)
                        myints(tempdays, 1) = "A"
                    End If
                    tempdays = tempdays + 1
                Next
                check_RStemp()
                rstemp.Open("select * from room_reservation where room_no = '" & lblRoomNo.Text & "' order by room_res_no asc", Cnn)
                Do While rstemp.EOF = False
                    tempdays = 0
                    For tempdays = 0 To UBound(myints)
                        If myints(tempdays, 0) = rstemp.Fields("date_reserved").Value Then
                            If myints(tempdays, 1) = "E" Then
                            Else
                                MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rs.MoveLast()
                                rs.MoveNext()
                                GoTo bye
                            End If
                        ElseIf myints(tempdays, 0) = rstemp.Fields("lenght_of_stay").Value Then
                            If myints(tempdays, 1) = "S" Then
                            Else
                                MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rs.MoveLast()
                                rs.MoveNext()
                                GoTo bye
                            End If
                        End If
                    Next
                    rstemp.MoveNext()
                Loop
                check_RStemp()
                rstemp.Open("select * from room_transaction where room_trans_no<>" & strno & " and room_no = '" & lblRoomNo.Text & "' order by room_trans_no asc", Cnn)
                Do While rstemp.EOF = False
                    tempdays = 0
                    For tempdays = 0 To UBound(myints)
                        If myints(tempdays, 0) = rstemp.Fields("room_trans_date").Value Then
                            If myints(tempdays, 1) = "E" Then
                            Else
                                MsgBox("Conflict Detected, Please check Transaction Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rs.MoveLast()
                                rs.MoveNext()
                                GoTo bye
                            End If
                        ElseIf myints(tempdays, 0) = rstemp.Fields("lenght_of_stay").Value Then
                            If myints(tempdays, 1) = "S" Then
                            Else
                                MsgBox("Conflict Detected, Please check Transaction Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rs.MoveLast()
                                rs.MoveNext()
                                GoTo bye
                            End If
                        End If
                    Next
                    rstemp.MoveNext()
                Loop
                tempdays = DateDiff(DateInterval.Day, CDate(datelbl.Text), DTPicker1.Value)
                If tempdays = 0 Then
                    GoTo bye
                End If
                Dim tempstr As Object
                tempstr = strno
                Dim tempdaysvar As Short = 0
                For dd As Double = CDate(datelbl.Text).ToOADate To DTPicker1.Value.ToOADate : myday = Date.FromOADate(dd)
                    If tempdaysvar >= tempdays Then
                        Exit For
                    End If
                    check_RStemp()
                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & myday & "') AND ((room_rate.rateToDate)>='" & myday & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
                    If rstemp.RecordCount <> 0 Then
                        'copy rate to todays transaction if not exist
                        check_RS2()
                        rs2.Open("select * from room_transaction_rate where room_trans_no=" & tempstr & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
                        If rs2.RecordCount = 0 Then
                            Cnn.Execute("insert into room_transaction_rate (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled) select " & tempstr & ", '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ",  room_rate.typeID, room_rate.rateCode, room_rate.rateFromDate, room_rate.rateToDate, room_rate.rateDesc, room_rate.rateAvailToUseSun, room_rate.rateAvailToUseMon, room_rate.rateAvailToUseTue, room_rate.rateAvailToUseWed, room_rate.rateAvailToUseThu, room_rate.rateAvailToUseFri, room_rate.rateAvailToUseSat, room_rate.rateChargeType, room_rate.rateTaxable, room_rate.rateShowOnRegCard, room_rate.rateChildNotChargable, room_rate.rateWDay1Adult, room_rate.rateWDay2Adult, room_rate.rateWDay3Adult, room_rate.rateWDay4Adult, room_rate.rateWDayExtraAdult, room_rate.rateWDayExtraChild, room_rate.rateWEnd1Adult, room_rate.rateWEnd2Adult, room_rate.rateWEnd3Adult, room_rate.rateWEnd4Adult, room_rate.rateWEndExtraAdult, room_rate.rateWEndExtraChild, room_rate.rateDiscountType, room_rate.rateDiscountPerAmount, room_rate.rateDiscountStartDay, room_rate.rate_disabled from room_rate where (((room_rate.rateID)=" & rstemp.Fields("rateID").Value & "));")
                            Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & tempstr & ", '" & lblRoomNo.Text & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & "));")
                        End If
                        totalprice = 0
                        If Weekday(CDate(myday)) = vbSaturday Or Weekday(CDate(myday)) = vbSunday Then
                            check_RS2()
                            rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                            Dim tempmaxadult As Short = rs2.Fields("maxAdult").Value
                            Dim x2 As Short
                            If CDbl(txtAdults.Text) > tempmaxadult Then
                                For x = 1 To tempmaxadult
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & x & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                totalprice = totalprice + ((CDbl(txtAdults.Text) - tempmaxadult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & tempstr, Cnn)
                                x2 = rs2.Fields("rateChildNotChargable").Value
                                If CDbl(txtChilds.Text) > x2 Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + ((CDbl(txtChilds.Text) - x2) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            Else
                                For x = 1 To CInt(txtAdults.Text)
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & x & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & tempstr, Cnn)
                                x2 = rs2.Fields("rateChildNotChargable").Value
                                If CDbl(txtChilds.Text) > x2 Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + ((CDbl(txtChilds.Text) - x2) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            End If

                        Else
                            'weekday rate
                            check_RS2()
                            rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
                            Dim tempmaxadult As Short = rs2.Fields("maxAdult").Value
                            Dim x2 As Short
                            If CDbl(txtAdults.Text) > tempmaxadult Then
                                For x = 1 To tempmaxadult
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & x & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                totalprice = totalprice + ((CDbl(txtAdults.Text) - tempmaxadult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))

                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & tempstr, Cnn)
                                x2 = rs2.Fields("rateChildNotChargable").Value
                                If CDbl(txtChilds.Text) > x2 Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + ((CDbl(txtChilds.Text) - x2) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            Else
                                For x = 1 To CInt(txtAdults.Text)
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & x & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                check_RS2()
                                rs2.Open("select rateChildNotChargable from room_transaction_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_trans_no = " & tempstr, Cnn)
                                x2 = rs2.Fields("rateChildNotChargable").Value
                                If CDbl(txtChilds.Text) > x2 Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_transaction_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_trans_no = " & tempstr, Cnn)
                                    totalprice = totalprice + ((CDbl(txtChilds.Text) - x2) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            End If
                        End If
                        Cnn.Execute("insert into room_transaction_night_audit (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total) values (" & tempstr & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & myday & "', " & totalprice & ")")
                        grandtotal = grandtotal + totalprice
                    End If
                    tempdaysvar = tempdaysvar + 1
                Next
                Cnn.Execute("update room_transaction set lenght_of_stay = '" & DTPicker1.Value & "' where room_trans_no = " & strno)
                Cnn.Execute("update archive set checkout_date = '" & DTPicker1.Value & "' where room_trans_no = " & strno)
                Cnn.Execute("update room_reservation set lenght_of_stay = '" & DTPicker1.Value & "' where date_reserved = '" & datelbl.Tag & "' and lenght_of_stay = '" & datelbl.Text & "' and room_no = '" & Label2.Text & "' and status = 'CHECKED-IN'")
                Call fillt()
                MsgBox("Checkout Date in transaction Updated!", MsgBoxStyle.Information)
                ronald = "pangit"
                Application.DoEvents()
                RegistrationCard(CInt(Val(l.SelectedItem.Text)), False)
                Application.DoEvents()
            End If
        End If
bye:
    End Sub

End Class
