' Handles the main form's context-menu commands for the grid cell picked by nRow and nCol, whose
' value in arrData is read as a reservation number or, for a checked-in room, a transaction
' number. Database work goes through the shared connection Cnn and the shared recordsets rs and
' rs1, and check_RS or check_RS1 is called before each Open. Cancelling and confirming change rows
' keyed on room_res_no, then call cmdCalRef_Click so the calendar is drawn again. The other items
' open dialogs for deposits, guest details, reports, payouts, countries and printing, handing over
' the selected number where the dialog needs it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Dim a As Object

    Public WithEvents mnuIn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuout As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Cancels the selected reservation only when its deposits total zero. After the user confirms,
    ''' it deletes the reservation and its rate, rate builder and night audit rows, then refreshes
    ''' the calendar. For example, deposits of 50 and 25 sum to 75, so cancellation is refused and
    ''' the message shows 75 as currency.
    ''' </summary>
    Public Sub mnuConfirmationCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfirmationCancel.Click

        check_RS1() 'check if Rs is open
        ' Sum over no deposit rows gives NULL, so IsNull turns it into 0 and a reservation without
        ' deposits counts as having none. This handler has no error trap.
        rs1.Open(("select IsNull(Sum(deposit),0) as deposit from deposit where room_res_no = " & CInt(arrData(nRow, nCol))), Cnn)

        ' Val turns the summed field into a number, so any nonzero total blocks cancellation, a
        ' negative one included.
        If Val(rs1.Fields("deposit").Value) = 0 Then
            If MsgBox("Are you sure do you want to delete Reservation No. " & CInt(arrData(nRow, nCol)), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' All four deletes use the same room_res_no. Answering No leaves every row in
                ' place, but the calendar is still refreshed below.
                Cnn.Execute("delete from room_reservation where room_res_no = " & CInt(arrData(nRow, nCol)))
                Cnn.Execute("delete from room_reservation_rate where room_res_no = " & CInt(arrData(nRow, nCol)) & ";")
                Cnn.Execute("delete from room_reservation_rate_builder where room_res_no = " & CInt(arrData(nRow, nCol)) & ";")
                Cnn.Execute("delete from room_reservation_night_audit where room_res_no = " & CInt(arrData(nRow, nCol)) & ";")

            End If
        Else
            ' Exit Sub skips the refresh, because nothing was changed.
            MsgBox("Reservation cancellation is not allowed. Since there is a deposit of : " & FormatCurrency(Val(rs1.Fields("deposit").Value), 2) & " on this reservation.", MsgBoxStyle.Information)
            Exit Sub
        End If
        System.Windows.Forms.Application.DoEvents()

        cmdCalRef_Click(cmdCalRef, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Builds a prompt from the guest's name, the room and the stay dates. On Yes it marks the
    ''' reservation Confirmed, writes an audit entry, tells the user and redraws the calendar.
    ''' </summary>
    Public Sub mnuConfirmationRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfirmationRes.Click
        ' A failing step ends the handler and its error is shown.
        On Error GoTo ErrorHandler

        check_RS()  'check if Rs is open
        ' Convert style 103 makes SQL Server return the dates as dd/mm/yyyy text, ready to join
        ' into the prompt.
        rs.Open(("select room_no , guest.first_name +' '+ guest.last_name as GuestName " _
                & ", Convert(varchar,room_reservation.date_reserved,103) as date_reserved " _
                & ",Convert(varchar,room_reservation.lenght_of_stay,103) as lenght_of_stay " _
                & " from room_reservation inner join guest on guest.guest_id = room_reservation.guest_id " _
                & "where room_reservation.room_res_no = " & CInt(arrData(nRow, nCol))), Cnn)

        Dim GuestName As String = ""

        ' When no reservation row matches, GuestName stays empty and the prompt shows only the
        ' number.
        If rs.RecordCount > 0 Then
            GuestName = rs.Fields("GuestName").Value & " to Room No-" & rs.Fields("room_no").Value & " staying from " &
                                         rs.Fields("date_reserved").Value & " to " & rs.Fields("lenght_of_stay").Value & " ?"
        End If

        If MsgBox("Are you sure you wish to confirm Room Reservation No : " & CInt(arrData(nRow, nCol)) &
                  Environment.NewLine & GuestName, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Cnn.Execute("update room_reservation set status = 'Confirmed' where room_res_no = " & CInt(arrData(nRow, nCol)))
            ' The audit entry uses the raw cell value, not the CInt conversion.
            AuditTrack(userLogin & " has  made a confirmation for reservation  No " & arrData(nRow, nCol))
            MsgBox("Room Reservation No " & CInt(arrData(nRow, nCol)) & " has been confirmed", MsgBoxStyle.Information)

            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()

            cmdCalRef_Click(cmdCalRef, New System.EventArgs())

        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Public Sub mnucountry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmCountry.ShowDialog()
    End Sub

    Public Sub mnuD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        FrmAbout.ShowDialog(Me)
        Exit Sub
    End Sub


    ''' <summary>
    ''' Hands the first three columns of the reservation row to frmSplitTenderDep.depA by position,
    ''' so the table's column order decides what depA receives.
    ''' </summary>
    Public Sub mnuDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeposit.Click
        On Error GoTo ErrorHandler

        check_RS1()
        rs1.Open(("select * from room_reservation where room_reservation.room_res_no = " & CInt(arrData(nRow, nCol))), Cnn)
        frmSplitTenderDep.depA(rs1.Fields(0).Value, rs1.Fields(1).Value, rs1.Fields(2).Value, True)
        Exit Sub
' Any error, such as a non-numeric cell or no matching row, ends the handler with no message.
ErrorHandler:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same deposit flow for a checked-in room, but it reads the transaction row and picks its
    ''' fields by name. Errors are shown to the user here.
    ''' </summary>
    Public Sub mnuDepositC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDepositC.Click
        Try

            check_RS1() 'check if Rs is open
            rs1.Open(("select * from room_transaction where room_transaction.room_trans_no = " & CInt(arrData(nRow, nCol))), Cnn)
            frmSplitTenderDep.depC(rs1.Fields("room_trans_no").Value, rs1.Fields("guest_id").Value, rs1.Fields("room_no").Value, True)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub mnuExtraC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExtraC.Click
        frmRestaurant.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Passes the number with mode "C" to depA before the modal dialog opens. If CInt fails, the
    ''' handler exits without showing the form.
    ''' </summary>
    Public Sub mnuGuestInfoC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGuestInfoC.Click
        On Error GoTo ErrorHandler

        frmGuestInfo.depA(CInt(arrData(nRow, nCol)), "C")
        frmGuestInfo.ShowDialog()
        Exit Sub
ErrorHandler:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same as the "C" handler above, but passes mode "R".
    ''' </summary>
    Public Sub mnuGuestInfoR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGuestInfoR.Click
        On Error GoTo ErrorHandler

        frmGuestInfo.depA(CInt(arrData(nRow, nCol)), "R")
        frmGuestInfo.ShowDialog()
        Exit Sub
ErrorHandler:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Check-in from the context menu reuses mnuIn_Click, with mnuIn as the sender.
    ''' </summary>
    Public Sub mnuInC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInC.Click
        mnuIn_Click(mnuIn, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Check-out is forwarded the same way, to mnuOut_Click with mnuout as the sender.
    ''' </summary>
    Public Sub mnuoutC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuoutC.Click
        mnuOut_Click(mnuout, New System.EventArgs())
    End Sub

    Public Sub mnuPayouts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmPayout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints an image of this form straight to the printer, with no preview or print dialog.
    ''' </summary>
    Public Sub mnuPrintGrid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        'Printing
        Dim PrintForm1 As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PrintForm1.Form = Me
        PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        PrintForm1.Print()

    End Sub

    Public Sub mnuRCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        fillCal()
    End Sub

    Public Sub mnuRep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmReports.ShowDialog()
        Exit Sub
    End Sub

End Class
