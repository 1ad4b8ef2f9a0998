' Commits an edited reservation from its staging tables and handles the guest-entry controls on
' the summary screen, with small helpers for SQL literals, XOR text scrambling and a drive serial
' lookup. Rows keyed by the reservation number T are prepared in the *_temp tables.
' cmdSummUpdate_Click copies them into the live tables inside one transaction on Cnn. The guest
' handlers share the Guest flag ("new" or "old") and the guest-id labels, and they reopen rstemp,
' rs2 and rs1 from the shared connection. Each rstemp or rs2 open comes after its check_ call.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class EditReservation_NEW
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value safe to place between single quotes by doubling each quote, so it's becomes
    ''' it''s. Nothing and DBNull both give an empty string, so the column gets '' rather than an
    ''' error.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Goes through Decimal so that only numeric input is written unquoted. Text such as "" or
    ''' "abc" makes CDec throw, which the caller's Catch handles.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return CStr(CDec(value))
    End Function

    ''' <summary>
    ''' Publishes the staged reservation T. The deposit, optional new guest, reservation row and its
    ''' rate, rate-builder and night-audit rows are all written or replaced in one transaction. Only
    ''' after commit does it prompt for the quote email and refresh the main calendar.
    ''' </summary>
    Private Sub cmdSummUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummUpdate.Click
        Dim inTrans As Boolean = False
        Try

            ' Runs before BeginTrans, so if it fails there is no open transaction and inTrans is
            ' still False.
            Dim DecID = GetDecID()

            Cnn.BeginTrans()
            inTrans = True

            ''AND PAYMENT SPLITS TO deposit
            If (Val(g_SplitCash) + Val(g_SplitDebit) + Val(g_SplitCheque) + Val(g_SplitCredit)) <> 0 Then
                ' Skipped when the four payment splits add to zero. The deposit column gets their
                ' total, so cash 50 plus credit 20 stores 70. T fills both room_res_no and
                ' room_res_id, and the room_trans columns get 0.
                Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id, cash, card, cheque, cdebit, NightAuditID) values (" & CStr(T) & ", " & CStr(0) & ", '" & SqlText(lblGuestCode.Text) & "', '" & SqlText(lblRoomNo.Text) & "', '" & SqlText(datelbl.Text) & "', '" & CStr(g_SplitCash + g_SplitCredit + g_SplitCheque + g_SplitDebit) & "', " & DecID & ", " & UserID & ", " & 0 & ", " & T & ", " & g_SplitCash & ", " & g_SplitCredit & " , " & g_SplitCheque & " , " & g_SplitDebit & " , " & GetNewNightAuditID & " )")
            End If

            ' A new guest row is inserted in the same transaction, so a later failure rolls back
            ' the guest too.
            If Guest = "new" Then
		
			    check_RStemp()
			    rstemp.Open("select * from guest", Cnn)
			
			    Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & SqlNumber(lblGuestCode.Text) & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & SqlText(IIf(txtCellNo.Text = "", "0", txtCellNo.Text)) & "', '" & SqlText(IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text)) & "', '" & SqlText(IIf(txtEmail.Text = "", "none", txtEmail.Text)) & "', '" & SqlText(IIf(txtTaxNo.Text = "", "Nill", txtTaxNo.Text)) & "')")
            End If
			
			check_RS2()
			
			' The staged reservation row must be read here, before the delete of
			' room_reservation_temp below. The update also resets rate_changed and rate_new to 0.
			rs2.Open("SELECT * FROM room_reservation_temp where room_res_no =" & CStr(T),,,)
            Dim strQuery As Object
            strQuery = "Update room_reservation set guest_id = '" & SqlText(rs2.Fields("guest_id").Value) & "',room_no = '" & SqlText(rs2.Fields("room_no").Value) & "',reservation_date ='" & SqlText(rs2.Fields("reservation_date").Value) & "',date_reserved = '" & SqlText(rs2.Fields("date_reserved").Value) & "',lenght_of_stay = '" & SqlText(rs2.Fields("lenght_of_stay").Value) & "', " & " status = '" & SqlText(rs2.Fields("Status").Value) & "',rate_changed = 0 ,rate_new = 0,snotes = '" & SqlText(rs2.Fields("snotes").Value) & "',  room_res_DeclarationID = " & SqlNumber(rs2.Fields("room_res_DeclarationID").Value) & ",room_res_PersonID = " & SqlNumber(rs2.Fields("room_res_PersonID").Value) & ",room_adults = " & SqlNumber(rs2.Fields("room_adults").Value) & " , room_childs = " & SqlNumber(rs2.Fields("room_childs").Value) & " ,inv_guest_id = '" & SqlText(rs2.Fields("inv_guest_id").Value) & "' WHere room_res_No = " & T

            Cnn.Execute(strQuery)

            Cnn.Execute(" delete from room_reservation_temp  WHERE room_res_no = " & T)
            ' Each detail table follows the same order: delete the live rows for T, copy in the
            ' staged rows, then clear the staging rows. Without the delete, rows copied on an
            ' earlier save would be duplicated.
            Cnn.Execute(" delete from room_reservation_rate  WHERE room_res_no = " & T)
            Cnn.Execute("insert into room_reservation_rate select * from room_reservation_rate_temp Where room_res_no = " & T & ";")
            Cnn.Execute(" delete from room_reservation_rate_temp  WHERE room_res_no = " & T)

            Cnn.Execute(" delete from room_reservation_rate_builder  WHERE room_res_no = " & T)
            Cnn.Execute("insert into room_reservation_rate_builder select * from room_reservation_rate_builder_temp Where room_res_no = " & T & ";")
            Cnn.Execute(" delete from room_reservation_rate_builder_temp  WHERE room_res_no = " & T)

            Cnn.Execute(" delete from room_reservation_night_audit  WHERE room_res_no = " & T)
            Cnn.Execute("insert into room_reservation_night_audit select * from room_reservation_night_audit_temp Where room_res_no = " & T & ";")
            Cnn.Execute(" delete from room_reservation_night_audit_temp  WHERE room_res_no = " & T)


            ' These two transaction staging tables are only cleared and have no live copy.
            Cnn.Execute(" delete from room_reservation_rate_builder_tran_temp  WHERE room_res_no = " & T)
            Cnn.Execute(" delete from room_reservation_rate_tran_temp  WHERE room_res_no = " & T)

            Cnn.CommitTrans()
            ' From here on, errors from CheckChanges, the email report or the calendar refresh
            ' reach the Catch with inTrans False, so committed data is not rolled back.
            inTrans = False


            CheckChanges()

            If MessageBox.Show(Me, "Do you wish to email the reservation Quote now?", "Email", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                GenerateReport(T, True)
            End If

			' Hides the calendar while fillCal rebuilds it, then shows it again.
			frmMain.fill.Visible = False 
			frmMain.fillCal
			frmMain.fill.Visible = True
			Me.Dispose()
        Catch ex As Exception
            ' Rolls back only when BeginTrans ran and no commit followed.
            If inTrans Then Cnn.RollbackTrans()
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->cmdSummUpdate_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmbSex_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
	
	Private Sub cmbNational_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	Private Sub cmbSex_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	''' <summary>
	''' Leaving the nationality box sends focus to the address field.
	''' </summary>
	Private Sub cmbNational_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNational.Leave
		txtAddress.Focus
	End Sub


    ''' <summary>
    ''' Starts entry of a new invoice guest. It proposes the next guest id and swaps the rate frame
    ''' for the guest-entry frame.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            Option2_CheckedChanged(Option2, New System.EventArgs())
            GInv = True
            G = 10000
            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)

            ' The next id is the highest guest_id plus one, so a maximum of 57 gives 58. If the
            ' table is empty, MAX returns NULL and the id becomes 1.
            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1
            lblGC.Text = CStr(G)
            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->Command1_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns from the guest frames to the rate frame.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Frame3.Visible = False
        Frame1.Visible = False
        frmRate.Visible = True
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when called directly. "old" just requeries rs1 and
    ''' closes the form, "new" first inserts the guest under the id in lblGC, and any other Guest
    ''' value does nothing.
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
			    
				Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & SqlNumber(lblGC.Text) & ", '" & SqlText(txtLN.Text) & "', '" & SqlText(txtFN.Text) & "', '" & SqlText(txtMI.Text) & "', '" & SqlText(txtAddress.Text) & "', '" & SqlText(txtAge.Text) & "', '" & SqlText(cmbSex.Text) & "', '" & SqlText(cmbNational.Text) & "', '" & SqlText(txtTelNo.Text) & "', '" & SqlText(txtCompany.Text) & "', '" & SqlText(IIf(txtCellNo.Text = "", "0", txtCellNo.Text)) & "', '" & SqlText(IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text)) & "', '" & SqlText(IIf(txtEmail.Text = "", "none", txtEmail.Text)) & "', '" & SqlText(IIf(txtTaxNo.Text = "", "Nill", txtTaxNo.Text)) & "')")
                rs1.Requery(1)
                Me.Dispose()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->Command3_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the guest as existing and shows the frame for picking one.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Guest = "old"
        Frame3.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on Validated despite its name. A date before today clears the end date, and today or
    ''' later is copied into txtEndDate.
    ''' </summary>
    Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Validated
        If DTPicker1.Value < Today Then
            MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
            txtEndDate.Text = ""
        Else
            txtEndDate.Text = DTPicker1.Value
        End If
    End Sub
	
	''' <summary>
	''' XORs each character of secret with a character of PassWord, cycling through the password.
	''' Applying it twice with the same password restores the text. PassWord must be non-empty
	''' because its length is the Mod divisor.
	''' </summary>
	Private Function Encrypt(ByVal secret As String, ByVal PassWord As String) As String
		Dim TempPasschar As String
		Dim EnCryptPasswordLen As Integer
		Dim LoopCounter As Short
		EnCryptPasswordLen = Len(PassWord)
		' The password index is LoopCounter Mod length, and a Mod result of 0 is replaced by the
		' length, because the Boolean True converts to -1. With a 3-character password, positions
		' 1,2,3,4 use password characters 1,2,3,1.
		For LoopCounter = 1 To Len(secret)
			'== Store The Current Character From The PassWord Char Array That
			'   We Want To Use To EnCrypt The Data
			TempPasschar = Asc(Mid(PassWord, (LoopCounter Mod EnCryptPasswordLen) - (EnCryptPasswordLen * (((LoopCounter Mod EnCryptPasswordLen) = 0))), 1))
			'== Use The Xor Bitwise Logical Operator To Join Each Character
			'   With The Character From The PassWord
			Mid(secret, LoopCounter, 1) = Chr(Asc(Mid(secret, LoopCounter, 1)) Xor TempPasschar)
		Next 
		'== Return The EnCrypted Or DeCrypted String
		Encrypt = secret
	End Function
	
	''' <summary>
	''' Returns the serial number of the drive holding serverPath, or an empty string when that
	''' folder does not exist.
	''' </summary>
	Private Function getSerialNumber() As String
	Dim FileSysObj As Scripting.FileSystemObject
	Dim foldObj As Scripting.Folder
	
	FileSysObj = New Scripting.FileSystemObject
	
		getSerialNumber = ""
		
			If FileSysObj.FolderExists(serverPath) Then
				foldObj = FileSysObj.GetFolder(serverPath)
				getSerialNumber = foldObj.Drive.SerialNumber
			End If
			
	End Function
End Class
