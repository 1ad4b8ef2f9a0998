' Fills this form's labels with one stay, read either as a reservation or as a room transaction
' depending on the type code passed to depA. The stay row supplies the guest id, room, dates,
' notes and occupancy. A guest lookup fills the guest and invoice-guest labels, a deposit sum
' fills the deposit label, and a separate rate table fills the room rate. Every query is opened on
' Cnn after its matching check_ call, and the stay row in rs is read completely before rs is
' reopened for the rate. Any error jumps to one handler that shows a message box.
Option Strict Off
Option Explicit On
Partial Friend Class frmGuestInfo
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sType "R" reads roomRes as a reservation number and "C" reads it as a room transaction
    ''' number. Any other value only stores the two arguments and leaves the labels as they were.
    ''' Neither ByRef argument is changed here.
    ''' </summary>
    Sub depA(ByRef roomRes As Integer, ByRef sType As String)
        ' The labels are blanked first, so a failing line such as a missing column, a null date
        ' or a closed connection leaves no text from an earlier stay. The handler reports the
        ' error and stops loading.
        On Error GoTo depLoadErr 'SET ERROR HANDLER

        ' Both arguments are stored in form-level fields before any query runs, so they are set
        ' even when a later query fails.
        localTypeR = sType
        localroomRes = roomRes
        If sType = "R" Or sType = "C" Then
            For Each ctl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {lblFName, lblInt, lblLName, lblTel, lblCell, lblEmail, lblFax, lblAdd, _
                    lblGuestIDInv, lblFNameInv, lblIntInv, lblLNameInv, lblTelInv, lblCellInv, lblEmailInv, lblFaxInv, lblAddInv, _
                    lblGuestID, lblRoom, lblLOS, lblSDate, lblEDate, lblNote, lblAC, lblDep, lblRoomRate}
                ctl.Text = " "
            Next
        End If
        If sType = "R" Then


            Call check_RS()
            ' roomRes is an Integer, so it is joined into the SQL as a bare number. The stay row
            ' stays in rs until the rate query reopens it.
            rs.Open("select * from room_reservation where room_reservation.room_res_no = " & roomRes, Cnn)
            If rs.RecordCount > 0 Then
                Call check_RStemp()
                ' guest_id is also joined without quotes, so it must be numeric for this SQL to
                ' parse.
                rstemp.Open("select * from guest where guest_id = " & rs("guest_id").Value, Cnn)

                If rstemp.RecordCount > 0 Then

                    ' IIf evaluates both branches before choosing, which is harmless here because
                    ' each branch only reads a field. A null field shows as a single space,
                    ' matching the blanked labels.
                    lblFName.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblInt.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLName.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTel.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCell.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmail.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFax.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAdd.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)

                    ' The invoice block is first filled with the stay guest's details, and the
                    ' invoice-guest lookup further down overwrites them. If that lookup finds no
                    ' row, these values remain. The id falls back to guest_id when inv_guest_id is
                    ' null.
                    lblGuestIDInv.Text = IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value)
                    lblFNameInv.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblIntInv.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLNameInv.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTelInv.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCellInv.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmailInv.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFaxInv.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAddInv.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)
                End If

                lblGuestID.Text = IIf(IsDBNull(rs("guest_id").Value), " ", rs("guest_id").Value)
                lblRoom.Text = IIf(IsDBNull(rs("room_no").Value), " ", rs("room_no").Value)
                ' Nights are the whole-day difference between the start date and the
                ' lenght_of_stay date, which is also shown as the end date. A same-day stay counts
                ' as 1. For example, a start of 3 March and an end of 6 March gives 3, while 3
                ' March to 3 March gives 0, which is shown as 1. Unlike the date labels below,
                ' this line has no null check.
                lblLOS.Text = IIf(DateDiff(DateInterval.Day, rs("date_reserved").Value, rs("lenght_of_stay").Value) = 0, 1, DateDiff(DateInterval.Day, rs("date_reserved").Value, rs("lenght_of_stay").Value))

                lblSDate.Text = IIf(IsDBNull(rs("date_reserved").Value), " ", rs("date_reserved").Value)
                lblEDate.Text = IIf(IsDBNull(rs("lenght_of_stay").Value), " ", rs("lenght_of_stay").Value)
                lblNote.Text = IIf(IsDBNull(rs("snotes").Value), " ", rs("snotes").Value)
                ' Adults and children are joined without null checks and shown as "2  /  1", with
                ' two spaces on each side. The transaction branch uses single spaces.
                lblAC.Text = rs("room_adults").Value & "  /  " & rs("room_childs").Value


                Call check_RS1()
                ' The SUM is narrowed to this reservation, guest and room. Single quotes in
                ' room_no are doubled so the value stays inside its SQL string literal.
                rs1.Open("select SUM(deposit) as deposit from deposit where room_res_no = " & roomRes & " and guest_id = " & rs("guest_id").Value & " and room_no = '" & Replace(rs("room_no").Value & "", "'", "''") & "'", Cnn)
                ' An aggregate with no matching rows still returns one row whose value is null. So
                ' the null test, not the row count, is what normally yields 0.00. A total of 150
                ' shows as 150.00.
                If rs1.RecordCount > 0 Then
                    lblDep.Text = IIf(IsDBNull(rs1("deposit").Value), "0.00", FormatNumber(rs1("deposit").Value, 2))
                Else
                    lblDep.Text = "0.00"
                End If


                Call check_RStemp()
                ' Looks up the invoice guest, falling back to the stay guest when inv_guest_id is
                ' null. Reopening rstemp discards the stay guest's row, which has already been
                ' copied to the labels.
                rstemp.Open("select * from guest where guest_id = " & IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value), Cnn)

                If rstemp.RecordCount > 0 Then

                    lblGuestIDInv.Text = IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value)
                    lblFNameInv.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblIntInv.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLNameInv.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTelInv.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCellInv.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmailInv.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFaxInv.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAddInv.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)
                End If

            End If
            ' The rate query sits outside the stay-row check, so it runs even when no reservation
            ' was found. Reopening rs ends all reads of the stay row.
            Call check_RS()
            rs.Open("select rateWDay1Adult from room_reservation_Rate where room_reservation_Rate.room_res_no = " & roomRes, Cnn)
            If rs.RecordCount > 0 Then
                ' Only the first row's rateWDay1Adult is shown, formatted to two decimals, so 85
                ' becomes 85.00. A missing row or a null value gives 0.00.
                lblRoomRate.Text = IIf(IsDBNull(rs("rateWDay1Adult").Value), "0.00", FormatNumber(rs("rateWDay1Adult").Value, 2))
            Else
                lblRoomRate.Text = "0.00"
            End If


        ElseIf sType = "C" Then
            Call check_RS()
            ' Same steps as the reservation branch, but against room_transaction. Here
            ' room_trans_date is the start date and room_trans_no is the key for the deposit and
            ' rate queries.
            rs.Open("select * from room_transaction where room_transaction.room_trans_no = " & roomRes, Cnn)
            If rs.RecordCount > 0 Then
                Call check_RStemp()
                rstemp.Open("select * from guest where guest_id = " & rs("guest_id").Value, Cnn)

                If rstemp.RecordCount > 0 Then

                    lblFName.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblInt.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLName.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTel.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCell.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmail.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFax.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAdd.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)

                    lblGuestIDInv.Text = IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value)
                    lblFNameInv.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblIntInv.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLNameInv.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTelInv.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCellInv.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmailInv.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFaxInv.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAddInv.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)
                End If

                lblGuestID.Text = IIf(IsDBNull(rs("guest_id").Value), " ", rs("guest_id").Value)
                lblRoom.Text = IIf(IsDBNull(rs("room_no").Value), " ", rs("room_no").Value)
                ' Same whole-day count as for reservations, measured from room_trans_date. Zero
                ' days still shows 1.
                lblLOS.Text = IIf(DateDiff(DateInterval.Day, rs("room_trans_date").Value, rs("lenght_of_stay").Value) = 0, 1, DateDiff(DateInterval.Day, rs("room_trans_date").Value, rs("lenght_of_stay").Value))

                lblSDate.Text = IIf(IsDBNull(rs("room_trans_date").Value), " ", rs("room_trans_date").Value)
                lblEDate.Text = IIf(IsDBNull(rs("lenght_of_stay").Value), " ", rs("lenght_of_stay").Value)
                lblNote.Text = IIf(IsDBNull(rs("snotes").Value), " ", rs("snotes").Value)
                lblAC.Text = rs("room_adults").Value & " / " & rs("room_childs").Value


                Call check_RS1()
                ' Deposits are matched on room_trans_no in this branch, so only rows carrying this
                ' transaction number, guest and room are summed.
                rs1.Open("select SUM(deposit) as deposit from deposit where room_trans_no = " & roomRes & " and guest_id = " & rs("guest_id").Value & " and room_no = '" & Replace(rs("room_no").Value & "", "'", "''") & "'", Cnn)
                If rs1.RecordCount > 0 Then
                    lblDep.Text = IIf(IsDBNull(rs1("deposit").Value), "0.00", FormatNumber(rs1("deposit").Value, 2))
                Else
                    lblDep.Text = "0.00"
                End If


                Call check_RStemp()
                ' As in the reservation branch, this overwrites the invoice labels that were first
                ' filled from the stay guest.
                rstemp.Open("select * from guest where guest_id = " & IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value), Cnn)

                If rstemp.RecordCount > 0 Then

                    lblGuestIDInv.Text = IIf(IsDBNull(rs("inv_guest_id").Value), rs("guest_id").Value, rs("inv_guest_id").Value)
                    lblFNameInv.Text = IIf(IsDBNull(rstemp("first_name").Value), " ", rstemp("first_name").Value)
                    lblIntInv.Text = IIf(IsDBNull(rstemp("mi").Value), " ", rstemp("mi").Value)
                    lblLNameInv.Text = IIf(IsDBNull(rstemp("last_name").Value), " ", rstemp("last_name").Value)
                    lblTelInv.Text = IIf(IsDBNull(rstemp("tel_no").Value), " ", rstemp("tel_no").Value)
                    lblCellInv.Text = IIf(IsDBNull(rstemp("cell_no").Value), " ", rstemp("cell_no").Value)
                    lblEmailInv.Text = IIf(IsDBNull(rstemp("email").Value), " ", rstemp("email").Value)
                    lblFaxInv.Text = IIf(IsDBNull(rstemp("fax_no").Value), " ", rstemp("fax_no").Value)
                    lblAddInv.Text = IIf(IsDBNull(rstemp("address").Value), " ", rstemp("address").Value)
                End If

            End If

            Call check_RS()
            ' As with reservations, the rate comes from its own table and is read even when no
            ' transaction row was found.
            rs.Open("select rateWDay1Adult from room_transaction_rate where room_transaction_rate.room_trans_no = " & roomRes, Cnn)
            If rs.RecordCount > 0 Then
                lblRoomRate.Text = IIf(IsDBNull(rs("rateWDay1Adult").Value), "0.00", FormatNumber(rs("rateWDay1Adult").Value, 2))
            Else
                lblRoomRate.Text = "0.00"
            End If
        End If

        ' Leaves before the handler label, so a successful load shows no message box.
        Exit Sub 'EXIT THIS LINE
depLoadErr:
        ' The message box is the only report. Labels set before the failing line keep their new
        ' values, and the rest stay blank.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation) 'REPORT AND STOP
        Exit Sub
    End Sub
End Class
