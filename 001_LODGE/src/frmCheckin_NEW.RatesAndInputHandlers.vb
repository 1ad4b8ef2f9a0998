' Copies a room type's rate into the current transaction's rate row and rebuilds that
' transaction's rate-builder rows, filters keystrokes in the guest detail boxes, and fills the
' guest list. CreateRoomReservationRates uses CreateTextCommand, AddTextParam and AddFieldParam,
' which bind positional ? markers strictly in the order they are appended. The list l and the item
' variable lst are shared by fillg and fillf. fillg opens its own query on the shared recordset
' rs, while fillf only reads whatever rs rsFILTER has just opened, so rs must be open before fillf
' runs. Choosing the existing-guest option calls fillg, and choosing the new-guest option clears
' and unlocks the entry boxes.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Friend Class frmCheckin_NEW
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the rate of the room's type into the rate row for this transaction, then
    ''' rebuilds that transaction's rate-builder rows.
    ''' </summary>
    Private Sub CreateRoomReservationRates()
        Try
            Dim SQL As String
            Dim ctr As Integer

            Dim cmd As ADODB.Command

            ' Each shared recordset is reset before it is reopened. rs yields the room's typeID,
            ' which then selects the matching room_rate rows into rs2, and only the current
            ' (first) row of rs2 is copied below.
            check_RS()
            cmd = CreateTextCommand("select typeID from Room where room_no = ?")
            AddTextParam(cmd, lblRoomNo.Text)
            rs.Open(cmd)

            check_RS2()
            cmd = CreateTextCommand(" select * from room_rate where typeID = ?")
            AddFieldParam(cmd, rs.Fields("typeID"))
            rs2.Open(cmd)
            ' With no rate for the room type, the method stops before any rate table is touched,
            ' so earlier rate rows stay as they were.
            If rs2.RecordCount = 0 Then Exit Sub

            ' The update has 20 positional markers: 18 rate columns copied from rs2, then room_no,
            ' then the room_trans_no key. Adding, removing or reordering a column here means
            ' changing the name array below to match, because ADO binds ? markers by position, not
            ' by name.
            SQL = " Update room_transaction_rate_tran" & _
                  " set rateID = ?" & _
                  ",typeID = ?" & _
                  ",rateCode = ?" & _
                  ",rateFromDate = ?" & _
                  ",rateWEnd1Adult = ?" & _
                  ",rateWEnd2Adult = ?" & _
                  ", rateWEnd3Adult = ?" & _
                  ", rateWEnd4Adult = ?" & _
                  ", rateWEndExtraAdult = ?" & _
                  ", rateWEndExtraChild = ?" & _
                  ", rateToDate = ?" & _
                  ",rateDesc = ?" & _
                  ", rateWDay1Adult = ?" & _
                  ",rateWDay2Adult = ?" & _
                  ",rateWDay3Adult = ?" & _
                  ",rateWDay4Adult = ?" & _
                  ",rateWDayExtraAdult = ?" & _
                  ",rateWDayExtraChild = ?," & _
                  " room_no = ? Where room_trans_no = ?" '-- criteria...
            cmd = CreateTextCommand(SQL)
            ' Each value is bound with the type, size, precision and scale of its room_rate field,
            ' so dates and amounts keep their column types rather than passing through text.
            For Each fieldName As String In New String() {"rateID", "typeID", "rateCode", "rateFromDate", _
                    "rateWEnd1Adult", "rateWEnd2Adult", "rateWEnd3Adult", "rateWEnd4Adult", _
                    "rateWEndExtraAdult", "rateWEndExtraChild", "rateToDate", "rateDesc", _
                    "rateWDay1Adult", "rateWDay2Adult", "rateWDay3Adult", "rateWDay4Adult", _
                    "rateWDayExtraAdult", "rateWDayExtraChild"}
                AddFieldParam(cmd, rs2.Fields(fieldName))
            Next
            AddTextParam(cmd, lblRoomNo.Text)
            AddTextParam(cmd, lblTransCode.Text)
            cmd.Execute()


            'remove existing account allocations...
            cmd = CreateTextCommand(" Delete from room_transaction_rate_builder_tran where room_trans_no = ?")
            AddTextParam(cmd, lblTransCode.Text)
            cmd.Execute()

            ' Deleting first makes the method repeatable, so a second call for the same
            ' transaction replaces its builder rows instead of adding a second copy. The insert
            ' copies every rate_builder row for the rate found above, stamped with this
            ' transaction and room. With no such rows, the transaction ends up with none.
            SQL = "insert into room_transaction_rate_builder_tran (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & _
                  "select ?, ?, rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " & _
                  "from rate_builder " & _
                  "where (((rate_builder.rateBuilderRateID)= ?));"

            cmd = CreateTextCommand(SQL)
            ' Parameter order follows the statement: transaction code and room number for the
            ' select list, then the rateID used in the where clause.
            AddTextParam(cmd, lblTransCode.Text)
            AddTextParam(cmd, lblRoomNo.Text)
            AddFieldParam(cmd, rs2.Fields("rateID"))
            cmd.Execute()


        Catch ex As Exception
            ' Any failure in the steps above is shown to the user and written to the log instead
            ' of being raised to the caller.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->CreateRoomReservationRates() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a plain-text command on the shared connection Cnn. Callers then append parameters in
    ''' the same order as the ? markers in sqlText.
    ''' </summary>
    Private Function CreateTextCommand(ByVal sqlText As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sqlText
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Return cmd
    End Function

    Private Sub AddTextParam(ByVal cmd As ADODB.Command, ByVal value As String)
        ' Binds the string as a Unicode varchar input whose size is never below 1. For example, an
        ' empty lblRoomNo gives size 1, and a six-character value gives size 6.
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
    End Sub

    Private Sub AddFieldParam(ByVal cmd As ADODB.Command, ByVal fld As ADODB.Field)
        ' Mirrors the source field's type and defined size, again never below 1. Precision and
        ' scale are copied as well, so numeric values keep their digits when bound.
        Dim prm As ADODB.Parameter = cmd.CreateParameter(, fld.Type, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, fld.DefinedSize), fld.Value)
        prm.Precision = fld.Precision
        prm.NumericScale = fld.NumericScale
        cmd.Parameters.Append(prm)
    End Sub


    Private Sub MonthView2_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView2.DateClick
        ' Any error, such as a label that CDate cannot parse, resumes at the following statement,
        ' so this handler never raises.
        On Error GoTo Err_Renamed
        ' Picking a past date clears the end date and leaves the calendar open.
        If MonthView2.Value < Today Then
            MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
            txtEndDate.Text = ""
            Exit Sub
        End If

        txtEndDate.Text = MonthView2.Value
        MonthView2.Visible = False
        ' Nights are the day difference between the arrival date in datelbl and the chosen end
        ' date, with a same-day stay counted as one night. An end date three days after arrival
        ' gives 3, and the same day gives 1.
        lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
        Exit Sub
