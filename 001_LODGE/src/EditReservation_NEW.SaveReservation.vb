' Saves an edited reservation for one room into temp tables keyed by the transaction code T, then
' fills the form's summary view. The click handler first rejects a missing rate, a missing guest
' and equal dates. It then checks the stay against CheckDates and the room's other reservations,
' and confirms that some rate of the room's type covers each night. Next it rewrites the temp
' reservation row, the copied rate and rate-builder rows, and one night-audit row per night,
' pricing each night from rate-builder prices for the guest counts. BuildCommand supplies the
' parameterized ADO commands, all run on the shared connection Cnn, and the shared recordsets
' rstemp and rs2 are reopened again and again along the way.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class EditReservation_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the save in a fixed order: input checks, date-conflict checks, a rate-coverage check,
    ''' the temp-table rewrite, per-night pricing, then the switch to the summary. It reads form
    ''' controls and values declared outside this method, such as T, Guest, strReservationNo,
    ''' StrGuestID, strStatus, UserID and TotalAmount. When it succeeds it sets SavedExec and shows
    ''' frmSumm. An Exit Sub taken after the temp deletes leaves the tables as far as they had been
    ''' written by then. Exceptions inside the Try are reported and logged, not raised.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        '*************************************************************************************************************
        'Create the room_reservation for selected room no
        '*************************************************************************************************************

        Dim Cont As Boolean
        ' Price of the night being processed. It is reset to 0 before each night is priced, then
        ' written to that night's audit row and list row.
        Dim cost As Decimal
        ' Running sum of every night's cost. As a local Decimal it starts at 0, and at the end it
        ' becomes lblTotal and the base of the average per night.
        Dim TotCost As Decimal

        Dim rno As Short
        ' red first holds the declaration ID from GetDecID for the temp reservation row. Later it
        ' is reused as the counter over adult slots in the pricing queries.
        Dim red As Short
        Dim oCount As Short
        Dim nResId As Short
        ' Holds the long insert statements built below before they are run.
        Dim strSQLT As String
        Dim IsChanged As Boolean

        ' Night counter for both the rate-coverage loop and the pricing loop.
        Dim i As Short
        ' Number of nights, with a same-day stay counted as 1. It sizes aa and bounds the pricing
        ' loop.
        Dim StartDay As Short
        ' DateX starts as the check-in text and becomes a Date once DateAdd steps it, so
        ' comparisons against it are resolved at run time.
        Dim DateX As Object
        Dim aa(,) As String
        ' Row index into aa while the grid is built and while it is scanned.
        Dim dn As Short
        ' VACC is the night being priced in the pricing loop. It starts at the check-in date and
        ' moves one day per pass.
        Dim VACC As Object
        ' Night count used by the rate-coverage loop, with 0 raised to 1.
        Dim days As Integer
        ' True when the selected rate is flagged room-wise. In that case each night costs the flat
        ' A2 instead of a rate-builder sum.
        Dim RateRoomWise As Boolean
        ' Flat nightly price of a room-wise rate, read from rateWDay1Adult. It stays 0 when the
        ' selected rate is not room-wise.
        Dim A2 As Double
        Dim maxAdt As Double

        ' maxAdult is the room's adult capacity and maxChild is the rate's count of children
        ' carried free. When a lookup returns no row, each keeps its last value, which is 0 before
        ' the first lookup.
        Dim maxAdult As Short, maxChild As Short

        ' This runs before the Try block. A blank or non-numeric code therefore raises an
        ' exception that the Catch below never sees. T keys every temp-table row this method
        ' deletes and writes.
        T = CType(lblTransCode.Text, Integer)
        '
        If lblRoomRate.Text = "UNKNOWN" Then
            ' lblRoomRate shows UNKNOWN when no rate was found for the stay. Saving stops here,
            ' before anything is written.
            MsgBox("You do not have any Room Rate available for selected date. Please select/create Room Rate in order to Check-In")
            Exit Sub
        End If
        '
        If IsNumeric(txtDep.Text) = True Then
            ' A numeric deposit with no decimal point, such as 50, is passed through MyLostFocus
            ' with 2D. The summary copies txtDep to txtDep2 at the end.
            If InStr(txtDep.Text, ".") = 0 Then MyLostFocus(txtDep, 2D)
        End If

        ' Guest is set to "old" here, so the guest lookup below always runs.
        Guest = "old"

        ' A blank guest code is rejected before any database lookup. A code that matches no guest
        ' row is rejected with the same message just below.
        If lblGuestCode.Text = "" Then
            MsgBox("Please select/create guest in order to Check-In")
            Exit Sub
        End If

        If Guest = "old" Then
            ' check_RStemp runs before each Open of the shared rstemp, because an ADO recordset
            ' that is already open cannot be opened again.
            check_RStemp()

            ' The guest code is bound through BuildCommand as a text parameter, not joined into
            ' the SQL.
            rstemp.Open(BuildCommand("SELECT * FROM guest WHERE guest.guest_id=?;", lblGuestCode.Text))
            ' No row for the code means the guest no longer exists, so the save stops with nothing
            ' written.
            If rstemp.RecordCount = 0 Then
                MsgBox("Please select/create guest in order to Check-In")
                Exit Sub
            End If
        End If
        '

        If txtEndDate.Text <> "" AndAlso datelbl.Text = CDate(txtEndDate.Text) Then
            ' Equal check-in and check-out dates are refused. With no end date entered, this test
            ' is skipped, and the later CDate calls on the end date run inside the Try.
            MsgBox("Check-In date and Check-Out date can not be same.", MsgBoxStyle.Information)
            txtEndDate.Focus()
            Exit Sub
        End If


        'Verification of room availability for the currently selected rooms
        Try

            ' ValidDataT gates all the work below. When it returns False, nothing below runs and
            ' no table is touched.
            If ValidDataT() Then

                ' Night count from check-in to check-out, with 0 raised to 1. Example: the 10th to
                ' the 13th gives 3. IIf evaluates both DateDiff calls either way.
                StartDay = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                ' DateX starts as the check-in text. The loop stores each day into aa and then
                ' steps DateX forward.
                DateX = datelbl.Text
                ' aa gets rows 0 to StartDay. Column 0 holds a date and column 1 a marker: S for
                ' check-in, E for check-out, A for the nights in between. Example: the 10th to the
                ' 13th gives 10 S, 11 A, 12 A, 13 E.
                ReDim aa(StartDay, 1)

                ' Fills rows 0 to StartDay, one more row than there are nights, so the check-out
                ' day gets its own E row.
                For dn = 0 To StartDay
                    ' The check-in day is tested first, so it is always marked S. The day that
                    ' equals the end date is marked E.
                    If DateX = CDate(datelbl.Text) Then
                        aa(dn, 0) = DateX
                        aa(dn, 1) = "S"
                    ElseIf DateX = CDate(txtEndDate.Text) Then
                        aa(dn, 0) = DateX
                        aa(dn, 1) = "E"
                    Else
                        aa(dn, 0) = DateX
                        aa(dn, 1) = "A"
                    End If
                    ' DateAdd returns a Date, so from the second pass on DateX is a Date rather
                    ' than the original text.
                    DateX = DateAdd(DateInterval.Day, 1, CDate(DateX))
                Next dn

                ' Each S and E row is sent to CheckDates with the room number, passing 1 for the
                ' check-in day and 2 for the check-out day. A rows are not sent. The save stops on
                ' the first True result.
                For dn = 0 To UBound(aa)
                    If aa(dn, 1) = "S" Then
                        Cont = CheckDates(CDate(aa(dn, 0)), lblRoomNo.Text, 1)
                    ElseIf aa(dn, 1) = "E" Then
                        Cont = CheckDates(CDate(aa(dn, 0)), lblRoomNo.Text, 2)
                    End If
                    ' Cont is written only on S and E rows, so an A row repeats the test on the
                    ' previous result.
                    If Cont = True Then Exit Sub
                Next dn

                check_RStemp()
                ' Loads every reservation of this room whose status is not CHECKED-IN, in
                ' ascending reservation number order. In the tests below, date_reserved is the
                ' booked check-in and lenght_of_stay the booked check-out, as the temp insert
                ' further down stores them.
                rstemp.Open(BuildCommand("select * from room_reservation where status  <> 'CHECKED-IN' AND  room_no = ? order by room_res_no asc", lblRoomNo.Text))
                If Not rstemp.RecordCount = 0 Then
                    ' The recordset is known to hold rows here, so the loop starts from the first
                    ' one.
                    rstemp.MoveFirst()
                    Do While Not rstemp.EOF
                        i = 0
                        ' Matches each grid day against this reservation's start and end dates. A
                        ' new check-out day on another stay's start day is let through, and so is
                        ' a new check-in day on another stay's end day. The other matches report a
                        ' conflict only while Cont is True.
                        For dn = 0 To UBound(aa)
                            ' aa holds dates as text, so each comparison with the date field
                            ' converts between them at run time.
                            If aa(dn, 0) = rstemp.Fields("date_reserved").Value Then
                                If aa(dn, 1) = "E" Then
                                ElseIf Cont = True Then
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    ' MoveLast then MoveNext leaves rstemp at EOF before the
                                    ' handler exits.
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            ElseIf aa(dn, 0) = rstemp.Fields("lenght_of_stay").Value Then
                                If aa(dn, 1) = "S" Then
                                ElseIf Cont = True Then
                                    MsgBox("Conflict Detected, Please check Reservation Period is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                    rstemp.MoveLast()
                                    rstemp.MoveNext()
                                    Exit Sub
                                End If
                            End If
                        Next dn

                        'Minor Checking
                        If CDate(datelbl.Text) = rstemp.Fields("date_reserved").Value Then
                            ' A row carrying the same reservation number as strReservationNo is
                            ' the reservation being edited, so it is never reported against
                            ' itself.
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Reservation Date is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                rstemp.MoveNext()
                                Exit Sub
                            End If
                        ElseIf CDate(txtEndDate.Text) = rstemp.Fields("lenght_of_stay").Value Then
                            ' A check-out date shared with another reservation of this room counts
                            ' as a conflict.
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Checkout Date is already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                Exit Sub
                            End If
                        ElseIf CDate(datelbl.Text) = rstemp.Fields("date_reserved").Value And CDate(txtEndDate.Text) = rstemp.Fields("lenght_of_stay").Value Then
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                rstemp.MoveNext()
                                Exit Sub
                            End If
                        ElseIf CDate(datelbl.Text) >= rstemp.Fields("date_reserved").Value And CDate(txtEndDate.Text) < rstemp.Fields("lenght_of_stay").Value Then
                            ' New stay inside an existing one. Example: existing 10th to 14th, new
                            ' 11th to 13th. Since 11 >= 10 and 13 < 14, this is a conflict.
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                rstemp.MoveNext()
                                Exit Sub
                            End If
                        ElseIf CDate(datelbl.Text) > rstemp.Fields("date_reserved").Value And CDate(txtEndDate.Text) <= rstemp.Fields("lenght_of_stay").Value Then
                            ' New stay starting after an existing start and ending on or before
                            ' its end is a conflict, for example existing 10th to 14th and new
                            ' 12th to 14th. Back-to-back stays pass. Example: existing 10th to
                            ' 12th, new 12th to 14th. That pair matches no branch, since 12 is not
                            ' after 12 and 14 is not on or before 12.
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                rstemp.MoveNext()
                                Exit Sub
                            End If
                        ElseIf rstemp.Fields("date_reserved").Value > CDate(datelbl.Text) And rstemp.Fields("lenght_of_stay").Value < CDate(txtEndDate.Text) Then
                            ' Existing stay strictly inside the new one. Example: existing 12th to
                            ' 13th, new 10th to 15th. Since 12 > 10 and 13 < 15, this is a
                            ' conflict.
                            If strReservationNo <> rstemp.Fields("room_res_no").Value Then
                                MsgBox("Conflict Detected, Please check Reservation Date or Duration of Stay already been used for Room No " & rstemp.Fields("room_no").Value, MsgBoxStyle.Information, "Conflict Detected")
                                rstemp.MoveLast()
                                rstemp.MoveNext()
                                Exit Sub
                            End If
                        End If
                        ' Moves to the next reservation. Reaching EOF without an Exit Sub means
                        ' none of the branches reported a clash.
                        rstemp.MoveNext()
                    Loop
                End If

                days = DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text))

                ' A same-day stay is still checked as one night.
                If days = 0 Then days = 1

                DateX = CDate(datelbl.Text)

                ' Each night from check-in to the day before check-out must have at least one rate
                ' of the room's type whose date range covers it. The first night that is not
                ' covered stops the save, and its long date is named in the message. The check-out
                ' day itself is not checked.
                For i = 0 To (days - 1)
                    check_RStemp()
                    ' Any rate of the room's type qualifies here, not only the selected one. Both
                    ' ends of the range are cast to date in the query, and the night is bound
                    ' twice as text.
                    rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc" & " FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID)" & " INNER JOIN room_rate ON room_type.typeID = room_rate.typeID" & " WHERE ((cast(room_rate.rateFromDate as date)<=?)" & " AND (cast(room_rate.rateToDate as date)>=?)" & " AND ((room.room_no)=?));", CStr(DateX), CStr(DateX), lblRoomNo.Text))
                    If rstemp.RecordCount <> 0 Then
                    Else
                        MsgBox("You do not have any Room Rate available for '" & VB6.Format(DateX, "Long Date") & "'. Please create Room Rate which covers required dates in order to make Reservation.")
                        Exit Sub
                    End If
                    ' DateX moves one day per pass. Example: check-in on the 10th with 3 nights
                    ' tests the 10th, 11th and 12th.
                    DateX = DateAdd(DateInterval.Day, 1, CDate(DateX))
                Next i

                ' red is stored as room_res_DeclarationID and UserID as room_res_PersonID. The
                ' temp reservation row for T is deleted and then inserted again, so repeated saves
                ' of one transaction keep a single row. An empty invoiced-to guest falls back to
                ' the guest code, and an empty note is stored as none. rate_changed and rate_new
                ' are written as 0, and ten text values fill the ten placeholders in column order.
                red = GetDecID
                check_RS2()
                rs2.Open("select * from room_reservation", Cnn)

                '*********************************************************
                'Delete the current transactions
                '*********************************************************
                Cnn.Execute("delete from room_reservation_temp Where room_res_no =  " & T)
                '************************************************************
                strSQLT = " insert into room_reservation_temp(" & "room_res_no,guest_id,room_no,reservation_date," & "date_reserved,lenght_of_stay,status,rate_changed,rate_new,snotes," & "room_res_DeclarationID,room_res_PersonID,room_adults,room_childs,inv_guest_id) values (" & T & " ,?, ?, ?, ?, ?, ?, '" & 0 & "', '" & 0 & "', ?, " & red & ", " & UserID & ", ?, ?,?)"
                '
                BuildCommand(strSQLT, lblGuestCode.Text, lblRoomNo.Text, lblDate.Text, datelbl.Text, txtEndDate.Text, CStr(strStatus), CStr(IIf(txtNote.Text = "", "none", txtNote.Text)), txtAdults.Text, txtChilds.Text, CStr(IIf(lblGuestCodeInv.Text = "", lblGuestCode.Text, lblGuestCodeInv.Text))).Execute()
                ' When the guest differs from StrGuestID, the user must confirm the invoiced-to
                ' guest, with No as the default button. Answering No ends the save after the temp
                ' reservation row has already been rewritten.
                If Not StrGuestID = lblGuestCode.Text Then
                    If MsgBox(" The Invoiced To Guest has been verified as correct? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                '**************************************************************************************************************
                'Create a number of days reservation for above room
                '**************************************************************************************************************
                StartDay = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                ' red is cleared now that its declaration ID is stored, because the pricing loops
                ' reuse it as the adult-slot counter.
                red = 0
                ' Both list views are emptied so they show only this save's nights and rates.
                lstDaily.ListItems.Clear()
                lstRate.ListItems.Clear()

                '*************************************************************************************************************
                'Delete the reservation rate temp records
                '*************************************************************************************************************
                Cnn.Execute(" delete from room_reservation_rate_temp  WHERE room_res_no = " & T)
                ' Rate, rate-builder and night-audit temp rows for T are all removed before the
                ' loop rebuilds them, so each save starts from an empty set for this transaction.
                Cnn.Execute(" delete from room_reservation_rate_builder_temp  WHERE room_res_no = " & T)

                Cnn.Execute(" Delete from room_reservation_night_audit_temp Where room_res_no = " & T)

                ' Nights again with the same rule, 0 raised to 1. This is the bound of the pricing
                ' loop.
                StartDay = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
                red = 0
                lstDaily.ListItems.Clear()
                lstRate.ListItems.Clear()

                ' VACC walks the nights, starting at check-in.
                VACC = CDate(datelbl.Text)
                cost = 0

                ' Defaults for a selected rate that is not room-wise: rate-builder pricing, with
                ' A2 unused.
                RateRoomWise = False
                A2 = 0

                Dim rsVRR As New ADODB.Recordset
                ' Reads the selected rate, whose ID is kept in lblRoomRate.Tag, but only if it is
                ' flagged room-wise. NULL flags and prices read as 0, and no row leaves the
                ' defaults above. The same A2 and RateRoomWise apply to every night, including
                ' nights priced under a fallback rate.
                rsVRR.Open(BuildCommand("SELECT IsNull(rateWDay1Adult,0) AS rateWDay1Adult, IsNull(IsRoomWiseRate,0) As IsRoomWiseRate FROM room_rate WHERE rateID=? AND IsNull(IsRoomWiseRate,0)=1", CStr(lblRoomRate.Tag)))

                If rsVRR.RecordCount <> 0 Then
                    A2 = rsVRR.Fields("rateWDay1Adult").Value
                    RateRoomWise = rsVRR.Fields("IsRoomWiseRate").Value
                End If

                ' One pass per night. Each pass picks a rate in three tiers: the selected rate if
                ' its range covers the night, otherwise the room type's default rate, otherwise
                ' any rate of the type that covers it. It then copies that rate into the temp
                ' tables once, prices the night, writes a night-audit row, adds a lstDaily row and
                ' adds the cost to TotCost. A night with no rate in any tier gets no rows and adds
                ' nothing.
                For i = 0 To StartDay - 1
                    check_RStemp()
                    ' Tier one: the selected rate, tied to this room's type, with a range covering
                    ' VACC. The range ends are compared without a cast here.
                    rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateID)=?) AND ((room_rate.rateFromDate)<=?) AND ((room_rate.rateToDate)>=?) AND ((room.room_no)=?));", CStr(lblRoomRate.Tag), CStr(VACC), CStr(VACC), lblRoomNo.Text))

                    If rstemp.RecordCount <> 0 Then

                        check_RS2()
                        ' Looks for this rate already copied under T for this room. This way each
                        ' rate is copied and listed once per save, even when several nights use
                        ' it.
                        rs2.Open(BuildCommand("select * from room_reservation_rate_temp where room_res_no=" & T & " and room_no=? and rateID=" & rstemp.Fields("rateID").Value, lblRoomNo.Text))

                        If rs2.RecordCount = 0 Then
                            ' lstRate gets one entry per rate the first time the rate is used in
                            ' this save.
                            lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                            ' The copy takes every rate row held under T in
                            ' room_reservation_rate_tran_temp, not only the one for this rateID.
                            strSQLT = "insert into room_reservation_rate_temp (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & " SELECT room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy FROM room_reservation_rate_tran_temp" & " WHERE room_res_no =" & T
                            '
                            Cnn.Execute(strSQLT)

                            ' Rate-builder prices under T are copied the same way. The pricing
                            ' queries below read them back from
                            ' room_reservation_rate_builder_temp.
                            strSQLT = "insert into room_reservation_rate_builder_temp " & "(room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  " & "SELECT room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults FROM" & " room_reservation_rate_builder_tran_temp" & " Where room_res_no= " & T
                            '
                            Cnn.Execute(strSQLT)
                        End If

                        '*************************************************************************************************************
                        'Add Rate Builder Allocated Accommodation Charge here not the total
                        '*************************************************************************************************************

                        cost = 0

                        'Calculate the residual price of new room(s)
                        If Weekday(CDate(VACC)) = 7 Or Weekday(CDate(VACC)) = 1 Then

                            ' Weekend branch. With the default first day, Weekday gives 1 for
                            ' Sunday and 7 for Saturday, so those nights use builder rows with
                            ' rateBuilderWType 1. A room-wise rate skips the builder sums and
                            ' charges A2.
                            If RateRoomWise = False Then
                                'Special Accomodation Rate
                                check_RS2()
                                ' Adult capacity of this room. Adults beyond it are priced at the
                                ' per-extra-adult price.
                                rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                If Not rs2.RecordCount = 0 Then
                                    maxAdult = rs2.Fields("maxAdult").Value
                                End If

                                ' Pricing rule shared by every pricing block below. Adult slots
                                ' from 1 up to the smaller of the adult count and maxAdult are
                                ' summed one by one from builder rows with rateBuilderAType 0 and
                                ' rateBuilderAdults equal to the slot. Each adult beyond maxAdult
                                ' adds the price stored at slot 0. Example: maxAdult 2, 3 adults,
                                ' slots priced 100 and 50, slot 0 priced 30 gives 100 + 50 + (3 -
                                ' 2) * 30 = 180.
                                If CDbl(txtAdults.Text) > maxAdult Then

                                    ' One query per slot. Each query sums every matching builder
                                    ' row for this rate under T.
                                    For red = 1 To maxAdult

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 1 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & red _
                                        & " AND room_res_no = " & T, Cnn)

                                        ' A SUM with no GROUP BY returns one row even when nothing
                                        ' matches, with a NULL total. The IsDBNull test turns that
                                        ' into 0, so a slot with no price adds nothing.
                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If

                                    Next red

                                    ' Slot 0 holds the price for each adult over capacity.
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                    & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                    & " AND rateBuilderWType = " & 1 _
                                    & " AND rateBuilderAType = " & 0 _
                                    & " AND rateBuilderAdults = " & 0 _
                                    & " AND room_res_no = " & T, Cnn)

                                    If Not rs2.RecordCount = 0 Then
                                        ' txtAdults.Text minus maxAdult converts the text to a
                                        ' number at run time. A non-numeric adult count raises an
                                        ' exception that lands in the Catch.
                                        cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    End If

                                    check_RS2()
                                    ' rateChildNotChargable from the copied rate is the number of
                                    ' children carried free. The rate ID is joined in as a number,
                                    ' and only the room is a parameter.
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                    If rs2.RecordCount <> 0 Then
                                        maxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If

                                    ' Children beyond the free count each add the child price,
                                    ' which is stored in builder rows with rateBuilderAType 1 at
                                    ' slot 0. Example: 2 children, 1 free, child price 20 gives (2
                                    ' - 1) * 20 = 20. Children at or under the free count add
                                    ' nothing.
                                    If CDbl(txtChilds.Text) > maxChild Then

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 1 _
                                        & " AND rateBuilderAType = " & 1 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                    End If

                                Else

                                    ' Adults within capacity: one slot query per adult, and slot 0
                                    ' is not read. With 0 adults the loop does not run and adults
                                    ' add nothing.
                                    For red = 1 To CInt(txtAdults.Text)

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 1 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & red _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If

                                    Next red

                                    ' Child pricing after adults within capacity works the same
                                    ' way as in the over-capacity branch.
                                    check_RS2()
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                    If rs2.RecordCount <> 0 Then
                                        maxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If

                                    If CDbl(txtChilds.Text) > maxChild Then

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 1 _
                                        & " AND rateBuilderAType = " & 1 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                    End If
                                End If

                            Else
                                ' Room-wise weekend night: the flat A2 from the selected rate,
                                ' whatever the guest counts.
                                cost = cost + A2
                            End If

                        Else

                            ' Weekday branch of the selected rate. It takes the same steps as the
                            ' weekend branch but reads builder rows with rateBuilderWType 0.
                            If RateRoomWise = False Then
                                'Special Accomodation Rate
                                check_RS2()
                                ' Capacity is read again for each night, so a room with no row
                                ' keeps the value from the last lookup.
                                rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                If Not rs2.RecordCount = 0 Then
                                    maxAdult = rs2.Fields("maxAdult").Value
                                End If

                                If CDbl(txtAdults.Text) > maxAdult Then

                                    ' Weekday adult-slot sums, rateBuilderWType 0 and
                                    ' rateBuilderAType 0.
                                    For red = 1 To maxAdult

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 0 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & red _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If

                                    Next red

                                    check_RS2()
                                    ' Weekday extra-adult price at slot 0, multiplied by the
                                    ' adults over capacity.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                    & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                    & " AND rateBuilderWType = " & 0 _
                                    & " AND rateBuilderAType = " & 0 _
                                    & " AND rateBuilderAdults = " & 0 _
                                    & " AND room_res_no = " & T, Cnn)

                                    If Not rs2.RecordCount = 0 Then
                                        cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    End If

                                    check_RS2()
                                    ' Free-child count from the copied rate, looked up for each
                                    ' weekday night.
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                    If rs2.RecordCount <> 0 Then
                                        maxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If

                                    If CDbl(txtChilds.Text) > maxChild Then

                                        check_RS2()
                                        ' Weekday child price, rateBuilderAType 1 at slot 0.
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 0 _
                                        & " AND rateBuilderAType = " & 1 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                    End If

                                Else

                                    ' Weekday adults within capacity: one query per adult, no
                                    ' extra-adult price.
                                    For red = 1 To CInt(txtAdults.Text)

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 0 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & red _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                        End If

                                    Next red

                                    check_RS2()
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                    If rs2.RecordCount <> 0 Then
                                        maxChild = rs2.Fields("rateChildNotChargable").Value
                                    End If

                                    If CDbl(txtChilds.Text) > maxChild Then

                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 0 _
                                        & " AND rateBuilderAType = " & 1 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                    End If

                                End If

                            Else
                                ' Room-wise weekday night: the flat A2 as well.
                                cost = cost + A2
                            End If
                        End If
                        '

                        'Record the night audit line with the tour levy flag of the rate
                        BuildCommand("insert into room_reservation_night_audit_temp " _
                        & "(room_res_no,reservation_date,room_no,rateID,room_night_audit_date," _
                        & "room_night_audit_total,room_night_audit_TLevy) values (" _
                        & T & ", ?, ?, " _
                        & rstemp.Fields("rateID").Value & ", ?, " & cost & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")", datelbl.Text, lblRoomNo.Text, CStr(VACC)).Execute()


                        ' The night-audit row just written stores the check-in text as
                        ' reservation_date and VACC as the audit date, with rateID, cost and the
                        ' levy flag joined into the SQL. The daily list row shows the check-in
                        ' date, room, rate description, the night's date with its day name, and
                        ' the cost to two decimals. A three-night stay adds three rows that all
                        ' start with the same check-in date.
                        lst = lstDaily.ListItems.Add(, , datelbl.Text)
                        lst.SubItems(1) = lblRoomNo.Text
                        lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                        lst.SubItems(3) = VACC & Space(8) & dayName(Weekday(CDate(VACC)))
                        lst.SubItems(4) = FormatNumber(cost, 2)
                        ' TotCost grows only here and in the two fallback tiers, so a night with
                        ' no rate adds nothing to the total.
                        TotCost = TotCost + cost
                    Else
                        'The selected rate does not cover this date, use the default rate

                        check_RStemp()
                        ' Tier two: the room type's default rate, flagged rateDefault = 1, with a
                        ' range covering VACC.
                        rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy" _
                        & " FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID)" _
                        & " INNER JOIN room_rate ON room_type.typeID = room_rate.typeID" _
                        & " WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<=?)" _
                        & " AND ((room_rate.rateToDate)>=?) AND ((room.room_no)=?));", CStr(VACC), CStr(VACC), lblRoomNo.Text))

                        If rstemp.RecordCount <> 0 Then

                            check_RS2()
                            ' Same once-per-save copy guard as tier one, keyed on the default
                            ' rate's ID.
                            rs2.Open(BuildCommand("select * from room_reservation_rate_temp where room_res_no=" & T & " and room_no=? and rateID=" & rstemp.Fields("rateID").Value, lblRoomNo.Text))

                            If rs2.RecordCount = 0 Then
                                ' These copies filter on lblTransCode.Text, the same code T was
                                ' converted from.
                                lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                                'Rate Information
                                Cnn.Execute("insert into room_reservation_rate_temp (room_res_no,room_no,rateID,typeID,rateCode," _
                                & "rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " _
                                & " SELECT room_res_no,room_no,rateID,typeID,rateCode," _
                                & "rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy" _
                                & " FROM room_reservation_rate_tran_temp" _
                                & " Where room_res_no =" & lblTransCode.Text)

                                ' Builder prices are copied under the transaction code for the
                                ' pricing queries below.
                                Cnn.Execute("insert into room_reservation_rate_builder_temp " _
                                & "(room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " _
                                & " SELECT room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults" _
                                & " FROM room_reservation_rate_builder_tran_temp" _
                                & " Where room_res_no = " & lblTransCode.Text)
                            End If

                            '*************************************************************************************************************
                            'Add Rate Builder Allocated Accommodation Charge here not the total
                            '*************************************************************************************************************

                            cost = 0

                            ' Here the room-wise test comes before the weekend test, but each case
                            ' ends as in tier one. A room-wise rate charges A2. Otherwise builder
                            ' sums are used, with WType 1 on Saturday and Sunday and 0 on other
                            ' days.
                            If RateRoomWise = False Then

                                'Calculate the residual price of new room(s)
                                If Weekday(CDate(VACC)) = 7 Or Weekday(CDate(VACC)) = 1 Then

                                    'Special Accomodation Rate
                                    check_RS2()
                                    ' Room capacity for the default-rate weekend night.
                                    rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                    If Not rs2.RecordCount = 0 Then
                                        maxAdult = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > maxAdult Then

                                        ' Adult-slot sums against the default rate's builder rows,
                                        ' weekend type.
                                        For red = 1 To maxAdult

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 1 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & red _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If

                                        Next red

                                        ' Weekend extra-adult price at slot 0 for the default
                                        ' rate.
                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 1 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                        check_RS2()
                                        ' Free-child count from the copied default rate.
                                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                        If rs2.RecordCount <> 0 Then
                                            maxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > maxChild Then

                                            check_RS2()
                                            ' Weekend child price for the default rate, charged
                                            ' only for children over the free count.
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 1 _
                                            & " AND rateBuilderAType = " & 1 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                        End If

                                    Else

                                        ' Default-rate weekend adults within capacity, one query
                                        ' per adult.
                                        For red = 1 To CInt(txtAdults.Text)

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 1 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & red _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If

                                        Next red

                                        check_RS2()
                                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                        If rs2.RecordCount <> 0 Then
                                            maxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > maxChild Then

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 1 _
                                            & " AND rateBuilderAType = " & 1 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                        End If
                                    End If

                                Else

                                    'Special Accomodation Rate
                                    check_RS2()
                                    ' Weekday pricing for the default rate, with builder rows of
                                    ' WType 0.
                                    rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                    If Not rs2.RecordCount = 0 Then
                                        maxAdult = rs2.Fields("maxAdult").Value
                                    End If

                                    If CDbl(txtAdults.Text) > maxAdult Then

                                        ' Weekday adult slots for the default rate.
                                        For red = 1 To maxAdult

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 0 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & red _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If

                                        Next red

                                        check_RS2()
                                        ' Weekday extra-adult price for the default rate.
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                        & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                        & " AND rateBuilderWType = " & 0 _
                                        & " AND rateBuilderAType = " & 0 _
                                        & " AND rateBuilderAdults = " & 0 _
                                        & " AND room_res_no = " & T, Cnn)

                                        If Not rs2.RecordCount = 0 Then
                                            cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If

                                        check_RS2()
                                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                        If rs2.RecordCount <> 0 Then
                                            maxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > maxChild Then

                                            check_RS2()
                                            ' Weekday child price for the default rate.
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 0 _
                                            & " AND rateBuilderAType = " & 1 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                        End If

                                    Else

                                        ' Default-rate weekday adults within capacity.
                                        For red = 1 To CInt(txtAdults.Text)

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 0 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & red _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                            End If

                                        Next red

                                        check_RS2()
                                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                        If rs2.RecordCount <> 0 Then
                                            maxChild = rs2.Fields("rateChildNotChargable").Value
                                        End If

                                        If CDbl(txtChilds.Text) > maxChild Then

                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 0 _
                                            & " AND rateBuilderAType = " & 1 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                        End If
                                    End If

                                End If

                            Else
                                ' With a room-wise selected rate, even a default-rate night costs
                                ' A2.
                                cost = cost + A2
                            End If

                            'Record the night audit line with the tour levy flag of the rate
                            BuildCommand("insert into room_reservation_night_audit_temp " _
                            & "(room_res_no,reservation_date,room_no,rateID,room_night_audit_date," _
                            & "room_night_audit_total,room_night_audit_TLevy) values (" _
                            & T & ", ?, ?, " _
                            & rstemp.Fields("rateID").Value & ", ?, " & cost & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")", datelbl.Text, lblRoomNo.Text, CStr(VACC)).Execute()


                            ' Same daily list row and running total as tier one.
                            lst = lstDaily.ListItems.Add(, , datelbl.Text)
                            lst.SubItems(1) = lblRoomNo.Text
                            lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                            lst.SubItems(3) = VACC & Space(8) & dayName(Weekday(CDate(VACC)))
                            lst.SubItems(4) = FormatNumber(cost, 2)
                            TotCost = TotCost + cost
                        Else
                            'No default rate either, use any rate applicable for this room

                            check_RStemp()
                            ' Tier three: any rate of the room's type covering VACC. When several
                            ' match, the first row the query returns is used.
                            rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy" _
                            & " FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID)" _
                            & " INNER JOIN room_rate ON room_type.typeID = room_rate.typeID" _
                            & " WHERE (((room_rate.rateFromDate)<=?)" _
                            & " AND ((room_rate.rateToDate)>=?)" _
                            & " AND ((room.room_no)=?));", CStr(VACC), CStr(VACC), lblRoomNo.Text))

                            If rstemp.RecordCount <> 0 Then

                                check_RS2()
                                ' Once-per-save copy guard for the rate found in tier three.
                                rs2.Open(BuildCommand("select * from room_reservation_rate_temp where room_res_no=" & T & " and room_no=? and rateID=" & rstemp.Fields("rateID").Value, lblRoomNo.Text))

                                If rs2.RecordCount = 0 Then
                                    lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                                    'Rate Information
                                    Cnn.Execute("insert into room_reservation_rate_temp (room_res_no,room_no,rateID,typeID,rateCode," _
                                    & "rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                    & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                    & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                    & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                    & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                    & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                    & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " _
                                    & " select room_res_no,room_no,rateID,typeID,rateCode," _
                                    & "rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                    & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                    & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                    & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                    & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                    & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                    & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy" _
                                    & " From room_reservation_rate_tran_temp Where room_res_no = " & lblTransCode.Text)

                                    Cnn.Execute("insert into room_reservation_rate_builder_temp " _
                                    & "(room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                    & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " _
                                    & " SELECT  room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                    & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults" _
                                    & " FROM room_reservation_rate_builder_tran_temp" _
                                    & " WHERE room_res_no = " & lblTransCode.Text)
                                End If

                                '*************************************************************************************************************
                                'Add Rate Builder Allocated Accommodation Charge here not the total
                                '*************************************************************************************************************

                                cost = 0


                                ' Pricing in tier three follows tier two step for step, against
                                ' this rate's builder rows.
                                If RateRoomWise = False Then

                                    'Calculate the residual price of new room(s)
                                    If Weekday(CDate(VACC)) = 7 Or Weekday(CDate(VACC)) = 1 Then

                                        'Special Accomodation Rate
                                        check_RS2()
                                        ' Room capacity for the tier-three weekend night.
                                        rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                        If Not rs2.RecordCount = 0 Then
                                            maxAdult = rs2.Fields("maxAdult").Value
                                        End If

                                        If CDbl(txtAdults.Text) > maxAdult Then

                                            ' Weekend adult slots for the tier-three rate.
                                            For red = 1 To maxAdult

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 1 _
                                                & " AND rateBuilderAType = " & 0 _
                                                & " AND rateBuilderAdults = " & red _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If

                                            Next red

                                            check_RS2()
                                            ' Weekend extra-adult price for the tier-three rate.
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 1 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                            check_RS2()
                                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                            If rs2.RecordCount <> 0 Then
                                                maxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If

                                            If CDbl(txtChilds.Text) > maxChild Then

                                                check_RS2()
                                                ' Weekend child price for the tier-three rate.
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 1 _
                                                & " AND rateBuilderAType = " & 1 _
                                                & " AND rateBuilderAdults = " & 0 _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If

                                            End If

                                        Else

                                            ' Tier-three weekend adults within capacity.
                                            For red = 1 To CInt(txtAdults.Text)

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 1 _
                                                & " AND rateBuilderAType = " & 0 _
                                                & " AND rateBuilderAdults = " & red _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If

                                            Next red

                                            check_RS2()
                                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                            If rs2.RecordCount <> 0 Then
                                                maxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If

                                            If CDbl(txtChilds.Text) > maxChild Then

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 1 _
                                                & " AND rateBuilderAType = " & 1 _
                                                & " AND rateBuilderAdults = " & 0 _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If

                                            End If
                                        End If

                                    Else

                                        'Special Accomodation Rate
                                        check_RS2()
                                        ' Weekday pricing for the tier-three rate, builder rows of
                                        ' WType 0.
                                        rs2.Open(BuildCommand("select maxAdult from room where room_no=?", lblRoomNo.Text))

                                        If Not rs2.RecordCount = 0 Then
                                            maxAdult = rs2.Fields("maxAdult").Value
                                        End If

                                        If CDbl(txtAdults.Text) > maxAdult Then

                                            ' Weekday adult slots for the tier-three rate.
                                            For red = 1 To maxAdult

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 0 _
                                                & " AND rateBuilderAType = " & 0 _
                                                & " AND rateBuilderAdults = " & red _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If

                                            Next red

                                            check_RS2()
                                            ' Weekday extra-adult price for the tier-three rate.
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                            & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                            & " AND rateBuilderWType = " & 0 _
                                            & " AND rateBuilderAType = " & 0 _
                                            & " AND rateBuilderAdults = " & 0 _
                                            & " AND room_res_no = " & T, Cnn)

                                            If Not rs2.RecordCount = 0 Then
                                                cost = cost + ((txtAdults.Text - maxAdult) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                            End If

                                            check_RS2()
                                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                            If rs2.RecordCount <> 0 Then
                                                maxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If

                                            If CDbl(txtChilds.Text) > maxChild Then

                                                check_RS2()
                                                ' Weekday child price for the tier-three rate.
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 0 _
                                                & " AND rateBuilderAType = " & 1 _
                                                & " AND rateBuilderAdults = " & 0 _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If

                                            End If

                                        Else

                                            ' Tier-three weekday adults within capacity.
                                            For red = 1 To CInt(txtAdults.Text)

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 0 _
                                                & " AND rateBuilderAType = " & 0 _
                                                & " AND rateBuilderAdults = " & red _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                                End If

                                            Next red

                                            check_RS2()
                                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate_temp where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & T, lblRoomNo.Text))

                                            If rs2.RecordCount <> 0 Then
                                                maxChild = rs2.Fields("rateChildNotChargable").Value
                                            End If

                                            If CDbl(txtChilds.Text) > maxChild Then

                                                check_RS2()
                                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder_temp" _
                                                & " where rateBuilderRateID = " & rstemp.Fields("rateID").Value _
                                                & " AND rateBuilderWType = " & 0 _
                                                & " AND rateBuilderAType = " & 1 _
                                                & " AND rateBuilderAdults = " & 0 _
                                                & " AND room_res_no = " & T, Cnn)

                                                If Not rs2.RecordCount = 0 Then
                                                    cost = cost + ((txtChilds.Text - maxChild) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                                End If

                                            End If
                                        End If

                                    End If

                                Else
                                    ' A2 applies here as well when the selected rate is room-wise.
                                    cost = cost + A2
                                End If

                                'Record the night audit line with the tour levy flag of the rate
                                BuildCommand("insert into room_reservation_night_audit_temp " _
                                & "(room_res_no,reservation_date,room_no,rateID,room_night_audit_date," _
                                & "room_night_audit_total,room_night_audit_TLevy) values (" _
                                & T & ", ?, ?, " _
                                & rstemp.Fields("rateID").Value & ", ?, " & cost & ", " & rstemp.Fields("rate_ChargeTourLevy").Value & ")", datelbl.Text, lblRoomNo.Text, CStr(VACC)).Execute()


                                ' List row and total as in the other tiers.
                                lst = lstDaily.ListItems.Add(, , datelbl.Text)
                                lst.SubItems(1) = lblRoomNo.Text
                                lst.SubItems(2) = rstemp.Fields("rateDesc").Value
                                lst.SubItems(3) = VACC & Space(8) & dayName(Weekday(CDate(VACC)))
                                lst.SubItems(4) = FormatNumber(cost, 2)
                                TotCost = TotCost + cost
                            End If
                        End If
                    End If

                    ' Steps to the next night. A three-night stay from the 10th prices the 10th,
                    ' 11th and 12th, and the check-out day gets no charge.
                    VACC = DateAdd(DateInterval.Day, 1, CDate(VACC))
                Next i

                ' Summary tab: check-in and check-out with their day names, nights, deposit, room,
                ' total and average.
                datelbl2.Text = datelbl.Text & Space(6) & dayName(Weekday(CDate(datelbl.Text)))
                lblNights2.Text = lblNights.Text
                txtEndDate2.Text = txtEndDate.Text & Space(6) & dayName(Weekday(CDate(txtEndDate.Text)))

                txtDep2.Text = txtDep.Text
                lblRoomNo2.Text = lblRoomNo.Text
                lblTotal.Text = FormatNumber(TotCost, 2)
                ' Average per night is the total divided by the nights label, converted at run
                ' time. Example: 450 over 3 nights shows 150.00.
                lblAvgNight.Text = FormatNumber(CDbl(TotCost) / lblNights.Text, 2)

                ' fill runs after the summary labels are set and before TotalAmount and the
                ' requery.
                fill()

                ' Val reads the leading number of the rate label, so text that does not start with
                ' digits adds 0 to TotalAmount.
                TotalAmount = TotalAmount + Val(lblRoomRate.Text)


                ' rs1 re-runs its query here, and again in whichever Guest branch below matches.
                rs1.Requery(1)

                If Guest = "old" Then
                    rs1.Requery(1)

                ElseIf Guest = "new" Then
                    rs1.Requery(1)
                End If

                ' SavedExec records that a save completed. The entry frames are hidden and the
                ' summary frame and tab control are shown.
                SavedExec = True
                Frame1.Visible = False
                frmRate.Visible = False
                frmSumm.Visible = True
                TabControl1.Visible = True

            End If

        Catch ex As Exception
            ' Errors inside the Try are shown to the user and written to the log with the
            ' handler's name. The error is not raised further, and temp rows written before it
            ' stay in place.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->cmdClose() !.. " & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a text command on Cnn with one input parameter per value. The values bind in order to
    ''' the "?" placeholders, so their count must match the number of "?" in sql. Numbers
    ''' concatenated straight into sql are not parameters and do not count. Public: a call whose
    ''' sql joins in a field value is bound at run time, which finds public members only.
    ''' </summary>
    Public Function BuildCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
        ' Each call builds a new command on the shared connection Cnn. Callers either pass it to a
        ' recordset's Open or call Execute on it directly.
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        ' Each value is sent as a variable-length Unicode text parameter, so dates and counts
        ' travel as text and the database converts them.
        For Each value As String In values
            ' Size is the text length with a floor of 1, which keeps the declared size positive
            ' for an empty or Nothing value, where Len returns 0.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Next
        ' The command is returned without being run. Nothing is opened or executed until the
        ' caller does so.
        Return cmd
    End Function

End Class
