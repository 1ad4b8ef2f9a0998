' Works out the accommodation charge for the reservation being edited and shows it in the two
' balance labels. GetTheTotal walks the stay one night at a time and picks a rate for each night
' in three tiers: the rate chosen on the form, then the room type's default rate, then any rate
' valid that night. For the chosen rate it adds up stored prices from
' room_reservation_rate_builder for adults, extra adults and chargeable children. BuildCommand
' supplies every parameterised query used here and both UPDATE statements. Every query reuses the
' shared recordsets rstemp and rs2 and the connection Cnn.
Partial Friend Class EditReservation_NEW
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Totals one night at a time into TTotal and the stay into GTotal, and writes the result to
    ''' the labels only after the loop ends. Before the loop it rewrites the room number on the
    ''' reservation's rate rows, so that is done before any pricing.
    ''' </summary>
    Private Sub GetTheTotal()
        On Error GoTo ErrorHandler

        Dim i As Short
        Dim w As Short
        ' Holds rateChildNotChargable, the number of children priced at nothing; only children
        ' above this count are charged.
        Dim chldnonchurgeable As Short

        Dim sqlq As String
        Dim sqlny As String
        Dim sqlchild As String

        Dim TTotal As Decimal
        Dim GTotal As Decimal

        ' The grand total starts at zero and only nights that found a rate row add to it, so a
        ' stay where no tier matches shows a zero balance.
        GTotal = 0

        Dim Da As Object
        Dim putDate As Object
        Dim putRate As Object

        Dim x As Object

        ' Gives the number of nights to charge, with a same-day stay counted as one night. For
        ' example, start 1st and end 4th gives DateDiff 3, so x is 3; start and end on the same
        ' day gives 0, which IIf turns into 1.
        x = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))

        Dim cc As Short

        Dim rt As Integer
        cc = 0

        ' The reservation number from the transaction code label filters every builder and
        ' reservation-rate query below; text that is not a number raises an error and goes to
        ' ErrorHandler.
        rt = CInt(lblTransCode.Text)

        ' Moves both rate tables for this reservation to the room now shown on the form. The later
        ' rateChildNotChargable lookups filter on room_no = lblRoomNo.Text, so they only find the
        ' row after these updates.
        sqlq = "UPDATE room_reservation_rate set room_No = ? Where room_res_no = ?"
        BuildCommand(sqlq, Me.lblRoomNo.Text, rt).Execute()
        sqlq = "UPDATE room_reservation_rate_builder set room_No = ? Where room_res_no = ?"
        BuildCommand(sqlq, Me.lblRoomNo.Text, rt).Execute()


        ' Steps through the days as OADate numbers, one whole day per pass, from the start date to
        ' the end date inclusive. With the cap in the next line, start 1st and end 4th runs for
        ' the 1st, 2nd and 3rd only, so the departure day is not charged.
        For Da = CDate(Me.datelbl.Text).ToOADate To CDate(Me.txtEndDate.Text).ToOADate Step 1

            ' cc counts the nights already handled; stopping at x drops the last day of the range,
            ' except on a same-day stay where x is 1 and that day is charged.
            If cc >= x Then Exit For

            ' Called before each reuse of the shared rstemp recordset, which is reopened with a
            ' new query up to three times per night.
            check_RStemp()

            ' First tier: the rate whose ID is stored in lblRoomRate.Tag, but only if its date
            ' range covers this night and it belongs to this room's type. The day value Da is
            ' passed as text for both date bounds.
            rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateID)=?) AND ((room_rate.rateFromDate)<=?) AND ((room_rate.rateToDate)>=?) AND ((room.room_no)=?));", CLng(Me.lblRoomRate.Tag), CStr(Da), CStr(Da), Me.lblRoomNo.Text))

            ' Only when this tier finds a row is the night priced with it; otherwise the
            ' default-rate tier is tried.
            If rstemp.RecordCount <> 0 Then


                ' TTotal is reset for each night so that only this night's amounts are added to
                ' GTotal.
                TTotal = 0
                ' Saturday and Sunday nights read builder rows with rateBuilderWType = 1; all
                ' other nights use rateBuilderWType = 0. Adult prices use rateBuilderAType = 0 and
                ' child prices use rateBuilderAType = 1.
                If (Weekday(Da) = vbSaturday) Or (Weekday(Da) = vbSunday) Then

                    check_RS2()
                    ' maxAdult is the room's adult capacity; it decides how many per-adult price
                    ' rows are summed and how many adults are charged at the extra-adult price.
                    rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))

                    w = rs2.Fields("maxAdult").Value
                    ' The adult count typed on the form is compared as a number with the capacity
                    ' w.
                    If Me.txtAdults.Text > w Then

                        ' Adds the builder price for each adult slot 1 through w, where
                        ' rateBuilderAdults names the slot. Each slot is summed separately, so a
                        ' missing slot simply adds nothing.
                        For i = 1 To w

                            check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                            ' SUM over no rows returns NULL, which is counted as zero so a missing
                            ' price row does not break the total.
                            TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                        Next

                        check_RS2()
                        ' The row with rateBuilderAdults = 0 holds the price for each adult beyond
                        ' the room's capacity.
                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                        ' Worked example: 4 adults in a room with maxAdult 2, slot prices 100 and
                        ' 50, and an extra-adult price of 30 give 100 + 50 + (4 - 2) × 30 = 210.
                        TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                        check_RS2()
                        ' Reads how many children stay free on this rate for this reservation and
                        ' room. In this branch the field is read without a RecordCount check, so a
                        ' missing row raises an error and ErrorHandler ends the method before the
                        ' labels are set.
                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                        chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                        ' Children are charged only for the count above the free allowance; equal
                        ' or fewer adds nothing.
                        If Me.txtChilds.Text > chldnonchurgeable Then
                            check_RS2()
                            ' The child price row is the one with rateBuilderAType = 1 and
                            ' rateBuilderAdults = 0.
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                            ' Worked example: 3 children, 1 free and a child price of 20 add (3 -
                            ' 1) × 20 = 40, so the night in the example above totals 250.
                            TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                        End If
                    Else

                        ' When the adults fit the room, only the slots 1 through the adult count
                        ' are summed and no extra-adult charge applies. For example, 2 adults with
                        ' slot prices 100 and 50 give 150.
                        For i = 1 To CInt(Me.txtAdults.Text)


                            check_RS2()
                            sqlny = "select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt
                            rs2.Open(sqlny, Cnn)

                            If rs2.RecordCount <> 0 Then


                                TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                            End If

                        Next

                        check_RS2()
                        ' This branch checks for a row before reading the free-child count, so a
                        ' missing row leaves children uncharged instead of raising an error.
                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))

                        If rs2.RecordCount <> 0 Then

                            chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                            If Me.txtChilds.Text > chldnonchurgeable Then
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If

                Else


                    ' Weekday nights follow the same steps as weekends but read builder rows with
                    ' rateBuilderWType = 0.
                    check_RS2()
                    rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))
                    w = rs2.Fields("maxAdult").Value
                    If Me.txtAdults.Text > w Then

                        For i = 1 To w


                            check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                            TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                        Next

                        check_RS2()
                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                        TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))

                        check_RS2()
                        ' The free-child count comes from the reservation's own rate row, matched
                        ' by rate ID, reservation and the room number set by the UPDATE at the
                        ' top.
                        rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))

                        chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value

                        If Me.txtChilds.Text > chldnonchurgeable Then

                            check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                            TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                        End If

                    Else
                        For i = 1 To CInt(Me.txtAdults.Text)
                            check_RS2()

                            sqlq = "select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt
                            rs2.Open(sqlq, Cnn)

                            TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                        Next

                        check_RS2()
                        ' Parameterised only for the room number; the rate ID and reservation
                        ' number are joined into the text.
                        sqlchild = "select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt
                        rs2.Open(BuildCommand(sqlchild, Me.lblRoomNo.Text))
                        If rs2.RecordCount <> 0 Then
                            chldnonchurgeable = IIf(IsDBNull(rs2.Fields("rateChildNotChargable").Value), "", rs2.Fields("rateChildNotChargable").Value)
                            If Me.txtChilds.Text > chldnonchurgeable Then

                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If
                End If

                ' Adds the night's amount from the first-tier rate to the stay total.
                GTotal = GTotal + TTotal
            Else
                check_RStemp()

                ' Second tier: any rate marked rateDefault = 1 for this room's type whose dates
                ' cover the night. It is reached only when the form's rate does not cover that
                ' night.
                rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateDefault)=1) AND ((room_rate.rateFromDate)<=?) AND ((room_rate.rateToDate)>=?) AND ((room.room_no)=?));", CStr(Da), CStr(Da), Me.lblRoomNo.Text))

                ' When a default rate is found, the night is priced with the same adult,
                ' extra-adult and child steps as the first tier.
                If rstemp.RecordCount <> 0 Then


                    TTotal = 0
                    ' Weekend pricing for the default rate again uses rateBuilderWType = 1; the
                    ' rate ID now comes from the default-rate row in rstemp.
                    If (Weekday(Da) = vbSaturday) Or (Weekday(Da) = vbSunday) Then

                        check_RS2()
                        rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))

                        w = rs2.Fields("maxAdult").Value
                        If Me.txtAdults.Text > w Then

                            For i = 1 To w

                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                            Next

                            check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                            TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            check_RS2()
                            ' Builder and reservation-rate rows are looked up under the default
                            ' rate's ID, so a night adds nothing for prices this reservation has
                            ' no rows for.
                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                            chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                            If Me.txtChilds.Text > chldnonchurgeable Then
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        Else


                            For i = 1 To CInt(Me.txtAdults.Text)


                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                            Next
                            check_RS2()

                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                            chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                            If Me.txtChilds.Text > chldnonchurgeable Then
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If

                        End If


                    Else


                        ' Weekday pricing for the default rate with rateBuilderWType = 0.
                        check_RS2()
                        rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))
                        w = rs2.Fields("maxAdult").Value
                        If Me.txtAdults.Text > w Then

                            For i = 1 To w


                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                            Next

                            check_RS2()
                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                            TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            check_RS2()
                            rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                            chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                            If Me.txtChilds.Text > chldnonchurgeable Then
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If

                        Else


                            For i = 1 To CInt(Me.txtAdults.Text)


                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)


                                TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                            Next
                            check_RS2()
                            sqlq = "select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt
                            ' As on the other unchecked paths, a missing rateChildNotChargable row
                            ' raises an error that goes to ErrorHandler.
                            rs2.Open(BuildCommand(sqlq, Me.lblRoomNo.Text))
                            chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                            If Me.txtChilds.Text > chldnonchurgeable Then
                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                            End If
                        End If
                    End If
                    ' Adds the night's amount from the default rate to the stay total.
                    GTotal = GTotal + TTotal
                Else

                    check_RStemp()

                    ' Third tier: any rate for this room's type whose dates cover the night, with
                    ' no check on rate ID or default flag. If several match, the fields are read
                    ' from the recordset's current row, which is the first one after Open.
                    rstemp.Open(BuildCommand("SELECT room_rate.rateID, room_rate.rateDesc, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room_rate.rateFromDate)<=?) AND ((room_rate.rateToDate)>=?) AND ((room.room_no)=?));", CStr(Da), CStr(Da), Me.lblRoomNo.Text))

                    ' If even this finds nothing, the night adds nothing to GTotal but still
                    ' counts toward the x nights.
                    If rstemp.RecordCount <> 0 Then


                        TTotal = 0
                        ' Weekend pricing for the third-tier rate, using rateBuilderWType = 1.
                        If (Weekday(Da) = vbSaturday) Or (Weekday(Da) = vbSunday) Then

                            check_RS2()
                            rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))

                            w = rs2.Fields("maxAdult").Value
                            If Me.txtAdults.Text > w Then

                                For i = 1 To w

                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                    TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)
                                Next

                                check_RS2()
                                rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                check_RS2()
                                rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                                chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                                If Me.txtChilds.Text > chldnonchurgeable Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                    TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If

                            Else


                                For i = 1 To CInt(Me.txtAdults.Text)
                                    check_RS2()
                                    ' Slots 1 through the adult count are summed, since the adults
                                    ' fit within maxAdult.
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                    TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                                Next
                                check_RS2()
                                rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                                chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                                If Me.txtChilds.Text > chldnonchurgeable Then
                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                    TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                End If

                            End If


                        Else


                            check_RS2()
                            rs2.Open(BuildCommand("select maxAdult from room where room_no=?", Me.lblRoomNo.Text))
                            ' Only this weekday branch checks that the room row exists before
                            ' reading maxAdult; with no row the night adds nothing.
                            If rs2.RecordCount <> 0 Then
                                w = rs2.Fields("maxAdult").Value
                                If Me.txtAdults.Text > w Then

                                    For i = 1 To w



                                        check_RS2()
                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                        TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                                    Next

                                    check_RS2()
                                    rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                    TTotal = TTotal + ((Me.txtAdults.Text - w) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                    check_RS2()
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))
                                    ' A missing free-child row here leaves children uncharged
                                    ' rather than raising an error.
                                    If rs2.RecordCount <> 0 Then
                                        chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                                        If Me.txtChilds.Text > chldnonchurgeable Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                            TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If
                                    End If
                                Else


                                    ' The adults fit the room, so only their own slots are summed,
                                    ' with no extra-adult charge.
                                    For i = 1 To CInt(Me.txtAdults.Text)



                                        check_RS2()

                                        rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & i & " AND room_res_no = " & rt, Cnn)

                                        TTotal = TTotal + IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value)

                                    Next
                                    check_RS2()
                                    rs2.Open(BuildCommand("select rateChildNotChargable from room_reservation_rate where rateID = " & rstemp.Fields("rateID").Value & " AND room_no=? AND room_res_no = " & rt, Me.lblRoomNo.Text))

                                    ' Children beyond the free count are charged only when the
                                    ' reservation-rate row exists.
                                    If rs2.RecordCount <> 0 Then
                                        chldnonchurgeable = rs2.Fields("rateChildNotChargable").Value
                                        If Me.txtChilds.Text > chldnonchurgeable Then
                                            check_RS2()
                                            rs2.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from room_reservation_rate_builder where rateBuilderRateID = " & rstemp.Fields("rateID").Value & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0 & " AND room_res_no = " & rt, Cnn)

                                            TTotal = TTotal + ((Me.txtChilds.Text - chldnonchurgeable) * IIf(IsDBNull(rs2.Fields("Ttotal").Value), 0, rs2.Fields("Ttotal").Value))
                                        End If
                                    End If

                                End If
                            End If
                        End If

                        ' Adds the night's amount from the third-tier rate to the stay total.
                        GTotal = GTotal + TTotal
                    End If

                End If

            End If
            ' Counts every day handled, whether or not a rate was found, so the cap at the top of
            ' the loop limits days and not priced nights.
            cc = cc + 1

        Next

        ' Shows the stay total with two decimals, a leading zero, negatives in parentheses and
        ' default digit grouping.
        lblTotalBalanceDue.Text = FormatCurrency(GTotal, 2, TriState.True, TriState.True, TriState.UseDefault)

        ' The guest balance shows the same total, since nothing is deducted from GTotal here.
        lblGuestBalance.Text = FormatCurrency(GTotal, 2, TriState.True, TriState.True, TriState.UseDefault)

ExitHere:
        Exit Sub

' Any runtime error in the method lands here: the message shows the error text and source, then
' Resume ExitHere leaves the method. The labels keep their earlier values, but the room-number
' updates already run stay in the database.
ErrorHandler:
        MsgBox(Err.Description & "-" & Err.Source)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Wraps a SQL text with positional ? markers into an ADO text command on the shared connection
    ''' Cnn. Values are bound in argument order, so the count and order of values must match the
    ''' markers. Callers either Execute the result or pass it to Recordset.Open as the source.
    ''' </summary>
    Public Function BuildCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As Object In values
            ' The type of each parameter is taken from the runtime type of its value: only String
            ' gets a text parameter.
            If TypeOf value Is String Then
                ' Text parameters are sized to the string's length, with at least 1 so an empty
                ' string still gets a valid size. For example, "12" is bound as a two-character
                ' parameter.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, CStr(value).Length), value))
            Else
                ' Every value that is not a String, such as the Long from CLng or the Integer
                ' reservation number, is bound as adInteger.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , value))
            End If
        Next
        ' The command is returned unexecuted; the caller decides whether to run it or open a
        ' recordset on it.
        Return cmd
    End Function

End Class
