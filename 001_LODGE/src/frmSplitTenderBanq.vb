''' <summary>
''' Takes payment for a lodging bill, either split across cash, cheque, credit and debit or charged
''' wholly to a customer account, and hands the amounts back through the shared g_Split* variables.
''' One text box holds the amount being typed as whole cents. t_SplitTender picks which tender label
''' that box feeds, and label clicks and the Enter key move the selection. amountChange recomputes
''' the active label and the change on every edit. picFinish_Click checks the total against lblDue,
''' posts an account charge through cmdProcessCustomerTransaction when cmdAccount has picked a
''' customer, takes the change out of cash, stores the results and closes the form.
''' </summary>
Friend Class frmSplitTenderBanq
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Active tender for amountChange and picDigitEscape: 1 cash, 2 cheque, 3 credit, 4 debit.
    ''' picDigitEnter reads it as the tender just left and moves on to the next.
    ''' </summary>
    Dim t_SplitTender As Integer
    ''' <summary>
    ''' Customer chosen in cmdAccount_Click, which picFinish_Click later passes to
    ''' cmdProcessCustomerTransaction.
    ''' </summary>
    Dim iCustID As Integer

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSplitTenderBanq
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSplitTenderBanq
		Get
			' A new form is built whenever none exists or the last one was disposed, so reopening
			' after Close gives fresh labels and state.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSplitTenderBanq()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSplitTenderBanq)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub cmdAccount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccount.Click
		Dim lngCustID As Integer
		
		' Charging to account replaces any split already typed, so every label and shared split
		' amount is reset before the account amount is set.
		lblCash.Text = "0.00"
		lblCheque.Text = "0.00"
		lblCredit.Text = "0.00"
		lblDebit.Text = "0.00"
		lblChange.Text = "0.00"
		
		
		g_SplitCash = 0
		g_SplitDebit = 0
		g_SplitCheque = 0
		g_SplitCredit = 0
		
		
		If openConnection_Pricing = True Then 
			
			' The customer id comes from frmCustomerList and is only used when something is still
			' due.
			lngCustID = frmCustomerList.getItem(1)
			
			
			If CDec(lblDue.Text) > 0 Then 
				
                iCustID = lngCustID
				' The account takes the whole due. The tender labels are zero, so
				' picFinish_Click's sum equals lblDue and needs no cash-back handling.
				g_SplitAccount = CDec(lblDue.Text)
				pyAccountSplit = True
				
				
				picFinish_Click(picFinish, New System.EventArgs())
			End If 
		Else 
			MsgBox("You are not connected to the CYRETIA server! This task can only be performed if you are connected to the server. Please contact your System Administrator.", MsgBoxStyle.Exclamation, "CYRETIA Connection Error")
		End If 
		
		
	End Sub
	
    ''' <summary>
    ''' The iCustID parameter shadows the form field of the same name. Only type 4 appends a SELECT,
    ''' so type 3 would run the column list alone.
    ''' </summary>
    Private Sub cmdProcessCustomerTransaction(ByRef iCustID As Integer, ByRef iTypeID As Integer)

        System.Windows.Forms.Application.DoEvents()

        Dim strSQL As String
        Dim lngLast As String
        Dim dblBalance As Decimal
        Dim dblOld30 As Decimal
        Dim dblOld60 As Decimal
        Dim dblOld90 As Decimal
        Dim dblOld120 As Decimal
        Dim dblOld150 As Decimal
        Dim dblChange As Object


        strSQL = "INSERT INTO CustomerTransaction ( " & _
                    "CustomerTransaction_CustomerID, " & _
                    "CustomerTransaction_TransactionTypeID, " & _
                    "CustomerTransaction_DayEndID, " & _
                    "CustomerTransaction_MonthEndID, " & _
                    "CustomerTransaction_ReferenceID, " & _
                    "CustomerTransaction_Date, " & _
                    "CustomerTransaction_Description, " & _
                    "CustomerTransaction_Amount, " & _
                    "CustomerTransaction_Reference, " & _
                    "CustomerTransaction_PersonName )"

        If iTypeID = 3 Then

        ElseIf iTypeID = 4 Then

            ' INSERT ... SELECT FROM Company takes the day-end and month-end ids from the Company
            ' row(s). Quotes in the text values are doubled so they stay inside the SQL string
            ' literals.
            strSQL = strSQL & _
           "SELECT " & iCustID & " AS Customer, 4 AS [type], " & _
           "Company.Company_DayEndID, Company.Company_MonthEndID, " & _
           "0 AS referenceID, getdate() AS [Date], '" & _
           Replace("4LODGE Account DBT for Room: " & frmConfirmation.RoomNo.Text & " TrasNo " & frmConfirmation.RTNo.Text, "'", "''") & _
           "' AS description, " & CDec(lblDue.Text) & _
           " AS amount, '" & _
           Replace("4LODGE Account DBT", "'", "''") & _
           "' AS reference, '" & _
           "System" & "' AS person " & _
           "FROM Company;"

        End If

        cnnDBPricing.Execute(strSQL)

        Call check_RStemp()

        ' The new transaction is found as the highest CustomerTransactionID. If none is returned,
        ' nothing further is changed.
        rstemp.Open("SELECT MAX(CustomerTransactionID) AS id From CustomerTransaction;", _
                       cnnDBPricing)

        If rstemp.BOF Or rstemp.EOF Then
            'no matching record
            Exit Sub
        End If

        lngLast = rstemp.Fields("id").Value

        ' Each ageing bucket that is NULL for this customer is set to 0 first, so the arithmetic
        ' below never reads a NULL value.
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_Current = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_Current) Is Null));")
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_30Days = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_30Days) Is Null));")
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_60Days = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_60Days) Is Null));")
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_90Days = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_90Days) Is Null));")
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_120Days = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_120Days) Is Null));")
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_150Days = 0 FROM CustomerTransaction WHERE Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID AND (((CustomerTransaction.CustomerTransactionID)=" & lngLast & ") AND ((Customer.Customer_150Days) Is Null));")

        Call check_RStemp()

        rstemp.Open("SELECT CustomerTransaction.CustomerTransaction_CustomerID, CustomerTransaction.CustomerTransaction_Amount, " & _
                       "Customer.Customer_Current, Customer.Customer_30Days, " & _
                       "Customer.Customer_60Days, Customer.Customer_90Days, " & _
                       "Customer.Customer_120Days, Customer.Customer_150Days " & _
                       "FROM Customer INNER JOIN CustomerTransaction " & _
                       "ON Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID " & _
                       "Where (((CustomerTransaction.CustomerTransactionID) = " & lngLast & "));", _
                       cnnDBPricing)

        dblChange = rstemp.Fields("CustomerTransaction_Amount").Value
        dblBalance = rstemp.Fields("Customer_Current").Value
        dblOld30 = rstemp.Fields("Customer_30Days").Value
        dblOld60 = rstemp.Fields("Customer_60Days").Value
        dblOld90 = rstemp.Fields("Customer_90Days").Value
        dblOld120 = rstemp.Fields("Customer_120Days").Value
        dblOld150 = rstemp.Fields("Customer_150Days").Value

        ' A negative amount pays off the oldest debt first, working from 150 days down to 30, and
        ' carries any unused credit on. Example: with -100 against 150=30 and 120=50, the 150
        ' bucket ends at 0 with -70 carried, 120 ends at 0 with -20 carried, and the lower buckets
        ' (all 0 here) pass the -20 on to Current. A positive amount, such as the type 4 charge,
        ' skips this and goes entirely to Current.
        If dblChange < 0 Then
            dblOld150 = dblOld150 + dblChange

            If dblOld150 < 0 Then
                dblChange = dblOld150
                dblOld150 = 0
            Else
                dblChange = 0
            End If

            dblOld120 = dblOld120 + dblChange

            If dblOld120 < 0 Then
                dblChange = dblOld120
                dblOld120 = 0
            Else
                dblChange = 0
            End If

            dblOld90 = dblOld90 + dblChange

            If dblOld90 < 0 Then
                dblChange = dblOld90
                dblOld90 = 0
            Else
                dblChange = 0
            End If

            dblOld60 = dblOld60 + dblChange

            If dblOld60 < 0 Then
                dblChange = dblOld60
                dblOld60 = 0
            Else
                dblChange = 0
            End If

            dblOld30 = dblOld30 + dblChange

            If dblOld30 < 0 Then
                dblChange = dblOld30
                dblOld30 = 0
            Else
                dblChange = 0
            End If
        End If

        ' Whatever remains after the buckets (the whole amount when positive) changes the current
        ' balance.
        dblBalance = dblBalance + dblChange

        ' Writes all buckets back for the customer read from the joined row.
        cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_Current = " & dblBalance & ", Customer.Customer_30Days = " & dblOld30 & ", Customer.Customer_60Days = " & dblOld60 & ", Customer.Customer_90Days = " & dblOld90 & ", Customer.Customer_120Days = " & dblOld120 & ", Customer.Customer_150Days = 0" & dblOld150 & " WHERE (((Customer.CustomerID)=" & rstemp.Fields("CustomerTransaction_CustomerID").Value & "));")

    End Sub
	
	''' <summary>
	''' Checkout runs the same validation and finish path as the finish picture and the toolbar.
	''' </summary>
	Private Sub cmdCheckout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckout.Click
		
		picFinish_Click(picFinish, New System.EventArgs())
		
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Clears the shared results so that closing without finishing leaves zero tenders and no
	''' account charge.
	''' </summary>
	Private Sub frmSplitTenderBanq_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		g_SplitCash = 0
		g_SplitDebit = 0
		g_SplitCheque = 0
		g_SplitCredit = 0
		g_SplitAccount = 0
		pyAccountSplit = False
		
		' When splitCO is set, lblDue is not loaded here and keeps whatever value it already has.
		If frmConfirmation.splitCO = True Then 
		Else 
			Me.lblDue.Text = FormatNumber(CDec(frmConfirmation.TotalPayable.Text), 2)
		End If 
		
		' Starts on cash: t_SplitTender 1 makes typing feed lblCash.
		Me.lblCash.BackColor = System.Drawing.Color.White
        t_SplitTender = 1
		
	End Sub
	
	Private Sub lblCash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCash.Click
		
		' Each label click clears all highlights and sets t_SplitTender to the tender before the
		' one clicked. picDigitEnter then moves forward onto the clicked label. Here 4 (debit)
		' moves on to cash.
		lblCash.BackColor = lblDue.BackColor
		lblCheque.BackColor = lblDue.BackColor
		lblCredit.BackColor = lblDue.BackColor
		lblDebit.BackColor = lblDue.BackColor
		t_SplitTender = 4
		
		Call picDigitEnter_Click()
	End Sub
	
	Private Sub lblCheque_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCheque.Click
		
		lblCash.BackColor = lblDue.BackColor
		lblCheque.BackColor = lblDue.BackColor
		lblCredit.BackColor = lblDue.BackColor
		lblDebit.BackColor = lblDue.BackColor
		t_SplitTender = 1
		
		Call picDigitEnter_Click()
	End Sub
	
	Private Sub lblCredit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCredit.Click
		
		lblCash.BackColor = lblDue.BackColor
		lblCheque.BackColor = lblDue.BackColor
		lblCredit.BackColor = lblDue.BackColor
		lblDebit.BackColor = lblDue.BackColor
		t_SplitTender = 2
		
		Call picDigitEnter_Click()
	End Sub
	
	Private Sub lblDebit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDebit.Click
		
		lblCash.BackColor = lblDue.BackColor
		lblCheque.BackColor = lblDue.BackColor
		lblCredit.BackColor = lblDue.BackColor
		lblDebit.BackColor = lblDue.BackColor
		t_SplitTender = 3
		
		Call picDigitEnter_Click()
	End Sub
	
	''' <summary>
	''' Keeps keyboard focus in txtAction while this form is active, so key presses reach the
	''' KeyDown and KeyPress handlers. Errors are ignored.
	''' </summary>
	Private Sub tmrForceFocus_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrForceFocus.Tick
		On Error Resume Next
		If Me.ActiveForm Is Nothing Then Exit Sub
		
		If LCase(Me.ActiveForm.Name) = "frmsplittenderbanq" Then
			txtAction.Focus()
		End If
	End Sub
	
	
	''' <summary>
	''' Moves through cash → cheque → credit → debit → cash. The next field's amount is loaded back
	''' as cents (12.50 becomes "1250") so further digits extend it. The caret goes to the end.
	''' </summary>
	Private Sub picDigitEnter_Click()
		
		If t_SplitTender = 1 Then
			t_SplitTender = t_SplitTender + 1
			lblCash.BackColor = lblDue.BackColor
			lblCheque.BackColor = System.Drawing.Color.White
			
			If CDbl(lblCheque.Text) > 0 Then
                txtAction.Text = CStr(CLng(CDec(lblCheque.Text) * 100))
            Else
                txtAction.Text = ""
			End If
			
			txtAction.SelectionStart = 0
			txtAction.SelectionLength = 999
			
			txtAction.SelectionStart = 999
			
			' Called directly because assigning the same text raises no TextChanged, and the label
			' and change must still be refreshed.
			Call txtAction_TextChanged(txtAction, New System.EventArgs())
			
		ElseIf t_SplitTender = 2 Then 
			lblCheque.BackColor = lblDue.BackColor
			lblCredit.BackColor = System.Drawing.Color.White
			t_SplitTender = t_SplitTender + 1
			If CDbl(lblCredit.Text) > 0 Then
                txtAction.Text = CStr(CLng(CDec(lblCredit.Text) * 100))
            Else
                txtAction.Text = ""
			End If
			
			txtAction.SelectionStart = 0
			txtAction.SelectionLength = 999
			
			txtAction.SelectionStart = 999
			
			Call txtAction_TextChanged(txtAction, New System.EventArgs())
			
		ElseIf t_SplitTender = 3 Then 
			lblCredit.BackColor = lblDue.BackColor
			lblDebit.BackColor = System.Drawing.Color.White
			t_SplitTender = t_SplitTender + 1
			If CDbl(lblDebit.Text) > 0 Then
                txtAction.Text = CStr(CLng(CDec(lblDebit.Text) * 100))
            Else
                txtAction.Text = ""
			End If
			
			txtAction.SelectionStart = 0
			txtAction.SelectionLength = 999
			
			txtAction.SelectionStart = 999
			
			Call txtAction_TextChanged(txtAction, New System.EventArgs())
			
		ElseIf t_SplitTender = 4 Then 
			lblDebit.BackColor = lblDue.BackColor
			lblCash.BackColor = System.Drawing.Color.White
			t_SplitTender = 1
			If CDbl(lblCash.Text) > 0 Then
                txtAction.Text = CStr(CLng(CDec(lblCash.Text) * 100))
            Else
                txtAction.Text = ""
			End If
			
			txtAction.SelectionStart = 0
			txtAction.SelectionLength = 999
			
			txtAction.SelectionStart = 999
			
			Call txtAction_TextChanged(txtAction, New System.EventArgs())
			
		End If
		
	End Sub
	
	''' <summary>
	''' Clears the box and the active tender's label. Clearing the box also triggers amountChange,
	''' which recomputes the change.
	''' </summary>
	Private Sub picDigitEscape_Click()
		
		If t_SplitTender = 1 Then
			txtAction.Text = ""
			lblCash.Text = "0.00"
			
		ElseIf t_SplitTender = 2 Then 
			txtAction.Text = ""
			lblCheque.Text = "0.00"
			
		ElseIf t_SplitTender = 3 Then 
			txtAction.Text = ""
			lblCredit.Text = "0.00"
			
		ElseIf t_SplitTender = 4 Then 
			txtAction.Text = ""
			lblDebit.Text = "0.00"
			
		End If
		
	End Sub
	
    Private Sub picDigitEscape_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        
    End Sub
	
    Private Sub picDigitEscape_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        
    End Sub
	
	Private Sub picExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picExit.Click
		Me.Close()
	End Sub
	
    Private Sub picDigit_Click(ByRef Index As Short)
       
    End Sub
	
    Private Sub picDigit_MouseDown(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        
    End Sub
	
    Private Sub picDigit_MouseUp(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        
    End Sub
	
	Private Sub picDigitDel_Click()
				
	End Sub
	
	Private Sub picFinish_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picFinish.Click
		
		
		Dim dblSum As Decimal
		
		
		' The sum includes g_SplitAccount, but lblChange, set by amountChange, does not.
		dblSum = CDec(lblCash.Text) + CDec(lblCheque.Text) + CDec(lblCredit.Text) + CDec(lblDebit.Text) + g_SplitAccount
		
		' The confirmation comes first. A short tender then exits without any message and keeps
		' the form open. Refusing drops an account tender, so the caller posts no account sale.
		If (MsgBox("Are you sure you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Amount Tendering!") = MsgBoxResult.No) Then
			g_SplitAccount = 0 : pyAccountSplit = False
			Exit Sub
		ElseIf dblSum < CDec(lblDue.Text) Then 
			Exit Sub
		End If
		' An account sale posts the whole due to the debtor chosen in cmdAccount.
		If pyAccountSplit Then cmdProcessCustomerTransaction(iCustID, 4)
		
		
		
		' Overpayment may only be handed back from cash. Example: due 100.00, credit 60.00, cash
		' 50.00 gives change 10.00, so cash is stored as 40.00. Credit of 110.00 with no cash is
		' refused, because cash 0 is below the change.
		If dblSum > CDec(lblDue.Text) Then
			If CDec(lblCash.Text) >= CDec(lblChange.Text) Then
                lblCash.Text = FormatNumber((CDec(lblCash.Text) - CDec(lblChange.Text)), 2)
            Else
                MsgBox("You are not allowed to do cash-back transaction." & vbCrLf & vbCrLf & "Cards amount or Checks amount are not allowd bigger then Due amount.", MsgBoxStyle.Critical, "Wrong Amount Tendered!")
                Exit Sub
            End If
        End If
		
		
		' The results are left in the shared variables, and cash is already net of change.
		g_SplitCash = CDec(lblCash.Text)
		g_SplitDebit = CDec(lblDebit.Text)
		g_SplitCheque = CDec(lblCheque.Text)
		g_SplitCredit = CDec(lblCredit.Text)
		g_SplitChange = CDec(lblChange.Text)
		
		
		Me.Close()
		
	End Sub
	
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		Dim Button As MSComctlLib.Button = eventArgs.button
		' Button keys "Cancel" and "Checkout" choose the action. Any other key does nothing.
		Select Case Button.Key
			
			Case "Cancel"
				Me.Close()
				
			Case "Checkout"
				
				picFinish_Click(picFinish, New System.EventArgs())
				
		End Select
	End Sub
	
	Private Sub txtAction_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAction.TextChanged
		Call amountChange()
	End Sub
	
	Public Sub amountChange()
		
		Dim dblSum As Decimal
		
		' Cheque keeps an empty box as empty, which Val below reads as 0. The other fields
		' rewrite "" as "0".
		If t_SplitTender = 2 Then
			
		Else
			If txtAction.Text = "" Then txtAction.Text = "0"
		End If
		
		If t_SplitTender = 1 Then
			
			' Digits are read as cents, so "1250" shows as 12.50. Val ignores text from the first
			' character it cannot read as a number.
			lblCash.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
			
		ElseIf t_SplitTender = 2 Then 
			
            lblCheque.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
            
		ElseIf t_SplitTender = 3 Then 
			
            lblCredit.Text = FormatNumber(Val(txtAction.Text) / 100, 2)

        ElseIf t_SplitTender = 4 Then
			
            lblDebit.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
            
		End If
		
		dblSum = CDec(lblCash.Text) + CDec(lblCheque.Text) + CDec(lblCredit.Text) + CDec(lblDebit.Text)
		
		' Change is the overpayment over lblDue, and 0.00 while the tenders are short.
		If dblSum >= CDec(lblDue.Text) Then
			lblChange.Text = FormatNumber(dblSum - CDec(lblDue.Text), 2)
		Else
			lblChange.Text = FormatNumber(0, 2)
		End If
	End Sub
	
	Public Sub AmountTender(ByRef RTNo As String)
		
	End Sub
	
	Private Sub txtAction_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAction.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier keys sit above bit 16 of KeyData, so a Shift value of 0 means Delete was
		' pressed with no Ctrl, Alt or Shift.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Delete And Shift = 0 Then
            picDigitEscape_Click()
        End If
    End Sub
	
	
	
    Private Sub txtAction_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAction.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter confirms the current amount and moves on to the next tender.
        If KeyAscii = 13 Then
            picDigitEnter_Click()
        End If

        ' A null character is marked handled so the text box does not process it.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

End Class
