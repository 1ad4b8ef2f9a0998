' Runs a split-tender keypad for a checkout: the due amount comes from frmCheckout, and the user
' types cash, cheque, credit and debit amounts in cents into txtAction. t_SplitTender picks which
' label receives the typed value, and amountChange recomputes the change after every edit.
' picFinish_Click checks the total against the due, takes any change out of cash, copies the
' amounts into the shared g_Split globals and disposes the form. The caller reads those globals
' afterwards. The account path instead posts the whole due as a customer debit through
' cmdProcessCustomerTransaction, which also rolls the customer's aging buckets.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Friend Class frmSplitTender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared default instance. The DefInstance getter rebuilds it once it is disposed, and this
    ''' form disposes itself on finish and exit.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmSplitTender
    ''' <summary>
    ''' Set only while the DefInstance getter is constructing, so the constructor knows to register
    ''' itself as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Active tender: 1 cash, 2 cheque, 3 credit, 4 debit, as used by amountChange and
    ''' picDigitEscape_Click. Load sets it to 1.
    ''' </summary>
    Dim t_SplitTender As Integer
    ''' <summary>
    ''' Customer chosen in cmdAccount_Click. picFinish_Click later hands it to
    ''' cmdProcessCustomerTransaction.
    ''' </summary>
    Dim iCustID As Integer

    Public Sub New()
        MyBase.New()
        ' A form built outside the DefInstance getter becomes the default only when it is the
        ' application's start-up type. Any exception from the entry-point lookup is swallowed, and
        ' the instance simply is not registered.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmSplitTender
        Get
            ' Rebuilding on IsDisposed matters because cmdExit, picExit and picFinish all dispose
            ' the form. Without it, later DefInstance calls would return a dead form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSplitTender()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSplitTender)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdAccount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccount.Click
        ' Clears every typed tender so that, on the account path, picFinish_Click sums only
        ' g_SplitAccount. That total then equals the due exactly, so the change branch is skipped.
        lblCash.Text = "0.00"
        lblCheque.Text = "0.00"
        lblCredit.Text = "0.00"
        lblDebit.Text = "0.00"
        lblChange.Text = "0.00"
        g_SplitCash = 0
        g_SplitDebit = 0
        g_SplitCheque = 0
        g_SplitCredit = 0

        ' Posting to an account needs the pricing database. Without the connection nothing is
        ' reset beyond the labels, and only a warning is shown.
        If openConnection_Pricing() Then
            Dim iCustomer_ID As Integer

            frmCustomerList.Dispose()
            ' The customer ID is read from frmCustomerList through getItem(1).
            iCustomer_ID = frmCustomerList.getItem(1)

            ' A zero or negative due posts nothing. The account flag stays off and the form
            ' remains open.
            If CDec(lblDue.Text) > 0 Then
                iCustID = iCustomer_ID
                g_SplitAccount = CDec(lblDue.Text)
                pyAccountSplit = True
                ' The flags set above are what picFinish_Click checks to take the account-sale
                ' branch instead of the under-tender check.
                picFinish_Click(picFinish, New System.EventArgs())
            End If
        Else
            MsgBox("You are not connected to the CYRETIA server! This task can only be performed if you are connected to the server. Please contact your System Administrator.", MsgBoxStyle.Exclamation, "CYRETIA Connection Error")
        End If
    End Sub

    Private Sub cmdProcessCustomerTransaction(ByRef iCustID As Integer, ByRef iTypeID As Integer)
        ' DoEvents lets pending UI messages run before the blocking database calls.
        Application.DoEvents()
        Dim s_30, s_60, s_90, s_120, s_150, s_totalDue As Decimal
        Dim s_ID, iSQL As String
        Dim amount As Object

        Try
            iSQL = "INSERT INTO CustomerTransaction ( CustomerTransaction_CustomerID, CustomerTransaction_TransactionTypeID, CustomerTransaction_DayEndID, CustomerTransaction_MonthEndID, CustomerTransaction_ReferenceID, CustomerTransaction_Date, CustomerTransaction_Description, CustomerTransaction_Amount, CustomerTransaction_Reference, CustomerTransaction_PersonName )"

            ' Only type 4 appends a SELECT. Type 4 builds an INSERT ... SELECT over Company, so
            ' one transaction row is written per Company row, carrying that row's current day-end
            ' and month-end IDs.
            If iTypeID = 3 Then
            ElseIf iTypeID = 4 Then

                ' Single quotes in the description are doubled so the room and transaction numbers
                ' cannot end the SQL string early. The amount is the positive due shown in lblDue.
                iSQL += "SELECT " & iCustID & " AS Customer, 4 AS [type], Company.Company_DayEndID, Company.Company_MonthEndID, 0 AS referenceID, getdate() AS [Date], '" & Replace("4LODGE Account DBT for Room: " & frmCheckout.RoomNo.Text & " TrasNo " & frmCheckout.RTNo.Text, "'", "''") & "' AS description, " & CDec(lblDue.Text) & " AS amount, '" & Replace("4LODGE Account DBT", "'", "''") & "' AS reference, 'System' AS person FROM Company;"

            End If

            cnnDBPricing.Execute(iSQL)

            Call check_RStemp()
            ' The highest CustomerTransactionID is taken as the row just inserted. Every later
            ' statement is keyed on that ID.
            rstemp.Open("SELECT MAX(CustomerTransactionID) AS id From CustomerTransaction;", cnnDBPricing)

            If (rstemp.BOF Or rstemp.EOF) Then
            Else
                s_ID = rstemp.Fields("id").Value
                ' Null aging buckets are set to 0 first, one column per statement, so the values
                ' read back below are numbers and the arithmetic does not meet Null.
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_Current = 0 From CustomerTransaction where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID  and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_Current) Is Null));")
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_30Days = 0 From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_30Days) Is Null));")
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_60Days = 0 From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_60Days) Is Null));")
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_90Days = 0 From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_90Days) Is Null));")
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_120Days = 0 From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_120Days) Is Null));")
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_150Days = 0 From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & s_ID & ") AND ((Customer.Customer_150Days) Is Null));")

                Call check_RStemp()
                rstemp.Open("SELECT CustomerTransaction.CustomerTransaction_CustomerID, CustomerTransaction.CustomerTransaction_Amount, Customer.Customer_Current, Customer.Customer_30Days, Customer.Customer_60Days, Customer.Customer_90Days, Customer.Customer_120Days, Customer.Customer_150Days FROM Customer INNER JOIN CustomerTransaction ON Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID Where (((CustomerTransaction.CustomerTransactionID) = " & s_ID & "));", cnnDBPricing)

                If rstemp.RecordCount > 0 Then
                    amount = rstemp.Fields("CustomerTransaction_Amount").Value
                    s_totalDue = rstemp.Fields("Customer_Current").Value
                    s_30 = rstemp.Fields("Customer_30Days").Value
                    s_60 = rstemp.Fields("Customer_60Days").Value
                    s_90 = rstemp.Fields("Customer_90Days").Value
                    s_120 = rstemp.Fields("Customer_120Days").Value
                    s_150 = rstemp.Fields("Customer_150Days").Value
                End If

                ' A negative amount is a credit and is applied oldest bucket first: 150, 120, 90,
                ' 60, then 30 days. Whatever is still negative carries on to Current. Example:
                ' amount -100 with 150=30, 120=50, 90=40 gives 150=0 and amount -70, then 120=0
                ' and amount -20, then 90=20 and amount 0.
                If amount < 0 Then
                    s_150 = s_150 + amount

                    If s_150 < 0 Then
                        amount = s_150
                        s_150 = 0
                    Else
                        amount = 0
                    End If

                    s_120 = s_120 + amount

                    If s_120 < 0 Then
                        amount = s_120
                        s_120 = 0
                    Else
                        amount = 0
                    End If

                    s_90 = s_90 + amount

                    If s_90 < 0 Then
                        amount = s_90
                        s_90 = 0
                    Else
                        amount = 0
                    End If

                    s_60 = s_60 + amount

                    If s_60 < 0 Then
                        amount = s_60
                        s_60 = 0
                    Else
                        amount = 0
                    End If

                    s_30 = s_30 + amount

                    If s_30 < 0 Then
                        amount = s_30
                        s_30 = 0
                    Else
                        amount = 0
                    End If
                End If

                ' For a positive amount, such as the type-4 debit, the buckets are left alone and
                ' the whole amount lands in Current. Example: Current 200 plus a 150 debit gives
                ' 350.
                s_totalDue = s_totalDue + amount
                cnnDBPricing.Execute("UPDATE Customer SET Customer.Customer_Current = " & s_totalDue & ", Customer.Customer_30Days = " & s_30 & ", Customer.Customer_60Days = " & s_60 & ", Customer.Customer_90Days = " & s_90 & ", Customer.Customer_120Days = " & s_120 & ", Customer.Customer_150Days = 0" & s_150 & " WHERE (((Customer.CustomerID)=" & rstemp.Fields("CustomerTransaction_CustomerID").Value & "));")
            End If
        Catch ex As Exception
            ' On failure the account flags are cleared. picFinish_Click sees pyAccountSplit False
            ' and stops, so no account sale is reported to the caller.
            MsgBox("There occured some error !. " & ex.Message)
            WriteLog("There occured some error in FrmSplitTender->cmdProcessCustomerTransaction " & Environment.NewLine & ex.Message)
            g_SplitAccount = 0
            pyAccountSplit = False
        End Try
    End Sub

    Private Sub cmdCheckout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckout.Click
        ' Runs the same completion path as the picFinish button.
        picFinish_Click(picFinish, New System.EventArgs())
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Closing here skips picFinish_Click, so the typed amounts are never copied into the split
        ' globals.
        Me.Dispose()
    End Sub

    Private Sub frmSplitTender_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The shared split globals are zeroed on every open, so values from an earlier checkout
        ' cannot leak into this one.
        g_SplitCash = 0
        g_SplitDebit = 0
        g_SplitCheque = 0
        g_SplitCredit = 0
        g_SplitAccount = 0
        pyAccountSplit = False

        ' When frmCheckout.splitCO is set, lblDue is left untouched. Otherwise due = TotalPayable
        ' - lbldep, e.g. 500.00 - 150.00 gives 350.00.
        If (frmCheckout.splitCO) Then
        Else
            lblDue.Text = FormatNumber(CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text), 2)
        End If

        ' Starts with cash highlighted and t_SplitTender at 1, so the first digits typed go into
        ' cash.
        lblCash.BackColor = Color.White
        t_SplitTender = 1
    End Sub

    ''' <summary>
    ''' Each label click sets t_SplitTender to the tender just before the clicked one.
    ''' picDigitEnter_Click then advances exactly onto it; for cash, 4 wraps round to 1.
    ''' </summary>
    Private Sub lblCash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCash.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 4
        picDigitEnter_Click()
    End Sub

    Private Sub lblCheque_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCheque.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 1
        picDigitEnter_Click()
    End Sub

    Private Sub lblCredit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCredit.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 2
        picDigitEnter_Click()
    End Sub

    Private Sub lblDebit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDebit.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 3
        picDigitEnter_Click()
    End Sub

    Private Sub tmrForceFocus_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrForceFocus.Tick
        On Error Resume Next
        ' Keeps keyboard focus in txtAction while this form is active, so typed digits, Enter and
        ' Delete always reach the keypad handlers. Focus errors are ignored by On Error Resume
        ' Next.
        If System.Windows.Forms.Form.ActiveForm Is Nothing Then Return

        If LCase(System.Windows.Forms.Form.ActiveForm.Name) = LCase("frmsplittender") Then txtAction.Focus()
    End Sub

    ''' <summary>
    ''' Enter cycles the active tender cash, cheque, credit, debit and back to cash. It loads the
    ''' new tender's amount into txtAction as cents, e.g. 12.50 becomes 1250. t_SplitTender is
    ''' changed before the text is set, so the TextChanged update writes into the newly selected
    ''' label and not the previous one.
    ''' </summary>
    Private Sub picDigitEnter_Click()
        If t_SplitTender = 1 Then
            t_SplitTender = t_SplitTender + 1
            lblCash.BackColor = lblDue.BackColor
            lblCheque.BackColor = Color.White
            If CDbl(lblCheque.Text) > 0 Then
                txtAction.Text = CLng(CDec(lblCheque.Text) * 100)
            Else
                txtAction.Text = ""
            End If

            ' Moves the caret to the end of the text, so further digits append to the loaded cents
            ' value.
            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
        ElseIf t_SplitTender = 2 Then
            lblCheque.BackColor = lblDue.BackColor
            lblCredit.BackColor = Color.White
            t_SplitTender = t_SplitTender + 1
            If CDbl(lblCredit.Text) > 0 Then
                txtAction.Text = CLng(CDec(lblCredit.Text) * 100)
            Else
                txtAction.Text = ""
            End If

            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
        ElseIf t_SplitTender = 3 Then
            lblCredit.BackColor = lblDue.BackColor
            lblDebit.BackColor = Color.White
            t_SplitTender = t_SplitTender + 1
            If CDbl(lblDebit.Text) > 0 Then
                txtAction.Text = CLng(CDec(lblDebit.Text) * 100)
            Else
                txtAction.Text = ""
            End If

            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
        ElseIf t_SplitTender = 4 Then
            lblDebit.BackColor = lblDue.BackColor
            lblCash.BackColor = Color.White
            t_SplitTender = 1
            If CDbl(lblCash.Text) > 0 Then
                txtAction.Text = CLng(CDec(lblCash.Text) * 100)
            Else
                txtAction.Text = ""
            End If

            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
        End If
    End Sub

    Private Sub picDigitEscape_Click()
        ' Clears the active tender. Emptying txtAction fires TextChanged, and amountChange then
        ' treats the empty text as 0 and recomputes the change.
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
        Me.Dispose()
    End Sub

    Private Sub picDigit_Click(ByRef Index As Short)
    End Sub

    Private Sub picDigit_MouseDown(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picDigit_MouseUp(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picDigitDel_Click()
    End Sub

    ''' <summary>
    ''' Validates the split and publishes it. The total is the four typed tenders plus any account
    ''' amount. The globals are only written, and the form only closed, when the total covers the
    ''' due.
    ''' </summary>
    Private Sub picFinish_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picFinish.Click
        Dim s_output As Decimal
        Dim MsgStr As String

        Try
            'MOVE TO NEXT FORM - IF Amount tendered is equal or greater than amount to pay post bill! else reprompt for more details!
            s_output = CDec(lblCash.Text) + CDec(lblCheque.Text) + CDec(lblCredit.Text) + CDec(lblDebit.Text) + g_SplitAccount

            ' An account sale skips the under-tender check and posts the whole due to the customer
            ' before the globals are set. Refusing it, or a posting that fails, drops the account
            ' tender and leaves the pad open, so the caller posts no account sale.
            If (pyAccountSplit) Then
                MsgStr = "Are you sure you wish to complete Account Sale?"

                If MsgBox(MsgStr, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Amount Tendering!") = MsgBoxResult.No Then g_SplitAccount = 0 : pyAccountSplit = False : Exit Sub

                cmdProcessCustomerTransaction(iCustID, 4)
                If Not pyAccountSplit Then Exit Sub
            Else
                ' Cash-only shortfalls are refused here and the pad stays open for more input.
                If s_output < CDec(lblDue.Text) Then
                    MsgBox("Tender amount is less than total dues.", MsgBoxStyle.Critical, "Wrong Amount Tendered!")
                    Exit Sub
                Else
                    MsgStr = "Are you sure you wish to continue?"

                    If MsgBox(MsgStr, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Amount Tendering!") = MsgBoxResult.No Then Exit Sub
                End If
            End If

            If s_output >= CDec(lblDue.Text) Then
                ' Overpayment is only allowed as cash change, and the change comes out of cash.
                ' Example: due 100, cash 50, credit 70 gives change 20 and cash 30. With cash 10
                ' and credit 110, change 20 exceeds the cash, so it is refused.
                If s_output > CDec(lblDue.Text) Then
                    If CDec(lblCash.Text) >= CDec(lblChange.Text) Then
                        lblCash.Text = FormatNumber(CDec(lblCash.Text) - CDec(lblChange.Text), 2)

                    Else
                        MsgBox("You are not allowed to do cash-back transaction." & vbCrLf & vbCrLf & "Cards amount or Checks amount are not allowd bigger then Due amount.", MsgBoxStyle.Critical, "Wrong Amount Tendered!")
                        Exit Sub
                    End If
                End If

                ' The caller reads these globals after the form closes, so they must be set before
                ' Dispose.
                g_SplitCash = CDec(lblCash.Text)
                g_SplitDebit = CDec(lblDebit.Text)
                g_SplitCheque = CDec(lblCheque.Text)
                g_SplitCredit = CDec(lblCredit.Text)
                g_SplitChange = CDec(lblChange.Text)

                Me.Dispose()
            End If
        Catch ex As Exception
            MsgBox("There occured some error !. " & ex.Message)
            WriteLog("There occured some error in FrmSplitTender->picFinish_Click " & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Dim Button As MSComctlLib.Button = eventArgs.button
        Select Case Button.Key
            ' Cancel closes without publishing. Checkout goes through the same validation as
            ' picFinish.
            Case "Cancel"
                Me.Dispose()
            Case "Checkout"
                picFinish_Click(picFinish, New System.EventArgs())
        End Select
    End Sub

    Private Sub txtAction_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAction.TextChanged
        amountChange()
    End Sub

    ''' <summary>
    ''' Converts the cents in txtAction into the active tender's label, then recomputes change.
    ''' Example: due 100.00 with cash "12000" gives 120.00 and change 20.00. A total below the due
    ''' shows change 0.00.
    ''' </summary>
    Public Sub amountChange()
        Dim lChange As Decimal

        If t_SplitTender <> 2 Then
            If txtAction.Text = "" Then txtAction.Text = ""
        End If

        If t_SplitTender = 1 Then
            lblCash.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
        ElseIf t_SplitTender = 2 Then
            lblCheque.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
        ElseIf t_SplitTender = 3 Then
            lblCredit.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
        ElseIf t_SplitTender = 4 Then
            lblDebit.Text = FormatNumber(Val(txtAction.Text) / 100, 2)
        End If

        lChange = CDec(lblCash.Text) + CDec(lblCheque.Text) + CDec(lblCredit.Text) + CDec(lblDebit.Text)

        If lChange >= CDec(lblDue.Text) Then
            lblChange.Text = FormatNumber(lChange - CDec(lblDue.Text), 2)
        Else
            lblChange.Text = FormatNumber(0, 2)
        End If
    End Sub

    Public Sub AmountTender(ByRef RTNo As String)
    End Sub

    Private Sub txtAction_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAction.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The upper word of KeyData holds the modifier flags, so Shift = 0 means Delete was
        ' pressed with no Shift, Ctrl or Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Delete And Shift = 0 Then
            picDigitEscape_Click()
        End If
    End Sub

    Private Sub txtAction_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAction.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter advances to the next tender, the same as the keypad Enter.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then picDigitEnter_Click()
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
End Class
