' Commits an edited check-in and handles the guest and date controls on the same form.
' cmdSummUpdate_Click copies the staged check-in into the live tables. It adds a deposit and
' archive row and inserts a new guest when needed. It then moves rate, rate-builder and
' night-audit rows from their temp tables into the permanent ones for transaction T, and refreshes
' the main calendar. Command1_Click and Command3_Click share Guest and the next guest number so
' that a newly entered guest can be saved. The file also has a repeating-key XOR helper and a
' drive-serial lookup.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; concatenating with an empty string turns Nothing into an empty string
    ''' first.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(value & "", "'", "''")
    End Function

    Private Sub cmdSummUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummUpdate.Click
        Dim DecID, strSQL As Object
        Try
            If Status = "OCCUPIED" Then Cnn.Execute("update room set status = '" & SqlText(Status) & "' where room_no = '" & SqlText(lblRoomNo.Text) & "'")
            DecID = GetDecID()
            ' A deposit row is written only when the four split amounts add up to something other
            ' than zero, e.g. cash 50 with the rest 0 gives 50. The deposit column takes txtDep
            ' with commas removed, so 1,250.00 becomes 1250.
            If Val(g_SplitCash) + Val(g_SplitDebit) + Val(g_SplitCheque) + Val(g_SplitCredit) <> 0 Then  ' amounts not zero
                Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit," & "deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id, cash, card, cheque, cdebit, NightAuditID) " & "values (0, " & T & ", '" & SqlText(lblGuestCode.Text) & "', '" & SqlText(lblRoomNo.Text) & "', '" & SqlText(datelbl.Text) & "', '" & Val(Replace(txtDep.Text, ",", "")) & "', " & DecID & ", " & UserID & ", " & T & ", 0, " & g_SplitCash & ", " & g_SplitCredit & " , " & g_SplitCheque & " , " & g_SplitDebit & " , " & GetNewNightAuditID & " )")
            End If
            check_RS1()
            rs1.Open("select * from archive", Cnn)
            ' Deleting before inserting leaves one archive row per transaction instead of adding
            ' another on each save.
            Cnn.Execute(" Delete from archive where room_trans_no = " & T)
            Cnn.Execute("INSERT INTO archive (room_trans_no, guest_id, room_no, checkin_date, archive_DeclarationID) " & "VALUES (" & T & ", '" & SqlText(lblGuestCode.Text) & "', '" & SqlText(lblRoomNo.Text) & "', '" & SqlText(datelbl.Text) & "', " & DecID & ")")
            ' Only a guest marked "new" is inserted here, using the code shown in lblGuestCode.
            ' Blank cell and fax become "0", a blank email becomes "none" and a blank tax number
            ' becomes "Nill".
            If Guest = "new" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) " & "VALUES (" & lblGuestCode.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & SqlText(IIf(txtCellNo.Text = "", "0", txtCellNo.Text)) & "', '" & SqlText(IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text)) & "', '" & SqlText(IIf(txtEmail.Text = "", "none", txtEmail.Text)) & "', '" & SqlText(IIf(txtTaxNo.Text = "", "Nill", txtTaxNo.Text)) & "')")
            End If
            check_RS2()
            ' Reads the staged row for T. If no staged row exists, reading its fields raises an
            ' error that the Catch below reports.
            rs2.Open("SELECT * FROM room_transaction_temp where room_trans_no =" & T)
            ' Rewrites the live transaction from the staged values and resets rate_changed and
            ' rate_new to 0. Declaration, person and occupant counts go in unquoted as numbers.
            strSQL = "Update room_transaction set guest_id = '" & SqlText(rs2.Fields("guest_id").Value) & _
                          "',room_no = '" & SqlText(rs2.Fields("room_no").Value) & _
                          "',room_trans_date ='" & SqlText(rs2.Fields("room_trans_date").Value) & _
                          "',lenght_of_stay = '" & SqlText(rs2.Fields("lenght_of_stay").Value) & "', " & _
                           " status = '" & SqlText(rs2.Fields("Status").Value) & _
                          "',rate_changed = 0 ,rate_new = 0,snotes = '" & SqlText(rs2.Fields("snotes").Value) & _
                          "',  room_trans_DeclarationID = " & rs2.Fields("room_trans_DeclarationID").Value & _
                              ",room_trans_PersonID = " & rs2.Fields("room_trans_PersonID").Value & _
                              ",room_adults = " & rs2.Fields("room_adults").Value & " , room_childs = " & rs2.Fields("room_childs").Value & _
                              " ,inv_guest_id = '" & SqlText(rs2.Fields("inv_guest_id").Value) & "' WHere room_trans_no = " & T
            Cnn.Execute(strSQL)
            ' Each permanent table follows the same order: delete T's rows, copy T's rows from the
            ' matching temp table with select *, then clear the temp rows. The copy needs both
            ' tables to have the same column layout, and the delete keeps rows from doubling.
            Cnn.Execute(" delete from room_transaction_temp  WHERE room_trans_no = " & T)
            Cnn.Execute(" delete from room_transaction_rate  WHERE room_trans_no = " & T)
            Cnn.Execute("insert into room_transaction_rate select * from room_transaction_rate_temp Where room_trans_no = " & T & ";")
            Cnn.Execute(" delete from room_transaction_rate_temp  WHERE room_trans_no = " & T)
            Cnn.Execute(" delete from room_transaction_rate_builder  WHERE room_trans_no = " & T)
            Cnn.Execute("insert into room_transaction_rate_builder select * from room_transaction_rate_builder_temp Where room_trans_no = " & T & ";")
            Cnn.Execute(" delete from room_transaction_rate_builder_temp  WHERE room_trans_no = " & T)
            Cnn.Execute(" delete from room_transaction_night_audit  WHERE room_trans_no = " & T)
            Cnn.Execute("insert into room_transaction_night_audit select * from room_transaction_night_audit_temp Where room_trans_no = " & T & ";")
            Cnn.Execute(" delete from room_transaction_night_audit_temp  WHERE room_trans_no = " & T)
            ' When the room shown differs from strRoomNo, the room in strRoomNo is set back to
            ' VACANT.
            If lblRoomNo.Text <> strRoomNo Then
                Cnn.Execute(" UPDATE Room Set Status ='VACANT' WHERE Room_no = '" & SqlText(strRoomNo) & "'")
            End If
            Cnn.Execute(" delete from room_transaction_rate_builder_tran_temp  WHERE room_trans_no = " & T)
            Cnn.Execute(" delete from room_transaction_rate_tran_temp  WHERE room_trans_no = " & T)
            CheckChanges()
            ' Answering Yes passes T to GenerateReport with True.
            If MessageBox.Show(Me, "Do you wish to email the reservation quote now?", "Email", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                GenerateReport(T, True)
            End If
            ' The calendar is rebuilt from the rows written above, then the form is disposed.
            frmMain.fill.Visible = False
            ' fill stays hidden while fillCal rebuilds the calendar and is shown again afterwards.
            frmMain.fillCal()
            frmMain.fill.Visible = True
            Me.Dispose()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            LODGE.WriteLog("There occured an error in frmEditCheckin_NEW->cmdSummUpdate_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub cmbSex_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub cmbNational_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNational.SelectedIndexChanged
        txtAddress.Focus()
    End Sub
    Private Sub cmbSex_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub cmbNational_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNational.Leave
        txtAddress.Focus()
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            ' Marks the guest as existing, selects Option2 and calls its handler directly. Setting
            ' Checked alone raises CheckedChanged only when the value actually changes.
            Guest = "old"
            Frame3.Visible = True
            Option2.Checked = True
            Option2_CheckedChanged(Option2, New System.EventArgs())
            GInv = True
            G = 10000
            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)
            ' The next guest number is the highest guest_id plus one, or 1 for an empty table,
            ' e.g. a max of 57 gives 58. CShort makes values above 32767 fail, and the Catch
            ' reports the error.
            G = CShort(IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1)
            lblGuestCodeInv.Text = ""
            lblGuestInvoiceToName.Text = ""
            lblGC.Text = G
            frmRate.Visible = False
            Frame1.Visible = True

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            LODGE.WriteLog("There occured an error in frmEditCheckin_NEW->Command1_Click() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Hides both guest frames and returns to the rate panel.
        Frame3.Visible = False
        Frame1.Visible = False
        frmRate.Visible = True
    End Sub
    Private Sub Command3_Click()
        Try

            ' An existing guest needs no insert. A new guest is saved under the number that
            ' Command1_Click put in lblGC, with the same defaults for blank fields as in
            ' cmdSummUpdate_Click.
            If Guest = "old" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                rs1.Requery(1)
                Me.Close()
            ElseIf Guest = "new" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) " & "VALUES (" & lblGC.Text & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & SqlText(IIf(txtCellNo.Text = "", "0", txtCellNo.Text)) & "', '" & SqlText(IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text)) & "', '" & SqlText(IIf(txtEmail.Text = "", "none", txtEmail.Text)) & "', '" & SqlText(IIf(txtTaxNo.Text = "", "Nill", txtTaxNo.Text)) & "')")
                rs1.Requery(1)
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            LODGE.WriteLog("There occured an error in frmEditCheckin_NEW->Command3_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Guest = "old"
        Frame3.Visible = True
    End Sub
    Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Validated
        ' Today has no time part, so a date picked for today still passes. Any earlier date clears
        ' txtEndDate.
        If DTPicker1.Value < Today Then
            MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
            txtEndDate.Text = ""
        Else
            txtEndDate.Text = DTPicker1.Value
        End If
    End Sub
    Private Function Encrypt(ByVal secret As String, ByVal PassWord As String) As String
        Dim EncKey As String
        Dim Count As Short
        Dim LenPass As Integer
        LenPass = Len(PassWord)
        For Count = 1 To Len(secret)
            ' Selects the password character at position Count cycled over the password length. A
            ' True comparison is -1 in VB, so a remainder of 0 maps to the last character: with a
            ' length of 3, counts 1, 2, 3, 4 use characters 1, 2, 3, 1. An empty password makes
            ' Mod divide by zero.
            EncKey = Asc(Mid(PassWord, Count Mod LenPass - LenPass * ((Count Mod LenPass = 0)), 1))
            ' XOR with the same key character reverses itself, so running Encrypt again with the
            ' same password restores the input.
            Mid(secret, Count, 1) = Chr(Asc(Mid(secret, Count, 1)) Xor EncKey)
        Next Count
        Encrypt = secret
    End Function
    Private Function getSerialNumber() As String
        Dim fso As Scripting.FileSystemObject
        Dim fldr As Scripting.Folder
        Dim driveSerial As String
        fso = New Scripting.FileSystemObject
        driveSerial = ""
        ' Returns the serial of the drive that holds serverPath, or an empty string when that
        ' folder does not exist.
        If fso.FolderExists(serverPath) Then
            fldr = fso.GetFolder(serverPath)
            driveSerial = fldr.Drive.SerialNumber
        End If
        getSerialNumber = driveSerial
    End Function

End Class
