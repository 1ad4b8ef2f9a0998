' Works out the room charge for one reservation and shows it in two balance labels. GetTheTotal
' first writes the current room number onto the reservation's rows in room_reservation_rate and
' room_reservation_rate_builder, so that later lookups filtering on room_no match. It then walks
' each night from datelbl to txtEndDate and chooses a rate for the day in three tiers: the rate
' whose ID is in lblRoomRate.Tag, else the room type's default rate, else any rate valid that day.
' For the chosen rate it adds up per-guest builder prices and accumulates them into the stay
' total. QueryParams binds the room number as a parameter for these calls, while numeric IDs are
' joined into the SQL text. The shared recordsets rstemp and rs2 are reopened many times, each
' after a call to check_RStemp or check_RS2.
Partial Friend Class Reservation_NEW
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each day's price has three parts. Adults are charged per position, priced by
    ''' rateBuilderAdults 1, 2, and so on, up to the room's maxAdult. Any adults past that limit are
    ''' charged at the rateBuilderAdults = 0 price. Children past rateChildNotChargable are charged
    ''' at the rateBuilderAType = 1 price. On Saturday and Sunday the builder rows with
    ''' rateBuilderWType = 1 are used; on other days the rows with rateBuilderWType = 0 are used.
    ''' </summary>
    Private Sub GetTheTotal()
        ' Any runtime error, such as non-numeric text in a guest-count box or a lookup that
        ' returns no row, shows a message and jumps to L0. Both balance labels are then left as
        ' they were.
        On Error GoTo err_
        ' Declared as Object so it can hold the OLE Automation date number the For loop steps
        ' through. That number is written into the SQL text and converted back with
        ' Date.FromOADate for the weekday test.
        Dim dday As Object
        ' Ttotal is reset for each priced day. bedsTotal starts at the Decimal default of 0 and
        ' collects every priced day.
        Dim Ttotal, bedsTotal As Decimal
        ' spouseX holds the room's maxAdult and childX holds rateChildNotChargable; both
        ' thresholds are reread for every day.
        Dim I, spouseX, childX As Short
        Dim SQL, SQL01, SQL2 As String

        Dim xDays As Object, j As Short
        Dim rw_id As Int32

        ' Number of nights to charge, with a same-day stay counted as one. For example, arriving
        ' on the 10th and leaving on the 13th gives 3, and arriving and leaving on the 10th gives
        ' 1.
        xDays = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))

        ' j counts the days visited. The For loop includes both end dates, so j is what stops the
        ' departure day from being charged.
        j = 0
        ' The reservation key is converted implicitly from the label text. A blank or non-numeric
        ' label raises an error that the handler reports.
        rw_id = lblTransCode.Text
        ' The room number is stored on the reservation's rate rows first, because every
        ' rateChildNotChargable lookup below filters on room_no.
        SQL = "UPDATE room_reservation_rate set room_No = ? Where room_res_no = " & rw_id
        QueryParams(SQL, lblRoomNo.Text).Execute()

        ' The builder rows get the same room number, keeping the two tables in step for this
        ' reservation.
        SQL = "UPDATE room_reservation_rate_builder set room_No = ? Where room_res_no = " & rw_id
        QueryParams(SQL, lblRoomNo.Text).Execute()

        ' Steps one day at a time through whole-day OA date numbers. With the dates 10 to 13, dday
        ' takes four values, but the j check ends the loop after the third.
        For dday = CDate(datelbl.Text).ToOADate To CDate(txtEndDate.Text).ToOADate


            ' Once xDays nights have been charged, the loop stops. For a same-day stay the loop
            ' runs only once anyway, so this test never triggers there.
            If j >= xDays Then
                Exit For
            End If


            ' rstemp is a shared recordset, so check_RStemp is called before each reopen.
            Call check_RStemp()
            ' First tier: the rate selected on the form, identified by lblRoomRate.Tag. It must
            ' belong to this room's type and its date range must include dday.
            rstemp.Open(QueryParams("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateID)=" & CInt(lblRoomRate.Tag) & ") AND ((room_rate.rateFromDate)<='" & dday & "') AND ((room_rate.rateToDate)>='" & dday & "') AND ((room.room_no)=?));", lblRoomNo.Text))
            ' A non-zero count uses the selected rate. Zero falls through to the room type's
            ' default rate.
            If rstemp.RecordCount Then
                Ttotal = 0


                ' Weekday counts from Sunday by default, so 1 is Sunday and 7 is Saturday. These
                ' two days read the rateBuilderWType = 1 builder rows.
                If Weekday(Date.FromOADate(dday)) = 7 Or Weekday(Date.FromOADate(dday)) = 1 Then

                    Call check_RS2()
                    ' maxAdult is the number of adults priced per position. Guests above it are
                    ' priced at the extra-adult rate.
                    rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                    spouseX = rs2.Fields("maxAdult").Value
                    ' The adult count in the text box is converted to a number for this
                    ' comparison, so "10" compared with 4 is true.
                    If txtAdults.Text > spouseX Then


                        ' Over capacity: only positions 1 to maxAdult are priced individually. The
                        ' remaining adults are handled after the loop.
                        For I = 1 To spouseX



                            Call check_RS2()
                            ' Sums every builder price for this rate, weekend flag, adult type and
                            ' position, restricted to this reservation.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                            ' SUM returns Null when no row matches, and that is counted as 0 so
                            ' the day total stays numeric.
                            Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                        Next

                        Call check_RS2()
                        ' The rateBuilderAdults = 0 row holds the price for each adult beyond
                        ' maxAdult.
                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                        ' For example, with 4 adults, maxAdult 2 and an extra-adult price of 50,
                        ' this adds (4 - 2) * 50 = 100.
                        Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))

                        Call check_RS2()
                        ' rateChildNotChargable is the number of children who stay free on this
                        ' reservation's rate row.
                        rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                        ' This branch reads the field without checking for a row. A missing row
                        ' raises an error that the handler reports.
                        childX = rs2.Fields("rateChildNotChargable").Value
                        ' Only children above the free allowance are charged.
                        If txtChilds.Text > childX Then


                            Call check_RS2()
                            ' rateBuilderAType = 1 with rateBuilderAdults = 0 is the per-child
                            ' price used for the charged children.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                            ' For example, 3 children with 1 free and a child price of 20 add (3 -
                            ' 1) * 20 = 40.
                            Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))

                        End If
                    Else
                        ' Within capacity: every adult position from 1 up to the guest count is
                        ' priced. With 0 adults the loop does not run and no adult charge is
                        ' added.
                        For I = 1 To CInt(txtAdults.Text)
                            Call check_RS2()
                            SQL01 = "select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & ""

                            rs2.Open(SQL01, Cnn)

                            ' The row check is kept, although a SUM query returns one row even
                            ' when nothing matches.
                            If rs2.RecordCount Then

                                Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            End If
                        Next

                        Call check_RS2()
                        ' Same free-children lookup as in the over-capacity branch.
                        rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                        ' Here a missing rate row skips the child charge instead of raising an
                        ' error.
                        If rs2.RecordCount Then

                            childX = rs2.Fields("rateChildNotChargable").Value
                            If txtChilds.Text > childX Then
                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                ' Charged children multiply the weekend child price, as in the
                                ' over-capacity branch.
                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If
                Else

                    ' Weekday pricing repeats the weekend steps but reads the rateBuilderWType = 0
                    ' builder rows.
                    Call check_RS2()
                    rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                    spouseX = rs2.Fields("maxAdult").Value

                    ' The adult count from the text box is again compared numerically with
                    ' maxAdult.
                    If txtAdults.Text > spouseX Then

                        ' Positions 1 to maxAdult are priced individually from the weekday rows.
                        For I = 1 To spouseX


                            Call check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                            Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                        Next

                        Call check_RS2()
                        ' Weekday extra-adult price, applied below to each adult beyond maxAdult.
                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                        ' For example, 3 adults with maxAdult 2 and an extra price of 40 add 40.
                        Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))

                        Call check_RS2()
                        ' The free-child allowance comes from the reservation's own rate row, not
                        ' from room_rate.
                        rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                        childX = rs2.Fields("rateChildNotChargable").Value
                        If txtChilds.Text > childX Then


                            Call check_RS2()
                            ' Weekday per-child price for children above the allowance.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                            Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                        End If
                    Else
                        ' Within capacity on a weekday: one builder sum is added for each adult
                        ' position.
                        For I = 1 To CInt(txtAdults.Text)

                            Call check_RS2()
                            SQL = "select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & ""

                            rs2.Open(SQL, Cnn)

                            Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                        Next

                        Call check_RS2()
                        ' SQL2 keeps the free-children query apart from SQL, which the loop above
                        ' overwrote.
                        SQL2 = "select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & ""

                        rs2.Open(QueryParams(SQL2, lblRoomNo.Text))
                        ' With no rate row the child charge is skipped.
                        If rs2.RecordCount <> 0 Then

                            childX = IIf(IsDBNull(rs2.Fields("rateChildNotChargable").Value), "", rs2.Fields("rateChildNotChargable").Value)

                            ' Children above the free allowance are charged; an allowance at or
                            ' above the child count adds nothing.
                            If txtChilds.Text > childX Then
                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                ' The weekday child price is multiplied by the number of charged
                                ' children.
                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If

                End If

                ' The finished day total from the first tier is added to the stay total.
                bedsTotal = bedsTotal + Ttotal
            Else

                Call check_RStemp()
                ' Second tier: the room type's rate marked rateDefault = 1 whose dates cover dday.
                ' This is used when the selected rate does not cover the day.
                rstemp.Open(QueryParams("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<='" & dday & "') AND ((room_rate.rateToDate)>='" & dday & "') AND ((room.room_no)=?));", lblRoomNo.Text))

                ' If the default rate is found, the day is priced exactly as in the first tier but
                ' with this rate's rateID.
                If rstemp.RecordCount Then
                    Ttotal = 0

                    ' Saturday and Sunday again select the rateBuilderWType = 1 builder rows.
                    If Weekday(Date.FromOADate(dday)) = 7 Or Weekday(Date.FromOADate(dday)) = 1 Then

                        Call check_RS2()
                        rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                        ' This reads maxAdult without a row check, so an unknown room number
                        ' raises an error that the handler reports.
                        spouseX = rs2.Fields("maxAdult").Value
                        If txtAdults.Text > spouseX Then


                            ' Weekend positions 1 to maxAdult are priced individually for the
                            ' default rate.
                            For I = 1 To spouseX

                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            Next
                            Call check_RS2()
                            ' Weekend extra-adult price for the default rate.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                            Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            Call check_RS2()
                            rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                            ' Free-children allowance for the default rate on this reservation and
                            ' room.
                            childX = rs2.Fields("rateChildNotChargable").Value
                            If txtChilds.Text > childX Then


                                Call check_RS2()
                                ' Weekend child price for children above the allowance.
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        Else
                            ' Within capacity: every adult position is priced from the weekend
                            ' rows.
                            For I = 1 To CInt(txtAdults.Text)

                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            Next
                            Call check_RS2()
                            ' The same allowance lookup, again without a row check.
                            rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                            childX = rs2.Fields("rateChildNotChargable").Value
                            If txtChilds.Text > childX Then


                                Call check_RS2()
                                ' Weekend child charge under the default rate.
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    Else

                        Call check_RS2()
                        ' Weekday pricing for the default rate starts by rereading the room's
                        ' adult capacity.
                        rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                        spouseX = rs2.Fields("maxAdult").Value

                        If txtAdults.Text > spouseX Then


                            ' Weekday positions 1 to maxAdult for the default rate.
                            For I = 1 To spouseX

                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            Next
                            Call check_RS2()
                            ' Weekday extra-adult price, multiplied below by the number of adults
                            ' over capacity.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                            Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            Call check_RS2()
                            rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                            ' A missing reservation rate row raises an error here, because the
                            ' value is read without a row check.
                            childX = rs2.Fields("rateChildNotChargable").Value
                            If txtChilds.Text > childX Then


                                Call check_RS2()
                                ' Weekday child price for the default rate.
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        Else
                            ' Within capacity on a weekday: each adult position is priced from
                            ' rateBuilderWType = 0 rows.
                            For I = 1 To CInt(txtAdults.Text)

                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            Next

                            Call check_RS2()

                            ' SQL is reused for the free-children query once the position loop has
                            ' finished with it.
                            SQL = "select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & ""

                            rs2.Open(QueryParams(SQL, lblRoomNo.Text))

                            childX = rs2.Fields("rateChildNotChargable").Value

                            ' Only children above the allowance add to the day total.
                            If txtChilds.Text > childX Then
                                Call check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If

                    ' Second-tier day total is added to the stay total.
                    bedsTotal = bedsTotal + Ttotal
                Else
                    Call check_RStemp()
                    ' Third tier: any rate of the room's type whose dates cover dday. Only the
                    ' recordset's current row is read, so when several rates match, whichever row
                    ' the query returns there is used.
                    rstemp.Open(QueryParams("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<='" & dday & "') AND ((room_rate.rateToDate)>='" & dday & "') AND ((room.room_no)=?));", lblRoomNo.Text))
                    ' If no rate covers the day at all, the day adds nothing, but j still advances
                    ' at the bottom of the loop.
                    If rstemp.RecordCount <> 0 Then
                        Ttotal = 0

                        ' Weekend pricing for the fallback rate follows the same steps as the two
                        ' tiers above.
                        If Weekday(Date.FromOADate(dday)) = 7 Or Weekday(Date.FromOADate(dday)) = 1 Then

                            Call check_RS2()
                            rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                            ' maxAdult splits the adults into positions priced individually and
                            ' extra adults.
                            spouseX = rs2.Fields("maxAdult").Value
                            If txtAdults.Text > spouseX Then


                                For I = 1 To spouseX

                                    Call check_RS2()
                                    ' Weekend per-position price for the fallback rate.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                Call check_RS2()
                                ' Weekend extra-adult price for the fallback rate.
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                Call check_RS2()
                                rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                                ' Free-children allowance, read without a row check.
                                childX = rs2.Fields("rateChildNotChargable").Value
                                If txtChilds.Text > childX Then


                                    Call check_RS2()
                                    ' Weekend child price for the fallback rate.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            Else
                                ' Within capacity: one weekend builder sum is added per adult
                                ' position.
                                For I = 1 To CInt(txtAdults.Text)


                                    Call check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                Call check_RS2()
                                rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                                childX = rs2.Fields("rateChildNotChargable").Value
                                If txtChilds.Text > childX Then


                                    Call check_RS2()
                                    ' Weekend child charge when the adults fit the room.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If
                            End If
                        Else
                            Call check_RS2()
                            rs2.Open(QueryParams("select maxAdult from room where room_no=?", lblRoomNo.Text))

                            ' On weekdays in this tier a missing room row skips the whole adult
                            ' and child charge for the day, leaving Ttotal at 0.
                            If rs2.RecordCount <> 0 Then

                                spouseX = rs2.Fields("maxAdult").Value

                                ' Over capacity: per-position prices up to maxAdult, plus the
                                ' extra price for the rest.
                                If txtAdults.Text > spouseX Then


                                    For I = 1 To spouseX

                                        Call check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                        Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                    Next
                                    Call check_RS2()
                                    ' Weekday extra-adult price for the fallback rate.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + ((txtAdults.Text - spouseX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    Call check_RS2()
                                    rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                                    ' A missing reservation rate row skips the child charge.
                                    If rs2.RecordCount <> 0 Then
                                        childX = rs2.Fields("rateChildNotChargable").Value
                                        If txtChilds.Text > childX Then

                                            Call check_RS2()
                                            ' Weekday child price for the fallback rate.
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                            Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If
                                    End If
                                End If
                            Else
                                ' Within capacity: each adult position is priced from the weekday
                                ' builder rows.
                                For I = 1 To CInt(txtAdults.Text)

                                    Call check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & I & " AND room_res_no = " & rw_id & "", Cnn)

                                    Ttotal = Ttotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next
                                Call check_RS2()
                                rs2.Open(QueryParams("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rw_id & "", lblRoomNo.Text))

                                ' The child charge is applied only when the reservation has a rate
                                ' row for this rate and room.
                                If rs2.RecordCount <> 0 Then
                                    childX = rs2.Fields("rateChildNotChargable").Value

                                    If txtChilds.Text > childX Then

                                        Call check_RS2()
                                        ' Weekday child price for children above the free
                                        ' allowance.
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rw_id & "", Cnn)

                                        Ttotal = Ttotal + ((txtChilds.Text - childX) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    End If
                                End If
                            End If
                        End If

                        ' Third-tier day total is added to the stay total.
                        bedsTotal = bedsTotal + Ttotal
                    End If
                End If
            End If
            ' Counts every visited day, priced or not, so the xDays limit is in calendar days.
            j = j + 1
        Next
        ' Both labels get the same stay total, shown with two decimals, a leading zero and
        ' parentheses for negative amounts.
        lblTotalBalanceDue.Text = FormatCurrency(bedsTotal, 2, True, True)
        lblGuestBalance.Text = FormatCurrency(bedsTotal, 2, True, True)
' Shared exit point for normal completion and for recovery after an error.
L0:
        Exit Sub
err_:
        ' Shows the error text and its source, then continues at L0.
        MsgBox(Err.Description & "-" & Err.Source)
        ' Resume clears the pending error before leaving, so the handler does not run again.
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds an unexecuted text command on Cnn. Each value becomes a positional input parameter,
    ''' matched in order to the ? markers in sql.
    ''' </summary>
    Private Function QueryParams(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        ' The command runs on the form's shared connection Cnn, the same one the plain SQL strings
        ' are opened against.
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As String In values
            ' Each parameter is a Unicode string sized to its value. The size is at least 1, so an
            ' empty value still declares a positive length.
            cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Next
        ' Callers either call Execute on the command or pass it as the source to Recordset.Open.
        Return cmd
    End Function
End Class
