' Handles the button clicks on the check-in editing form. These cover recording a split-tender
' deposit, creating a guest record, taking the next guest id, toggling the check-out calendar,
' picking a room rate and switching between the rate, guest and summary panels. The guest panel
' Frame1 and the rate panel frmRate are swapped in pairs: cmdGuestCode_Click puts the next id in
' lblGC and shows Frame1, then cmdGSave_Click inserts a guest under that id and shows frmRate
' again. Queries share the Cnn connection and the rstemp recordset, and check_RStemp is called
' before each rstemp.Open. Most handlers catch errors, show a message box and write the message to
' the log.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps 1 through 7 to Sunday through Saturday, with Sunday as day 1; any other number leaves
    ''' the result as Nothing.
    ''' </summary>
    Private Function dayName(ByRef dayNum As Integer) As String
        If dayNum = 1 Then dayName = "Sunday"
        If dayNum = 2 Then dayName = "Monday"
        If dayNum = 3 Then dayName = "Tuesday"
        If dayNum = 4 Then dayName = "Wednesday"
        If dayNum = 5 Then dayName = "Thursday"
        If dayNum = 6 Then dayName = "Friday"
        If dayNum = 7 Then dayName = "Saturday"
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a single-quoted SQL literal; for
    ''' example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Function CreateTextParameter(ByVal cmd As ADODB.Command, ByVal value As String) As ADODB.Parameter
        ' The declared size is the text length but never below 1, so an empty string gets size 1
        ' and "101" gets size 3.
        Return cmd.CreateParameter(, DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(value), 1), value)
    End Function

    Private Sub cmdDeposit_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdDeposit.Click
        Try
            ' The flag is True only while depEmpty runs; an exception in that call skips the reset
            ' below.
            pyEmptyDeposit = True
            frmSplitTenderDep.depEmpty()
            ' The deposit is the sum of the four shared split-tender amounts; for example, cash
            ' 500 plus credit 250.5 shows as 750.50.
            Dim TotalDeposit As Decimal = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit
            If TotalDeposit <> 0 Then
                txtDep.Text = FormatNumber(TotalDeposit, 2)
            Else
                txtDep.Text = "0.00"
            End If
            pyEmptyDeposit = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->cmdDeposit_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdExit_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Disposing closes the form and releases its controls.
        Me.Dispose()
    End Sub

    Private Sub cmdGBack_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdGBack.Click
        frmRate.Visible = True
        Frame1.Visible = False
    End Sub

    Private Sub cmdGSave_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdGSave.Click
        Try

            ' When validation fails, nothing is saved and the guest panel stays open.
            If ValidData() Then
                ' GInv decides which label receives the new guest id: lblGuestCodeInv when True,
                ' lblGuestCode otherwise. cmdGuestCode_Click sets it to False.
                If GInv = True Then
                    ' The insert happens only for a guest marked "new"; setting Guest to "old"
                    ' afterwards keeps a second save from inserting the same id again.
                    If Guest = "new" Then
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)
                        ' guest_id goes in unquoted from lblGC, and every other value is escaped
                        ' and quoted. Empty cell, fax, email and tax fields are stored as "0",
                        ' "0", "none" and "Nill".
                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & lblGC.Text _
                        & ", '" & EscapeSqlText(txtLN.Text) _
                        & "', '" & EscapeSqlText(txtFN.Text) _
                        & "', '" & EscapeSqlText(txtMI.Text) _
                        & "', '" & EscapeSqlText(txtAddress.Text) _
                        & "', '" & EscapeSqlText(txtAge.Text) _
                        & "', '" & EscapeSqlText(cmbSex.Text) _
                        & "', '" & EscapeSqlText(cmbNational.Text) _
                        & "', '" & EscapeSqlText(txtTelNo.Text) _
                        & "', '" & EscapeSqlText(txtCompany.Text) _
                        & "', '" & IIf(txtCellNo.Text = "", "0", EscapeSqlText(txtCellNo.Text)) _
                         & "', '" & IIf(txtFaxNo.Text = "", "0", EscapeSqlText(txtFaxNo.Text)) _
                          & "', '" & IIf(txtEmail.Text = "", "none", EscapeSqlText(txtEmail.Text)) _
                            & "', '" & IIf(txtTaxNo.Text = "", "Nill", EscapeSqlText(txtTaxNo.Text)) & "')")
                        Clear_Text()
                        Guest = "old"

                        lblGuestCodeInv.Text = lblGC.Text
                    End If
                Else
                    If Guest = "new" Then
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)
                        ' Same insert as the invoice branch; only the label that receives the id
                        ' differs.
                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & lblGC.Text _
                      & ", '" & EscapeSqlText(txtLN.Text) _
                      & "', '" & EscapeSqlText(txtFN.Text) _
                      & "', '" & EscapeSqlText(txtMI.Text) _
                      & "', '" & EscapeSqlText(txtAddress.Text) _
                      & "', '" & EscapeSqlText(txtAge.Text) _
                      & "', '" & EscapeSqlText(cmbSex.Text) _
                      & "', '" & EscapeSqlText(cmbNational.Text) _
                      & "', '" & EscapeSqlText(txtTelNo.Text) _
                      & "', '" & EscapeSqlText(txtCompany.Text) _
                      & "', '" & IIf(txtCellNo.Text = "", "0", EscapeSqlText(txtCellNo.Text)) _
                       & "', '" & IIf(txtFaxNo.Text = "", "0", EscapeSqlText(txtFaxNo.Text)) _
                        & "', '" & IIf(txtEmail.Text = "", "none", EscapeSqlText(txtEmail.Text)) _
                         & "', '" & IIf(txtTaxNo.Text = "", "Nill", EscapeSqlText(txtTaxNo.Text)) & "')")
                        Clear_Text()

                        Guest = "old"
                        lblGuestCode.Text = lblGC.Text
                    End If
                End If
                ' The panels swap back only after validation passes, whether or not a row was
                ' inserted.
                frmRate.Visible = True
                Frame1.Visible = False
            End If

            Exit Sub
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->cmdGSave_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdGuestCode_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdGuestCode.Click
        Try
            ' Calling the handler directly makes it run even when Option1 was already checked,
            ' because setting Checked to an unchanged value raises no CheckedChanged event.
            Option1.Checked = True
            Call Option1_CheckedChanged(Option1, New System.EventArgs())
            GInv = False
            G = 10000
            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)
            ' The next id is the current maximum plus one, so a maximum of 10457 gives 10458. An
            ' empty table returns DBNull, which becomes 0 and gives 1.
            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1
            lblGuestCode.Text = G
            lblGuestCode.Text = ""
            lblGuestName.Text = ""

            ' lblGC keeps the computed id for cmdGSave_Click to insert, while the visible guest
            ' labels stay cleared.
            lblGC.Text = G
            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->cmdGuestCode_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdOut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdOut.Click
        ' Places the calendar 100 twips below the bottom of cmdOut by converting the button
        ' position to twips, adding the offset and converting back to pixels.
        MonthView2.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(cmdOut.Top)) + VB6.PixelsToTwipsY(cmdOut.Height) + 100)
        ' Each click toggles visibility and resets the selection to today, whether the calendar is
        ' being shown or hidden.
        MonthView2.Visible = Not MonthView2.Visible
        MonthView2.Value = Today
    End Sub

    Private Sub cmdPrintSignSheet_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdPrintSignSheet.Click
        GenerateReport(T, False)
    End Sub

    Private Sub cmdRateSelect_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdRateSelect.Click
        Try
            Dim i As Integer
            Dim Str As String

            ' Both dates must be filled in before any query runs.
            If Trim(datelbl.Text) = "" Then
                MsgBox("Please select the reservation start date!..")
                Exit Sub
            End If
            If Trim(txtEndDate.Text) = "" Then
                MsgBox("Please select the reservation end date !..")
                Exit Sub
            End If
            check_RStemp()
            Dim roomCmd As New ADODB.Command
            roomCmd.ActiveConnection = Cnn
            ' The ? placeholders are bound by position, in the order the parameters are appended.
            roomCmd.CommandText = "SELECT typeID FROM room WHERE (((room.room_no)=?));"
            roomCmd.Parameters.Append(CreateTextParameter(roomCmd, lblRoomNo.Text))
            rstemp.Open(roomCmd)
            ' When no room matches, the handler exits silently.
            If rstemp.RecordCount = 0 Then Exit Sub
            ' Disposing the default instance first means the With block works on a fresh form
            ' instance.
            frmRoomRateSelect.Dispose()
            With frmRoomRateSelect
                .ReservationNo = lblTransCode.Text
                .CallInt = 3
                ' fillType returns the chosen rate id; 0 means no rate was chosen, and the handler
                ' exits below.
                i = .fillType(rstemp.Fields("typeID").Value, datelbl.Text, txtEndDate.Text)
            End With
            If i = 0 Then Exit Sub
            check_RStemp()
            ' The start date fills both date placeholders, so a rate matches only if its period
            ' contains the start date. A rate running from the 1st to the 30th matches a start
            ' date on the 15th. The rate id i is an integer and is concatenated directly.
            Str = "SELECT room_transaction_rate_tran_temp.rateID, room_transaction_rate_tran_temp.rateDesc, room_transaction_rate_tran_temp.rateWDay1Adult FROM " _
                & "(room_type INNER JOIN room ON room_type.typeID = room.typeID) " _
                & "INNER JOIN room_transaction_rate_tran_temp ON room_type.typeID = room_transaction_rate_tran_temp.typeID WHERE " _
                & "(((cast(room_transaction_rate_tran_temp.rateFromDate as date))<=?" _
                & ") AND ((cast(room_transaction_rate_tran_temp.rateToDate as date))>=?" _
                & ") AND ((room_transaction_rate_tran_temp.rateID)=" & i & ") " _
                & " And room_transaction_rate_tran_temp.room_trans_no = ?)"

            Dim rateCmd As New ADODB.Command
            rateCmd.ActiveConnection = Cnn
            rateCmd.CommandText = Str
            ' Parameter order must match the placeholders: start date, start date again, then the
            ' transaction code.
            rateCmd.Parameters.Append(CreateTextParameter(rateCmd, datelbl.Text))
            rateCmd.Parameters.Append(CreateTextParameter(rateCmd, datelbl.Text))
            rateCmd.Parameters.Append(CreateTextParameter(rateCmd, lblTransCode.Text))
            rstemp.Open(rateCmd)
            If rstemp.RecordCount = 0 Then Exit Sub
            ' Shows the rate description and its weekday-1 adult amount as currency, and stores
            ' the rate id in Tag for later use.
            lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
            lblRoomRate.Tag = rstemp.Fields("rateID").Value

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->cmdRateSelect_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmdSearch_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdSearch.Click
        rsFILTER()
    End Sub

    Private Sub cmdSummCancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdSummCancel.Click
        ' Cancelling the summary refills the room list, returns to the rate panel and hides the
        ' summary and the tab control.
        FIllRooms()
        frmRate.Visible = True
        frmSumm.Visible = False
        TabControl1.Visible = False
    End Sub

End Class
