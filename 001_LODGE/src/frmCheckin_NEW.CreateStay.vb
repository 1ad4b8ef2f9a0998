' Records a new room stay for the check-in form and links the room's default rate to it. CreateRD
' inserts a room_transaction row from the form's date, user, adult and child counts and night
' audit ID. It reads the new identity back into lblTransCode and T, then looks up the default rate
' for the room's type. When that rate is not yet linked to the transaction, it lists it in
' lstRate. It then either copies the rate and its builder rows under the new number (blnAdd True)
' or moves rows saved under OldCode to it.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    Private Sub CreateRD()

        ' The statements run one by one with no database transaction, so a failure partway leaves
        ' the earlier inserts in place; the catch only reports and logs.
        Try

            Dim strURD As String
            ' CLng throws on empty or non-numeric adult or child counts, which lands in the catch
            ' before anything is written; doubling single quotes keeps the date text inside its
            ' SQL literal.
            strURD = " insert into room_transaction ( room_trans_date,room_trans_PersonID,room_adults,room_childs,NightAuditID) " &
                     " values ( '" & Replace(datelbl.Text, "'", "''") & "', " & UserID & ", " & CLng(txtAdults.Text) & ", " & CLng(txtChilds.Text) & "," & NewNightAuditID & ")"

            Cnn.Execute(strURD)
            check_RS()
            ' The identity of the row inserted just above on this connection.
            rs.Open("SELECT @@IDENTITY AS id", Cnn)
            ' This must be read before any other insert on Cnn, since @@IDENTITY reflects the
            ' latest identity value generated on the connection.
            lblTransCode.Text = rs.Fields("id").Value
            ' T carries the new transaction number into the later lookups and the OldCode update.
            T = lblTransCode.Text
            check_RStemp()
            ' Finds rates of the room's type whose rateDefault is 1, treating a null flag as 0;
            ' for example, a room of type 3 matches only type 3 rates marked default.
            strURD = "SELECT room_rate.rateID, room_rate.rateDesc,room_rate.rateFromDate, room_rate.rateToDate, room_rate.rate_ChargeTourLevy " &
                     "FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID " &
                     "WHERE (((room.room_no)='" & Replace(lblRoomNo.Text, "'", "''") & "')) and IsNull(room_rate.rateDefault,0)=1;"
            rstemp.Open(strURD, Cnn)

            ' Only the current (first) row of rstemp is used, so any further default rates for the
            ' type are ignored.
            If rstemp.RecordCount <> 0 Then
                check_RS2()

                rs2.Open("select * from room_transaction_rate_tran where room_trans_no=" & T & " and " &
                         "room_no='" & Replace(lblRoomNo.Text, "'", "''") & "' and rateID=" & rstemp.Fields("rateID").Value, Cnn)

                ' Skips everything when this rate is already linked to the transaction and room,
                ' so nothing is duplicated.
                If rs2.RecordCount = 0 Then
                    lst = lstRate.ListItems.Add( , , rstemp.Fields("rateDesc"))
                    If blnAdd = True Then
                        ' Copies the rate's columns into the per-transaction table under this
                        ' transaction and room, with rateCode fixed at 1.
                        Cnn.Execute("insert into room_transaction_rate_tran " &
                                    "(room_trans_no,room_no,rateID," &
                                    "typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," &
                                    "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable," &
                                    "rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult," &
                                    "rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," &
                                    "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " &
                                    "select " & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', " & rstemp.Fields("rateID").Value & ", " &
                                    " room_rate.typeID, 1, room_rate.rateFromDate, room_rate.rateToDate, " &
                                    "room_rate.rateDesc, room_rate.rateAvailToUseSun, room_rate.rateAvailToUseMon, room_rate.rateAvailToUseTue, " &
                                    "room_rate.rateAvailToUseWed, room_rate.rateAvailToUseThu, room_rate.rateAvailToUseFri, room_rate.rateAvailToUseSat, " &
                                    "room_rate.rateChargeType, room_rate.rateTaxable, room_rate.rateShowOnRegCard, room_rate.rateChildNotChargable, " &
                                    "room_rate.rateWDay1Adult, room_rate.rateWDay2Adult, room_rate.rateWDay3Adult, room_rate.rateWDay4Adult, " &
                                    "room_rate.rateWDayExtraAdult, room_rate.rateWDayExtraChild, room_rate.rateWEnd1Adult, room_rate.rateWEnd2Adult, " &
                                    "room_rate.rateWEnd3Adult, room_rate.rateWEnd4Adult, room_rate.rateWEndExtraAdult, room_rate.rateWEndExtraChild, " &
                                    "room_rate.rateDiscountType, room_rate.rateDiscountPerAmount, room_rate.rateDiscountStartDay, room_rate.rate_disabled, room_rate.rate_ChargeTourLevy " &
                                    "from room_rate " &
                                    "where (((room_rate.rateID)=" & rstemp.Fields("rateID").Value & "));")

                        Dim SQLRDR As String

                        ' Copies every rate_builder row belonging to the same rate under this
                        ' transaction and room.
                        SQLRDR = "insert into room_transaction_rate_builder_tran (room_trans_no,room_no,rateBuilderID,rateBuilderRateID," &
                                 "rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " &
                                 "select " & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, " &
                                 "rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, " &
                                 "rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " &
                                 "from rate_builder " &
                                 "where (((rate_builder.rateBuilderRateID)=" & rstemp.Fields("rateID").Value & "));"

                        Cnn.Execute(SQLRDR)
                    Else
                        ' Rows previously saved under OldCode are renumbered to the new
                        ' transaction, for example from 57 to 112, in both the rate and rate
                        ' builder tables so they stay paired.
                        Cnn.Execute("Update room_transaction_rate_tran Set room_trans_no =  " & T & " Where room_trans_no = " & OldCode)
                        Cnn.Execute("Update room_transaction_rate_builder_tran Set room_trans_no =  " & T & " Where room_trans_no = " & OldCode)
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->rsFILTER() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
