' Supports the check-in editing form: it loads the room list, switches between entering a new
' guest and picking an existing one, fills the guest fields, and filters keystrokes. Existing
' guests reach the list l either as the first 50 rows (fillg) or through rsFILTER, which opens a
' LIKE query on rs and hands it to fillf. Double-clicking a row copies that guest into the labels
' and text boxes and then locks them. The shared recordsets rs and rs1 are reset by check_RS and
' check_RS1 before each Open. fillf only reads what rs already holds, so it must run after an
' Open.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmEditCheckin_NEW
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lvroom from a join of room and room_type, one row per room in room_no order, with
    ''' the type description and status as sub-items.
    ''' </summary>
    Public Sub filll()
        Try
            Dim SQL As String
            Dim lst As MSComctlLib.ListItem
            SQL = "SELECT room.room_no, room_type.typeDesc, room.status " _
                    & "FROM room_type " _
                    & "INNER JOIN room ON room_type.typeID = room.typeID  " _
                    & "ORDER BY room.room_no "
            ' The list is cleared first, so each call replaces the rows rather than adding to
            ' them.
            lvroom.ListItems.Clear()
            check_RS1()
            rs1.Open(SQL, Cnn)
            ' An empty result leaves the cleared list empty.
            If rs1.RecordCount = 0 Then
            Else
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    ' The key is "a" plus room_no, so a key is never a bare number. A repeated
                    ' room_no would raise a duplicate-key error, which the Catch below reports.
                    lst = lvroom.ListItems.Add(, "a" & rs1.Fields(0).Value, rs1.Fields(0))
                    ' Null columns become empty strings so that a sub-item is never given DBNull.
                    lst.SubItems(1) = IIf(IsDBNull(rs1.Fields(1).Value) = True, "", rs1.Fields(1).Value)
                    lst.SubItems(2) = IIf(IsDBNull(rs1.Fields(2).Value) = True, "", rs1.Fields(2).Value)
                    rs1.MoveNext()
                Loop
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " + ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->filll() !.. " + vbNewLine + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the double-clicked guest by scanning every guest row in id order and comparing
    ''' guest_id to the selected item's text.
    ''' </summary>
    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        Try
            check_RS()
            rs.Open("select * from guest order by guest_id asc", Cnn)
            Do While Not rs.EOF
                If l.SelectedItem.Text = rs.Fields("guest_id").Value Then
                    ' When GInv is set, the guest fills the invoice-to labels. Otherwise the guest
                    ' fills the main guest-code and name labels.
                    If GInv Then
                        lblGuestCodeInv.Text = rs.Fields("guest_id").Value
                        lblGuestInvoiceToName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    Else
                        lblGuestCode.Text = rs.Fields("guest_id").Value
                        lblGC.Text = rs.Fields("guest_id").Value
                        lblGuestName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    End If
                    txtLN.Text = IIf(IsDBNull(rs.Fields("last_name").Value) = True, "", rs.Fields("last_name").Value)
                    txtFN.Text = IIf(IsDBNull(rs.Fields("first_name").Value) = True, "", rs.Fields("first_name").Value)
                    txtMI.Text = IIf(IsDBNull(rs.Fields("MI").Value) = True, "", rs.Fields("MI").Value)
                    txtAddress.Text = IIf(IsDBNull(rs.Fields("Address").Value) = True, "", rs.Fields("Address").Value)
                    txtAge.Text = IIf(IsDBNull(rs.Fields("Age").Value) = True, "", rs.Fields("Age").Value)
                    cmbSex.Text = IIf(IsDBNull(rs.Fields("Sex").Value) = True, "", rs.Fields("Sex").Value)
                    cmbNational.Text = IIf(IsDBNull(rs.Fields("Nationality").Value) = True, "", rs.Fields("Nationality").Value)
                    txtTelNo.Text = IIf(IsDBNull(rs.Fields("tel_no").Value) = True, "", rs.Fields("tel_no").Value)
                    txtCompany.Text = IIf(IsDBNull(rs.Fields("company").Value) = True, "", rs.Fields("company").Value)
                    txtCellNo.Text = IIf(IsDBNull(rs.Fields("cell_no").Value) = True, "", rs.Fields("cell_no").Value)
                    txtFaxNo.Text = IIf(IsDBNull(rs.Fields("fax_no").Value) = True, "", rs.Fields("fax_no").Value)
                    txtEmail.Text = IIf(IsDBNull(rs.Fields("email").Value) = True, "", rs.Fields("email").Value)
                    ' Moving to the last row and then one past it sets EOF, which ends the loop
                    ' after the first match.
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            Loop
            ' The loaded guest is shown read-only, the rate frame is shown, and the entry frame
            ' Frame1 is hidden.
            Lock_Text()
            frmRate.Visible = True
            Frame1.Visible = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " + ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->l_DblClick() !.. " + vbNewLine + ex.Message)
        End Try
    End Sub

	''' <summary>
	''' Blanks every guest entry field, but lblGC is set to G rather than emptied.
	''' </summary>
	Private Sub Clear_Text()
		lblGC.Text = G
		txtLN.Text = ""
		txtFN.Text = ""
		txtMI.Text = ""
		txtAddress.Text = ""
		txtAge.Text = ""
		cmbSex.Text = ""
		cmbNational.Text = ""
		txtTelNo.Text = ""
		txtCompany.Text = ""
		txtCellNo.Text = ""
        txtFaxNo.Text = ""
        txtEmail.Text = ""
	End Sub
	''' <summary>
	''' Makes the typed guest fields editable. The sex and nationality combo boxes are not touched
	''' here or in Lock_Text.
	''' </summary>
	Private Sub Unlock_Text()
		txtLN.ReadOnly = False
		txtFN.ReadOnly = False
		txtMI.ReadOnly = False
		txtAddress.ReadOnly = False
		txtAge.ReadOnly = False
		
		txtTelNo.ReadOnly = False
		txtCompany.ReadOnly = False
		txtCellNo.ReadOnly = False
        txtFaxNo.ReadOnly = False
        txtEmail.ReadOnly = False
	End Sub
	Private Sub Lock_Text()
		txtLN.ReadOnly = True
		txtFN.ReadOnly = True
		txtMI.ReadOnly = True
		txtAddress.ReadOnly = True
		txtAge.ReadOnly = True
		txtTelNo.ReadOnly = True
		txtCompany.ReadOnly = True
		txtCellNo.ReadOnly = True
        txtFaxNo.ReadOnly = True
        txtEmail.ReadOnly = True
	End Sub

	
	''' <summary>
	''' Sets the end date from the calendar and works out the number of nights. Dates before today
	''' are refused and the end date is blanked.
	''' </summary>
	Private Sub MonthView2_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView2.DateClick
		' Any error, such as datelbl not holding a date, makes Resume Next skip the failing line
		' and carry on.
		On Error GoTo err_Renamed
		If MonthView2.Value < Today Then
			MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
			txtEndDate.Text = ""
		Else
			txtEndDate.Text = CStr(MonthView2.Value)
			MonthView2.Visible = False
			
			' Nights are the day difference from datelbl to the end date, and a zero difference
			' counts as one. An end date three days after the check-in gives 3, and the same day
			' gives 1.
			lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
		End If
		
		Exit Sub
		
err_Renamed: 
		Resume Next
	End Sub
	

	''' <summary>
	''' New-guest mode: the search frame is hidden, the entry frame is shown, and the fields are
	''' emptied and made editable.
	''' </summary>
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If eventSender.Checked Then
            Guest = "new"
            Frame3.Visible = False
            Frame1.Visible = True
            Command4.Visible = False
            Clear_Text()
            Unlock_Text()
        End If
	End Sub

	''' <summary>
	''' Existing-guest mode: the search frame is shown and the list is refilled with up to 50
	''' guests.
	''' </summary>
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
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

	''' <summary>
	''' Keeps digits and any character code up to Backspace (8). Everything else is zeroed and
	''' marked Handled, so the box never receives it.
	''' </summary>
	Private Sub txtCellNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Both focus handlers call the modUtilities helpers only when the box is not empty.
	''' </summary>
	Private Sub txtDep_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Enter
		If Not txtDep.Text = "" Then
			modUtilities.GotFocusNumeric(txtDep)
		End If
	End Sub
	Private Sub txtDep_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Leave
		If Not txtDep.Text = "" Then
			modUtilities.MyLostFocus(txtDep, 2)
		End If
	End Sub
	
	
	Private Sub txtFaxNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNRate_GotFocus()
		Dim txtNRate As Object
		If txtNRate.Text <> "" Then
			modUtilities.GotFocusNumeric(txtNRate)
		End If
	End Sub
	
	''' <summary>
	''' KeyAscii is ByRef, so setting it to 0 is seen by the caller. Digits and codes up to
	''' Backspace keep their value.
	''' </summary>
	Private Sub txtNRate_KeyPress(ByRef KeyAscii As Short)
		
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		
	End Sub
	Private Sub txtNRate_LostFocus()
		Dim txtNRate As Object
		If txtNRate.Text <> "" Then
			modUtilities.MyLostFocus(txtNRate, 2)
		End If
	End Sub
	Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub

	Private Sub txtLN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The test is the reverse of the numeric boxes: any non-digit or control code passes, and
		' only the digits 0 to 9 are blocked.
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

	End Sub
	
	Private Sub txtFN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtMI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	''' <summary>
	''' Toggles the sex combo box. If it is showing, it is hidden and focus moves to txtAge. If not,
	''' it is shown.
	''' </summary>
	Private Sub txtSex_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim KeyAscii As Object
		
		If cmbSex.Visible = True Then
			cmbSex.Visible = False
			txtAge.Focus()
		Else
			cmbSex.Visible = True
			If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
				cmbSex.Focus()
				GoTo EventExitSub
			End If
			KeyAscii = 0
		End If
