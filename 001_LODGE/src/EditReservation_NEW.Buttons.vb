Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class EditReservation_NEW
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Maps a weekday number to its name, counting Sunday as 1, so 4 gives "Wednesday"; any value
	''' outside 1 to 7 matches no branch and the function returns Nothing.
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


    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click

        Try
            ' pyEmptyDeposit is raised only while frmSplitTenderDep.depEmpty runs and is lowered
            ' once the deposit text has been set.
            pyEmptyDeposit = True
            frmSplitTenderDep.depEmpty()

            ' The deposit is the sum of the four split-tender globals, so 100 cash plus 50 credit
            ' shows "150.00"; a zero total is written directly as "0.00".
            Dim splitAmount As Decimal = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit

            If splitAmount <> 0 Then
                txtDep.Text = FormatNumber(splitAmount, 2)
            Else
                txtDep.Text = "0.00"
            End If

            pyEmptyDeposit = False
        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdDeposit_Click() !.. " & vbNewLine & ex.Message)
        End Try


    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Try
            ' Both temporary rate tables are cleared for this reservation number before the form
            ' is disposed; if either delete throws, Dispose is skipped, the form stays open and
            ' the error is logged.
            Cnn.Execute("delete from room_reservation_rate_builder_tran_temp where room_res_no = " & lblTransCode.Text & ";")
            Cnn.Execute("delete from room_reservation_rate_tran_temp where room_res_no = " & lblTransCode.Text & ";")

            Me.Dispose()
        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdExit_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Returns from the guest entry panel (Frame1) to the rate frame without saving anything.
    ''' </summary>
    Private Sub cmdGBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGBack.Click
        frmRate.Visible = True
        Frame1.Visible = False
    End Sub

    Private Sub cmdGSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGSave.Click

        Try

            ' Nothing is saved and the guest panel stays visible unless ValidData returns True.
            If ValidData() = True Then


                ' GInv only decides which label receives the new guest code: lblGuestCodeInv when
                ' True, lblGuestCode otherwise; the INSERT itself is the same in both branches.
                If GInv = True Then

                    If Guest = "new" Then
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)

                        ' Single quotes in each text value are doubled for the SQL literal; a
                        ' blank cell or fax number is stored as "0", a blank email as "none" and a
                        ' blank tax number as "Nill", while guest_id from lblGC goes in unquoted
                        ' as a number.
                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & _
                                lblGC.Text & ", '" & _
                                Replace(txtLN.Text, "'", "''") & "', '" & _
                                Replace(txtFN.Text, "'", "''") & "', '" & _
                                Replace(txtMI.Text, "'", "''") & "', '" & _
                                Replace(txtAddress.Text, "'", "''") & "', '" & _
                                Replace(txtAge.Text, "'", "''") & "', '" & _
                                Replace(cmbSex.Text, "'", "''") & "', '" & _
                                Replace(cmbNational.Text, "'", "''") & "', '" & _
                                Replace(txtTelNo.Text, "'", "''") & "', '" & _
                                Replace(txtCompany.Text, "'", "''") & "', '" & _
                                IIf(txtCellNo.Text = "", "0", Replace(txtCellNo.Text, "'", "''")) & "', '" & _
                                IIf(txtFaxNo.Text = "", "0", Replace(txtFaxNo.Text, "'", "''")) & "', '" & _
                                IIf(txtEmail.Text = "", "none", Replace(txtEmail.Text, "'", "''")) & "', '" & _
                                IIf(txtTaxNo.Text = "", "Nill", Replace(txtTaxNo.Text, "'", "''")) & _
                           "')")
                        ' Guest switches to "old" after the insert, so a second save with the same
                        ' panel does not insert the guest again.
                        Clear_Text()
                        Guest = "old"
                        lblGuestCodeInv.Text = lblGC.Text
                    End If

                Else

                    ' Same insert as above; only the label updated afterwards differs.
                    If Guest = "new" Then
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)

                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & _
                lblGC.Text & ", '" & _
                Replace(txtLN.Text, "'", "''") & "', '" & _
                Replace(txtFN.Text, "'", "''") & "', '" & _
                Replace(txtMI.Text, "'", "''") & "', '" & _
                Replace(txtAddress.Text, "'", "''") & "', '" & _
                Replace(txtAge.Text, "'", "''") & "', '" & _
                Replace(cmbSex.Text, "'", "''") & "', '" & _
                Replace(cmbNational.Text, "'", "''") & "', '" & _
                Replace(txtTelNo.Text, "'", "''") & "', '" & _
                Replace(txtCompany.Text, "'", "''") & "', '" & _
                IIf(txtCellNo.Text = "", "0", Replace(txtCellNo.Text, "'", "''")) & "', '" & _
                IIf(txtFaxNo.Text = "", "0", Replace(txtFaxNo.Text, "'", "''")) & "', '" & _
                IIf(txtEmail.Text = "", "none", Replace(txtEmail.Text, "'", "''")) & "', '" & _
                IIf(txtTaxNo.Text = "", "Nill", Replace(txtTaxNo.Text, "'", "''")) & _
           "')")
                        Clear_Text()
                        Guest = "old"
                        lblGuestCode.Text = lblGC.Text
                    End If

                End If

                ' After a valid save the rate frame is shown again, whether or not a guest row was
                ' inserted.
                frmRate.Visible = True
                Frame1.Visible = False
            End If

        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdGSave_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub cmdGuestCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGuestCode.Click
        Try

            ' The Option1 change handler is invoked directly to reset the panel, and GInv is
            ' cleared so that cmdGSave later fills lblGuestCode rather than lblGuestCodeInv.
            Option1_CheckedChanged(Option1, New System.EventArgs())
            GInv = False
            G = 10000
            check_RStemp()
            ' The new guest code is the highest existing guest_id plus one, so a maximum of 205
            ' gives 206 and an empty table (NULL maximum) gives 1; the 10000 set just before is
            ' always overwritten.
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)

            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1
            lblGuestCode.Text = CStr(G)
            lblGC.Text = CStr(G)
            ' The guest entry panel replaces the rate frame until cmdGSave or cmdGBack switches
            ' them back.
            frmRate.Visible = False
            Frame1.Visible = True

        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdGuestCode_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub cmdOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOut.Click
        MonthView1.Visible = False
        ' The end-date calendar is placed 100 twips below the bottom of cmdOut, converting pixels
        ' to twips and back for the control position, and the start-date calendar is hidden so
        ' only one shows.
        MonthView2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(cmdOut.Top)) + VB6.PixelsToTwipsY(CDbl(cmdOut.Height)) + 100)
        MonthView2.Visible = Not MonthView2.Visible
        ' The end-date calendar opens on the day after the start date in datelbl, or on today when
        ' no start date is set.
        MonthView2.Value = If(datelbl.Text = "", Today, Date.FromOADate(CDate(datelbl.Text).ToOADate + 1))
    End Sub

    Private Sub cmdPrintReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintReservation.Click
        GenerateReport(T, False)
    End Sub


    Private Sub cmdRateSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRateSelect.Click

        Try

            Dim X As Integer, Y As String

            ' Both dates are required because the rate picker and the rate lookup below are
            ' bounded by them.
            If Trim(datelbl.Text) = "" Then
                MsgBox("Please select the reservation start date!..")
                Exit Sub
            End If

            If Trim(txtEndDate.Text) = "" Then
                MsgBox("Please select the reservation end date !..")
                Exit Sub
            End If

            check_RStemp()
            ' The room's typeID is looked up by room number; a RecordCount of zero is treated as
            ' False and the handler then does nothing.
            rstemp.Open("SELECT typeID FROM room WHERE (((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
            If rstemp.RecordCount Then
                ' The picker's existing instance is disposed before ReservationNo and CallInt are
                ' set and fillType runs on it.
                frmRoomRateSelect.Dispose()
                With frmRoomRateSelect
                    .ReservationNo = CInt(lblTransCode.Text)
                    .CallInt = 1
                    ' fillType returns the chosen rateID for the room type within the date range;
                    ' a return of 0 ends the handler with the rate label unchanged.
                    X = .fillType(rstemp.Fields("typeID").Value, datelbl.Text, txtEndDate.Text)
                End With

                If X = 0 Then
                    Exit Sub
                End If

                check_RStemp()
                ' Finds the chosen rate in the temporary rate table only if its from/to range,
                ' compared as dates, contains the reservation start date; the end date is not
                ' checked here.
                Y = "SELECT room_reservation_rate_tran_temp.rateID, room_reservation_rate_tran_temp.rateDesc, room_reservation_rate_tran_temp.rateWDay1Adult" _
                & " FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_reservation_rate_tran_temp ON room_type.typeID = room_reservation_rate_tran_temp.typeID" _
                & " WHERE (((cast(room_reservation_rate_tran_temp.rateFromDate as date))<='" & datelbl.Text & "') AND ((cast(room_reservation_rate_tran_temp.rateToDate as date))>='" & datelbl.Text & "') AND ((room_reservation_rate_tran_temp.rateID)=" & X & "));"
                rstemp.Open(Y, Cnn)
                If rstemp.RecordCount Then
                    ' The label shows the rate description and its rateWDay1Adult amount as
                    ' currency, while Tag keeps the rateID for other code on this form to read.
                    lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                    lblRoomRate.Tag = rstemp.Fields("rateID").Value
                Else 'Blank rate
                    MsgBox("Selected Room Rate is not available for selected date.")

                End If
            End If

        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdRateSelect_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub cmdRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRes.Click
        MonthView2.Visible = False
        ' Mirrors cmdOut: hides the end-date calendar, places the start-date calendar 100 twips
        ' below cmdRes and toggles its visibility.
        MonthView1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(cmdRes.Top)) + VB6.PixelsToTwipsY(CDbl(cmdRes.Height)) + 100)
        MonthView1.Visible = Not MonthView1.Visible
    End Sub


    'Search Functions -----------------------------
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        ' Searching is delegated entirely to rsFILTER.
        rsFILTER()
    End Sub

    Private Sub cmdSummCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummCancel.Click

        Try

            ' Cancelling the summary reloads all rooms in room_no order through fill before hiding
            ' the summary frame and tab control.
            frmRate.Visible = True
            check_RS()
            rs.Open("select * from room order by room_no asc", Cnn)
            fill()

            frmSumm.Visible = False
            TabControl1.Visible = False
        Catch ex As Exception
            ' handle the exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in EditReservation_NEW->cmdSummCancel_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub
End Class
