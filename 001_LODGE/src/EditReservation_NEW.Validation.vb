' Checks the guest and reservation entries on this form and loads an existing reservation into its
' controls. DefInstance keeps one shared form instance and builds a new one when none exists or
' the last one was disposed. ValidData first reads the company's comma-delimited field list and
' fills blank listed fields with placeholders, so those fields never fail the mandatory checks
' that follow. GetReservationINfor reads the reservation with its guests, rate and room type, adds
' the summed deposit, copies the values into form-level strings and then into controls, and writes
' an audit entry. Each method reports exceptions in a message box and the log and does not rethrow
' them.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class EditReservation_NEW
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Public Shared Property DefInstance() As EditReservation_NEW
        Get
            ' IsDisposed is tested so that a closed form is replaced instead of being handed back.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New EditReservation_NEW()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property name sets the value the getter returns.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As EditReservation_NEW)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    Private Function ValidData() As Boolean
        Dim RoomTemp As String
        Dim Message As String
        Dim blnValid As Boolean
        Try
            Call check_RStemp()

            rstemp.Open("select * from company", Cnn)

            ' Only the first company row is read. With no row, RoomTemp stays Nothing, UCase gives
            ' "" and InStr gives 0, so no placeholders are applied.
            If rstemp.RecordCount > 0 Then
                RoomTemp = IIf(IsDBNull(rstemp.Fields("Company_Compul").Value), "", rstemp.Fields("Company_Compul").Value)
            End If

            'check data fields
            If txtLN.Text = "" Then
                ' A match needs a comma on both sides of the tag. For example, if RoomTemp is
                ' ",LASTNAME,AGE," and the tag is "LastName", ",LASTNAME," is found and the blank
                ' box gets a single space. That space is not "", so it passes the check below.
                If InStr(UCase(RoomTemp), "," & UCase(txtLN.Tag) & ",") Then txtLN.Text = " "
            End If

            If txtFN.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(txtFN.Tag) & ",") Then txtFN.Text = " "
            End If

            If txtMI.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(txtMI.Tag) & ",") Then txtMI.Text = " "
            End If

            If txtAddress.Text = "" Then
                ' Text fields get "Nill" and numeric fields get "0" as placeholders. A placeholder
                ' stays in the box and is what gets saved.
                If InStr(UCase(RoomTemp), "," & UCase(txtAddress.Tag) & ",") Then txtAddress.Text = "Nill"
            End If

            If txtAge.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(txtAge.Tag) & ",") Then txtAge.Text = "0"
            End If

            If cmbSex.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(cmbSex.Tag) & ",") Then cmbSex.Text = "Nill"
            End If

            If cmbNational.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(cmbNational.Tag) & ",") Then cmbNational.Text = "Nill"
            End If

            If txtTelNo.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(txtTelNo.Tag) & ",") Then txtTelNo.Text = "0"
            End If

            If txtCompany.Text = "" Then
                If InStr(UCase(RoomTemp), "," & UCase(txtCompany.Tag) & ",") Then txtCompany.Text = "Nill"
            End If

            'if data has not been input in mandatory fields display message and exit
            If txtLN.Text = "" Then
                ' The ElseIf chain stops at the first empty field in this fixed order, so only one
                ' message is shown and only that control gets focus.
                txtLN.Focus()
                Message = "Please Enter Last Name..."
            ElseIf txtFN.Text = "" Then
                txtFN.Focus()
                Message = "Please Enter First Name..."
            ElseIf txtMI.Text = "" Then
                txtMI.Focus()
                Message = "Please Enter Middle Name..."
            ElseIf txtAddress.Text = "" Then
                txtAddress.Focus()
                Message = "Please Enter Address..."
            ElseIf txtAge.Text = "" Then
                txtAge.Focus()
                Message = "Please Enter Age..."
            ElseIf cmbSex.Text = "" Then
                cmbSex.Focus()
                Message = "Please Enter Sex..."
            ElseIf cmbNational.Text = "" Then
                cmbNational.Focus()
                Message = "Please Enter Nationality..."
            ElseIf txtTelNo.Text = "" Then
                txtTelNo.Focus()
                Message = "Please Enter the Telephone Number..."
            ElseIf txtCompany.Text = "" Then
                txtCompany.Focus()
                Message = "Please Enter Company..."
            Else
                blnValid = True
            End If
            ' Message is set only on the invalid branches, so it is shown only then.
            If Not blnValid Then MsgBox(Message)
        Catch ex As Exception
            ' Any exception makes the data count as invalid, so the caller treats it like a failed
            ' check.
            blnValid = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->ValidData() !.. " & vbNewLine & ex.Message)
        End Try
        Return blnValid
    End Function

    ''' <summary>
    ''' Checks only the room number and the checkout date, in that order, with the same
    ''' message-and-focus pattern as ValidData.
    ''' </summary>
    Private Function ValidDataT() As Boolean
        Dim message As String
        Dim blnValid As Boolean
        Try
            If lblRoomNo.Text = "" Then
                ' The room label cannot take input, so focus goes to the room list instead.
                lvroom.Focus()
                message = "Please enter the Room Number..."
            ElseIf txtEndDate.Text = "" Then
                txtEndDate.Focus()
                message = "Please enter the Checkout Date..."

            ElseIf lblRoomNo.Text = "" Then
                message = "Please enter the Room Number to be reserved..."
                lvroom.Focus()
            Else
                blnValid = True
            End If
            If Not blnValid Then MsgBox(message)
        Catch ex As Exception
            blnValid = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->ValidDataT() !.. " & vbNewLine & ex.Message)
        End Try
        Return blnValid
    End Function

    ''' <summary>
    ''' Fills the form from one reservation, chosen by RoomResNo when blnMenuCall is True and
    ''' otherwise by the grid cell at nRow, nCol. A non-numeric cell makes CInt throw, and the Catch
    ''' handles it.
    ''' </summary>
    Private Sub GetReservationINfor()
        Dim strSQL As String
        Try
            Call check_RStemp()

            ' The number comes from RoomResNo when opened from the menu, otherwise from the grid
            ' cell. CInt throws for a value that is not a number, which lands in the Catch.
            strSQL = "SELECT room_reservation.room_res_no, room_reservation.status, room_reservation.guest_id, guest.First_name+' '+guest.last_name AS GuestName, " & _
                     " room_reservation.date_reserved, room_reservation.reservation_date, room_reservation.lenght_of_stay, room_reservation.room_no, room_reservation.snotes, " & _
                     " room_reservation.room_adults, room_reservation.room_childs, guest_1.first_name+' '+guest_1.last_name AS GuestInvName, room_reservation.inv_guest_id, " & _
                     " room_reservation_rate.rateWDay1Adult AS Ratefor1Adult, room_reservation_rate.rateID, room_reservation_rate.rateDesc, room_type.typeDesc " & _
                     " FROM room_reservation " & _
                     " INNER JOIN guest ON room_reservation.guest_id = guest.guest_id " & _
                     " INNER JOIN guest AS guest_1 ON room_reservation.inv_guest_id = guest_1.guest_id " & _
                     " INNER JOIN room_reservation_rate ON room_reservation.room_res_no = room_reservation_rate.room_res_no " & _
                     " INNER JOIN room_type ON room_reservation_rate.typeID = room_type.typeID " & _
                     " WHERE room_reservation.room_res_no = " & IIf(blnMenuCall = True, RoomResNo, CInt(arrData(nRow, nCol)))

            rstemp.Open(strSQL, Cnn)
            ' All the joins are inner joins, so a reservation with no matching guest, invoice
            ' guest, rate or room type row returns nothing. In that case the controls are left
            ' unchanged and no audit entry is written.
            If rstemp.RecordCount <> 0 Then
                With rstemp
                    StrGuestID = .Fields("guest_id").Value
                    strGuestName = .Fields("GuestName").Value
                    strRoomNo = .Fields("room_no").Value
                    strReservationNo = .Fields("room_res_no").Value
                    strRoomNoCat = .Fields("typeDesc").Value
                    ' The rate shown combines the rate description and the one-adult weekday rate,
                    ' for example "Standard @1500".
                    strRoomRate = .Fields("rateDesc").Value + " @" + CStr(.Fields("ratefor1Adult").Value)
                    strNotes = IIf(IsDBNull(.Fields("snotes").Value), "", .Fields("snotes").Value)
                    ' Nights are the day difference between check-in and check-out. Check-in on
                    ' day 10 and check-out on day 13 gives 3, and Abs keeps the result positive if
                    ' the dates are reversed.
                    strNoOfNights = Math.Abs(DateDiff(DateInterval.Day, .Fields("date_reserved").Value, .Fields("lenght_of_stay").Value))
                    strCheckInDate = CDate(.Fields("date_reserved").Value)
                    strCheckOutDate = CDate(.Fields("lenght_of_stay").Value)
                    strGuestInvTo = .Fields("inv_guest_id").Value
                    strGuestInvName = .Fields("GuestInvName").Value
                    strAdults = .Fields("room_adults").Value
                    strChildren = .Fields("room_childs").Value
                    Call check_RS1()
                    ' Because of GROUP BY, a reservation with no deposit rows returns no row at
                    ' all rather than 0, and the Else below handles that.
                    strSQL = " Select IsNull(Sum(Deposit),0) as Deposit from deposit where room_res_no = " & IIf(blnMenuCall = True, RoomResNo, CInt(arrData(nRow, nCol))) & " group by room_res_no"
                    rs1.Open(strSQL, Cnn)
                    If rs1.RecordCount <> 0 Then
                        ' FormatCurrency applies the current culture's currency format. The
                        ' fallback "0.00" has no symbol.
                        strDeposit = FormatCurrency(rs1.Fields("Deposit").Value, 2)
                    Else
                        strDeposit = "0.00"
                    End If
                    strDateReserved = .Fields("reservation_date").Value

                    lblDate.Text = strDateReserved
                    lblTransCode.Text = strReservationNo
                    lblGuestCode.Text = StrGuestID
                    lblGuestName.Text = strGuestName
                    datelbl.Text = strCheckInDate
                    txtEndDate.Text = strCheckOutDate
                    ' Val turns the stored night count back into a number before it is shown.
                    lblNights.Text = Val(strNoOfNights)
                    lblRoomNo.Text = strRoomNo
                    lblRoomNoCat.Text = strRoomNoCat
                    lblRoomRate.Text = strRoomRate
                    strStatus = .Fields("Status").Value
                    ' The rate ID is stored in the label's Tag instead of being displayed.
                    lblRoomRate.Tag = .Fields("rateID").Value
                    txtDep.Text = strDeposit
                    txtAdults.Text = strAdults
                    txtChilds.Text = strChildren
                    txtNote.Text = strNotes
                    lblGuestCodeInv.Text = strGuestInvTo
                    lblGuestInvoiceToName.Text = strGuestInvName
                End With

                ' The audit entry is written only when a reservation was found and shown.
                Call AuditTrack(userLogin & " has  viewed reservation for room " & lblRoomNo.Text & " from " & datelbl.Text & " to " & txtEndDate.Text & " for Guest " & lblGuestCode.Text & ": " & lblGuestName.Text)
            End If

        Catch ex As Exception
            ' If a failure happens part way through, some controls may already hold values from
            ' this reservation.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->GetReservationINfor() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub

End Class
