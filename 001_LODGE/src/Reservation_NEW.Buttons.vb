Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Reservation_NEW
	Inherits System.Windows.Forms.Form
	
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

    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        Try
            pyEmptyDeposit = True
            frmSplitTenderDep.depEmpty()
            Dim tot As Decimal
            tot = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit
            If tot <> 0 Then
                txtDep.Text = FormatNumber(tot, 2)
            Else
                txtDep.Text = "0.00"
            End If
            pyEmptyDeposit = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdDeposit_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Try
            Cnn.Execute(" delete from room_reservation_rate_tran" _
                        & " where room_res_no = " & lblTransCode.Text & ";")
            Cnn.Execute(" delete from room_reservation_rate_builder_tran" _
                       & " where room_res_no = " & lblTransCode.Text & ";")
            Cnn.Execute(" Delete from room_reservation" _
                       & " where room_res_no = " & lblTransCode.Text & ";")
            Me.Dispose()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdExit_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub


    Private Sub cmdGBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGBack.Click
        frmRate.Visible = True
        Frame1.Visible = False
    End Sub

    Private Sub cmdGSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGSave.Click
        Try
            If ValidData = True Then
                'from Guest Invoice
                If GInv = True Then
                    If Guest = "new" Then
                        'insert guest data into guest
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)
                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) " _
                                    & "VALUES (" & lblGC.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" _
                                & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
                        Clear_Text()
                        Guest = "old"

                        lblGuestCodeInv.Text = lblGC.Text
                    End If
                Else
                    If Guest = "new" Then
                        'insert guest data into guest
                        check_RStemp()
                        rstemp.Open("select * from guest", Cnn)
                        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) " _
                                    & "VALUES (" & lblGC.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" _
                                & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
                        lblGuestName.Text = txtFN.Text & " " & txtLN.Text
                        Clear_Text()
                        Guest = "old"

                        lblGuestCode.Text = lblGC.Text
                    End If

                End If


                frmRate.Visible = True
                Frame1.Visible = False
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdGSave_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub


    Private Sub cmdGuestCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGuestCode.Click
        Try
            Call Option1_CheckedChanged(Option1, New System.EventArgs())
            GInv = False
            G = 10000
            Call check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)
            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1


            lblGuestCode.Text = G
            lblGC.Text = G

            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdGuestCode_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOut.Click
        MonthView1.Visible = False
        MonthView2.Top = TwipsToPixelsY(PixelsToTwipsY(cmdOut.Top) + PixelsToTwipsY(cmdOut.Height) + 100)
        MonthView2.Visible = Not (MonthView2.Visible)

        MonthView2.Value = CDate(IIf(datelbl.Text = "", Today, DateTime.FromOADate(CDate(datelbl.Text).ToOADate + 1)))
    End Sub

    Private Sub cmdPrintReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintReservation.Click
        GenerateReport(T, False, True)

    End Sub

    Private Sub cmdRateSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRateSelect.Click
        Try
            Dim ID As Integer, MyQString As String
            If Trim(datelbl.Text) = "" Then
                MsgBox("Please select the reservation start date!..")
                Exit Sub
            End If
            If Trim(txtEndDate.Text) = "" Then
                MsgBox("Please select the reservation end date !..")
                Exit Sub
            End If
            check_RStemp()
            rstemp.Open("SELECT typeID" + _
                        " FROM room WHERE (((room.room_no)='" & lblRoomNo.Text & "'));", Cnn)
            If rstemp.RecordCount <> 0 Then
                frmRoomRateSelect.Dispose()
                frmRoomRateSelect.CallInt = 0
                frmRoomRateSelect.ReservationNo = T
                ID = frmRoomRateSelect.fillType(rstemp.Fields("typeID").Value, datelbl.Text, txtEndDate.Text)
                If ID = 0 Then
                    Exit Sub
                Else
                    check_RStemp()
                    MyQString = "SELECT room_reservation_rate_tran.rateID, room_reservation_rate_tran.rateDesc, room_reservation_rate_tran.rateWDay1Adult" + _
                                 " FROM  (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_reservation_rate_tran ON room.room_no = room_reservation_rate_tran.room_no" + _
                                 " WHERE (((cast(room_reservation_rate_tran.rateFromDate as date))<='" & datelbl.Text & "')" + _
                                 " AND ((cast(room_reservation_rate_tran.rateToDate as date))>='" & datelbl.Text & "')" _
                                 + " AND ((room_reservation_rate_tran.rateID)=" & ID & ")And room_res_no =" & lblTransCode.Text & ");"
                    rstemp.Open(MyQString, Cnn)
                    If rstemp.RecordCount <> 0 Then
                        lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  " & "@" & "  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                        lblRoomRate.Tag = rstemp.Fields("rateID").Value
                    Else
                        MsgBox("Selected Room Rate is not available for selected date.")
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdRateSelect_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRes.Click
        MonthView2.Visible = False
        MonthView1.Top = TwipsToPixelsY(PixelsToTwipsY(cmdRes.Top) + PixelsToTwipsY(cmdRes.Height) + 100)
        MonthView1.Visible = Not (MonthView1.Visible)
    End Sub


    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        Call rsFILTER()
    End Sub

    Private Sub cmdSummCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummCancel.Click
        Try
            Cnn.Execute("Delete from room_reservation where room_res_no = " & T & ";")
            Cnn.Execute("Delete from room_reservation_rate  where room_res_no = " & T & ";")
            Cnn.Execute("Delete from room_reservation_rate_builder where room_res_no = " & T & ";")
            Cnn.Execute("Delete from room_reservation_night_audit where room_res_no = " & T & ";")
            Cnn.Execute("Delete from Deposit where room_res_no = " & T & ";")
            blnAdd = False
            OldCode = T
            Call CreateRD()
            frmRate.Visible = True

            Call check_RS()
            rs.Open("select * from room order by room_no asc", Cnn)

            fill()
            frmSumm.Visible = False
            TabControl1.Visible = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdSummCancel_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub


    Private Sub cmdSummUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummUpdate.Click
        Try
            Dim decID As Object
            Dim tot As Decimal
            decID = GetDecID()
            tot = Val(g_SplitCash) + Val(g_SplitDebit) + Val(g_SplitCheque) + Val(g_SplitCredit)
            If tot <> 0 Then
                ' to insert deposit amount with split tender
                Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id, cash, card, cheque, cdebit, NightAuditID)" _
                  & " values (" & T & ", " & 0 & ", '" & lblGuestCode.Text & "', '" & lblRoomNo.Text & "', '" & datelbl.Text & "', '" & g_SplitCash + g_SplitCredit + g_SplitCheque + g_SplitDebit & "', " & decID & ", " & UserID & ", " & 0 & ", " & T & ", " & g_SplitCash & ", " & g_SplitCredit & " , " & g_SplitCheque & " , " & g_SplitDebit & " , " & GetNewNightAuditID & " )")
            End If

            If Guest = "new" Then
                ' insert guest data into guest
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) " _
                            & "VALUES (" & lblGuestCode.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" _
                        & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")


            End If


            Cnn.Execute("Delete FROM room_reservation_rate_tran " _
                        & "Where room_res_No = " & lblTransCode.Text)
            Cnn.Execute("Delete FROM room_reservation_rate_builder_tran " _
                       & "Where room_res_No = " & lblTransCode.Text)
            AuditTrack(userLogin & " has  made a reservation for room " & lblRoomNo.Text & " from " & datelbl.Text & " to " & txtEndDate.Text & " for Guest " & lblGuestCode.Text & ": " & lblGuestName.Text)
            If MessageBox.Show(Me, "Do you wish to email the reservation quote now?", "Email", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                GenerateReport(T, True, True)
            Else
                GenerateReport(T, False, True)
            End If

            SavedExec = True

            frmMain.fill.Visible = False
            frmMain.fillCal()
            frmMain.fill.Visible = True
            Me.Dispose()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdSummUpdate_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub


    Private Sub cmbSex_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSex.Leave

    End Sub

    Private Sub cmbNational_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNational.SelectedIndexChanged

    End Sub

    Private Sub cmbSex_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSex.SelectedIndexChanged

    End Sub
End Class
