' Loads one room stay from the database into the form's controls and into saved string fields,
' checks a room against other reservations for a date conflict, and writes an audit entry listing
' which fields were edited. GetReservationINfor fills both the controls and the saved fields from
' the same query. CheckChanges later compares each control with its saved field, so it gives a
' meaningful result only after the load has run. The shared recordsets rstemp, rs1 and rs2 and the
' connection Cnn are opened on demand by these methods.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    Private Sub GetReservationINfor()

        Dim strSQL As String

        Try

            check_RStemp()

            ' The stay comes from RoomTransNo when the form is opened from the menu, otherwise
            ' from the selected grid cell. The grid cell is read only when not opened from the
            ' menu.
            strSQL = " SELECT room_transaction.room_trans_no, room_transaction.status, room_transaction.guest_id," & _
                     " guest.First_name+' '+guest.last_name AS GuestName, room_transaction.room_trans_date, " & _
                     "room_transaction.lenght_of_stay, room_transaction.room_no, room_transaction.snotes, " & _
                     "room_transaction.room_adults, room_transaction.room_childs, deposit.deposit, " & _
                     "guest_1.first_name+' '+guest_1.last_name AS GuestInvName, room_transaction.inv_guest_id, " & _
                     "room_transaction_rate.rateDesc, room_transaction_rate.rateWDay1Adult AS Ratefor1Adult, " & _
                     "room_transaction_rate.rateID, room_type.typeDesc " & _
                     "  FROM (((((room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN " & _
                     "room_transaction ON room.room_no = room_transaction.room_no) INNER JOIN guest ON " & _
                     "room_transaction.guest_id = guest.guest_id) LEFT JOIN deposit ON room_transaction.room_trans_no = " & _
                     "deposit.room_trans_id) LEFT JOIN guest AS guest_1 ON room_transaction.inv_guest_id = guest_1.guest_id) INNER JOIN " & _
                     "room_transaction_rate ON room_transaction.room_trans_no = room_transaction_rate.room_trans_no " & _
                     " WHERE room_transaction.room_trans_no = " & If(blnMenuCall = True, CStr(RoomTransNo), CStr(CInt(arrData(nRow, nCol))))

            rstemp.Open(strSQL, Cnn)


            ' When no stay matches the number, nothing below runs and the controls keep whatever
            ' they held before.
            If rstemp.RecordCount <> 0 Then
                With rstemp
                    StrGuestID = .Fields("guest_id").Value
                    strGuestName = .Fields("GuestName").Value
                    strRoomNo = .Fields("room_no").Value

                    strReservationNo = .Fields("room_trans_no").Value
                    strRoomNoCat = .Fields("typeDesc").Value

                    ' Joins the rate description with the one-adult weekday rate, so a description
                    ' "Standard" with rate 80 becomes "Standard @80".
                    strRoomRate = .Fields("rateDesc").Value + " @" + CStr(.Fields("ratefor1Adult").Value)


                    strNotes = IIf(IsDBNull(.Fields("snotes").Value), "", .Fields("snotes").Value)
                    ' The absolute day difference between check-in and the stored checkout date is
                    ' the night count. Dates four days apart give 4, in either order.
                    strNoOfNights = Math.Abs(DateDiff(DateInterval.Day, .Fields("room_trans_date").Value, .Fields("lenght_of_stay").Value))
                    strCheckInDate = CDate(.Fields("room_trans_date").Value)
                    strCheckOutDate = CDate(.Fields("lenght_of_stay").Value)
                    ' A missing invoice guest becomes 0, so lblGuestCodeInv shows "0".
                    ' CheckChanges compares against that same value.
                    strGuestInvTo = IIf(IsDBNull(.Fields("inv_guest_id").Value), 0, .Fields("inv_guest_id").Value)
                    strGuestInvName = IIf(IsDBNull(.Fields("GuestInvName").Value), "", .Fields("GuestInvName").Value)
                    strAdults = .Fields("room_adults").Value
                    strChildren = .Fields("room_childs").Value


                    check_RS1()

                    ' Sums every deposit row for the stay. GROUP BY returns no row at all when
                    ' there are no deposits, which is why the Else branch below supplies the zero
                    ' text.
                    strSQL = " Select IsNull(Sum(Deposit),0) as Deposit from deposit where room_trans_no = " & If(blnMenuCall = True, CStr(RoomTransNo), CStr(CInt(arrData(nRow, nCol)))) & " group by room_trans_no"
                    rs1.Open(strSQL, Cnn)

                    If rs1.RecordCount <> 0 Then
                        ' FormatCurrency adds the locale's currency symbol, so this text differs
                        ' in form from the plain "0.00" fallback.
                        strDeposit = FormatCurrency(rs1.Fields("Deposit").Value, 2)
                    Else
                        strDeposit = "0.00"

                    End If

                    ' lblDate is assigned again further down, so it ends up showing the check-in
                    ' date.
                    lblDate.Text = strDateReserved
                    lblTransCode.Text = strReservationNo
                    lblGuestCode.Text = StrGuestID
                    lblGuestName.Text = strGuestName
                    datelbl.Text = strCheckInDate
                    txtEndDate.Text = strCheckOutDate

                    lblNights.Text = Val(strNoOfNights)
                    lblRoomNo.Text = strRoomNo
                    lblRoomNoCat.Text = strRoomNoCat
                    lblRoomRate.Text = strRoomRate
                    strStatus = .Fields("Status").Value
                    lblRoomRate.Tag = .Fields("rateID").Value
                    txtDep.Text = strDeposit
                    txtAdults.Text = strAdults
                    txtChilds.Text = strChildren
                    txtNote.Text = strNotes
                    lblDate.Text = strCheckInDate
                    lblGuestCodeInv.Text = strGuestInvTo
                    lblGuestInvoiceToName.Text = strGuestInvName


                End With
            End If

        Catch ex As Exception
            ' Errors are shown and logged, not rethrown, so any controls filled before the failure
            ' keep their new values.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->GetReservationINfor() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when a conflict is reported or when an exception stops the loop, and returns
    ''' False otherwise. Only CallInt 2 compares dates: any other reservation for the room whose
    ''' date_reserved is earlier than CheckDate stops the search with a message.
    ''' </summary>
    Private Function CheckDates(ByRef CheckDate As Date, ByRef RoomNo As String, ByRef CallInt As Short) As Boolean
        '******This function checks if room has been reserved for that 

        CheckDates = True

        check_RS2()
        Dim strSQL As String


        Try

            ' Leaves out this stay's own number and rows already CHECKED-IN. Apostrophes in the
            ' room number are doubled so they stay inside the SQL literal.
            strSQL = "SELECT * FROM room_reservation where room_res_no <> " & Val(strReservationNo) & " And Status <> 'CHECKED-IN' and room_no = '" & Replace(RoomNo, "'", "''") & "'"

            rs2.Open(strSQL, Cnn)

            If rs2.RecordCount <> 0 Then
                rs2.MoveFirst()
                While rs2.EOF = False
                    If CallInt = 1 Then 'check for start date
                    ElseIf CallInt = 2 Then 'secondary check
                        If CheckDate > rs2.Fields("date_reserved").Value Then
                            MsgBox(" Conflict Detected: Room is already  reserved for the selected EndDate", MsgBoxStyle.Information)
                            ' Leaving here skips the assignment of False, so the function returns
                            ' the True set at the start.
                            Exit Function
                        End If
                    End If


                    rs2.MoveNext()
                End While
            End If
            CheckDates = False

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->CheckDates() !.. " & vbNewLine & ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Every comparison is a plain string comparison against the values captured at load. A deposit
    ''' shown as a formatted currency amount and retyped as a bare number therefore counts as a
    ''' change even when the amount is equal.
    ''' </summary>
    Private Sub CheckChanges()
        Dim intChanges As Integer = 0
        ' strMsg starts as Nothing, which VB concatenation treats as an empty string.
        Dim strMsg As String

        If txtEndDate.Text <> strCheckOutDate Then
            intChanges += 1
            strMsg = strMsg & " CheckOut date : from" & strCheckOutDate & " to  " & txtEndDate.Text & vbNewLine
        End If

        If strRoomNo <> lblRoomNo.Text Then
            intChanges += 1
            strMsg = strMsg & " Room No: from" & strRoomNo & " to  " & lblRoomNo.Text & vbNewLine
        End If

        If StrGuestID <> lblGuestCode.Text Then
            intChanges += 1
            strMsg = strMsg & " Guest : from " & StrGuestID & "-" & strGuestName & "  to  " & lblGuestCode.Text & ": " & lblGuestName.Text & vbNewLine
        End If

        If txtAdults.Text <> strAdults Then
            intChanges += 1
            strMsg = strMsg & " Adults : from " & strAdults & "  to  " & txtAdults.Text & vbNewLine
        End If

        If txtChilds.Text <> strChildren Then
            intChanges += 1
            strMsg = strMsg & " Children : from " & strChildren & "  to  " & txtChilds.Text & vbNewLine
        End If

        If strNotes <> txtNote.Text Then
            intChanges += 1
            strMsg = strMsg & " Notes : from " & strNotes & "  to  " & txtNote.Text & vbNewLine
        End If

        If strDeposit <> txtDep.Text Then
            intChanges += 1
            strMsg = strMsg & " Deposit : from " & strDeposit & "  to  " & txtDep.Text & vbNewLine
        End If

        ' The saved invoice guest is 0 when none was set, so leaving the invoice guest empty still
        ' matches.
        If strGuestInvTo <> lblGuestCodeInv.Text Then
            intChanges += 1
            strMsg = strMsg & " Guest  Invoice To : from " & strGuestInvTo & "-" & strGuestInvName & "  to  " & lblGuestCodeInv.Text & "-" & lblGuestInvoiceToName.Text & vbNewLine
        End If


        ' An audit entry is written only when at least one field differs. It starts with the
        ' logged-in user and lists one line per changed field.
        If intChanges > 0 Then
            Dim strtosave As String = userLogin + " has  made the following changes " & vbNewLine & strMsg
            AuditTrack(strtosave)
        End If
    End Sub
End Class
