' Handles the check-in form's button clicks: picking a guest and saving a new one, choosing a room
' rate, entering a deposit, showing the check-out calendar, and cancelling or leaving a check-in.
' Guest entry and rate selection share the form by toggling Frame1 and frmRate visibility, so each
' handler that finishes a step switches back. cmdSummCancel stores the current transaction code in
' OldCode, and cmdExit later deletes the working rows under both that code and the current one.
' Database work goes through the shared Cnn connection and the reusable rstemp recordset, which
' check_RStemp prepares before each Open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps 1 to 7 onto day names with Sunday as 1, the same numbering Weekday uses by default. Any
    ''' other number matches no branch and the function returns Nothing.
    ''' </summary>
    Private Function dayName(ByRef dayNum As Integer) As String

        If dayNum = 1 Then
            dayName = "Sunday"
        End If
        If dayNum = 2 Then
            dayName = "Monday"
        End If
        If dayNum = 3 Then
            dayName = "Tuesday"
        End If
        If dayNum = 4 Then
            dayName = "Wednesday"
        End If
        If dayNum = 5 Then
            dayName = "Thursday"
        End If
        If dayNum = 6 Then
            dayName = "Friday"
        End If
        If dayNum = 7 Then
            dayName = "Saturday"
        End If

    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil. Numeric values concatenated without quotes do not pass through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        Dim tot As Decimal

        Try
            ' The flag is set only while depEmpty runs and is cleared once the total has been
            ' shown.
            pyEmptyDeposit = True
            frmSplitTenderDep.depEmpty()

            ' The deposit is the sum of the four split-tender amounts read after depEmpty returns,
            ' e.g. cash 100 plus credit 50.5 shows "150.50". A zero total shows "0.00".
            tot = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit
            If tot <> 0 Then
                Me.txtDep.Text = FormatNumber(tot, 2)
            Else
                Me.txtDep.Text = "0.00"
            End If

            pyEmptyDeposit = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdDeposit_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim ex As Exception
        Try

            '''delete tran
            Cnn.Execute("Delete from room_transaction_rate_tran where room_trans_no = " & lblTransCode.Text & ";")
            Cnn.Execute("Delete from room_transaction_rate_builder_tran where room_trans_no = " & lblTransCode.Text & ";")
            Cnn.Execute("Delete from room_transaction where room_trans_no = " & lblTransCode.Text & ";")
            ' OldCode is nonzero after cmdSummCancel, so the working rows of the earlier
            ' transaction code are removed as well.
            If OldCode <> 0 Then
                Cnn.Execute("Delete from room_transaction_rate_tran where room_trans_no = " & OldCode & ";")
                Cnn.Execute("Delete from room_transaction_rate_builder_tran where room_trans_no = " & OldCode & ";")
                Cnn.Execute("Delete from room_transaction where room_trans_no = " & OldCode & ";")
            End If
            Me.Dispose()
        Catch ex
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdExit_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdGBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGBack.Click
        ' Returns from the guest frame to the rate frame without saving anything.
        frmRate.Visible = True
        Frame1.Visible = False
    End Sub

    Private Sub cmdGSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGSave.Click
        Dim ex As Exception
        Try
            ' Nothing is written unless ValidData passes.
            If ValidData = False Then
                Exit Sub
            End If
            ' GInv decides which label receives the new guest code: lblGuestCodeInv when it is
            ' True, lblGuestCode otherwise. Both branches insert the same row.
            If GInv = True Then
                ' Only a guest marked "new" is inserted; Guest becomes "old" afterwards, so a
                ' second click does not insert the row again.
                If Guest = "new" Then
                    check_RStemp()
                    rstemp.Open("select * from guest", Cnn)
                    ' guest_id comes unquoted from lblGC. Blank optional fields are stored as "0"
                    ' for cell and fax, "none" for email and "Nill" for tax number. The row is
                    ' built before Clear_Text empties the text boxes.
                    Cnn.Execute("INSERT INTO guest " & "(guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no)" & " VALUES (" & lblGC.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
                    Clear_Text()
                    Guest = "old"
                    lblGuestCodeInv.Text = lblGC.Text
                End If
            Else
                If Guest = "new" Then
                    check_RStemp()
                    rstemp.Open("select * from guest", Cnn)
                    Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & lblGC.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
                    Clear_Text()
                    Guest = "old"
                    lblGuestCode.Text = lblGC.Text
                End If
            End If
            ' The rate frame returns even when no insert took place.
            frmRate.Visible = True
            Frame1.Visible = False
        Catch ex
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdGSave_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdGuestCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGuestCode.Click
        Try
            Option1.Checked = True
            ' The handler is called directly because setting Checked raises CheckedChanged only
            ' when the value changes, and Option1 may already be checked.
            Option1_CheckedChanged(Option1, New System.EventArgs)

            ' With GInv False, cmdGSave puts the saved code into lblGuestCode.
            GInv = False
            G = 10000
            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)
            ' The next id is the largest guest_id plus one, e.g. 10042 gives 10043. An empty table
            ' returns NULL, so the first id is 1.
            G = IIf(IsDBNull(rstemp.Fields("gID").Value) = True, 0, rstemp.Fields("gID").Value) + 1
            lblGuestCode.Text = G
            lblGuestCode.Text = ""
            lblGuestName.Text = ""
            ' lblGC carries the proposed id that cmdGSave inserts.
            lblGC.Text = G
            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdGuestCode_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOut.Click
        With MonthView2
            ' Places the calendar 100 twips below cmdOut's bottom edge, converting pixels to twips
            ' and back. Each click flips its visibility and resets it to today.
            .Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdOut.Top) + VB6.PixelsToTwipsY(cmdOut.Height) + 100)
            .Visible = Not .Visible
            .Value = Today
        End With
    End Sub

    Private Sub cmdPrintSignIn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintSignIn.Click
        GenerateReport(T, False, True)
    End Sub

    Private Sub cmdRateSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRateSelect.Click
        Dim tempType As Integer
        Dim ex As Exception
        Try
            ' Both dates are needed because fillType receives them to build the rate list.
            If Trim(Me.datelbl.Text) = "" Then
                MsgBox("Please select the reservation start date!..")
                Exit Sub
            End If

            If Trim(Me.txtEndDate.Text) = "" Then
                MsgBox("Please select the reservation end date !..")
                Exit Sub
            End If

            check_RStemp()
            ' A room number with no room row ends the click silently.
            rstemp.Open("SELECT typeID FROM room WHERE (((room.room_no)='" & Me.lblRoomNo.Text & "'));", Cnn)
            If rstemp.RecordCount = 0 Then
                Exit Sub
            End If

            ' Disposing first makes the default form instance come back fresh, so no earlier
            ' reservation or type carries over. ReservationNo and CallInt are set before fillType
            ' runs.
            frmRoomRateSelect.Dispose()
            With frmRoomRateSelect
                .ReservationNo = Me.lblTransCode.Text
                .CallInt = 2
                tempType = .fillType(rstemp.Fields("typeID").Value, datelbl.Text, txtEndDate.Text)
            End With
            ' A result of 0 means no rate was returned, so the label keeps its current value.
            If tempType = 0 Then
                Exit Sub
            End If

            check_RStemp()
            ' Reads the chosen rate back from this transaction's rate_tran rows. The label shows
            ' the description and the weekday first-adult rate as currency, e.g. "Deluxe  @  "
            ' followed by the amount, and Tag keeps the rateID.
            rstemp.Open("SELECT room_transaction_rate_tran.rateID, room_transaction_rate_tran.rateDesc, room_transaction_rate_tran.rateWDay1Adult FROM room_transaction_rate_tran WHERE (((room_transaction_rate_tran.rateID)=" & tempType & ") AND ((room_transaction_rate_tran.room_trans_no)=" & Me.lblTransCode.Text & "));", Cnn)
            If rstemp.RecordCount <> 0 Then
                lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                lblRoomRate.Tag = rstemp.Fields("rateID").Value
            End If

        Catch ex
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdRateSelect_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click

        Call rsFILTER()

    End Sub

    Private Sub cmdSummCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummCancel.Click
        Dim ex As Exception
        Try
            ' Clears this transaction's rate, rate builder and night audit rows, which are
            ' separate from the _tran tables cmdExit deletes.
            Cnn.Execute("Delete from room_transaction_rate  where room_trans_no = " & lblTransCode.Text & ";")
            Cnn.Execute("Delete from room_transaction_rate_builder where room_trans_no = " & lblTransCode.Text & ";")
            Cnn.Execute("Delete from room_transaction_night_audit where room_trans_no = " & lblTransCode.Text & ";")
            blnAdd = False
            ' Keeping the code in OldCode lets cmdExit delete its working rows later.
            OldCode = lblTransCode.Text
            Call CreateRD()
            Call FIllRooms()
            ' The summary and tabs are hidden so the user is back at rate selection.
            frmSumm.Visible = False
            TabControl1.Visible = False
            frmRate.Visible = True
        Catch ex
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in frmCheckin_NEW->cmdSummCancel_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
