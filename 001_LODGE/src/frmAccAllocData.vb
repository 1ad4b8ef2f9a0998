' Maintains one allocated-account record: a description, a debit or credit type, bank, sale and
' VAT flags, a VAT amount, a fixed cost and a disabled flag. The form works in add or edit mode,
' as set by frmAccAlloc.mowd. fillType loads an existing row, chosen by the ID in data(3), into
' the controls. cmdClose_Click checks the input, then inserts or updates the row through Cnn,
' refreshes rs and frmAccAlloc, and disposes the form. In edit mode, CheckChanges compares the new
' values with strCode, strAccType and strFixedCost and writes an audit entry for each one that
' differs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB

Friend Class frmAccAllocData
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds the default instance that the constructor sets, either while a default instance is
	''' being built or when this form is the assembly's entry point.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmAccAllocData
	Private Shared m_InitializingDefInstance As Boolean
	
	Dim RoomCode As Short
	''' <summary>
	''' arrR and rNo are never read or written in this form.
	''' </summary>
	Dim arrR As Object
	Dim rNo As Object
	Dim sNo As Object
	Dim iHKType As Short
	Dim iRType As Short
	Dim fLoading As Boolean
	
	Public strCode As String
	Public strAccType As String
	Public strFixedCost As String
	Public strDisabled As Boolean
	
	''' <summary>
	''' Keeps its last parsed value between clicks, so an empty fixed-cost box saves the previous
	''' value, or 0 if nothing was ever parsed.
	''' </summary>
	Dim fCost As Decimal
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Private Sub Command2_Click()
		Me.Close()
	End Sub
	
	Public Sub fillType()
		
		On Error Resume Next
		
		Call check_RS2()
		' On Error Resume Next means a failed open or field read skips only that line, so controls
		' the loop cannot fill keep their current values.
		rs2.Open("select * from allocated_acc where allocated_accID = " & Val(data(3).Text), Cnn)
		
		' Saves the loaded type as text so CheckChanges can compare it with iRType later.
		strAccType = rs2.Fields("allocated_accType").Value
		
		If rs2.Fields("allocated_accType").Value = 0 Then
			optDebit.Checked = True
		End If
		
		If rs2.Fields("allocated_accType").Value = 1 Then
			optCredit.Checked = True
		End If
		' Setting optDebit or optCredit above already sets iRType through their CheckedChanged
		' handlers; this line sets it again straight from the field.
		iRType = rs2.Fields("allocated_accType").Value
		
		chkBank.CheckState = IIf(rs2.Fields("allocated_accBank").Value = True, 1, 0)
		chkSale.CheckState = IIf(rs2.Fields("allocated_accSale").Value = True, 1, 0)
		chkVat.CheckState = IIf(rs2.Fields("allocated_accVatable").Value = True, 1, 0)
		
		' A null VAT or fixed cost is shown as 0.00; FormatNumber with 2 gives two decimals, so 15
		' becomes "15.00".
		txtVat.Text = FormatNumber(IIf(IsDbNull(rs2.Fields("allocated_accVat").Value), 0, rs2.Fields("allocated_accVat").Value), 2)
		txtFCost.Text = FormatNumber(IIf(IsDbNull(rs2.Fields("allocated_accFixCost").Value), 0, rs2.Fields("allocated_accFixCost").Value), 2)

		chkDisabled.CheckState = IIf(rs2.Fields("allocated_accDisabled").Value = True, 1, 0)
		
		
	End Sub
	
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		
		RoomCode = 0
		
		If data(0).Text = "" Then
			MsgBox("Please enter the Allocation...")
			Text1.Focus()
			Exit Sub
		End If
		
		' An empty box leaves fCost as it was instead of calling CDec on an empty string.
		If txtFCost.Text = vbNullString Then
		Else
			fCost = CDec(txtFCost.Text)
		End If
		
		'UPGRADE_WARNING: Couldn't resolve default property of object frmAccAlloc.mowd. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		
		If frmAccAlloc.mowd = "add" Then
			
			Call check_RStemp()
			
			rstemp.Open("select * from allocated_acc where allocated_accDesc = '" & Replace(data(0).Text, "'", "''") & "'", Cnn)
			
			
			' In add mode, a row with the same description, quotes doubled, stops the save before
			' any insert.
			If rstemp.RecordCount > 0 Then
				
				MsgBox("Account Alloction Already Exist! Please enter another Alloction name", MsgBoxStyle.Critical)
				Exit Sub
				
			Else
				
				' The CheckState values go in as their numbers (1 checked, 0 unchecked), and
				' iRType gives the type: 0 for debit, 1 for credit.
				Cnn.Execute("INSERT INTO allocated_acc (allocated_accDesc,allocated_accType,allocated_accBank,allocated_accSale,allocated_accVatable,allocated_accVat,allocated_accFixCost,allocated_accDisabled) " & _
						" VALUES ('" & Replace(data(0).Text, "'", "''") & "', " & iRType & ", " & chkBank.CheckState & ", " & chkSale.CheckState & ", " & chkVat.CheckState & ", " & CDec(txtVat.Text) & ", " & fCost & ", " & chkDisabled.CheckState & ")")
				
				
			End If
			
			
		ElseIf frmAccAlloc.mowd = "edit" Then
			
			' Edit mode updates the row whose ID is in data(3), which fillType also used, so
			' data(3) must hold that ID before saving.
			Cnn.Execute("update allocated_acc set allocated_accDesc = '" & Replace(data(0).Text, "'", "''") & "', allocated_accType = " & iRType & ", allocated_accBank = " & chkBank.CheckState & ", allocated_accSale = " & chkSale.CheckState & ", allocated_accVatable = " & chkVat.CheckState & ", allocated_accVat = " & CDec(txtVat.Text) & ", allocated_accFixCost = " & fCost & ", allocated_accDisabled = " & chkDisabled.CheckState & " where allocated_accID = " & Val(data(3).Text))
			
			' Runs after the update, so the audit entries describe the values just written.
			CheckChanges()
			
		End If
		
		
		' Refreshes the shared recordset before the list form rebuilds itself from it.
		rs.Requery(1)
		
		frmAccAlloc.fill()
		
		Me.Dispose()
		
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Dispose()
	End Sub
	
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		sNo = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo1, Combo1.SelectedIndex)
	End Sub
	
	Private Sub frmAccAllocData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		'set tab indexes -this enables the Enter key to work like a tab
		'(can also be done in the Form Layout Editor)
		
		'UPGRADE_WARNING: Couldn't resolve default property of object frmAccAlloc.mowd. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If frmAccAlloc.mowd = "add" Then
			' In add mode, the typing box Text1 is the first tab stop.
			Text1.TabIndex = 0
			optDebit.TabIndex = 1
			txtFCost.TabIndex = 2
			chkDisabled.TabIndex = 3
			cmdClose.TabIndex = 4
			cmdExit.TabIndex = 5
		ElseIf frmAccAlloc.mowd = "edit" Then 
			'set tab indexes -this enables the Enter key to work like a tab
			'(can also be done in the Form Layout Editor)
			Text1.TabIndex = 6
			' In edit mode, data(0) takes the first tab stop and Text1 moves back to 6.
			data(0).TabIndex = 0
			optDebit.TabIndex = 1
			txtFCost.TabIndex = 2
			chkDisabled.TabIndex = 3
			cmdClose.TabIndex = 4
			cmdExit.TabIndex = 5
		End If
		
	End Sub
	
	
	'UPGRADE_WARNING: Event optCredit.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub optCredit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCredit.CheckedChanged
		If eventSender.Checked Then
			' Only the newly checked option writes iRType, so unchecking the other option does not
			' overwrite it; iRType starts at 0, meaning debit, if neither option fires.
			iRType = 1
		End If
	End Sub
	
	'UPGRADE_WARNING: Event optDebit.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub optDebit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDebit.CheckedChanged
		If eventSender.Checked Then
			iRType = 0
		End If
	End Sub
	
	
	Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
		' Mirrors the typed text into data(0), which is the value every check and SQL statement
		' reads.
		data(0).Text = Text1.Text
	End Sub
	
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Swallows a NUL character; every other key passes through.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		
		On Error Resume Next
		
		Select Case eventArgs.button.Key
			Case "Cancel"
				Me.Close()
			Case "Update"
				
				RoomCode = 0
				
				If data(0).Text = "" Then
					MsgBox("Please enter the room number...")
					Text1.Focus()
					Exit Sub
				End If
				
				' The room branch needs a room type chosen in Combo1, because sNo, taken from that
				' item's data, becomes the typeID.
				If Combo1.Text = "" Then
					MsgBox("Please select the room type...")
					Text1.Focus()
					Exit Sub
				End If
				
				'UPGRADE_WARNING: Couldn't resolve default property of object frmRoom.mowd. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				
				If frmRoom.mowd = "add" Then
					
					Call check_RStemp()
					rstemp.Open("select * from room where room_no = '" & Replace(data(0).Text, "'", "''") & "'", Cnn)
					
					' An existing room number leaves the room table as it is, with no message, and
					' the form still closes.
					If rstemp.RecordCount > 0 Then
					Else
						
						Cnn.Execute("INSERT INTO room (room_no,typeID,rate,status) VALUES ('" & Replace(data(0).Text, "'", "''") & "', " & sNo & ", '" & 0 & "', '" & Replace(data(3).Text, "'", "''") & "')")
						
					End If
					
				ElseIf frmRoom.mowd = "edit" Then 
					
					Cnn.Execute("update room set typeID = " & sNo & " where room_no = '" & Replace(data(0).Text, "'", "''") & "'")
					
				End If
				
				rs.Requery(1)
				
				frmRoom.fill()
				
				Me.Close()
				
		End Select
		
	End Sub
	
	Private Sub txtFCost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFCost.Enter
		If txtFCost.Text = vbNullString Then
		Else
			' The numeric focus helpers are skipped while the box is empty.
			Call GotFocusNumeric(txtFCost)
		End If
	End Sub
	
	Private Sub txtFCost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFCost.Leave
		
		If txtFCost.Text = vbNullString Then
		Else
			' Reformats the fixed cost with 2 decimal places when focus leaves the box.
			Call MyLostFocus(txtFCost, 2)
		End If
		
	End Sub
	
	Private Sub txtVat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVat.Enter
		If txtVat.Text = vbNullString Then
		Else
			Call GotFocusNumeric(txtVat)
		End If
	End Sub
	
	Private Sub txtVat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVat.Leave
		If txtVat.Text = vbNullString Then
		Else
			' Reformats the VAT amount with 2 decimal places when focus leaves the box.
			Call MyLostFocus(txtVat, 2)
		End If
	End Sub
	
	Private Sub CheckChanges()
		
		Dim strLogs As String
		Dim iCount As Integer = 0
		
		If strCode <> data(0).Text Then
			iCount = iCount + 1
			strLogs = " Allocation : from " & strCode & " to  " & data(0).Text
			Call AuditTrack(userLogin & " has  changed " & strLogs)
		End If
		
		' strAccType is text, so it is turned into a number before the comparison; for example,
		' "0" with iRType 1 logs "from Debit to Credit".
		If CDbl(strAccType) <> iRType Then
			iCount = iCount + 1
			strLogs = " Allocation Type : from " & IIf(CDbl(strAccType) = 0, "Debit", "Credit") & " to  " & IIf(iRType = 0, "Debit", "Credit")
			Call AuditTrack(userLogin & " has changed " & strLogs)
		End If
		
		' The fixed cost is compared as text, so the same amount written differently, such as
		' "1000" and "1,000.00", still counts as a change.
		If strFixedCost <> txtFCost.Text Then
			iCount = iCount + 1
			strLogs = " Allocation Fixed Cost : from " & strFixedCost & " to  " & txtFCost.Text
			Call AuditTrack(userLogin & " has changed " & strLogs)
		End If
		
	End Sub
End Class
