' Handles user input on the reservation form: two month-view calendars pick the reserved and
' checkout dates and keep the night count in lblNights, two option buttons switch between entering
' a new guest and picking an existing one, and KeyPress handlers limit which characters the text
' boxes accept. Choosing an existing guest loads up to 50 guest rows into the list view l through
' fillg, while rsFILTER runs a parameterized search whose results fillf copies into the same list.
' fillg, fillf and rsFILTER share the form-level recordset rs and connection Cnn, and fillf reads
' whatever rs currently holds, so rs must already be open when it runs.
Partial Friend Class Reservation_NEW
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	''' <summary>
	''' Checks the clicked reserved date against today and, when txtEndDate parses as a date,
	''' against the checkout date; a rejected date clears datelbl and disables cmdOut. On any error
	''' the handler resumes at the next statement, so a failing conversion skips only the statement
	''' that raised it.
	''' </summary>
	Private Sub MonthView1_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView1.DateClick
		On Error GoTo RedditMovieError
		If MonthView1.Value < Today Then
			MsgBox("Date reserved must be higher than date today...", MsgBoxStyle.Information)
			datelbl.Text = ""
			cmdOut.Enabled = False
		ElseIf IsDate(txtEndDate.Text) AndAlso MonthView1.Value > CDate(txtEndDate.Text) Then
			MsgBox("Date reserved must not be later than checkout date...", MsgBoxStyle.Information)
			datelbl.Text = ""
			cmdOut.Enabled = False
		Else
			datelbl.Text = MonthView1.Value
			cmdOut.Enabled = True
			MonthView1.Visible = False
			' Nights are whole days from the reserved date to checkout, with a minimum of one: the
			' 10th to the 13th gives 3, and a same-day stay gives 0, which is shown as 1. If
			' txtEndDate does not convert, the error handler skips this assignment and lblNights
			' keeps its old value.
			lblNights.Text = IIf(DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0, 1, DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
		End If
		Exit Sub
RedditMovieError:
		Resume Next
	End Sub


	Private Sub MonthView2_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView2.DateClick
		On Error GoTo RedditMovieError
		' The checkout date is compared with the reserved date in datelbl; an equal date is
		' accepted and yields one night below.
		If MonthView2.Value < CDate(datelbl.Text) Then
			MsgBox("Checkout date must be higher than reserved date...", MsgBoxStyle.Information)
			txtEndDate.Text = ""
		Else
			txtEndDate.Text = MonthView2.Value
			MonthView2.Visible = False
			lblNights.Text = IIf(DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0, 1, DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
		End If
		Exit Sub
RedditMovieError:
		Resume Next
	End Sub

	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		' Only the button becoming checked acts, since CheckedChanged also fires on the button
		' being cleared.
		If eventSender.Checked Then
			' Guest records whether the reservation is for a new or an existing guest; Option2
			' sets the other value.
			Guest = "new"
			Frame3.Visible = False
			Frame1.Visible = True
			Option1.Checked = True
			Command4.Visible = False
			Clear_Text()
			Unlock_Text()
		End If
	End Sub

	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
		If eventSender.Checked Then
			Guest = "old"
			Frame3.Visible = True
			Option2.Checked = True
			' The guest list is reloaded each time the existing-guest option is chosen.
			fillg()
		End If
	End Sub

	Private Sub txtAddress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress.Enter
	End Sub

	Private Sub txtCellNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Keys.D0 to Keys.D9 are character codes 48 to 57, so digits pass, as do Backspace (8) and
		' any code below it; every other character is swallowed by setting Handled.
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then

		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtDep_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Enter
		If txtDep.Text <> "" Then
			' Only non-empty text is passed to the shared numeric focus helpers.
			GotFocusNumeric(txtDep)
		End If
	End Sub


	Private Sub txtDep_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Leave
		If txtDep.Text <> "" Then
			MyLostFocus(txtDep, 2)
		End If
	End Sub

	Private Sub txtFaxNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub


	Private Sub txtNRate_GotFocus()
		Dim txtNRate As Object
		If txtNRate.Text <> "" Then
			GotFocusNumeric(txtNRate)
		End If
	End Sub

	''' <summary>
	''' ByRef lets the caller see the zeroed KeyAscii that marks a rejected non-digit.
	''' </summary>
	Private Sub txtNRate_KeyPress(ByRef KeyAscii As Short)
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then

		Else
			KeyAscii = 0
		End If

	End Sub

	Private Sub txtNRate_LostFocus()
		Dim txtNRate As Object
		If txtNRate.Text <> "" Then
			MyLostFocus(txtNRate, 2)
		End If
	End Sub

	Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtsearch.TextChanged
	End Sub

	Private Sub txtLN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The test is inverted from the numeric fields: any non-digit passes, while a digit such
		' as '7' (55) fails both parts of the Or and is rejected, so names cannot contain digits.
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtFN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtMI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtSex_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim KeyCode As Object
		' Each entry toggles the sex drop-down: showing it moves focus into it, and hiding it
		' moves focus on to txtAge.
		If cmbSex.Visible = True Then
			cmbSex.Visible = False
			txtAge.Focus()
		Else
			cmbSex.Visible = True
			If Not (KeyCode >= Keys.D0 And KeyCode <= Keys.D9) Or KeyCode <= Keys.Back Then
				cmbSex.Focus()
			Else
				KeyCode = 0
			End If
		End If
	End Sub

	Private Sub txtAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtNationality_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim KeyCode As Object
		On Error Resume Next
		' The sex drop-down is hidden first so that only the nationality list can be open while it
		' toggles.
		cmbSex.Visible = False
		If cmbNational.Visible = True Then
			cmbNational.Visible = False
		Else
			cmbNational.Visible = True
			If Not (KeyCode >= Keys.D0 And KeyCode <= Keys.D9) Or KeyCode <= Keys.Back Then
				cmbNational.Focus()
			Else
				KeyCode = 0
			End If
		End If
	End Sub

	Private Sub txtNationality_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error Resume Next
		If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtTelNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtDeposit_KeyPress(ByRef KeyAscii As Short)
		If (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then

		Else
			KeyAscii = 0
		End If

	End Sub

	Public Sub fillg()
		Dim it As Short 'index
		Try
			Call check_RS()
			' At most 50 guest rows are loaded; field 0 becomes the item text and fields 1 to 9
			' its sub-items, so the list view needs room for ten fields.
			rs.Open("select TOP 50 * from guest", Cnn)
			l.ListItems.Clear()
			Do While rs.EOF = False
				lst = l.ListItems.Add(, , rs.Fields(0))
				For it = 1 To 9 Step 1
					' Null database values are shown as empty strings.
					lst.SubItems(it) = IIf(IsDBNull(rs.Fields(it).Value), "", rs.Fields(it).Value)
				Next
				rs.MoveNext()
			Loop

		Catch ex As Exception
			' Errors are both shown to the user and written to the log.
			MsgBox("There occured an error!.. " & ex.Message)
			Call WriteLog("There occured an error in Reservation_NEW->fillg() !.. " & vbNewLine & ex.Message)

		End Try
	End Sub

	''' <summary>
	''' Copies the rows of rs into the list view the same way fillg does, but opens nothing, so rs
	''' must already be open, as rsFILTER leaves it; the loop ends with rs at EOF.
	''' </summary>
	Public Sub fillf()
		Dim it As Short 'index
		l.ListItems.Clear()
		Do While Not (rs.EOF)
			lst = l.ListItems.Add(, , rs.Fields(0))
			For it = 1 To 9 Step 1
				lst.SubItems(it) = IIf(IsDBNull(rs.Fields(it).Value), "", rs.Fields(it).Value)
			Next
			rs.MoveNext()
		Loop
	End Sub

	Public Sub rsFILTER()
		Dim strSQL, strFilter As String
		Dim searchCmd As New ADODB.Command
		Dim searchPattern As String
		Dim paramCount, paramIndex As Integer
		Try

			' Blank or whitespace-only search text is rejected before any query runs.
			If Trim(txtsearch.Text) = "" Then
				MsgBox("Please type something to search!..")
				Exit Sub
			End If

			txtsearch.Text = Trim(txtsearch.Text)
			strFilter = ""
			paramCount = 9

			' Numeric text also searches five numeric-looking columns, raising the placeholder
			' count from 9 to 14; paramCount must equal the number of ? marks in strFilter.
			If IsNumeric(txtsearch.Text) Then
				strFilter = " guest_id like ? OR tel_no like ? OR age like ? OR cell_no like ? OR fax_no like ? "
				paramCount = 14
			End If

			' The two column groups are joined with OR only when the numeric group exists;
			' otherwise the filter starts with the text columns.
			strFilter = strFilter + IIf(strFilter.Trim <> "", " OR ", " ")
			strFilter = strFilter & " last_name like ? OR first_name like ? OR mi like ?" & " OR address like ? OR sex like ?" & " OR nationality like ? OR company like ? OR email like ? OR tax_no like ? "

			Call check_RS()

			strSQL = "Select * from Guest Where " & strFilter & " Order By guest_id"
			' Every placeholder gets the same pattern with wildcards on both sides, so searching
			' 42 appends 14 parameters of %42%, matching 42 anywhere in each column.
			searchPattern = "%" & txtsearch.Text & "%"
			searchCmd.ActiveConnection = Cnn
			searchCmd.CommandText = strSQL
			For paramIndex = 1 To paramCount
				' Parameters are positional, bound in order to the ? marks, and sized to the
				' pattern length.
				searchCmd.Parameters.Append(searchCmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(searchPattern), searchPattern))
			Next
			rs.Open(searchCmd)
			' fillf reads the newly opened rs and replaces the list contents with the matches.
			fillf()


		Catch ex As Exception
			MsgBox("There occured an error!.. " & ex.Message)
			Call WriteLog("There occured an error in Reservation_NEW->rsFilter() !.. " & vbNewLine & ex.Message)
		End Try
	End Sub

End Class
