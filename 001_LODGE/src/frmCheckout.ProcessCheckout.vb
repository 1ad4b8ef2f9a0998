' Checks out a room guest. It asks for confirmation, collects split-tender amounts, and writes the
' checkout to the lodge database only when those amounts cover the payable total less the deposit.
' The writes close the night-audit rows, fill in the archive and payment records, and set the room
' and transaction status. If the room is linked to a customer in the pricing database, it then
' prints a bill and marks that customer's transactions done in the current pricing database and in
' up to two month files. When an amount is outstanding, it posts a payment through
' cmdProcessCustomerTransaction, which ages that amount across the customer's debtor buckets. Both
' methods call check_RStemp before each reuse of the shared rstemp recordset.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form

    Private Sub cmdSummUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummUpdate.Click

        Dim iCustomerID As Integer
        Dim iPaymentID As Integer

        ' Receives the latest night audit ID; it stays 0 when the night_audit query returns no
        ' row, and 0 is then stamped on the audit rows.
        Dim tmpOrNO As Integer

        Dim fso As New Scripting.FileSystemObject
        Dim my_rec As New ADODB.Recordset()
        Dim my_cn As New ADODB.Connection()
        Dim my_month As ADODB.Recordset
        Dim strDB As String
        tmpOrNO = 0

        Try

            ' With splitCO set, the confirmation and the tender dialog are both skipped, and the
            ' g_Split amounts are used exactly as they already stand.
            If splitCO OrElse MsgBox("Are you sure, you want to Checkout this Customer? If you want to Preview first please click on Preview.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                If Not splitCO Then frmSplitTender.ShowDialog()

                ' The five tenders must add up to at least TotalPayable minus lbldep. For example,
                ' with a total of 500 and a deposit of 100 they must reach 400; otherwise the
                ' method returns with nothing written. Non-numeric label text makes CDec throw,
                ' which the Catch below reports.
                If g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit + g_SplitAccount >= CDec(TotalPayable.Text) - CDec(lbldep.Text) Then
                Else
                    Exit Sub
                End If

                ' Stored on the payment row as payment_DeclarationID.
                iPaymentID = GetDecID()

                ' Writes happen only when nad is "checkout"; any other value reaches the Else
                ' below and leaves without changes.
                If nad = "checkout" Then

                    check_RStemp()
                    rstemp.Open("select * from company", Cnn)
                    If rstemp.RecordCount > 0 Then
                        ' A null Company_CalPeriod counts as 0, which selects the date-limited
                        ' update below.
                        period_of_stay = CInt(IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value), 0, rstemp.Fields("Company_CalPeriod").Value))
                        my_rec.Open("SELECT TOP 1 night_auditID From night_audit order by night_audit_Date DESC;", Cnn)
                        If my_rec.RecordCount = 1 Then
                            tmpOrNO = my_rec.Fields("night_auditID").Value

                        End If
                        ' With a period of 0, only audit rows dated today or earlier are closed.
                        ' With any other period, every audit row for this room and transaction
                        ' number is closed regardless of date.
                        If period_of_stay = 0 Then

                            Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1,NightAuditID=" & tmpOrNO & " where (((room_transaction_night_audit.room_night_audit_date)<='" & Today() & "') AND ((room_transaction_night_audit.room_no)='" & Replace(RoomNo.Text, "'", "''") & "') AND ((room_transaction_night_audit.room_trans_no)=" & CLng(RTNo.Text) & "));")
                        Else

                            Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1 ,NightAuditID=" & tmpOrNO & " where (((room_transaction_night_audit.room_no)='" & Replace(RoomNo.Text, "'", "''") & "') AND ((room_transaction_night_audit.room_trans_no)=" & CLng(RTNo.Text) & "));")
                        End If
                    End If


                    ' On an account split the archive gets only the account amount, while the
                    ' payment row gets the tender breakdown plus the account amount. Otherwise
                    ' both get cash, card, cheque and debit.
                    If pyAccountSplit = True Then
                        Cnn.Execute("update archive set checkout_date = '" & Replace(CheckoutDate.Text, "'", "''") & "', total = '" & Replace(TotalPayable.Text, "'", "''") & "', account = " & g_SplitAccount & " where room_trans_no = " & CLng(RTNo.Text))
                    Else
                        Cnn.Execute("update archive set checkout_date = '" & Replace(CheckoutDate.Text, "'", "''") & "', total = '" & Replace(TotalPayable.Text, "'", "''") & "', cash = " & g_SplitCash & ", card = " & g_SplitCredit & ", cheque = " & g_SplitCheque & ", cdebit = " & g_SplitDebit & " where room_trans_no = " & CLng(RTNo.Text))
                    End If

                    check_RStemp()
                    rstemp.Open("select * from payment", Cnn)

                    If pyAccountSplit = True Then
                        ' The payment total is TotalPayable minus the deposit computed with Val,
                        ' so text Val cannot read counts as 0 here. NightAuditID comes from
                        ' GetNewNightAuditID, not from tmpOrNO.
                        Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total, cash, card, cheque, cdebit, payment_DeclarationID, payment_PersonID, account ,NightAuditID) VALUES (" & CLng(lblORNo.Text) & ", '" & Replace(Label12.Text, "'", "''") & "', '" & Replace(RTNo.Text, "'", "''") & "', '" & Replace(CheckoutDate.Text, "'", "''") & "', '" & Val(TotalPayable.Text) - Val(lbldep.Text) & "', " & g_SplitCash & ", " & g_SplitCredit & ", " & g_SplitCheque & ", " & g_SplitDebit & ", " & iPaymentID & ", " & UserID & ", " & g_SplitAccount & "," & GetNewNightAuditID & " )")
                    Else
                        Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total, cash, card, cheque, cdebit, payment_DeclarationID, payment_PersonID,NightAuditID) VALUES (" & CLng(lblORNo.Text) & ", '" & Replace(Label12.Text, "'", "''") & "', '" & Replace(RTNo.Text, "'", "''") & "', '" & Replace(CheckoutDate.Text, "'", "''") & "', '" & Val(TotalPayable.Text) - Val(lbldep.Text) & "', " & g_SplitCash & ", " & g_SplitCredit & ", " & g_SplitCheque & ", " & g_SplitDebit & ", " & iPaymentID & ", " & UserID & "," & GetNewNightAuditID & ")")
                    End If

                    ' Closes the room transaction with status 1 and gives the room the form-level
                    ' Status value.
                    Cnn.Execute("update room_transaction set status = 1 where room_trans_no = " & CLng(RTNo.Text))
                    Cnn.Execute("update room set status = '" & Replace(Status, "'", "''") & "' where room_no = '" & Replace(RoomNo.Text, "'", "''") & "'")

                    bolInv = True

                    ' If the pricing connection cannot be opened, the stay is billed through
                    ' BillStay instead.
                    If openConnection_Pricing() = True Then
                        check_RStemp()
                        rstemp.Open("select * from room where room_no = '" & Replace(RoomNo.Text, "'", "''") & "'", Cnn)
                        ' A room counts as customer-linked only when CustomerID is non-zero and
                        ' CustomerLinked is true; any other room is billed by BillStay.
                        If rstemp.Fields("CustomerID").Value <> 0 And rstemp.Fields("CustomerLinked").Value = True Then

                            iCustomerID = rstemp.Fields("CustomerID").Value

                            ' For a split checkout, the accommodation bill is printed by
                            ' transaction number and the extras bill by customer. Otherwise the
                            ' user chooses between the summary bill (No) and the detailed bill
                            ' (Yes).
                            If splitCO Then
                                GenerateBILLPOSsplitCOAccom(CInt(RTNo.Text))
                                GenerateBILLPOSsplitCOExtra(iCustomerID)
                            ElseIf MsgBox("Do you wish to see the Detailed View of transactions?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "4POS Transactions") = MsgBoxResult.No Then
                                GenerateBILLPOS(rstemp.Fields("CustomerID").Value, False)
                            Else
                                GenerateBILLPOSD(rstemp.Fields("CustomerID").Value, False)
                            End If

                            Dim strCmd
                            ' Marks every transaction of this customer as done in the current
                            ' pricing database, not only those of this stay.
                            strCmd = "UPDATE CustomerTransaction SET CustomerTransaction.CustomerTransaction_Done = 1 WHERE CustomerTransaction.CustomerTransaction_CustomerID = " & iCustomerID & ";"
                            cnnDBPricing.Execute(strCmd)

                            ' Joining on <> leaves the month-end IDs other than the company's
                            ' current one, and TOP 2 in descending order takes the two newest. For
                            ' example, with a current ID of 12 and months 10 to 12, it returns 11
                            ' and 10.
                            my_month = getRS_Pricing("SELECT TOP 2 MonthEnd.MonthEndID FROM Company INNER JOIN MonthEnd ON Company.Company_MonthEndID <> MonthEnd.MonthEndID ORDER BY MonthEnd.MonthEndID DESC;")
                            If my_month.RecordCount = 0 Then
                            Else
                                While my_month.EOF = False

                                    ' Only month files present under serverPathPricing are
                                    ' touched. A connection that comes back Nothing is skipped and
                                    ' the loop moves on.
                                    If fso.FileExists(serverPathPricing & "month" & my_month.Fields("MonthEndID").Value & ".mdf") Then
                                        strDB = "month" & my_month.Fields("MonthEndID").Value
                                        my_cn = openConnectionInstance_Pricing(strDB)
                                        If my_cn Is Nothing Then

                                        Else
                                            strCmd = "UPDATE CustomerTransaction SET CustomerTransaction.CustomerTransaction_Done = 1 WHERE CustomerTransaction.CustomerTransaction_CustomerID = " & iCustomerID & ";"
                                            my_cn.Execute(strCmd)
                                            my_cn.Close()
                                        End If


                                    End If

                                    my_month.MoveNext()
                                End While

                            End If

                            ' A positive Label4 amount is posted as a type 3 payment, which
                            ' cmdProcessCustomerTransaction inserts as a negative amount.
                            If CDec(Label4.Text) > 0 Then
                                cmdProcessCustomerTransaction(iCustomerID, 3)


                            End If



                        Else

                            BillStay()

                        End If


                    Else
                        BillStay()
                    End If

                    ' The main calendar is hidden, refilled and shown again, then the form is
                    ' disposed (disposed first, its dialog would not return under Mono once the
                    ' calendar lets the message loop run).
                    frmMain.fill.Visible = False
                    frmMain.fillCal()
                    frmMain.fill.Visible = True

                    Me.Dispose()

                    Exit Sub
                Else
                    Exit Sub

                End If
            End If

        Catch ex As Exception
            ' Any failure is shown and logged. Statements already executed before the failure
            ' remain applied.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdSummUpdate_Click() !.. " & vbCrLf & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Type 3 inserts minus Label4 as a payment and type 4 inserts plus Label4 as a debit. Any
    ''' other type leaves the INSERT without a SELECT, so the Execute throws and the Catch reports
    ''' it.
    ''' </summary>
    Private Sub cmdProcessCustomerTransaction(ByRef iCustID As Integer, ByRef iTypeID As Integer)

        Dim bal As Decimal, tosub As Object, bal150, bal120, bal90, bal60, bal30 As Decimal
        Dim strCmd, strLastID, strSQL As String

        ' Lets pending window messages run before the database work starts.
        Application.DoEvents()

        Try
            ' INSERT ... SELECT FROM Company takes the current day-end and month-end IDs from the
            ' Company table, inserting one row per Company row.
            strSQL = "INSERT INTO CustomerTransaction ( CustomerTransaction_CustomerID, CustomerTransaction_TransactionTypeID, CustomerTransaction_DayEndID, CustomerTransaction_MonthEndID, CustomerTransaction_ReferenceID, CustomerTransaction_Date, CustomerTransaction_Description, CustomerTransaction_Amount, CustomerTransaction_Reference, CustomerTransaction_PersonName )"
            If iTypeID = 3 Then
                strSQL = strSQL & "SELECT " & iCustID & " AS Customer, 3 AS [type], " & _
                          "Company.Company_DayEndID, Company.Company_MonthEndID, 0 AS referenceID, getdate() AS [Date], '" & Replace("4LODGE Payment for Room: " & RoomNo.Text & " TrasNo " & RTNo.Text, "'", "''") & "' AS description, " & 0 - CDec(Label4.Text) & " AS amount, '" & Replace("4LODGE Payment", "'", "''") & "' AS reference, 'System' AS person " & _
                          "FROM Company;"
            ElseIf iTypeID = 4 Then
                strSQL = strSQL & "SELECT " & iCustID & " AS Customer, 4 AS [type], " & _
                    "Company.Company_DayEndID, Company.Company_MonthEndID, 0 AS referenceID, getdate() AS [Date], '" & Replace("4LODGE Account DBT for Room: " & RoomNo.Text & " TrasNo " & RTNo.Text, "'", "''") & "' AS description, " & CDec(Label4.Text) & " AS amount, '" & Replace("4LODGE Account DBT", "'", "''") & "' AS reference, 'System' AS person " & _
                    "FROM Company;"
            End If

            cnnDBPricing.Execute(strSQL)

            check_RStemp()
            ' The new transaction is taken to be the highest CustomerTransactionID; an empty
            ' result skips all balance updates.
            rstemp.Open("SELECT MAX(CustomerTransactionID) AS id From CustomerTransaction;", cnnDBPricing)
            If rstemp.BOF Or rstemp.EOF Then

            Else
                strLastID = rstemp.Fields("id").Value

                ' These six updates turn null buckets of the customer into 0, so the reads and
                ' arithmetic below get numbers. Each update reaches the customer through the new
                ' transaction's ID.
                strCmd = "UPDATE Customer SET Customer.Customer_Current = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_Current) Is Null));"
                cnnDBPricing.Execute(strCmd)
                strCmd = "UPDATE Customer SET Customer.Customer_30Days = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_30Days) Is Null));"
                cnnDBPricing.Execute(strCmd)
                strCmd = "UPDATE Customer SET Customer.Customer_60Days = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_60Days) Is Null));"
                cnnDBPricing.Execute(strCmd)
                strCmd = "UPDATE Customer SET Customer.Customer_90Days = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_90Days) Is Null));"
                cnnDBPricing.Execute(strCmd)
                strCmd = "UPDATE Customer SET Customer.Customer_120Days = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_120Days) Is Null));"
                cnnDBPricing.Execute(strCmd)
                strCmd = "UPDATE Customer SET Customer.Customer_150Days = 0 " & _
                  "From CustomerTransaction Where Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID and (((CustomerTransaction.CustomerTransactionID)=" & strLastID & ") AND ((Customer.Customer_150Days) Is Null));"
                cnnDBPricing.Execute(strCmd)

                check_RStemp()
                rstemp.Open("SELECT CustomerTransaction.CustomerTransaction_CustomerID, CustomerTransaction.CustomerTransaction_Amount, Customer.Customer_Current, " & _
                            "Customer.Customer_30Days, Customer.Customer_60Days, Customer.Customer_90Days, Customer.Customer_120Days, Customer.Customer_150Days " & _
                  "FROM Customer INNER JOIN CustomerTransaction ON Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID " & _
                  "Where (((CustomerTransaction.CustomerTransactionID) = " & strLastID & "));", cnnDBPricing)

                ' tosub starts as the transaction amount and then carries whatever is left over
                ' from one bucket to the next.
                tosub = rstemp.Fields("CustomerTransaction_Amount").Value
                bal = rstemp.Fields("Customer_Current").Value
                bal30 = rstemp.Fields("Customer_30Days").Value
                bal60 = rstemp.Fields("Customer_60Days").Value
                bal90 = rstemp.Fields("Customer_90Days").Value
                bal120 = rstemp.Fields("Customer_120Days").Value
                bal150 = rstemp.Fields("Customer_150Days").Value

                ' Only negative amounts are aged, oldest bucket first; a positive amount goes
                ' straight onto the current balance. For example, with buckets 150=50 and 120=30,
                ' all others 0, a current balance of 100 and a payment of -120: bal150 becomes
                ' -70, so it is set to 0 and -70 carries on. bal120 becomes -40 and is set to 0.
                ' The -40 then passes through the empty 90, 60 and 30 buckets unchanged.
                If tosub < 0 Then

                    'This part deal with negative values coming into the system.. a payment or something else...!

                    bal150 += tosub 'this sums a negative tosub to decrease the 150 balance
                    If bal150 < 0 Then              'if bal150 has a negative balance.. i.e that there was overpayment then...:
                        tosub = bal150              'we retain what is subtracted as the value of the overpayment
                        bal150 = 0                  'and set the balance for the aged debtor to 0
                    Else
                        tosub = 0                   'otherwise if what is subtracted is < 150 i.e. positive no rollover balance is 
                    End If                          'carried onto the next aged debtor

                    bal120 += tosub 'the procedure is then repeated for all other agedebtors until a total balance can be reached
                    If bal120 < 0 Then
                        tosub = bal120
                        bal120 = 0
                    Else
                        tosub = 0
                    End If

                    bal90 += tosub
                    If bal90 < 0 Then
                        tosub = bal90
                        bal90 = 0
                    Else
                        tosub = 0
                    End If

                    bal60 += tosub
                    If bal60 < 0 Then
                        tosub = bal60
                        bal60 = 0
                    Else
                        tosub = 0
                    End If

                    bal30 += tosub
                    If bal30 < 0 Then
                        tosub = bal30
                        bal30 = 0
                    Else
                        tosub = 0
                    End If

                End If
                ' The remainder lands on the current balance; in the example above 100 - 40 gives
                ' 60. If a payment exceeds every bucket, current goes negative.
                bal += tosub

                'set the new balance the the customer

                strCmd = "UPDATE Customer SET Customer.Customer_Current = " & bal & ", Customer.Customer_30Days = " & bal30 & ", " & _
                   "Customer.Customer_60Days = " & bal60 & ", Customer.Customer_90Days = " & bal90 & ", Customer.Customer_120Days = " & bal120 & ", Customer.Customer_150Days = 0" & bal150 & " WHERE (((Customer.CustomerID)=" & rstemp.Fields("CustomerTransaction_CustomerID").Value & "));"

                ' Writes all buckets back to the customer read from the joined row, so both
                ' queries must refer to the same transaction ID.
                cnnDBPricing.Execute(strCmd)
            End If



        Catch ex As Exception
            ' Reported and logged only. The inserted transaction, and any null-to-0 updates
            ' already run, stay in the pricing database.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->cmdProcessCustomerTransaction() !.. " & vbCrLf & ex.Message)

        End Try

    End Sub

End Class