Err_Renamed:
        Resume Next
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If eventSender.Checked Then

            ' Guest records which mode the form is in. New-guest mode hides the existing-guest
            ' frame and its command, then empties and unlocks the entry boxes.
            Guest = "new"
            Frame3.Visible = False
            Frame1.Visible = True
            Command4.Visible = False
            Clear_Text()
            Unlock_Text()

        End If
    End Sub


    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then

            ' Switching to an existing guest shows the search frame and reloads the guest list
            ' from the database.
            Guest = "old"
            Frame3.Visible = True
            Option2.Checked = True
            fillg()

        End If
    End Sub
    Private Sub TabStrip1_Click()

    End Sub
    Private Sub txtAddress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub txtCellNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' And binds tighter than Or, so a key passes when it is a digit (codes 48 to 57) or has a
        ' code of 8 or less, which covers Backspace. For example, '7' (55) passes, while 'a' (97)
        ' is swallowed by setting Handled.
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDep_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Enter
        If txtDep.Text = "" Then Exit Sub
        GotFocusNumeric(txtDep)
    End Sub

    Private Sub txtDep_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Leave
        If txtDep.Text = "" Then Exit Sub
        MyLostFocus(txtDep, 2)
    End Sub

    Private Sub txtFaxNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit filter as the cell number box.
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNRate_GotFocus()
        Dim txtDeposit As Object

        If txtDeposit.Text <> "" Then GotFocusNumeric(txtDeposit)

    End Sub

    Private Sub txtNRate_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtNRate_LostFocus()
        Dim txtDeposit As Object
        If txtDeposit.Text <> "" Then MyLostFocus(txtDeposit, 2)
    End Sub

    Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub txtLN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLN.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' This test is the reverse of the digit filter: digits are rejected and every other
        ' character, including Backspace, passes. Typing '3' in a name box is ignored, while 'a'
        ' is kept.
        If Not (KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9) Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtFN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFN.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit-rejecting filter as the last-name box.
        If Not (KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9) Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtMI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit-rejecting filter as the last-name box.
        If Not (KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9) Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSex_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim KeyCode As Object
        ' Toggles the sex drop-down. If it is already shown, it is hidden and focus moves on to
        ' the age box; otherwise it is shown.
        If cmbSex.Visible Then
            cmbSex.Visible = False
            txtAge.Focus()
        Else
            cmbSex.Visible = True
            If Not (KeyCode >= System.Windows.Forms.Keys.D0 And KeyCode <= System.Windows.Forms.Keys.D9) Or KeyCode <= System.Windows.Forms.Keys.Back Then
                cmbSex.Focus()
            Else
                KeyCode = 0
            End If

        End If

    End Sub
    Private Sub txtAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit filter as the cell number box.
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtNationality_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim KeyCode As Object
        ' Errors from hiding, showing or focusing the drop-downs are skipped.
        On Error Resume Next
        ' The sex drop-down is hidden first, then the nationality list toggles its visibility in
        ' the same way as the sex drop-down.
        cmbSex.Visible = False
        If cmbNational.Visible Then
            cmbNational.Visible = False
            cmbSex.Focus()
        Else
            cmbNational.Visible = True
            If Not (KeyCode >= System.Windows.Forms.Keys.D0 And KeyCode <= System.Windows.Forms.Keys.D9) Or KeyCode <= System.Windows.Forms.Keys.Back Then
                cmbNational.Focus()
            Else
                KeyCode = 0
            End If

        End If
    End Sub
    Private Sub txtNationality_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)


        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        On Error Resume Next
        ' Rejects digits in the same way as the name boxes.
        If Not (KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9) Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTelNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit filter as the cell number box.
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rejected keys are reported by zeroing the ByRef KeyAscii rather than by a Handled flag, the
    ''' same pattern used by txtNRate_KeyPress.
    ''' </summary>
    Private Sub txtDeposit_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii >= System.Windows.Forms.Keys.D0 And KeyAscii <= System.Windows.Forms.Keys.D9 Or KeyAscii <= System.Windows.Forms.Keys.Back Then
        Else
            KeyAscii = 0
        End If
    End Sub

    Public Sub fillg()
        Dim i As Short

        Try

            check_RS()
            ' Loads at most 50 guest rows into the list, replacing whatever it showed before.
            rs.Open("select TOP 50 * from guest", Cnn)
            l.ListItems.Clear()
            Do While rs.EOF = False
                ' Column 0 becomes the item text, and columns 1 to 9 fill indexes 1 to 9 of lst,
                ' with nulls shown as empty text. The guest table therefore needs at least ten
                ' columns.
                lst = l.ListItems.Add(, , rs.Fields(0).Value)

                For i = 1 To 9
                    lst(i) = IIf(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value)
                Next
                rs.MoveNext()
            Loop

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->fillg() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Public Sub fillf()


        ' Unlike fillg, this opens no query and catches no errors. It reads rs from its current
        ' position, so the caller must have opened rs, and any failure reaches the caller's
        ' handler.
        l.ListItems.Clear()

        Do While rs.EOF = False
            Dim i As Short
            lst = l.ListItems.Add(, , rs.Fields(0).Value)
            For i = 1 To 9
                lst(i) = IIf(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value)
            Next
            rs.MoveNext()
        Loop
    End Sub


    Public Sub rsFILTER()

        Try

            ' A blank or all-space search is refused before any query runs.
            If Trim(txtsearch.Text) = "" Then
                MsgBox("Please type something to search!..", MsgBoxStyle.OKOnly)
                Exit Sub
            End If
            txtsearch.Text = Trim(txtsearch.Text)

            Dim ss As String
            Dim s As String
            ' Single quotes are doubled because the text is joined straight into LIKE literals, so
            ' a value containing an apostrophe stays inside its quotes.
            Dim searchText As String = Replace(txtsearch.Text, "'", "''")
            s = ""
            ' Numeric input also searches the number columns. For "42" the where clause holds five
            ' numeric LIKE tests, a joining OR, then nine text tests, 14 in all; for "abc" only
            ' the nine text tests remain.
            If IsNumeric(txtsearch.Text) Then s = " guest_id like '%" & searchText & "%' " & "OR" & _
                                                   " tel_no like '%" & searchText & "%' " & "OR" & _
                                                   " age like '%" & searchText & "%' " & "OR" & _
                                                   " cell_no like '%" & searchText & "%' " & "OR" & _
                                                   " fax_no like '%" & searchText & "%' "

            ' The OR is added only when a numeric part exists; otherwise a plain space leads
            ' straight into the text tests.
            s += IIf(s.Trim <> "", " OR ", " ")

            s &= " last_name like '%" & searchText & "%' " & "OR" & _
                 " first_name like '%" & searchText & "%' " & "OR" & _
                 " mi like '%" & searchText & "%' " & "OR" & _
                 " address like '%" & searchText & "%' " & "OR" & _
                 " sex like '%" & searchText & "%' " & "OR" & _
                 " nationality like '%" & searchText & "%' " & "OR" & _
                 " company like '%" & searchText & "%' " & "OR" & _
                 " email like '%" & searchText & "%' " & "OR" & _
                 " tax_no like '%" & searchText & "%' "

            check_RS()
            ' Matches are ordered by guest_id, and fillf then reads them from the open rs.
            ss = "Select * from Guest Where " & s & " Order By guest_id"
            rs.Open(ss, Cnn)
            fillf()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->rsFilter() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub
End Class
