' Loads one room_rate row, chosen by the numeric rate ID typed in _data_3, into the form's dates,
' checkboxes, charge-type options and price text boxes. Most values are also copied into Set*
' variables and iRType. fillType then selects the row's room type in ComboRoomType, either through
' SelectedValue or by scanning the item data, depending on blnAdd. Any exception is only written
' to the log, and the form keeps whatever was filled before the failure.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmRoomRateData
	Inherits System.Windows.Forms.Form
	
	Private Sub Command2_Click()
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Reads the rate through rs2 and Cnn and makes no changes to the database.
	''' </summary>
	Public Sub fillType()
		Dim iCtr As Object
		Try
			check_RS2()
			' CLng throws if _data_3 is empty or not numeric; that exception lands in the Catch
			' below and no controls change. The number is concatenated straight into the SQL text.
			rs2.Open("select * from room_rate where rateID = " & CLng(_data_3.Text), Cnn)
			' When no row matches, the form is left exactly as it was, including the room-type
			' combo.
			If rs2.RecordCount <> 0 Then
				' rNo is taken from the row only while it is 0, so a room type already set by the
				' caller takes priority over the stored typeID.
				If rNo = 0 Then rNo = rs2.Fields("typeID").Value
				dtFrom.Value = rs2.Fields("rateFromDate").Value
				dtTo.Value = rs2.Fields("rateToDate").Value
				chkVat.CheckState = IIf(rs2.Fields("rateTaxable").Value, 1, 0)
				setTaxable = rs2.Fields("rateTaxable").Value
				chkHideRate.CheckState = IIf(rs2.Fields("rateShowOnRegCard").Value, 1, 0)
				SetHighRateOnSigningSheet = rs2.Fields("rateShowOnRegCard").Value
				chkDisabled.CheckState = IIf(rs2.Fields("rate_disabled").Value, 1, 0)
				SetDisabled = rs2.Fields("rate_disabled").Value
				chkDefaultRate.CheckState = IIf(rs2.Fields("rateDefault").Value, 1, 0)
				SetasDefault = rs2.Fields("rateDefault").Value
				'Handling this if the RoomWise Rate is disabled or not
				ChkIsRoomWiseRate.CheckState = IIf(rs2.Fields("IsRoomWiseRate").Value, 1, 0)
				SetasDefault = rs2.Fields("IsRoomWiseRate").Value
				' Charge types 0 to 3 map to daily, weekly, monthly and package. Any other value
				' checks no option, yet iRType below still receives it unchanged.
				If rs2.Fields("rateChargeType").Value = 0 Then
					optDaily.Checked = True
					SetDailyCharge = optDaily.Checked
				End If
				If rs2.Fields("rateChargeType").Value = 1 Then
					optWeekly.Checked = True
					SetWeeklyCharge = optWeekly.Checked
				End If
				If rs2.Fields("rateChargeType").Value = 2 Then
					optMonthly.Checked = True
					SetMonthlyCharge = optMonthly.Checked
				End If
				If rs2.Fields("rateChargeType").Value = 3 Then
					optPackage.Checked = True
					SetPackageCharge = optPackage.Checked
				End If
				iRType = rs2.Fields("rateChargeType").Value
				chkSun.CheckState = IIf(rs2.Fields("rateAvailToUseSun").Value, 1, 0)
				chkMon.CheckState = IIf(rs2.Fields("rateAvailToUseMon").Value, 1, 0)
				chkTue.CheckState = IIf(rs2.Fields("rateAvailToUseTue").Value, 1, 0)
				chkWed.CheckState = IIf(rs2.Fields("rateAvailToUseWed").Value, 1, 0)
				chkThu.CheckState = IIf(rs2.Fields("rateAvailToUseThu").Value, 1, 0)
				chkFri.CheckState = IIf(rs2.Fields("rateAvailToUseFri").Value, 1, 0)
				chkSat.CheckState = IIf(rs2.Fields("rateAvailToUseSat").Value, 1, 0)
				' A DBNull price shows as "0.00", and 125 shows as "125.00". The matching Set*
				' variable gets the raw field value, so it can hold DBNull while the text box
				' shows zero.
				txtWD1Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDay1Adult").Value), 0, rs2.Fields("rateWDay1Adult").Value), 2)
				SetSingleAdult = rs2.Fields("rateWDay1Adult").Value
				txtWD2Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDay2Adult").Value), 0, rs2.Fields("rateWDay2Adult").Value), 2)
				SetSecAdult = rs2.Fields("rateWDay2Adult").Value
				txtWD3Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDay3Adult").Value), 0, rs2.Fields("rateWDay3Adult").Value), 2)
				SetThirdAdult = rs2.Fields("rateWDay3Adult").Value
				txtWD4Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDay4Adult").Value), 0, rs2.Fields("rateWDay4Adult").Value), 2)
				SetFourthAdult = rs2.Fields("rateWDay4Adult").Value
				txtWDXAd.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDayExtraAdult").Value), 0, rs2.Fields("rateWDayExtraAdult").Value), 2)
				setExtraAdult = rs2.Fields("rateWDayExtraAdult").Value
				txtWDXCh.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWDayExtraChild").Value), 0, rs2.Fields("rateWDayExtraChild").Value), 2)
				SetExtraChild = rs2.Fields("rateWDayExtraChild").Value
				txtWE1Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEnd1Adult").Value), 0, rs2.Fields("rateWEnd1Adult").Value), 2)
				SetWkndSingleAdult = rs2.Fields("rateWEnd1Adult").Value
				txtWE2Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEnd2Adult").Value), 0, rs2.Fields("rateWEnd2Adult").Value), 2)
				SetWkndSecAdult = rs2.Fields("rateWEnd2Adult").Value
				txtWE3Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEnd3Adult").Value), 0, rs2.Fields("rateWEnd3Adult").Value), 2)
				SetWkndThirdAdult = rs2.Fields("rateWEnd3Adult").Value
				txtWE4Ad.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEnd4Adult").Value), 0, rs2.Fields("rateWEnd4Adult").Value), 2)
				SetWkndFourthAdult = rs2.Fields("rateWEnd4Adult").Value
				txtWEXAd.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEndExtraAdult").Value), 0, rs2.Fields("rateWEndExtraAdult").Value), 2)
				SetWkndExtraAdult = rs2.Fields("rateWEndExtraAdult").Value
				txtWEXCh.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rateWEndExtraChild").Value), 0, rs2.Fields("rateWEndExtraChild").Value), 2)
				SetWkndExtraChild = rs2.Fields("rateWEndExtraChild").Value
				' This count is shown without number formatting, so a stored 2 appears as "2" and
				' a null appears as "0".
				txtNoChild.Text = CStr(IIf(IsDBNull(rs2.Fields("rateChildNotChargable").Value), 0, rs2.Fields("rateChildNotChargable").Value))
				txtChargTLevy.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("rate_ChargeTourLevy").Value), 0, rs2.Fields("rate_ChargeTourLevy").Value), 2)
                ' When blnAdd is False, the combo is bound and is selected by value. When it is
                ' True, the item whose item data equals rNo is found by a search.
                If Not blnAdd Then
                    check_RStemp()
                    ComboRoomType.SelectedValue = rNo
                Else
                    With ComboRoomType
                        ' The first item whose data matches rNo wins. If nothing matches, the
                        ' combo text stays unchanged.
                        For iCtr = 0 To .Items.Count - 1
                            If rNo = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(ComboRoomType, iCtr) Then
                                .Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(ComboRoomType, iCtr)
                                Exit For
                            End If
                        Next
                    End With
                End If
            End If
		Catch ex As Exception
			' The exception is not rethrown, so callers cannot tell a failed load from one that
			' succeeded.
			WriteLog("There occured some error while Loading data_frmRoomRateData_fillType" & Environment.NewLine & ex.Message)
		End Try
	End Sub
End Class
