' Creates a room reservation and attaches rate rows to it by copying rate definitions from the
' room's type into per-reservation tables. CreateRD inserts the room_reservation row and reads
' back its new key into lblTransCode and T. It then either copies the type's default rate and its
' rate_builder lines under that key or, when blnAdd is False, moves existing rate rows from
' OldCode onto it. CreateRoomReservationRates overwrites the rate row filed under lblTransCode
' with a rate of the room's type and rebuilds its builder lines, so lblTransCode must already hold
' a reservation number. Errors are shown in a message box and logged rather than raised.
Imports ADODB
Partial Class Reservation_NEW
    Inherits System.Windows.Forms.Form

#Region "Auto Update"
    Private Sub CreateRD()
        Try
            Dim Str As String
            ' Text values have single quotes doubled so they stay inside their SQL literals. The
            ' adult and child counts use the invariant culture so a comma decimal separator cannot
            ' break the value list. The value of GetNewNightAuditID is written as NightAuditID.
            Str = " insert into room_reservation ( reservation_date,date_reserved,status,room_res_PersonID,room_adults,room_childs, NightAuditID)  values ( '" & Replace(lblDate.Text, "'", "''") & "', '" & Replace(datelbl.Text, "'", "''") & "', '" & Replace(Status & "", "'", "''") & "'," & UserID & ", " & txtAdults.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & txtChilds.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & GetNewNightAuditID & ")"
            cnn.Execute(Str)

            check_RS()
            ' The identity of the row inserted just above on this connection.
            rs.Open("SELECT @@IDENTITY AS id", Cnn)
            ' The new key is shown in lblTransCode and copied to T. Every later statement here
            ' files rate rows under it, and CreateRoomReservationRates reads it back from
            ' lblTransCode.
            lblTransCode.Text = rs.Fields("id").Value
            T = lblTransCode.Text
            ''''''Room reservation Rates''''''''
            check_RStemp()

            ' Picks the rate flagged as default (a NULL rateDefault counts as 0) for the type of
            ' the room in lblRoomNo. Only the first returned row is used below, so any other
            ' default-flagged rates for the same type are ignored.
            Str = "SELECT room_rate.rateID, room_rate.rateDesc,room_rate.rateFromDate, room_rate.rateToDate, room_rate.rate_ChargeTourLevy FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room.room_no)='" & Replace(lblRoomNo.Text, "'", "''") & "')) and IsNull(room_rate.rateDefault,0)=1;"
            rstemp.Open(Str, Cnn)
            ' With no default rate for the room's type, no rate rows are written and nothing is
            ' added to lstRate.
            If rstemp.RecordCount <> 0 Then

                check_RS2()
                ' Checks for a rate row already filed for this reservation, room and rate; if one
                ' exists, neither lstRate nor the tables change.
                rs2.Open("select * from room_reservation_rate_tran where room_res_no=" & T & " and room_no='" & Replace(lblRoomNo.Text, "'", "''") & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)
                If rs2.RecordCount = 0 Then
                    ''''''''''Insert into room_reservation_rate_tran
                    lst = lstRate.ListItems.Add(, , rstemp.Fields("rateDesc"))
                    ' A new reservation snapshots the whole room_rate row into
                    ' room_reservation_rate_tran with rateCode set to 1. Later edits to room_rate
                    ' therefore do not reach rates already attached here.
                    If blnAdd = True Then
                        cnn.Execute("insert into room_reservation_rate_tran (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," & _
                        "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) select " _
                        & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', " & rstemp.Fields("rateID").Value & ",  room_rate.typeID, 1, room_rate.rateFromDate, room_rate.rateToDate, room_rate.rateDesc, room_rate.rateAvailToUseSun, room_rate.rateAvailToUseMon, room_rate.rateAvailToUseTue, room_rate.rateAvailToUseWed, room_rate.rateAvailToUseThu, room_rate.rateAvailToUseFri, room_rate.rateAvailToUseSat, room_rate.rateChargeType, room_rate.rateTaxable, room_rate.rateShowOnRegCard, room_rate.rateChildNotChargable, room_rate.rateWDay1Adult, room_rate.rateWDay2Adult, room_rate.rateWDay3Adult, room_rate.rateWDay4Adult, room_rate.rateWDayExtraAdult, room_rate.rateWDayExtraChild, room_rate.rateWEnd1Adult, room_rate.rateWEnd2Adult, room_rate.rateWEnd3Adult, room_rate.rateWEnd4Adult," & _
                        " room_rate.rateWEndExtraAdult, room_rate.rateWEndExtraChild, room_rate.rateDiscountType, room_rate.rateDiscountPerAmount, room_rate.rateDiscountStartDay, room_rate.rate_disabled, room_rate.rate_ChargeTourLevy from room_rate where (((room_rate.rateID)=" & rstemp.Fields("rateID").Value & "));")

                        Dim Ss As String
                        ' Copies every rate_builder line of the same rate under the new
                        ' reservation number and room, matching the rate row inserted just above.
                        Ss = "insert into room_reservation_rate_builder_tran (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & "));"
                        cnn.Execute(Ss)
                    Else
                        ' When blnAdd is False, the rows stored under OldCode are re-keyed instead
                        ' of copied again. Both tables are updated so builder lines keep matching
                        ' their rate row; for example, with OldCode 57 and a new key 62, all rows
                        ' for 57 become 62.
                        cnn.Execute("Update room_reservation_rate_tran Set room_res_no =  " & T & " Where room_res_no = " & OldCode)
                        cnn.Execute("Update room_reservation_rate_builder_tran Set room_res_no =  " & T & " Where room_res_no = " & OldCode)
                    End If
                End If
            End If


        Catch ex As Exception
            ' Reporting ends the method without rethrowing, so the caller continues even when the
            ' reservation row was inserted but its rate rows were not.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->CreateRD() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub CreateRoomReservationRates()
        Try
            Dim Str As String

            check_RS()
            ' If the room number is not found, reading typeID from the empty result raises an
            ' error that the Catch below reports.
            rs.Open("select typeID from Room where room_no = '" & Replace(lblRoomNo.Text, "'", "''") & "'", Cnn)
            check_RS2()
            ' Returns every rate of the type, with no default filter. Only the first row is used,
            ' so the applied rate depends on the order the database returns them.
            rs2.Open(" select * from room_rate where typeID = " & rs.Fields("typeID").Value, Cnn)
            If rs2.RecordCount <> 0 Then

                ' Overwrites the rate row(s) under lblTransCode with the chosen rate; if none
                ' exist, nothing is updated, though the builder lines are still rebuilt. Only
                ' dates, code, description and weekday and weekend amounts are copied;
                ' availability, tax, discount and levy columns keep their earlier values.
                Str = " Update room_reservation_rate_tran set " _
                    & "rateID = " & rs2.Fields("rateID").Value & _
                      ",typeID =" & rs2.Fields("typeID").Value & _
                      ",rateCode = '" & Replace(rs2.Fields("rateCode").Value & "", "'", "''") & _
                      "',rateFromDate = '" & rs2.Fields("rateFromDate").Value & _
                      "',rateWEnd1Adult = " & rs2.Fields("rateWEnd1Adult").Value & _
                      ",rateWEnd2Adult = " & rs2.Fields("rateWEnd2Adult").Value & _
                      ", rateWEnd3Adult = " & rs2.Fields("rateWEnd3Adult").Value & _
                      ", rateWEnd4Adult = " & rs2.Fields("rateWEnd4Adult").Value & _
                      ", rateWEndExtraAdult = " & rs2.Fields("rateWEndExtraAdult").Value & _
                      ", rateWEndExtraChild = " & rs2.Fields("rateWEndExtraChild").Value & _
                      ", rateToDate = '" & rs2.Fields("rateToDate").Value & _
                      "',rateDesc ='" & Replace(rs2.Fields("rateDesc").Value & "", "'", "''") & _
                      "' , rateWDay1Adult =" & rs2.Fields("rateWDay1Adult").Value & _
                      ",rateWDay2Adult= " & rs2.Fields("rateWDay2Adult").Value & _
                      ",rateWDay3Adult = " & rs2.Fields("rateWDay3Adult").Value & _
                      ",rateWDay4Adult = " & rs2.Fields("rateWDay4Adult").Value & _
                      ",rateWDayExtraAdult = " & rs2.Fields("rateWDayExtraAdult").Value & _
                      ",rateWDayExtraChild = " & rs2.Fields("rateWDayExtraChild").Value & _
                      "," & " room_no = '" & Replace(lblRoomNo.Text, "'", "''") & "' Where room_res_no =" & lblTransCode.Text & ""
                cnn.Execute(Str)


                ' Old builder lines are deleted first so lines from a previously applied rate do
                ' not remain beside the new ones.
                cnn.Execute(" Delete from room_reservation_rate_builder_tran where room_res_no = " & lblTransCode.Text)


                ' Rebuilds the builder lines from rate_builder for the rate just written into the
                ' rate row.
                Str = "insert into room_reservation_rate_builder_tran (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & "" & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & rs2.Fields("rateID").Value & "));"
                cnn.Execute(Str)

            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->CreateRoomReservationRates() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub


#End Region

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

End Class
