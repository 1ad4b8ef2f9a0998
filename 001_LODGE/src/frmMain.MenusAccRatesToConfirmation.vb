' Menu handlers of the main form that open dialogs, plus a handler that turns a reservation into a
' check-in. The check-in handler takes the reservation number from arrData at the selected nRow
' and nCol and reads that reservation for a Yes/No prompt. On Yes it does several writes inside
' one transaction on Cnn: it marks the reservation and room, creates the stay, copies rate,
' rate-builder and night-audit rows, moves deposits and adds an archive row. After the commit it
' prints the stay's report and runs the cmdCalRef handler. Each query first calls the matching
' check_ helper for the object it opens.
Imports System.Math
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.String
Imports System.Data.SqlClient
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mnuAdmin_Click compares this text against "open" to choose which dialog to show.
    ''' </summary>
    Public nad As String

    ''' <summary>
    ''' ShowDialog makes the rate dialog modal with this form as owner, so the call returns only
    ''' when the dialog closes.
    ''' </summary>
    Public Sub mnuAccRates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmRoomRate.ShowDialog(Me)

    End Sub

    Public Sub mnuAdmin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        nad = "open"
        ' A value of "open" routes to the user password dialog, and any other value routes to the
        ' admin area dialog.
        If nad = "open" Then
            frmUserPasswords.ShowDialog(Me)
        Else
            frmAdminArea.ShowDialog(Me)
        End If
    End Sub

    Public Sub mnuArchive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The archive dialog is shown modally, with this form as its owner.
        frmINOUT.ShowDialog(Me)

    End Sub

    Public Sub mnuCashup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The cash-up form is shown only when its Setup call returns True, so nothing appears if
        ' Setup reports False.
        If frmCashup.Setup = True Then
            ' A style of 1 asks the compatibility helper for a modal display owned by this form.
            VB6.ShowForm(frmCashup, 1, Me)
        End If
    End Sub

    Public Sub mnuComp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The company dialog is shown modally, with this form as its owner.
        frmCompany.ShowDialog(Me)

    End Sub

    Public Sub mnuConfig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The database setup dialog is shown modally, with this form as its owner.
        SetupDB.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' The reservation checked in is the one whose number is stored in the arrData cell at nRow,
    ''' nCol, and every query below reuses that same cell.
    ''' </summary>
    Public Sub mnuConfirmationC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfirmationC.Click
        ' Any failing statement jumps to Err. Inside the check-in's transaction, Err undoes the
        ' steps already made and reports the error, so a failed step leaves no partial check-in;
        ' elsewhere its Resume Next carries on with the following statement.
        On Error GoTo Err
        ' Receives the reservation's guest_id during the second read.
        Dim newId As Object
        ' inTrans is set to True right after BeginTrans and back to False right after CommitTrans,
        ' so the Err handler rolls back only while the transaction is open.
        Dim inTrans As Boolean
        check_RS()
        ' Style 103 formats both dates as dd/mm/yyyy for the prompt. CInt limits the selected
        ' reservation number to the Integer range.
        rs.Open("select room_no , guest.first_name +' '+ guest.last_name as GuestName , Convert(varchar,room_reservation.date_reserved,103) as date_reserved ,Convert(varchar,room_reservation.lenght_of_stay,103) as lenght_of_stay  from room_reservation inner join guest on guest.guest_id = room_reservation.guest_id where room_reservation.room_res_no = " & CInt(arrData(nRow, nCol)), Cnn)
        Dim x As String
        x = ""
        ' With no matching reservation, x stays empty and the prompt shows only its question line;
        ' otherwise it reads like "Guest Name to Room No-12 staying from A to B ?".
        If rs.RecordCount > 0 Then
            x = rs.Fields("GuestName").Value & " to Room No-" & rs.Fields("room_no").Value & " staying from " & rs.Fields("date_reserved").Value & " to " & rs.Fields("lenght_of_stay").Value & " ?"

        End If
        ' Only a Yes answer reaches the writes; No ends the handler with the database untouched.
        If MsgBox("Are you sure you wish to Check-In:" & Environment.NewLine & x, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim newIdInOUT As Object
            Dim newTRANSNo As Object
            Dim newTRANSNoar As Object
            Dim newroomr As Object
            Dim newcheckin As Object
            Dim decID As Short
            newIdInOUT = 1

            check_RS()
            ' This second read takes the unformatted columns, and it finishes before BeginTrans,
            ' so the transaction covers only writes.
            rs.Open("select * from room_reservation where room_reservation.room_res_no = " & CInt(arrData(nRow, nCol)), Cnn)

            newroomr = rs.Fields("room_no").Value
            newcheckin = rs.Fields("date_reserved").Value

            newId = rs.Fields("guest_id").Value
            newTRANSNo = rs.Fields("lenght_of_stay").Value
            newTRANSNoar = rs.Fields("snotes").Value


            ' From here until CommitTrans, a failing statement sends control to Err, which rolls
            ' back every write made since this point.
            Cnn.BeginTrans()
            inTrans = True
            Cnn.Execute("update room_reservation set status = 'CHECKED-IN' where room_res_no = " & CInt(arrData(nRow, nCol)))

            check_RStemp()
            rstemp.Open("select * from archive", Cnn)
            ' The loop probes archive for room_trans_no 2, 3 and so on, and stops at the first
            ' number with no row. If archive is not empty and rows exist for 2 and 3 but not 4, it
            ' ends at 4. If archive is empty, the loop body never runs.
            Do While rstemp.RecordCount > 0
                check_RStemp()
                newIdInOUT = newIdInOUT + 1
                rstemp.Open("select * from archive where room_trans_no = " & newIdInOUT, Cnn)
            Loop
            ' The subquery resolves the room from the reservation itself, so the room marked
            ' OCCUPIED is the reservation's room.
            Cnn.Execute("update room set status = 'OCCUPIED' where room_no in (select room_reservation.room_no from room_reservation where room_reservation.room_res_no = " & CInt(arrData(nRow, nCol)) & ")")

            check_RS2()
            Dim mm As Short
            mm = 0
            check_RS2()
            rs2.Open("select * from room_transaction", Cnn)
            ' decID is fetched once, so the new stay and the archive row carry the same
            ' declaration ID.
            decID = GetDecID()
            ' total_charges starts at 0, the current UserID and a fresh night-audit ID are stamped
            ' on the row, and room_res_no is copied so the MAX query that follows can find this
            ' row.
            Cnn.Execute("insert into room_transaction (room_trans_date,guest_id,room_no,lenght_of_stay,total_charges,rate_changed,rate_new,snotes," & _
                "room_trans_DeclarationID,room_trans_PersonID,room_adults,room_childs, NightAuditID, room_res_no) SELECT room_reservation.date_reserved," & _
                " room_reservation.guest_id, room_reservation.room_no, room_reservation.lenght_of_stay, 0 AS Expr1, room_reservation.rate_changed, " & _
                "room_reservation.rate_new, room_reservation.snotes, " & decID & ", " & UserID & ", room_reservation.room_adults, room_reservation.room_childs," & _
                GetNewNightAuditID & ", room_res_no From room_reservation WHERE (((room_reservation.room_res_no)=" & CInt(arrData(nRow, nCol)) & "))")
            check_RStemp()
            rstemp.Open("SELECT MAX(room_trans_no) AS id From room_transaction WHERE room_res_no = " & CInt(arrData(nRow, nCol)), Cnn)
            ' The new stay's number is taken as the highest room_trans_no created from this
            ' reservation by the insert above.
            ' The rate, rate-builder and night-audit copies that follow are all stamped with this
            ' number, so they must come after this line.
            newIdInOUT = rstemp.Fields("id").Value
            'Insert Into Table Rates
            Cnn.Execute("insert into room_transaction_rate (room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) select " & newIdInOUT & ", room_reservation_rate.room_no, room_reservation_rate.rateID, room_reservation_rate.typeID, room_reservation_rate.rateCode, room_reservation_rate.rateFromDate, room_reservation_rate.rateToDate, room_reservation_rate.rateDesc, room_reservation_rate.rateAvailToUseSun, room_reservation_rate.rateAvailToUseMon, room_reservation_rate.rateAvailToUseTue, room_reservation_rate.rateAvailToUseWed, room_reservation_rate.rateAvailToUseThu, room_reservation_rate.rateAvailToUseFri, room_reservation_rate.rateAvailToUseSat, room_reservation_rate.rateChargeType, room_reservation_rate.rateTaxable, room_reservation_rate.rateShowOnRegCard, room_reservation_rate.rateChildNotChargable, room_reservation_rate.rateWDay1Adult, room_reservation_rate.rateWDay2Adult, room_reservation_rate.rateWDay3Adult, room_reservation_rate.rateWDay4Adult, room_reservation_rate.rateWDayExtraAdult, " & _
            " room_reservation_rate.rateWDayExtraChild, room_reservation_rate.rateWEnd1Adult, room_reservation_rate.rateWEnd2Adult, room_reservation_rate.rateWEnd3Adult, room_reservation_rate.rateWEnd4Adult, room_reservation_rate.rateWEndExtraAdult, room_reservation_rate.rateWEndExtraChild, room_reservation_rate.rateDiscountType, room_reservation_rate.rateDiscountPerAmount, room_reservation_rate.rateDiscountStartDay, room_reservation_rate.rate_disabled, room_reservation_rate.rate_ChargeTourLevy From room_reservation_rate WHERE (((room_reservation_rate.room_res_no)=" & CInt(arrData(nRow, nCol)) & "));")
            'Insert Into Table Rate Builder
            Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & newIdInOUT & ", room_reservation_rate_builder.room_no, room_reservation_rate_builder.rateBuilderID, room_reservation_rate_builder.rateBuilderRateID, room_reservation_rate_builder.rateBuilderAllocatedAccID, room_reservation_rate_builder.rateBuilderAllocatedAccPrice, room_reservation_rate_builder.rateBuilderWType, room_reservation_rate_builder.rateBuilderAType, room_reservation_rate_builder.rateBuilderAdults From room_reservation_rate_builder WHERE (((room_reservation_rate_builder.room_res_no)=" & CInt(arrData(nRow, nCol)) & "));")
            'Insert Into Night Audit 

            Cnn.Execute("insert into room_transaction_night_audit (room_trans_no,room_trans_date,room_no,rateID,room_night_audit_date,room_night_audit_total,room_night_audit_TLevy) select " & newIdInOUT & ",  room_reservation_night_audit.reservation_date, room_reservation_night_audit.room_no, room_reservation_night_audit.rateID, room_reservation_night_audit.room_night_audit_date, room_reservation_night_audit.room_night_audit_total, room_reservation_night_audit.room_night_audit_TLevy From room_reservation_night_audit WHERE (((room_reservation_night_audit.room_res_no)=" & CInt(arrData(nRow, nCol)) & "));")
            ' Every deposit tied to the reservation is pointed at the new stay number, which the
            ' SQL passes as quoted text.
            Cnn.Execute("update deposit set room_trans_no = '" & newIdInOUT & "' where room_res_no = " & CInt(arrData(nRow, nCol)))
            check_RS1()
            rs1.Open("select * from archive", Cnn)

            ' The archive row uses the reservation's date_reserved as the check-in date and the
            ' same decID as the stay.
            Cnn.Execute("INSERT INTO archive (room_trans_no, guest_id, room_no, checkin_date, archive_DeclarationID) SELECT " & newIdInOUT & ", room_reservation.guest_id, room_reservation.room_no, room_reservation.date_reserved, " & decID & " FROM room_reservation WHERE room_reservation.room_res_no = " & CInt(arrData(nRow, nCol)))
            ' Committing here makes all of the above writes permanent together, and the printing
            ' and the cmdCalRef handler that follow run outside the transaction.
            Cnn.CommitTrans()
            inTrans = False
            ' DoEvents lets pending window messages run before the report is generated.
            Application.DoEvents()
            ' The report is generated for the newly created stay number.
            GenerateReportRePrint(newIdInOUT)
            Application.DoEvents()
            ' The cmdCalRef click handler is called directly with a new EventArgs, as if the
            ' button had been clicked, so it runs after the committed check-in.
            cmdCalRef_Click(cmdCalRef, New System.EventArgs())
        End If
        Exit Sub
Err:
        ' On a failure inside the transaction, the writes are undone, the error text is shown and
        ' the handler returns without resuming.
        If inTrans Then
            Cnn.RollbackTrans()
            MsgBox(Err.Description)
            Exit Sub
        End If
        Resume Next

    End Sub
End Class