EventExitSub: 
	End Sub

	Private Sub txtAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Always hides the sex combo box, then toggles the nationality combo box the same way
	''' txtSex_Enter does. When the combo box was showing, focus returns to cmbSex.
	''' </summary>
	Private Sub txtNationality_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim KeyAscii As Object
		On Error Resume Next
		cmbSex.Visible = False
		If cmbNational.Visible = True Then
			cmbNational.Visible = False
			cmbSex.Focus()
			Exit Sub
		Else
			cmbNational.Visible = True
			If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
				cmbNational.Focus()
				GoTo EventExitSub
			End If
			KeyAscii = 0
		End If
EventExitSub: 
	End Sub

	''' <summary>
	''' Blocks digits and lets every other key through, like the name boxes.
	''' </summary>
	Private Sub txtNationality_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error Resume Next
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtTelNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txtDeposit_KeyPress(ByRef KeyAscii As Short)
		
		If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= Keys.Back Then
			GoTo EventExitSub
		End If
		KeyAscii = 0
EventExitSub: 
		
	End Sub
	''' <summary>
	''' Loads up to 50 guests with no ordering into l. Column 0 becomes the item text and columns 1
	''' to 9 become sub-items, so the guest table and the list need at least that many columns.
	''' </summary>
	Sub fillg()
		Try
			Dim i As Short
			check_RS()
			rs.Open("select TOP 50 * from guest", Cnn)
			l.ListItems.Clear()
			Do While Not rs.EOF
				lst = l.ListItems.Add(, , rs.Fields(0))
				For i = 1 To 9
					lst.SubItems(i) = IIf(IsDBNull(rs.Fields(i).Value) = True, "", rs.Fields(i).Value)
				Next i
				rs.MoveNext()
			Loop
		Catch ex As Exception
			MsgBox("There occured an error!.. " + ex.Message)
			WriteLog("There occured an error in frmEditCheckin_NEW->fillg() !.. " + vbNewLine + ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Has no error handling of its own. When called from rsFILTER, any error is caught there.
	''' </summary>
	Sub fillf()
		Dim i As Short
		l.ListItems.Clear()
		' Reads rs from its current position to EOF, so it needs the caller to have just opened
		' rs.
		Do While Not rs.EOF
			lst = l.ListItems.Add(, , rs.Fields(0))
			For i = 1 To 9
				lst.SubItems(i) = IIf(IsDBNull(rs.Fields(i).Value) = True, "", rs.Fields(i).Value)
			Next i
			rs.MoveNext()
		Loop
	End Sub
	
	''' <summary>
	''' Searches guests by putting the trimmed search text, with quotes doubled, into LIKE '%text%'
	''' tests joined by OR, then shows the matches through fillf.
	''' </summary>
	Sub rsFILTER()
		Try
			' Blank or all-space input stops here with a message and leaves the list as it was.
			If Trim(txtsearch.Text) = "" Then
				MsgBox("Please type something to search!..")
				Exit Sub
			Else
				txtsearch.Text = Trim(txtsearch.Text)
			End If
			
			' Each single quote is doubled, so a'b becomes a''b and stays inside the SQL string
			' literal.
			Dim strSearch As String = Replace(txtsearch.Text, "'", "''")
			Dim strCriteria As String
			strCriteria = ""
			' Numeric text also searches the id and number columns. For example, "12" adds
			' guest_id like '%12%' and the phone, age and fax tests.
			If IsNumeric(txtsearch.Text) = True Then
				strCriteria = " guest_id like '%" & strSearch & "%'" & " OR tel_no like '%" & strSearch & "%'" & " OR age like '%" & strSearch & "%'" & " OR cell_no like '%" & strSearch & "%'" & " OR fax_no like '%" & strSearch & "%' "
			End If
            ' Adds " OR " only when numeric tests came before, so the text-column tests join them
            ' or start the clause alone.
            strCriteria = strCriteria + IIf(strCriteria.Trim <> "", " OR ", " ")
            strCriteria = strCriteria & " last_name like '%" & strSearch & "%'" & " OR first_name like '%" & strSearch & "%'" & " OR mi like '%" & strSearch & "%'" & " OR address like '%" & strSearch & "%'" & " OR sex like '%" & strSearch & "%'" & " OR nationality like '%" & strSearch & "%'" & " OR company like '%" & strSearch & "%'" & " OR email like '%" & strSearch & "%'" & " OR tax_no like '%" & strSearch & "%' "
			
			Dim strCrit As String
			check_RS()
            strCrit = "Select * from Guest Where " & strCriteria & " Order By guest_id"
            rs.Open(strCrit, Cnn)
			fillf()
		Catch ex As Exception
			MsgBox("There occured an error!.. " & ex.Message)
			WriteLog("There occured an error in Reservation_NEW->rsFilter() !.. " & vbNewLine & ex.Message)
		End Try
	End Sub
	
End Class
