' Records a deposit for a room reservation and can then mark the reservation Confirmed. A caller
' first runs depA with the reservation number, guest and room. depA stores them in the form's
' fields, looks for an existing deposit row to choose between insert and update, shows the split
' tender dialog and puts the split total in the amount box. cmdClose then writes the deposit and
' its split amounts through Cnn and offers to confirm the reservation. The split amounts pass
' between the forms in the g_Split globals.
Option Strict Off
Option Explicit On
Friend Class frmDep
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True when a deposit row already exists for this reservation, guest and room, so saving
	''' updates that row instead of inserting a new one.
	''' </summary>
	Private editB As Boolean
	
	''' <summary>
	''' GuestID, rRes and rNo are set only by depA and read by both save paths, which convert rRes
	''' and GuestID with CInt and CShort.
	''' </summary>
	Private GuestID As Object
	Private rRes As Object
	Private rNo As Object
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDep
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns one shared form, building a new one when none exists or the last one was disposed,
	''' so reopening after Close works.
	''' </summary>
	Public Shared Property DefInstance() As frmDep
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' True only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDep()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDep)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. O'Neil becomes
	''' O''Neil.
	''' </summary>
	Private Function SqlText(ByVal value As Object) As String
		Return Replace(CStr(value), "'", "''")
	End Function
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Dim dID As Short
		
		' Fetched before the amount check, so it is read even when nothing is saved.
		dID = GetDecID
		
		' CDec throws on non-numeric text. An amount of zero or less saves nothing, but the form
		' still closes below.
		If CDec(data(1).Text) > 0 Then
			If Not editB Then
				' New rows start with room_trans_no 0 and carry the declaration ID.
				Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,deposit_DeclarationID) values (" & CStr(CInt(rRes)) & ", 0, '" & SqlText(GuestID) & "', '" & SqlText(rNo) & "', '" & SqlText(frmConfirmation.Label2.Text) & "', '" & SqlText(data(1).Text) & "', " & dID & ")")
			Else
				' Matches the same reservation, guest and room that depA searched by.
				Cnn.Execute("update deposit set deposit = '" & SqlText(data(1).Text) & "', date_reserved = '" & SqlText(frmConfirmation.Label2.Text) & "' where room_res_no = " & CStr(CInt(rRes)) & " and guest_id = " & CStr(CShort(GuestID)) & " and room_no = '" & SqlText(rNo) & "'")
			End If
			' The split tendered in depA goes with the deposit, as the other deposit tenders write it.
			frmConfirmation.CreateSqlCommand("update deposit set cash = ?, card = ?, cheque = ?, cdebit = ? where room_res_no = ? and guest_id = ? and room_no = ?", g_SplitCash, g_SplitCredit, g_SplitCheque, g_SplitDebit, CInt(rRes), CShort(GuestID), rNo).Execute()
			
			' change the reservation status from UnConfirmed to Confirmed
			If MsgBox("Are you sure, you want to confirm Room Reservation No " & CStr(CInt(rRes)) & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				' Runs only on Yes; on No the deposit stays written and the status is left
				' unchanged.
				Cnn.Execute("update room_reservation set status = 'Confirmed' where room_res_no = " & CStr(CInt(rRes)))
				MsgBox("Room Reservation No " & CStr(CInt(rRes)) & " has been confirmed", MsgBoxStyle.Information)
			End If
		End If
		Me.Close()
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Only the amount box at index 1 reacts; indexes 0 and 2 have empty cases.
	''' </summary>
	Private Sub data_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles data.Enter
		Dim Index As Short = data.GetIndex(eventSender)
		Select Case Index
			Case 2
			Case 1
				If data(Index).Text <> "" Then
					GotFocusNumeric(data(Index))
				End If
			Case 0
		End Select
	End Sub
	
	Private Sub data_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles data.Leave
		Dim Index As Short = data.GetIndex(eventSender)
		Select Case Index
			Case 2
			Case 1
				If data(Index).Text <> "" Then
					' An empty box is left as it is when focus leaves.
					MyLostFocus(data(Index), 2)
				End If
			Case 0
		End Select
	End Sub
	
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		
		' Any error skips the failing statement and carries on with the next, so the handler still
		' reaches Close.
		On Error GoTo ErrorHandler
		Select Case eventArgs.button.key
			Case "Cancel"
				Me.Close()
				
			Case "Update"
				Dim dID As Short
				dID = GetDecID
				
				
				If CDec(data(1).Text) > 0 Then
					If Not editB Then
						' This path writes the deposit amount and date but not the cash, card,
						' cheque and debit split columns.
						Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,deposit_DeclarationID) values (" & CStr(CInt(rRes)) & ", 0, '" & SqlText(GuestID) & "', '" & SqlText(rNo) & "', '" & SqlText(frmConfirmation.Label2.Text) & "', '" & SqlText(data(1).Text) & "', " & dID & ")")
					Else
						Cnn.Execute("update deposit set deposit = '" & SqlText(data(1).Text) & "', date_reserved = '" & SqlText(frmConfirmation.Label2.Text) & "' where room_res_no = " & CStr(CInt(rRes)) & " and guest_id = " & CStr(CShort(GuestID)) & " and room_no = '" & SqlText(rNo) & "'")
					End If
					
					' change the reservation status from UnConfirmed to Confirmed
					If MsgBox("Are you sure, you want to confirm Room Reservation No " & CStr(CInt(rRes)) & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
						Cnn.Execute("update room_reservation set status = 'Confirmed' where room_res_no = " & CStr(CInt(rRes)))
						MsgBox("Room Reservation No " & CStr(CInt(rRes)) & " has been confirmed", MsgBoxStyle.Information)
					End If
				End If
				Me.Close()
		End Select
		Exit Sub
ErrorHandler: 
		Resume Next
	End Sub
	
	Public Sub depA(ByRef roomRes As String, ByRef Guest As String, ByRef RoomNo As String)
		editB = False
		rRes = roomRes
		GuestID = Guest
		rNo = RoomNo
		
		' The tender only returns the amounts; this form writes the deposit.
		pyEmptyDeposit = True
		check_RS1()
		rs1.Open("select * from deposit where room_res_no = " & CStr(CInt(roomRes)) & " and guest_id = " & CStr(CShort(Guest)) & " and room_no = '" & SqlText(RoomNo) & "'", Cnn)
		' An existing row switches the form to update mode and hands its stored deposit to the
		' dialog as the amount due, shown with two decimals.
		If rs1.RecordCount > 0 Then
			editB = True
			frmSplitTenderDep.lblDue.Text = FormatNumber(rs1.Fields("deposit").Value, 2)
			frmSplitTenderDep.ShowDialog()
			' The split total is the deposit, e.g. split parts summing to 12.50 show as 12.50 here.
			data(1).Text = FormatNumber((g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit), 2, , , TriState.False)
		Else
			frmSplitTenderDep.lblDue.Text = "0.00"
			frmSplitTenderDep.ShowDialog()
			' Same as above: two decimals, so entering and leaving the box keeps the amount.
			data(1).Text = FormatNumber((g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit), 2, , , TriState.False)
		End If
		' Reset after the dialog closes, so the flag is set only while this tender is open.
		pyEmptyDeposit = False
	End Sub
End Class
