Imports ADODB
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Friend Class Reservation_NEW
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Dim FinalRateWoRoomNo As Single
		Dim RoomRateTotal As Decimal
		Dim X As Short
		Dim iChildrenNotChargeableInRtae As Short
		Dim iMaxAdultsNotChargeableInRtae As Short
		Dim SQL As String
		
		If lblRoomRate.Text = "UNKNOWN" Then
			MsgBox("You do not have any Room Rate available for selected date. Please select/create Room Rate in order to Check-In")
			Exit Sub
		End If
		
		If IsNumeric(txtDep.Text) = True Then
			If InStr(txtDep.Text, ".") = 0 Then
				MyLostFocus(txtDep, 2)
			End If
		End If
		
		
		Guest = "old"
		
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
		
		
		
		Dim Status2 As String
		Dim iType As Short
		
		T = 1
		
		Try
			
			If ValidDataT = True Then
				If CDate(datelbl.Text) = CDate(txtEndDate.Text) Then
					MsgBox("Check-In date and Check-Out date can not be same.", MsgBoxStyle.Information)
					txtEndDate.Focus()
					Exit Sub
				End If
				
				Dim TotalDays As Short
				TotalDays = IIf(DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
				Dim DtLoop
				Dim S As Integer
				
				DtLoop = datelbl.Text
				
				Dim aReservedDateMsg(TotalDays, 1) As String
				For S = 0 To TotalDays - 1
					If DtLoop = CDate(datelbl.Text) Then
						aReservedDateMsg(S, 0) = DtLoop
						aReservedDateMsg(S, 1) = "S"
					ElseIf DtLoop = CDate(txtEndDate.Text) Then 
						aReservedDateMsg(S, 0) = DtLoop
						aReservedDateMsg(S, 1) = "E"
					Else
						aReservedDateMsg(S, 0) = DtLoop
						aReservedDateMsg(S, 1) = "A"
					End If
					DtLoop = CDate(DtLoop).AddDays(1)
				Next 
				
				check_RStemp()
				rstemp.Open("select * from room_reservation where status <> 'CHECKED-IN' and room_no = '" & lblRoomNo.Text & "' order by room_res_no asc", Cnn)
				
				
				Dim reservedCount As Short
				Dim X2 As Short
				Dim reservedCount1 As Short
				Dim reservedCount2 As Short
				
				Do While Not rstemp.EOF
					
					For reservedCount = 0 To UBound(aReservedDateMsg, 1)
						If aReservedDateMsg(reservedCount, 0) = rstemp.Fields("date_reserved").Value Then
							If aReservedDateMsg(reservedCount, 1) = "E" Then
							Else
								MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
								rstemp.MoveLast()
								rstemp.MoveNext()
								Exit Sub
							End If
						ElseIf aReservedDateMsg(reservedCount, 0) = rstemp.Fields("lenght_of_stay").Value Then 
							If aReservedDateMsg(reservedCount, 1) = "S" Then
							Else
								MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
								rstemp.MoveLast()
								rstemp.MoveNext()
								Exit Sub
							End If
						End If
					Next reservedCount
					
					If CDate(datelbl.Text) = CDate(rstemp.Fields("date_reserved").Value) Then
						MsgBox("Conflict Detected, Please check Reservation Date is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					ElseIf CDate(txtEndDate.Text) = CDate(rstemp.Fields("lenght_of_stay").Value) Then 
						MsgBox("Conflict Detected, Please check Checkout Date is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					ElseIf CDate(datelbl.Text) = CDate(rstemp.Fields("date_reserved").Value) And CDate(txtEndDate.Text) = CDate(rstemp.Fields("lenght_of_stay").Value) Then 
						MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					ElseIf CDate(datelbl.Text) >= CDate(rstemp.Fields("date_reserved").Value) And CDate(txtEndDate.Text) < CDate(rstemp.Fields("lenght_of_stay").Value) Then 
						MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					ElseIf CDate(datelbl.Text) > CDate(rstemp.Fields("date_reserved").Value) And CDate(txtEndDate.Text) <= CDate(rstemp.Fields("lenght_of_stay").Value) Then 
						MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					ElseIf CDate(rstemp.Fields("date_reserved").Value) > CDate(datelbl.Text) And CDate(rstemp.Fields("lenght_of_stay").Value) < CDate(txtEndDate.Text) Then 
						MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
						rstemp.MoveLast()
						rstemp.MoveNext()
						Exit Sub
					End If
					
					rstemp.MoveNext()
				Loop 
				
				TotalDays = DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))
				If TotalDays = 0 Then TotalDays = 1
				
				
				DtLoop = CDate(datelbl.Text)
				For S = 0 To TotalDays - 1
					check_RStemp()
					rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & DtLoop & "') AND ((room_rate.rateToDate)>='" & DtLoop & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
					If rstemp.RecordCount = 0 Then
						MsgBox("You do not have any Room Rate available for '" & VB6.Format(DtLoop, "Long Date") & "'. Please create Room Rate which covers required dates in order to make Reservation.")
						Exit Sub
					End If
					DtLoop = CDate(DtLoop).AddDays(1)
				Next S
				check_RStemp()
				' The reservation's own row, which CreateRD made for this form.
				T = lblTransCode.Text
				Dim Z As String
				lblTransCode.Text = T
				Z = "Transaction No." & T
				Dim nextDec As Short
				nextDec = GetDecID()
				check_RS2()
				rs2.Open("select * from room_reservation", Cnn)
				
				txtNote.Text = Replace(txtNote.Text, "'", "''")
				SQL = "Update room_reservation set guest_id = '" & lblGuestCode.Text & "',room_no = '" & lblRoomNo.Text & "',reservation_date ='" & lblDate.Text & "',date_reserved = '" & datelbl.Text & "',lenght_of_stay = '" & txtEndDate.Text & "', " & " status = '" & Status & "',rate_changed = 0 ,rate_new = 0,snotes = '" & IIf(txtNote.Text = "", "none", txtNote.Text) & "',  room_res_DeclarationID = " & nextDec & ",room_res_PersonID = " & UserID & ",room_adults = " & CInt(txtAdults.Text) & " , room_childs = " & CInt(txtChilds.Text) & " ,inv_guest_id = '" & IIf(lblGuestCodeInv.Text = "", lblGuestCode.Text, lblGuestCodeInv.Text) & "' WHere room_res_No = " & T
				
				Cnn.Execute(SQL)
				
				
				
				Dim blnIsRoomWiseRate As Boolean
				Dim dblRateAddNewAdultsFull As Double
				
				blnIsRoomWiseRate = False
				
				dblRateAddNewAdultsFull = 0
				
				Dim rsTempRate As Recordset
				rsTempRate = New ADODB.Recordset
				
				rsTempRate.Open("SELECT IsNull(rateWDay1Adult,0) AS rateWDay1Adult, IsNull(IsRoomWiseRate,0) As IsRoomWiseRate FROM room_rate WHERE rateID=" & lblRoomRate.Tag & " AND IsNull(IsRoomWiseRate,0)=1", Cnn)
				
				If rsTempRate.RecordCount <> 0 Then
					dblRateAddNewAdultsFull = rsTempRate.Fields("rateWDay1Adult").Value
					blnIsRoomWiseRate = rsTempRate.Fields("IsRoomWiseRate").Value
				End If
				
				Dim TotalDays2 As Short
				TotalDays2 = IIf(DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
				
				Dim DtLoop2 As Short
				
				DtLoop2 = 0
				
				lstDaily.ListItems.Clear()
				lstRate.ListItems.Clear()
				
				Dim FinalRateTotal, FinalRateWoRoomNoTotal As Decimal
				FinalRateTotal = 0
				
				DtLoop = CDate(datelbl.Text)
				
				While DtLoop2 <= TotalDays2 - 1
					
					check_RStemp()
					rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateID)=" & lblRoomRate.Tag & ") AND ((room_rate.rateFromDate)<='" & DtLoop & "') AND ((room_rate.rateToDate)>='" & DtLoop & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
					
					If rstemp.RecordCount <> 0 Then
						
						check_RS2()
						rs2.Open("select * from room_reservation_rate where room_res_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
						
						If rs2.RecordCount = 0 Then
							lst = lstRate.ListItems.Add( , , rstemp.Fields("rateDesc"))
							SQL = "insert into room_reservation_rate (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy)  " & "Select room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy " & "FROM room_reservation_rate_tran " & "Where room_res_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' "
							
							Cnn.Execute(SQL)
							
							SQL = "insert into room_reservation_rate_builder (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select room_res_no,room_no,rateBuilderID,rateBuilderRateID," & "rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults " & "From room_reservation_rate_builder_tran Where room_res_no = " & T & " AND (room_reservation_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " "
							Cnn.Execute(SQL)
						End If
						
						RoomRateTotal = 0
						
						If Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Saturday Or Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Sunday Then
							
							If Not blnIsRoomWiseRate Then
								check_RS2()
								rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
								
								If rs2.RecordCount <> 0 Then
									iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
								End If
								
								If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
									
									For X = 1 To iMaxAdultsNotChargeableInRtae
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
										End If
									Next X
									
									check_RS2()
									rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
									If rs2.RecordCount <> 0 Then
										RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
									End If
									
									check_RS2()
									rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
									If rs2.RecordCount <> 0 Then
										iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
									End If
									
									If txtChilds.Text > iChildrenNotChargeableInRtae Then
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
										End If
									End If
									
								Else
									
									For X = 1 To txtAdults.Text
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
										End If
									Next X
									
									check_RS2()
									rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
									If rs2.RecordCount > 0 Then
										iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
										
										If txtChilds.Text > iChildrenNotChargeableInRtae Then
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
										End If
									End If
									
								End If
							Else
								RoomRateTotal = RoomRateTotal + dblRateAddNewAdultsFull
							End If
							
							
							'Saturday, Sunday
						Else
							
							If Not blnIsRoomWiseRate Then
								check_RS2()
								rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
								
								If rs2.RecordCount <> 0 Then
									iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
								End If
								
								If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
									
									For X = 1 To iMaxAdultsNotChargeableInRtae
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
										End If
									Next X
									
									check_RS2()
									rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
									If rs2.RecordCount <> 0 Then
										RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
									End If
									
									check_RS2()
									rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
									If rs2.RecordCount <> 0 Then
										iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
									End If
									
									If txtChilds.Text > iChildrenNotChargeableInRtae Then
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
										End If
									End If
								Else
									For X = 1 To txtAdults.Text
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
										End If
									Next X
									
									check_RS2()
									rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
									If rs2.RecordCount > 0 Then
										iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
									End If
									
									If txtChilds.Text > iChildrenNotChargeableInRtae Then
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
										End If
									End If
									
								End If
							Else
								RoomRateTotal = RoomRateTotal + dblRateAddNewAdultsFull
							End If
						End If
						
						Cnn.Execute("insert into room_reservation_night_audit (room_res_no,reservation_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & DtLoop & "', " & RoomRateTotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
						
						check_RS1()
						lst = lstDaily.ListItems.Add(, , datelbl.Text)
						lst.SubItems(1) = lblRoomNo.Text
						lst.SubItems(2) = rstemp.Fields("rateDesc").Value
						lst.SubItems(3) = DtLoop & "        " & dayName(Weekday(DtLoop, FirstDayOfWeek.Sunday))
						lst.SubItems(4) = FormatNumber(RoomRateTotal, 2)
						FinalRateTotal = FinalRateTotal + RoomRateTotal
						
					Else
						
						check_RStemp()
						rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<='" & DtLoop & "') AND ((room_rate.rateToDate)>='" & DtLoop & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
						
						If rstemp.RecordCount <> 0 Then
							
							check_RS2()
							rs2.Open("select * from room_reservation_rate where room_res_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
							
							If rs2.RecordCount = 0 Then
								lst = lstRate.ListItems.Add( , , rstemp.Fields("rateDesc"))
								
								Cnn.Execute("insert into room_reservation_rate (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy)  " & "Select room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy " & "FROM room_reservation_rate_tran " & "Where room_res_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' ")
								
								
								
								
								Cnn.Execute("insert into room_reservation_rate_builder (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select room_res_no,room_no,rateBuilderID,rateBuilderRateID," & "rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults " & "From room_reservation_rate_builder_tran Where room_res_no = " & T & " AND (room_reservation_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " ")
							End If
							
							RoomRateTotal = 0
							If Not blnIsRoomWiseRate Then
								If Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Saturday Or Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Sunday Then
									
									check_RS2()
									rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
									
									If rs2.RecordCount <> 0 Then
										iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
									End If
									
									If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
										
										For X = 1 To iMaxAdultsNotChargeableInRtae
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
											End If
										Next X
										
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
										End If
										
										check_RS2()
										rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
										End If
										
										If txtChilds.Text > iChildrenNotChargeableInRtae Then
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
										End If
										
									Else
										
										For X = 1 To txtAdults.Text
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
											End If
										Next X
										
										check_RS2()
										rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
										End If
										
										If txtChilds.Text > iChildrenNotChargeableInRtae Then
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
										End If
									End If
									
									'Saturday, Sunday
								Else
									check_RS2()
									rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
									
									If rs2.RecordCount <> 0 Then
										iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
									End If
									
									If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
										
										For X = 1 To iMaxAdultsNotChargeableInRtae
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
											End If
										Next X
										
										check_RS2()
										rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
										End If
										
										check_RS2()
										rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
										End If
										
										If txtChilds.Text > iChildrenNotChargeableInRtae Then
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
										End If
										
									Else
										
										For X = 1 To txtAdults.Text
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
											End If
										Next X
										
										check_RS2()
										rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
										If rs2.RecordCount <> 0 Then
											iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
										End If
										
										If txtChilds.Text > iChildrenNotChargeableInRtae Then
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
										End If
									End If
									
								End If
							Else
								RoomRateTotal = RoomRateTotal + dblRateAddNewAdultsFull
							End If
							Cnn.Execute("insert into room_reservation_night_audit (room_res_no,reservation_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & DtLoop & "', " & RoomRateTotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
							
							lst = lstDaily.ListItems.Add(, , datelbl.Text)
							lst.SubItems(1) = lblRoomNo.Text
							lst.SubItems(2) = rstemp.Fields("rateDesc").Value
							lst.SubItems(3) = DtLoop & "        " & dayName(Weekday(DtLoop, FirstDayOfWeek.Sunday))
							lst.SubItems(4) = FormatNumber(RoomRateTotal, 2)
							FinalRateTotal = FinalRateTotal + RoomRateTotal
						Else
							
							check_RStemp()
							rstemp.Open("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & DtLoop & "') AND ((room_rate.rateToDate)>='" & DtLoop & "') AND ((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
							
							If rstemp.RecordCount <> 0 Then
								
								check_RS2()
								rs2.Open("select * from room_reservation_rate where room_res_no=" & T & " and room_no='" & lblRoomNo.Text & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
								
								If rs2.RecordCount = 0 Then
									lst = lstRate.ListItems.Add( , , rstemp.Fields("rateDesc"))
									
									Cnn.Execute("insert into room_reservation_rate (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy)  " & "Select room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy " & "FROM room_reservation_rate_tran " & "Where room_res_no = " & T & " AND room_no = '" & lblRoomNo.Text & "' ")
									
									Cnn.Execute("insert into room_reservation_rate_builder (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select room_res_no,room_no,rateBuilderID,rateBuilderRateID," & "rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults " & "From room_reservation_rate_builder_tran Where room_res_no = " & T & " AND (room_reservation_rate_builder_tran.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & " ")
								End If
								
								RoomRateTotal = 0
								If Not blnIsRoomWiseRate Then
									If Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Saturday Or Weekday(DtLoop, FirstDayOfWeek.Sunday) = Microsoft.VisualBasic.FirstDayOfWeek.Sunday Then
										
										check_RS2()
										rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
										
										If rs2.RecordCount <> 0 Then
											iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
										End If
										
										If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
											
											For X = 1 To iMaxAdultsNotChargeableInRtae
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
												End If
											Next X
											
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
											
											check_RS2()
											rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
											End If
											
											If txtChilds.Text > iChildrenNotChargeableInRtae Then
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
												End If
											End If
											
										Else
											
											For X = 1 To txtAdults.Text
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
												End If
											Next X
											
											check_RS2()
											rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
											End If
											
											If txtChilds.Text > iChildrenNotChargeableInRtae Then
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
												End If
											End If
										End If
										
										'Saturday, Sunday
									Else
										check_RS2()
										rs2.Open("select maxAdult from room where room_no='" & lblRoomNo.Text & "'", Cnn)
										
										If rs2.RecordCount <> 0 Then
											iMaxAdultsNotChargeableInRtae = rs2.Fields("maxAdult").Value
										End If
										
										If txtAdults.Text > iMaxAdultsNotChargeableInRtae Then
											
											For X = 1 To iMaxAdultsNotChargeableInRtae
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
												End If
											Next X
											
											check_RS2()
											rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												RoomRateTotal = RoomRateTotal + ((txtAdults.Text - iMaxAdultsNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
											End If
											
											check_RS2()
											rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
											End If
											
											If txtChilds.Text > iChildrenNotChargeableInRtae Then
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
												End If
											End If
											
										Else
											
											For X = 1 To txtAdults.Text
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & X & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value)
												End If
											Next X
											
											check_RS2()
											rs2.Open("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no='" & lblRoomNo.Text & "' AND room_res_no = " & T, Cnn)
											If rs2.RecordCount <> 0 Then
												iChildrenNotChargeableInRtae = rs2.Fields("rateChildNotChargable").Value
											End If
											
											If txtChilds.Text > iChildrenNotChargeableInRtae Then
												check_RS2()
												rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & T, Cnn)
												If rs2.RecordCount <> 0 Then
													RoomRateTotal = RoomRateTotal + ((txtChilds.Text - iChildrenNotChargeableInRtae) * IIf(IsDBNull(rs2.Fields("Ttotal").Value) = True, 0, rs2.Fields("Ttotal").Value))
												End If
											End If
										End If
										
									End If
								Else
									RoomRateTotal = RoomRateTotal + dblRateAddNewAdultsFull
								End If
								Cnn.Execute("insert into room_reservation_night_audit (room_res_no,reservation_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) values (" & T & ", '" & datelbl.Text & "', '" & lblRoomNo.Text & "', " & rstemp.Fields("rateID").Value & ", '" & DtLoop & "', " & RoomRateTotal & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")")
								
								lst = lstDaily.ListItems.Add(, , datelbl.Text)
								lst.SubItems(1) = lblRoomNo.Text
								lst.SubItems(2) = rstemp.Fields("rateDesc").Value
								lst.SubItems(3) = DtLoop & "        " & dayName(Weekday(DtLoop, FirstDayOfWeek.Sunday))
								lst.SubItems(4) = FormatNumber(RoomRateTotal, 2)
								FinalRateTotal = FinalRateTotal + RoomRateTotal
							End If
						End If
					End If
					
					DtLoop = CDate(DtLoop).AddDays(1)
					
					DtLoop2 = DtLoop2 + 1
					
				End While
				
				
				
				datelbl2.Text = datelbl.Text & "      " & dayName(Weekday(datelbl.Text, FirstDayOfWeek.Sunday))
				lblNights2.Text = lblNights.Text
				txtEndDate2.Text = txtEndDate.Text & "      " & dayName(Weekday(txtEndDate.Text, FirstDayOfWeek.Sunday))
				txtDep2.Text = txtDep.Text
				lblRoomNo2.Text = lblRoomNo.Text
				lblTotal.Text = FormatNumber(FinalRateTotal, 2)
				lblAvgNight.Text = FormatNumber(FinalRateTotal / lblNights.Text, 2)
				
				filll()
				TotalAmount = TotalAmount + Val(lblRoomRate.Text)
				
				rs1.Requery(1)
				
				If Guest = "old" Then
					rs1.Requery(1)
				ElseIf Guest = "new" Then 
					rs1.Requery(1)
				End If
				frmRate.Visible = False
				
				frmSumm.Visible = True
				TabControl1.Visible = True
			End If
		Catch ex As Exception
			MsgBox("There occured an error!.. " & ex.Message)
			WriteLog("There occured an error in Reservation_NEW->cmdClose() !.. " & vbCrLf & ex.Message)
		End Try
		
	End Sub
	
	
#End Region 
End Class
