' Records a cash payout or pay-in against the current user, writes it to the Payout table and
' prints it. The fields are filled in order (person, narrative, amount, proceed), with Enter
' moving focus along that chain and Escape closing the form. The amount is typed as whole cents
' and shown as a two-decimal value once focus leaves it. The sign chosen with the + or - key is
' kept in lblSign and applied when the row is built.
Partial Friend Class frmPayout
	Inherits System.Windows.Forms.Form


	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		'Just exit this process
		Me.Dispose()
	End Sub

	''' <summary>
	''' Each failed check leaves the form open and focuses the offending field; on success or
	''' No/Cancel the form is disposed at the end.
	''' </summary>
	Private Sub cmdProceed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProceed.Click
		Dim TransID As String
		Dim myPayout As New payout
		Try
			If txtPerson.Text = "" Then lblError.Text = "'Responsible Person' is mandatory field!" : txtPerson.Focus() : Exit Sub
			If txtNarrative.Text = "" Then lblError.Text = "'Narrative' is mandatory field!" : txtNarrative.Focus() : Exit Sub
			' txtAmount is normally already reformatted by txtAmount_Leave, so CDec sees a value
			' such as "12.50".
			If CDec(txtAmount.Text) = 0 Then lblError.Text = "'Amount' is mandatory field!" : txtAmount.Focus() : Exit Sub

			' Only Yes commits; No and Cancel skip the insert but still fall through to Dispose.
			If MsgBox("Are you sure you wish to commit this payout?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "COMMIT PAYOUT") = MsgBoxResult.Yes Then

				'Generate receipt no
				TransID = CDec(Now.ToOADate * 1000000000)
				' While the day count has five digits, the scaled value has 14 integer digits, so
				' this keeps the integer part as the transaction number.
				TransID = Strings.Left(TransID, 14)

				' This value goes into Payout_DeclarationID, separate from the user ID used for
				' the person and manager columns.
				Dim CashierID As Short = GetDecID()

				If lblSign.Text = "+" Then lblSign.Text = ""

				myPayout.posID = 0
				' The sign label is prepended to the text, so "-" with "12.50" gives -12.50 (a
				' pay-in), and an empty label gives a positive payout.
				myPayout.amount = CDec(lblSign.Text & txtAmount.Text)
				myPayout.cashierID = UserID
				myPayout.managerID = UserID
				myPayout.narrative = txtNarrative.Text
				myPayout.signed = txtPerson.Text
				myPayout.transactionDate = Now
				myPayout.transactionID = TransID

				Dim SQL As Object
				SQL = "INSERT INTO Payout ( Payout_POSID, Payout_PersonID, Payout_ManagerID, Payout_DeclarationID, Payout_Date, Payout_DayEndID, Payout_Transaction, Payout_PersonName, Payout_Narrative, Payout_Amount , NightAuditID) " & "SELECT 0, "
				' Single quotes in free text are doubled so they stay inside the SQL string
				' literals; Payout_DayEndID is always written as 1.
				SQL = SQL & myPayout.cashierID & ", " & myPayout.managerID & ", " & CashierID & ", '" & myPayout.transactionDate & "', 1, '" & myPayout.transactionID & "', '" & Replace(myPayout.signed, "'", "''") & "', '" & Replace(myPayout.narrative, "'", "''") & "', " & myPayout.amount & ", " & GetNewNightAuditID & " ;"

				Cnn.Execute(SQL)

				' Printing happens only after the insert has run without throwing.
				frmDLL.printPayout(myPayout)
			End If

			Me.Dispose()
		Catch ex As Exception
			MsgBox("There occured an error!.. " & ex.Message)
			WriteLog("There occured an error in frmPayout->cmdProceed_Click() !.. " & vbCrLf & ex.Message)
		End Try
	End Sub

	Private Sub cmdProceed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdProceed.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Setting KeyAscii to 0 marks the key as handled so it is not passed on.
		If KeyAscii = 27 Then KeyAscii = 0 : Me.Close()
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

	Private Sub frmPayout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Loads values to it

		txtPerson.Text = userLogin
		txtAmount.Text = "0.00"
		txtNarrative.Text = ""
	End Sub

	Private Sub txtPerson_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPerson.Enter
		txtPerson.SelectionStart = 0
		txtPerson.SelectionLength = 999
	End Sub

	Private Sub txtPerson_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPerson.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then KeyAscii = 0 : Me.Close()
		If KeyAscii = Keys.Enter Then KeyAscii = 0 : txtNarrative.Focus()
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

	Private Sub txtNarrative_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNarrative.Enter
		txtNarrative.SelectionStart = 0
		txtNarrative.SelectionLength = 999
	End Sub

	Private Sub txtNarrative_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNarrative.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then KeyAscii = 0 : Me.Close()
		If KeyAscii = Keys.Enter Then KeyAscii = 0 : txtAmount.Focus()
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

	Private Sub txtAmount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Enter
		' Shows the amount in cents for editing, so "12.50" becomes 1250.
		txtAmount.Text = CDec(txtAmount.Text) * 100
		txtAmount.SelectionStart = 0
		txtAmount.SelectionLength = 999
	End Sub

	Private Sub txtAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Leave
		'Converts data to cashier format
		If txtAmount.Text = "" Then txtAmount.Text = "0"
		' Reverses the Enter scaling, so typing 1250 gives "12.50"; an empty box becomes "0.00".
		txtAmount.Text = FormatNumber(CDec(txtAmount.Text) / 100, 2)
	End Sub

	Private Sub txtAmount_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		Select Case KeyAscii
			Case Keys.Enter : KeyAscii = 0 : cmdProceed.Focus()
			Case Keys.Escape : KeyAscii = 0 : Me.Close()
			' Plus and minus switch between pay-out and pay-in and are not inserted into the text.
			Case 43 : lblSign.Text = "+" : lblType.Text = "Pay Out Amount :" : txtAmount.ForeColor = Color.Black : KeyAscii = 0
			Case 45 : lblSign.Text = "-" : lblType.Text = "Pay In Amount :" : txtAmount.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0)) : KeyAscii = 0
			Case Keys.Back
			' Only digits and Backspace reach the box; the decimal point is rejected because the
			' amount is entered in cents.
			Case Else
				If IsNumeric(Chr(KeyAscii)) Then
				Else
					KeyAscii = 0
				End If
		End Select
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub


End Class
