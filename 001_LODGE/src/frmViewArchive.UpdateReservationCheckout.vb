Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmViewArchive
	Inherits System.Windows.Forms.Form
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        If ronaldo = "guapo" Then

            If Label4.Text <> "" Then


                If DTPicker2.Value < Today Then
                    MsgBox("Checkout Date cannot be updated due to passed date!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim dif As Int16 = DateDiff(DateInterval.Day, CDate(datelbl.Text), DTPicker2.Value)
                Dim dim1(Math.Max(dif, 0), 1) As String

                If dif = 0 Then
                    MsgBox("Checkout Date cannot be updated!", MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dif < 0 Then
                    Cnn.Execute("delete from room_reservation_night_audit where room_res_no = " & strnoo & " and room_night_audit_date >= '" & DTPicker2.Value & "'")
                    Cnn.Execute("update room_reservation set lenght_of_stay = '" & DTPicker2.Value & "' where room_res_no = " & strnoo)
                    filll()
                    MsgBox("Checkout Date in reservation Updated!", MsgBoxStyle.Information)
                    ronaldo = "pangit"
                    Exit Sub
                Else
                    dif = 0
                    For dd As Double = CDate(datelbl.Text).ToOADate To DTPicker2.Value.ToOADate Step 1 : Dim dt1 As Object = Date.FromOADate(dd)
                        If dt1 = CDate(datelbl.Text) Then
                            dim1(dif, 0) = dt1
                            dim1(dif, 1) = "S"
                        ElseIf dt1 = (DTPicker2.Value) Then
                            dim1(dif, 0) = dt1
                            dim1(dif, 1) = "E"
                        Else
                            dim1(dif, 0) = dt1
                            dim1(dif, 1) = "A"
                        End If
                        dif = dif + 1
                    Next

                    '=================== CHECKING OF TRANNO
                    check_RStemp()
                    rstemp.Open("select * from room_transaction where room_no = '" & lblRoomNo.Text.ToString & "' order by room_trans_no asc", Cnn)
                    While Not rstemp.EOF
                        dif = 0
                        For dt1 As Integer = dif To UBound(dim1) Step 1
                            If dim1(dt1, 0) = rstemp("room_trans_date").Value Then
                                If dim1(dt1, 1) = "E" Then
                                Else
                                    MsgBox("Conflict Detected, Please check Transaction Period is already been used for Room No " & rstemp("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rs.MoveLast()
                                    rs.MoveNext()
                                    Exit Sub
                                End If
                            ElseIf dim1(dt1, 0) = rstemp("lenght_of_stay").Value Then
                                If dim1(dt1, 1) = "S" Then
                                Else
                                    MsgBox("Conflict Detected, Please check Transaction Period is already been used for Room No " & rstemp("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rs.MoveLast()
                                    rs.MoveNext()
                                    Exit Sub
                                End If

                            End If
                        Next
                        rstemp.MoveNext()
                    End While

                    check_RStemp()
                    rstemp.Open("select * from room_reservation where room_res_no<>" & strnoo & " and room_no = '" & Me.lblRoomNo.Text.ToString & "' order by room_res_no asc", Cnn)
                    While Not rstemp.EOF
                        dif = 0
                        For dt1 As Integer = dif To UBound(dim1) Step 1
                            If dim1(dt1, 0) = rstemp("date_reserved").Value Then
                                If dim1(dt1, 1) = "E" Then
                                Else
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            ElseIf dim1(dt1, 0) = rstemp("lenght_of_stay").Value Then
                                If dim1(dt1, 1) = "S" Then
                                Else
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            End If
                        Next
                        rstemp.MoveNext()
                    End While

                    Dim oldnog As Int16 = DateDiff(DateInterval.Day, CDate(datelbl.Text), DTPicker2.Value)
                    If oldnog = 0 Then Exit Sub

                    Dim RRno As Object
                    RRno = strnoo

                    Dim Ctotal As Decimal
                    Dim ab As Int16 = 0
                    For dd As Double = CDate(datelbl.Text).ToOADate To DTPicker2.Value.ToOADate Step 1 : Dim dt1 As Object = Date.FromOADate(dd)
                        If ab >= oldnog Then Exit For
                        ''tranferring guest records
                        check_RStemp()
                        rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & dt1 & "') AND ((room_rate.rateToDate)>='" & dt1 & "') AND ((room.room_no)='" & lblRoomNo.Text.ToString & "'));", Cnn)
                        If rstemp.RecordCount <> 0 Then

                            'check rate_res_rate
                            check_RS2()
                            rs2.Open("select * from room_reservation_rate where room_res_no=" & RRno & " and room_no='" & lblRoomNo.Text.ToString & "' and rateID=" & rstemp("rateID").Value, Cnn)
                            If rs2.RecordCount = 0 Then
                                Cnn.Execute("insert into room_reservation_rate (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled) select " & RRno & ", '" & lblRoomNo.Text.ToString & "', " & rstemp("rateID").Value & ",  room_rate.typeID, room_rate.rateCode, room_rate.rateFromDate, room_rate.rateToDate, room_rate.rateDesc, room_rate.rateAvailToUseSun, room_rate.rateAvailToUseMon, room_rate.rateAvailToUseTue, room_rate.rateAvailToUseWed, room_rate.rateAvailToUseThu, room_rate.rateAvailToUseFri, room_rate.rateAvailToUseSat, room_rate.rateChargeType, room_rate.rateTaxable, room_rate.rateShowOnRegCard, room_rate.rateChildNotChargable, room_rate.rateWDay1Adult, room_rate.rateWDay2Adult, room_rate.rateWDay3Adult, room_rate.rateWDay4Adult, room_rate.rateWDayExtraAdult, room_rate.rateWDayExtraChild, room_rate.rateWEnd1Adult, room_rate.rateWEnd2Adult, room_rate.rateWEnd3Adult, room_rate.rateWEnd4Adult, room_rate.rateWEndExtraAdult, room_rate.rateWEndExtraChild, room_rate.rateDiscountType, room_rate.rateDiscountPerAmount, room_rate.rateDiscountStartDay, room_rate.rate_disabled from room_rate where (((room_rate.rateID)=" & rstemp("rateID").Value & "));")
                                Cnn.Execute("insert into room_reservation_rate_builder (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & RRno & ", '" & lblRoomNo.Text.ToString & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & rstemp("rateID").Value & "));")
                            End If

                            'tranferring guest records
                            Dim Ttotal As Decimal = 0
                            If Weekday(CDate(dt1)) = 7 Or Weekday(CDate(dt1)) = 1 Then
                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text.ToString & "'", Cnn)
                                Dim dmaxAdult As Int16 = CInt(rs2("maxAdult").Value)
                                Dim i As Int16
                                If CDbl(txtAdults.Text) > dmaxAdult Then
                                    For i = 1 To dmaxAdult Step 1
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(1) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & i & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    Next
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(1) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                    Ttotal = Ttotal + (CDbl(txtAdults.Text) - CInt(dmaxAdult)) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)

                                    ''child price
                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp("rateID").Value & " AND room_no='" & lblRoomNo.Text.ToString & "' AND room_res_no = " & RRno, Cnn)
                                    Dim dmaxchild As Int16 = CInt(rs2("rateChildNotChargable").Value)
                                    If CDbl(txtChilds.Text) > dmaxchild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(1) & " AND rateBuilderAType = " & CStr(1) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + (CDbl(txtChilds.Text) - dmaxchild) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    End If
                                Else
                                    For i = 1 To CInt(txtAdults.Text) Step 1
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(1) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & i & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    Next
                                    ''child price
                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp("rateID").Value & " AND room_no='" & lblRoomNo.Text.ToString & "' AND room_res_no = " & RRno, Cnn)
                                    Dim dmaxchild As Int16 = CInt(rs2("rateChildNotChargable").Value)
                                    If CDbl(txtChilds.Text) > dmaxchild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(1) & " AND rateBuilderAType = " & CStr(1) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + (CDbl(txtChilds.Text) - dmaxchild) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    End If
                                End If
                            Else
                                check_RS2()
                                rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text.ToString & "'", Cnn)
                                Dim dmaxAdult As Int16 = CInt(rs2("maxAdult").Value)
                                Dim i As Int16
                                If CDbl(txtAdults.Text) > dmaxAdult Then
                                    For i = 1 To dmaxAdult Step 1
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(0) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & i & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    Next
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(0) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                    Ttotal = Ttotal + (CDbl(txtAdults.Text) - CInt(dmaxAdult)) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)

                                    ''child price
                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp("rateID").Value & " AND room_no='" & lblRoomNo.Text.ToString & "' AND room_res_no = " & RRno, Cnn)
                                    Dim dmaxchild As Int16 = CInt(rs2("rateChildNotChargable").Value)
                                    If CDbl(txtChilds.Text) > dmaxchild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(0) & " AND rateBuilderAType = " & CStr(1) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + (CDbl(txtChilds.Text) - dmaxchild) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    End If
                                Else
                                    For i = 1 To CInt(txtAdults.Text) Step 1
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(0) & " AND rateBuilderAType = " & CStr(0) & " AND rateBuilderAdults = " & i & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    Next
                                    ''child price
                                    check_RS2()
                                    rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp("rateID").Value & " AND room_no='" & lblRoomNo.Text.ToString & "' AND room_res_no = " & RRno, Cnn)
                                    Dim dmaxchild As Int16 = CInt(rs2("rateChildNotChargable").Value)
                                    If CDbl(txtChilds.Text) > dmaxchild Then
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp("rateID").Value & " AND rateBuilderWType = " & CStr(0) & " AND rateBuilderAType = " & CStr(1) & " AND rateBuilderAdults = " & CStr(0) & " AND room_res_no = " & RRno, Cnn)
                                        Ttotal = Ttotal + (CDbl(txtChilds.Text) - dmaxchild) * IIf(IsDBNull(rs2("Ttotal").Value), 0, rs2("Ttotal").Value)
                                    End If
                                End If
                            End If
                            Cnn.Execute("insert into room_reservation_night_audit (room_res_no,reservation_date,room_no,rateID,room_night_audit_date,room_night_audit_total) values (" & RRno & ", '" & datelbl.Text & "', '" & lblRoomNo.Text.ToString & "', " & rstemp("rateID").Value & ", '" & dt1 & "', " & Ttotal & ")")
                            Ctotal = Ctotal + Ttotal
                        End If
                        ab = ab + 1
                    Next


                    Cnn.Execute("update room_reservation set lenght_of_stay = '" & DTPicker2.Value & "' where room_res_no = " & strnoo)
                    filll()
                    MsgBox("Checkout Date in reservation Updated!", MsgBoxStyle.Information)
                    ronaldo = "pangit"

                    ''regcard rpt
                    System.Windows.Forms.Application.DoEvents()
                    GenerateRePrint(Convert.ToInt32(Val(ll.SelectedItem.Text)))
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End If
            End If
        End If
	End Sub

End Class
