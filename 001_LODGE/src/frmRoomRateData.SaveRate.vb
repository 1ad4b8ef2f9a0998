' Saves an edited room rate from the rate form once it passes validation. The Close button handler
' first requires a description. It then expands the chosen period into a day-by-day table and
' compares it with every other rate of the same room type to reject overlapping periods. Next it
' requires the four weekday adult rates and offers to fill missing weekend and extra-person rates
' by copying rows in rate_builder. Finally it writes all fields to room_rate, reopens the shared
' rs recordset, refreshes the room rate list form and disposes this form; any failed check shows a
' message and leaves before room_rate is updated.
Imports ADODB

Partial Friend Class frmRoomRateData
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' The order of steps matters because each rate_builder insert runs as soon as the user answers
    ''' Yes, so a later exit leaves those copied rows in place while the room_rate row keeps its old
    ''' values.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Dim D As Object
        Dim f As Object
        Dim FlgDated(,) As String
        Dim _idx As Short
        Dim _idxSet As Short
        Dim _len As Short
        Dim sSQL As String
        Dim lRateID As Long

        ' Resets the form-level RoomCode before any check, so it is zero even when the handler
        ' exits early.
        RoomCode = 0
        ' A blank description makes the field editable again and puts the cursor there.
        If _data_0.Text = "" Then
            MsgBox("Please enter the room rate description...")
            _data_0.ReadOnly = False
            _data_0.Focus()
            Exit Sub
        End If

        f = 1
        ' _len is the number of day steps in the period, with a minimum of 1. For the 1st to the
        ' 4th DateDiff gives 3, and since ReDim bounds are inclusive the array gets rows 0 to 3,
        ' one per day. A single-day period gets two rows, of which only row 0 is filled.
        _len = IIf(DateDiff(DateInterval.Day, dtFrom.Value, dtTo.Value) = 0, 1, DateDiff(DateInterval.Day, dtFrom.Value, dtTo.Value))
        ReDim FlgDated(_len, 1)

        _idx = 0
        ' Column 1 flags each date of the period as S (start), E (end) or A (between).
        For dd As Double = dtFrom.Value.ToOADate To dtTo.Value.ToOADate : D = Date.FromOADate(dd)
            If D = dtFrom.Value Then
                FlgDated(_idx, 0) = D
                FlgDated(_idx, 1) = "S"
            ElseIf D = dtTo.Value Then
                FlgDated(_idx, 0) = D
                FlgDated(_idx, 1) = "E"
            Else
                FlgDated(_idx, 0) = D
                FlgDated(_idx, 1) = "A"
            End If
            _idx = _idx + 1
        Next

        ' The rate being edited is identified by _data_3, and CLng raises an error if that text is
        ' empty or not numeric. It is excluded from the query below so a rate never conflicts with
        ' itself.
        lRateID = CLng(_data_3.Text)
        check_RStemp()
        ' Only rates of the same room type, rNo, are compared.
        rstemp.Open("select * from room_rate where rateID <> " & lRateID & " AND typeID = " & rNo & " order by rateID asc", Cnn)
        Do While Not rstemp.EOF
            _idx = 0
            _idxSet = 0
            ' A day equal to an existing rate's start date is a conflict unless it is the new
            ' period's last day. A day equal to an existing end date is a conflict unless it is
            ' the new period's first day. So a new period may touch an existing one at its edges
            ' but share no other day. Example: with an existing rate for the 10th to the 15th, a
            ' new period from the 5th to the 10th passes, but the 5th to the 11th fails because
            ' the 10th is flagged A.
            For _idx = _idxSet To UBound(FlgDated, 1)
                If FlgDated(_idx, 0) = rstemp.Fields("rateFromDate").Value Then
                    If FlgDated(_idx, 1) = "E" Then
                    Else
                        MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                        ' MoveLast followed by MoveNext leaves the recordset at EOF before leaving
                        ' the handler.
                        rstemp.MoveLast()
                        rstemp.MoveNext()
                        Exit Sub
                    End If
                ElseIf FlgDated(_idx, 0) = rstemp.Fields("rateToDate").Value Then
                    If FlgDated(_idx, 1) = "S" Then
                    Else
                        MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                        rstemp.MoveLast()
                        rstemp.MoveNext()
                        Exit Sub
                    End If
                End If
            Next
            ' These checks compare the picker values directly with the stored dates, including
            ' time of day. They catch overlaps the day loop cannot see, such as a new period lying
            ' inside an existing one without touching its boundary days.
            If dtFrom.Value = rstemp.Fields("rateFromDate").Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            If dtTo.Value = rstemp.Fields("rateToDate").Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            If dtFrom.Value = rstemp.Fields("rateFromDate").Value And dtTo.Value = rstemp.Fields("rateToDate").Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            ' The new period sits inside the existing one and ends earlier; e.g. existing 1st to
            ' 20th, new 1st to 19th.
            If dtFrom.Value >= rstemp.Fields("rateFromDate").Value And dtTo.Value < rstemp.Fields("rateToDate").Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            ' The new period starts later than the existing one and ends no later; e.g. existing
            ' 1st to 20th, new 2nd to 20th.
            If dtFrom.Value > rstemp.Fields("rateFromDate").Value And dtTo.Value <= rstemp.Fields("rateToDate").Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            ' The existing period lies strictly inside the new one; e.g. existing 10th to 12th,
            ' new 5th to 20th.
            If rstemp.Fields("rateFromDate").Value > dtFrom.Value And rstemp.Fields("rateToDate").Value < dtTo.Value Then
                MsgBox("Conflict Detected for Rate Period. This Period is already been used for Rate: " & rstemp.Fields("rateDesc").Value, MsgBoxStyle.Information, "Conflict Detected")
                rstemp.MoveLast()
                rstemp.MoveNext()
                Exit Sub
            End If
            rstemp.MoveNext()
        Loop


        ' Weekday rates for one to four adults are mandatory. Only a blank field or the exact text
        ' 0.00 counts as unset, so text such as 0 passes this check.
        If txtWD1Ad.Text = "" Or txtWD1Ad.Text = "0.00" Then
            MsgBox("Please setup Single Adult's rate for Weekdays")
            cmdWD1Ad.Focus()
            Exit Sub
        End If
        If txtWD2Ad.Text = "" Or txtWD2Ad.Text = "0.00" Then
            MsgBox("Please setup 2nd Adult's rate for Weekdays")
            cmdWD2Ad.Focus()
            Exit Sub
        End If
        If txtWD3Ad.Text = "" Or txtWD3Ad.Text = "0.00" Then
            MsgBox("Please setup 3rd Adult's rate for Weekdays")
            cmdWD3Ad.Focus()
            Exit Sub
        End If
        If txtWD4Ad.Text = "" Or txtWD4Ad.Text = "0.00" Then
            MsgBox("Please setup 4th Adult's rate for Weekdays")
            cmdWD4Ad.Focus()
            Exit Sub
        End If
        ' A missing weekend rate may be taken from the weekday one. On Yes, this rate's
        ' rate_builder rows with WType 0, AType 0 and one adult are copied with WType set to 1.
        ' The text box then takes the weekday value so the final update stores it.
        If txtWE1Ad.Text = "" Or txtWE1Ad.Text = "0.00" Then
            If MsgBox("You did not setup Single Adult's rate for Weekends. Do you wish to use Single Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWE1Ad.Text = txtWD1Ad.Text
            Else
                cmdWE1Ad.Focus()
                Exit Sub
            End If
        End If
        ' Same fallback as for one adult, keyed by rateBuilderAdults = 2, and likewise 3 and 4 in
        ' the next two blocks.
        If txtWE2Ad.Text = "" Or txtWE2Ad.Text = "0.00" Then
            If MsgBox("You did not setup 2nd Adult's rate for Weekends. Do you wish to use 2nd Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=2));")
                txtWE2Ad.Text = txtWD2Ad.Text
            Else
                cmdWE2Ad.Focus()
                Exit Sub
            End If
        End If
        If txtWE3Ad.Text = "" Or txtWE3Ad.Text = "0.00" Then
            If MsgBox("You did not setup 3rd Adult's rate for Weekends. Do you wish to use 3rd Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=3));")
                txtWE3Ad.Text = txtWD3Ad.Text
            Else
                cmdWE3Ad.Focus()
                Exit Sub
            End If
        End If
        If txtWE4Ad.Text = "" Or txtWE4Ad.Text = "0.00" Then
            If MsgBox("You did not setup 4th Adult's rate for Weekends. Do you wish to use 4th Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=4));")
                txtWE4Ad.Text = txtWD4Ad.Text
            Else
                cmdWE4Ad.Focus()
                Exit Sub
            End If
        End If
        ' The weekday extra adult falls back to the weekday one-adult rows, copied with
        ' rateBuilderAdults set to 0 and WType and AType kept.
        If txtWDXAd.Text = "" Or txtWDXAd.Text = "0.00" Then
            If MsgBox("You did not setup Extra Adult's rate for Weekdays. Do you wish to use Single Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWDXAd.Text = txtWD1Ad.Text
            Else
                cmdWDXAd.Focus()
                Exit Sub
            End If
        End If
        ' The weekday extra child copies the same weekday one-adult rows, with AType set to 1 and
        ' Adults set to 0.
        If txtWDXCh.Text = "" Or txtWDXCh.Text = "0.00" Then
            If MsgBox("You did not setup Extra Child's rate for Weekdays. Do you wish to use Single Adult's rate for Weekdays instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWDXCh.Text = txtWD1Ad.Text
            Else
                cmdWDXCh.Focus()
                Exit Sub
            End If
        End If
        ' Weekend extras copy from the weekend one-adult rows (WType 1). The weekend step above
        ' may just have created those rows when the user accepted the weekday fallback.
        If txtWEXAd.Text = "" Or txtWEXAd.Text = "0.00" Then
            If MsgBox("You did not setup Extra Adult's rate for Weekends. Do you wish to use Single Adult's rate for Weekends instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=1) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWEXAd.Text = txtWE1Ad.Text
            Else
                cmdWEXAd.Focus()
                Exit Sub
            End If
        End If
        If txtWEXCh.Text = "" Or txtWEXCh.Text = "0.00" Then
            If MsgBox("You did not setup Extra Child's rate for Weekends. Do you wish to use Single Adult's rate for Weekends instead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                                " SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults " & _
                                "From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & lRateID & ") AND ((rate_builder.rateBuilderWType)=1) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWEXCh.Text = txtWE1Ad.Text
            Else
                cmdWEXCh.Focus()
                Exit Sub
            End If
        End If

        ' Writes every field back to the existing row. Each CheckState is stored as its integer
        ' value, blank child and tour levy fields become 0, and single quotes in the description
        ' are doubled. Each CDec raises an error on non-numeric text. The dates are embedded as
        ' the string form of the picker values, so they follow the current culture's date format.
        Cnn.Execute("update room_rate set typeID = " & rNo & ", rateFromDate = '" & dtFrom.Value & "', rateToDate = '" & dtTo.Value & "', rateDesc = '" & Replace(_data_0.Text, "'", "''") & "', rateAvailToUseSun = " & chkSun.CheckState & ", rateAvailToUseMon = " & chkMon.CheckState & ", rateAvailToUseTue = " & chkTue.CheckState & ", rateAvailToUseWed = " & chkWed.CheckState & ", rateAvailToUseThu = " & chkThu.CheckState & ", rateAvailToUseFri = " & chkFri.CheckState & ", rateAvailToUseSat = " & chkSat.CheckState & ", rateChargeType = " & iRType & ", rateTaxable = " & chkVat.CheckState & ", rateShowOnRegCard = " & chkHideRate.CheckState & ", rateChildNotChargable = " & CShort(IIf(txtNoChild.Text = "", 0, txtNoChild.Text)) & ", rateWDay1Adult = " & CDec(txtWD1Ad.Text) & ", rateWDay2Adult = " & CDec(txtWD2Ad.Text) & ", rateWDay3Adult = " & CDec(txtWD3Ad.Text) & ", rateWDay4Adult = " & CDec(txtWD4Ad.Text) & ", rateWDayExtraAdult = " & CDec(txtWDXAd.Text) & ", rateWDayExtraChild = " & CDec(txtWDXCh.Text) & ", rateWEnd1Adult = " & CDec(txtWE1Ad.Text) & ", rateWEnd2Adult = " & CDec(txtWE2Ad.Text) & ", rateWEnd3Adult = " & CDec(txtWE3Ad.Text) & ", rateWEnd4Adult = " & CDec(txtWE4Ad.Text) & ", rateWEndExtraAdult = " & CDec(txtWEXAd.Text) & ", rateWEndExtraChild = " & CDec(txtWEXCh.Text) & ", rate_disabled = " & chkDisabled.CheckState & ", rateDefault = " & chkDefaultRate.CheckState & ", IsRoomWiseRate = " & ChkIsRoomWiseRate.CheckState & ", rate_ChargeTourLevy = " & CDec(IIf(txtChargTLevy.Text = "", 0, txtChargTLevy.Text)) & " where rateID = " & lRateID)
        check_RS()
        ' Reopens the shared rs recordset over all rates ordered by room type before the list form
        ' reloads.
        rs.Open("select * from room_rate order by typeID asc", Cnn)
        ' Refreshes the room rate list so it shows the saved values.
        My.Forms.frmRoomRate.fill()
        ' Disposing the form closes it; nothing after this line may use its controls.
        Me.Dispose()
    End Sub

End Class
