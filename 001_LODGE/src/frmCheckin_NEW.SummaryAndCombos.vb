' Finishes a check-in from the summary panel and handles the guest-entry panels of the same form.
' The save handler writes the room status, deposit, archive and new-guest rows, deletes the
' working rate rows for the transaction and records an audit entry. When a registry setting allows
' it, the handler then resets the form for another check-in instead of closing it. The other
' handlers switch between the rate panel and the guest panels, pick the next guest number, save a
' guest on their own, and reject past end dates. The file also has an XOR string routine and a
' drive serial lookup.
Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form


    Private Sub cmdSummUpdate_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSummUpdate.Click
        Dim ID As Object, hKey As Object
        Dim s As String
        Dim ret As Integer
        Try
            ' Status is only written when it is already "OCCUPIED", so the update always sets that
            ' literal value on the room shown in lblRoomNo.
            If Status = "OCCUPIED" Then

                Cnn.Execute("update room set status = '" & SqlText(Status) & "' where room_no = '" & SqlText(lblRoomNo.Text) & "'")
            End If

            ' A single declaration ID is fetched once and shared by the deposit and archive rows
            ' written below.
            ID = GetDecID()

            ' A deposit row is written only when the four split amounts do not add to zero. The
            ' amount comes from txtDep with its thousands separators removed, so "1,250.00" is
            ' stored as 1250. The split values go in the order cash, card, cheque, cdebit as cash,
            ' credit, cheque and debit.
            If Val(g_SplitCash) + Val(g_SplitDebit) + Val(g_SplitCheque) + Val(g_SplitCredit) <> 0 Then
                Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,deposit_DeclarationID,deposit_PersonID,room_trans_id," _
                            &
                            "room_res_id, cash, card, cheque, cdebit, NightAuditID) values (0, " & T & ", '" & SqlText(lblGuestCode.Text) & "', '" & SqlText(lblRoomNo.Text) & "', '" & SqlText(datelbl.Text) & "', '" & Val(Replace(txtDep.Text, ",", "")) & "', " & ID & ", " & _
                            UserID & ", " & T & ", 0, " & g_SplitCash & ", " & g_SplitCredit & " , " & g_SplitCheque & " , " & g_SplitDebit & " , " & GetNewNightAuditID & " )")
            End If
            check_RS1()
            rs1.Open("select * from archive", Cnn)
            Cnn.Execute("INSERT INTO archive (room_trans_no, guest_id, room_no, checkin_date, archive_DeclarationID) VALUES (" & T & ", '" & SqlText(lblGuestCode.Text) & "', '" & SqlText(lblRoomNo.Text) & "', '" & SqlText(datelbl.Text) & "', " &
                        ID & ")")
            ' The guest row is written only for a new guest, with its id taken unquoted from
            ' lblGuestCode. Empty cell, fax, email and tax fields are saved as "0", "0", "none"
            ' and "Nill".
            If Guest = "new" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" _
                            & lblGuestCode.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" &
                            SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) & "', '" _
                            & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
            End If

            ' The rate copies Next worked from go once the stay holds its own, as Undo removes them.
            TextCommand("Delete from room_transaction_rate_tran where room_trans_no = ?", lblTransCode.Text).Execute()
            TextCommand("Delete from room_transaction_rate_builder_tran where room_trans_no = ?", lblTransCode.Text).Execute()

            '''''''AUDIT TRAIL INFORMATION'''''''''
            AuditTrack(userLogin & " has  made a Check In for room " & lblRoomNo.Text & " from " & datelbl.Text & " to " & txtEndDate.Text & " for Guest " & lblGuestCode.Text & ": " & _
                       lblGuestName.Text)
            ' Everything above runs before the registry check, so the stay is saved whichever way
            ' the prompt below is answered.
            SavedExec = True
            s = ""
            ' If the registry value is missing, s stays empty and is treated as "0", which turns
            ' the repeat check-in offer off.
            ret = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, KEY_QUERY_VALUE, hKey)
            ret = QueryValueEx(hKey, "MultipleCheckinforaGuest", s)
            RegCloseKey(hKey)
            If s = "" Then
                s = "0"
            End If
            ' Only the value "1" enables the offer to start another check-in for the same customer
            ' without closing the form.
            If s = "1" Then
                If MsgBox("Would you like to add another reservation for this customer at this time?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "Check-In") = MsgBoxResult.Yes Then
                    g_SplitCash = 0
                    g_SplitDebit = 0
                    g_SplitCheque = 0
                    g_SplitCredit = 0
                    TransType = "Room Transaction"

                    TotalAmount = 0
                    Status = "OCCUPIED"
                    check_RS()
                    rs.Open("select * from room order by room_no asc", Cnn)
                    fill()
                    ' Finds the first free guest id. If the guest table is empty, the loop is
                    ' skipped and G stays 10000. Otherwise it probes 10001 onward until no row
                    ' matches, so with 10001 and 10002 taken, G becomes 10003.
                    G = 10000
                    check_RStemp()
                    rstemp.Open("select * from guest", Cnn)
                    While rstemp.RecordCount <> 0
                        check_RStemp()
                        G += 1
                        rstemp.Open("select * from guest where guest_id = " & G, Cnn)
                    End While
                    lblGuestCode.Text = G
                    lblGuestCode.Text = ""
                    lblGuestCodeInv.Text = ""
                    lblGC.Text = G
                    check_RS1()
                    rs1.Open("select * from archive order by room_trans_no desc", Cnn)

                    If rs1.BOF And rs1.EOF Then
                    Else
                    End If
                    ' The archive is read in descending order, so the first row holds the highest
                    ' transaction number. For example, 507 is shown and the label reads
                    ' "Transaction No.508". An empty archive makes MoveFirst raise an error, which
                    ' the Catch below reports.
                    rs1.MoveFirst()
                    lblTransCode.Text = rs1.Fields("room_trans_no").Value
                    Label230.Text = "Transaction No." & rs1.Fields("room_trans_no").Value + 1
                    check_RS2()
                    rs2.Open("select * from payment", Cnn)
                    check_RS()
                    rs.Open("select * from guest", Cnn)
                    fillg()
                    check_RS()
                    rs.Open("select * from transaction_type", Cnn)
                    ' Scans transaction types for the one whose Description matches TransType.
                    ' After a match, MoveLast followed by MoveNext pushes the cursor to EOF, so
                    ' the loop ends at the first match.
                    While Not rs.EOF
                        If TransType = rs.Fields("Description").Value Then
                            Label18.Text = rs.Fields("trans_code").Value
                            rs.MoveLast()
                            rs.MoveNext()

                        Else
                            rs.MoveNext()
                        End If
                    End While
                    Option1.Checked = True
                    Frame3.Visible = False
                    cmbSex.Visible = False
                    cmbNational.Items.Clear()
                    check_RS2()
                    rs2.Open("select * from country order by cName", Cnn)
                    While Not rs2.EOF
                        cmbNational.Items.Add(rs2.Fields("cName").Value)
                        rs2.MoveNext()
                    End While
                    cmbNational.Visible = False
                    Guest = "new"
                    txtDep.Text = "0.00"
                    lblRoomNo.Text = ""
                    lblGuestCode.Text = ""
                    lblGuestCodeInv.Text = ""
                    lblRoomRate.Text = "UNKNOWN"

                    ' Showing the rate panel and exiting here keeps the form open for the next
                    ' booking and skips the report and the Dispose below.
                    frmRate.Visible = True
                    frmSumm.Visible = False
                    Exit Sub
                End If

            End If

            ' The same report is generated either way. The second argument only reflects whether
            ' the user chose to email it.
            If MessageBox.Show(Me, "Do you wish to email the reservation quote now?", "Email", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                GenerateReport(T, True, True)
            Else
                GenerateReport(T, False, True)
            End If

            ' The main form's calendar is hidden while fillCal rebuilds it and shown again
            ' afterwards, so the new stay appears before this form is disposed.
            frmMain.fill.Visible = False
            frmMain.fillCal()
            frmMain.fill.Visible = True
            Me.Dispose()
        Catch ex As Exception
            ' Any failure is shown to the user and written to the log with the handler's name.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->cmdSummUpdate_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmbSex_Leave(eventSender As Object, eventArgs As EventArgs)
    End Sub

    ''' <summary>
    ''' Choosing a nationality, or leaving that list, moves the cursor on to the address box.
    ''' </summary>
    Private Sub cmbNational_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cmbNational.SelectedIndexChanged
        txtAddress.Focus()
    End Sub

    Private Sub cmbSex_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs)
    End Sub

    Private Sub cmbNational_Leave(eventSender As Object, eventArgs As EventArgs) Handles cmbNational.Leave
        txtAddress.Focus()
    End Sub

    ''' <summary>
    ''' Switches to choosing an existing guest and prepares a guest number for invoicing. The early
    ''' G = 10000 is overwritten straight away.
    ''' </summary>
    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click
        Try
            Guest = "old"
            Frame3.Visible = True
            Option2.Checked = True
            Option2_CheckedChanged(Option2, New EventArgs())
            GInv = True
            G = 10000
            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)

            ' The next id is MAX(guest_id) + 1, or 1 when the table has no rows, because a NULL
            ' maximum is read as 0. A highest id of 10042 gives 10043.
            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1

            lblGuestCodeInv.Text = ""
            lblGuestInvoiceToName.Text = ""
            lblGC.Text = G
            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->Command1_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes both guest panels and returns to the rate panel.
    ''' </summary>
    Private Sub Command2_Click(eventSender As Object, eventArgs As EventArgs) Handles Command2.Click
        Frame3.Visible = False
        Frame1.Visible = False
        frmRate.Visible = True
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it only runs when called from code. For a new guest it inserts the
    ''' row using the id in lblGC with the same blank-field defaults as above. Both branches requery
    ''' rs1 and close the form.
    ''' </summary>
    Private Sub Command3_Click()
        Try

            If Guest = "old" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                rs1.Requery(1)
                Me.Dispose()
            ElseIf Guest = "new" Then

                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" &
                            lblGC.Text &
                            ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" &
                            SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & IIf(txtCellNo.Text = "", "0", SqlText(txtCellNo.Text)) & "', '" & IIf(txtFaxNo.Text = "", "0", SqlText(txtFaxNo.Text)) &
                            "', '" & IIf(txtEmail.Text = "", "none", SqlText(txtEmail.Text)) & "', '" & IIf(txtTaxNo.Text = "", "Nill", SqlText(txtTaxNo.Text)) & "')")
                rs1.Requery(1)
                Me.Dispose()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)

            WriteLog("There occured an error in frmCheckin_NEW->Command3_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to existing-guest mode and reveals the guest selection panel.
    ''' </summary>
    Private Sub Command4_Click(eventSender As Object, eventArgs As EventArgs) Handles Command4.Click
        Guest = "old"
        Frame3.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on Validated rather than on change. Only dates before today's midnight are rejected, so
    ''' any time today is accepted and copied to txtEndDate.
    ''' </summary>
    Private Sub DTPicker1_Change(eventSender As Object, eventArgs As EventArgs) Handles DTPicker1.Validated
        If DTPicker1.Value < Today Then
            MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
            txtEndDate.Text = ""

            Exit Sub
        Else
            txtEndDate.Text = DTPicker1.Value

        End If
    End Sub

    ''' <summary>
    ''' XORs each character of secret with the matching character of PassWord, repeating PassWord as
    ''' needed. Applying it again with the same password gives back the input. PassWord must not be
    ''' empty, since i Mod 0 raises a divide-by-zero error.
    ''' </summary>
    Private Function Encrypt(secret As String, PassWord As String) As String
        Dim KeyChar As String
        Dim PswdLen As Integer, i As Short
        PswdLen = Len(PassWord)
        For i = 1 To Len(secret)
            ' In VB a true comparison equals -1, so the index becomes PswdLen when i is a multiple
            ' of it. With a length of 3, i = 1, 2, 3, 4 uses positions 1, 2, 3, 1.
            KeyChar = Asc(Mid(PassWord, i Mod PswdLen - (PswdLen * (i Mod PswdLen = 0)), 1))
            Mid(secret, i, 1) = Chr(Asc(Mid(secret, i, 1)) Xor KeyChar)
        Next i
        Encrypt = secret
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the volume serial number of the drive that holds serverPath as text, or an empty
    ''' string when that folder does not exist.
    ''' </summary>
    Private Function getSerialNumber() As String
        Dim FSO As New Scripting.FileSystemObject
        getSerialNumber = ""
        If FSO.FolderExists(serverPath) Then
            Dim oFolder As Scripting.Folder
            oFolder = FSO.GetFolder(serverPath)
            getSerialNumber = oFolder.Drive.SerialNumber
        End If
    End Function

End Class
