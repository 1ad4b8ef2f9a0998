' Area O: check-out, tendering, deposits, room transfer, payouts and bills (JOBS O1-O11), through the
' program's own forms against the test database. The program's modal windows (message boxes, the
' tender pads, the report viewer) are answered by OBDialogs, in the order the program opens them.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Data the tests of areas O and B start from, written straight into the test database.
''' </summary>
Friend Module OBData
    ''' <summary>
    ''' A fresh test database and a user logged on, with the main window open as the program has it while its other
    ''' windows are used (dialogs are owned by it; it loads once, what it pops up is closed).
    ''' </summary>
    Public Sub Start()
        ' Windows an earlier test left open are closed, as a user would have closed them.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not TypeOf f Is LODGE.frmMain Then f.Dispose()
        Next
        TestDb.Reset()
        ' Who is logged on, as the login leaves it.
        LODGE.userLogin = "admin"
        Dim main = LODGE.My.MyProject.Forms.frmMain
        If Not main.Visible Then
            Using d As New OBDialogs()
                main.Show()
                For i = 1 To 20
                    Application.DoEvents()
                    Threading.Thread.Sleep(25)
                Next
            End Using
        End If
    End Sub

    Public Sub Exec(ByVal sql As String)
        LODGE.Cnn.Execute(sql)
    End Sub

    Public Function D(ByVal day As Date) As String
        Return "'" & day.ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>
    ''' Stay 1: guest 1 (Jane Smith) in room 101 since two nights ago with two nights audited at
    ''' 500.00 (rate "Standard"), a restaurant charge of 150.00 and a deposit of 200.00 (so 950.00
    ''' is due); rooms 101 (occupied) and 102 (vacant); POS debtor 1 (Acme Ltd) in the Pricing DB.
    ''' </summary>
    Public Sub SeedStay()
        Exec("insert into room_type (typeID, typeCode, typeDesc) values (1, 'STD', 'Standard')")
        Exec("insert into room (room_no, typeID, status, rate) values ('101', 1, 'OCCUPIED', 500)")
        Exec("insert into room (room_no, typeID, status, rate) values ('102', 1, 'VACANT', 500)")
        Exec("insert into room (room_no, typeID, status, rate) values ('103', 1, 'OCCUPIED', 500)")
        Exec("insert into guest (guest_id, last_name, first_name, mi, address, tel_no) values (1, 'Smith', 'Jane', 'A', '1 Main Road', '555 0101')")
        Exec("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, total_charges, status, snotes) values (1, " & D(Today.AddDays(-2)) & ", 1, '101', " & D(Today) & ", 150, 0, 'Quiet room')")
        Exec("insert into room_transaction_rate (room_trans_no, room_no, rateID, typeID, rateDesc) values (1, '101', 1, 1, 'Standard')")
        For n = 1 To 2
            Exec("insert into room_transaction_night_audit (room_trans_no, room_trans_date, room_no, rateID, room_night_audit_date, room_night_audit_total, room_night_audit_done) values (1, " & D(Today.AddDays(-2)) & ", '101', 1, " & D(Today.AddDays(n - 3)) & ", 500, 1)")
        Next
        Exec("insert into archive (room_trans_no, guest_id, room_no, checkin_date) values (1, 1, '101', " & D(Today.AddDays(-2)) & ")")
        Exec("insert into restaurantorder (restaurant_trans_no, room_trans_no, trans_date, total) values (1, 1, " & D(Today.AddDays(-1)) & ", 150)")
        Exec("insert into restaurant_order_details values (1, 1, 1, 150)")
        Exec("insert into charges (charge_no, room_trans_no, trans_code, trans_no, amount, charge_date) values (1, 1, 3, 1, 150, " & D(Today.AddDays(-1)) & ")")
        Exec("insert into deposit (room_res_no, room_trans_no, guest_id, room_no, date_reserved, deposit, cash) values (0, 1, 1, '101', " & D(Today.AddDays(-2)) & ", 200, 200)")
        Assert.True(LODGE.openConnection_Pricing())
        LODGE.cnnDBPricing.Execute("insert into Customer (CustomerID, Customer_InvoiceName) values (1, 'Acme Ltd')")
    End Sub

    ''' <summary>The main calendar's selected cell holds that value (a stay or reservation number, or nothing).</summary>
    Public Sub Cell(ByVal value As String)
        ReDim LODGE.arrData(0, 0)
        LODGE.arrData(0, 0) = value
        LODGE.nRow = 0
        LODGE.nCol = 0
    End Sub

    ''' <summary>The first value of a query on the POS product's database.</summary>
    Public Function PricingScalar(ByVal sql As String) As Object
        Assert.True(LODGE.openConnection_Pricing())
        Dim rs = LODGE.getRS_Pricing(sql)
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    ''' <summary>
    ''' A receipt printer named POS (a folder of the print folder), chosen in Maintenance > Configuration with
    ''' Checkout Receipt and Deposits ticked.
    ''' </summary>
    Public Function SlipPrinter() As String
        Dim dir = Path.Combine(TestDb.Machine, "printer")
        Environment.SetEnvironmentVariable("LODGE_PRINT_DIR", dir)
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(Path.Combine(dir, "POS"))
        ' The settings key, as the login form creates it.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\4Lodge\server").Close()
        OBDialogs.FromMenu("setupdb", OBDialogs.Window(Of LODGE.SetupDB)(Sub(f)
                                                                            f.cmbReceiptPrinter.SelectedItem = "POS"
                                                                            f.chkPrinter(0).Checked = True
                                                                            f.chkPrinter(3).Checked = True
                                                                            f.BtnUpdate.PerformClick()
                                                                        End Sub))
        Return Path.Combine(dir, "POS")
    End Function

    ''' <summary>No printer chosen: bills and slips go to the A4 report viewer.</summary>
    Public Sub NoPrinter()
        Dim key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\4Lodge\server")
        key.DeleteValue("printerPOS", False)
        key.DeleteValue("A4type", False)
        LODGE.My.MyProject.Forms.frmDLL = Nothing
    End Sub

    ''' <summary>The text object of that name in the report the viewer was given.</summary>
    Public Function ReportText(ByVal viewer As LODGE.frmReportShow, ByVal name As String) As String
        Dim rpt = DirectCast(viewer.CrViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        For Each o As CrystalDecisions.CrystalReports.Engine.ReportObject In rpt.ReportDefinition.ReportObjects
            If String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase) Then Return DirectCast(o, CrystalDecisions.CrystalReports.Engine.TextObject).Text
        Next
        Return Nothing
    End Function

    ''' <summary>The check-out form (its default instance, as the program uses it) on stay 1.</summary>
    Public Function CheckoutForm() As LODGE.frmCheckout
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim f = LODGE.My.MyProject.Forms.frmCheckout
        f.isMenuCall = True
        f.RoomTransNo = 1
        f.Show()
        Return f
    End Function
End Module

<Collection("LODGE")>
Public Class AreaOTests
    Inherits WindowTests

    ' O1: "Checkout" on the stay's cell, paid with a split tender (cash and card): the nights are
    ' closed, the archive and a payment net of the deposit are written, the stay is done and the
    ' room vacant.
    <Fact>
    Public Sub CheckOut_SplitTender_ClosesStay()
        Start()
        SeedStay()
        NoPrinter()
        Cell("1")
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim total As String = Nothing
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c)
                                                       total = c.TotalPayable.Text
                                                       c.cmdSummUpdate.PerformClick()
                                                   End Sub),
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "60000", "40000")),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.Dispose()))
            LODGE.My.MyProject.Forms.frmMain.mnuoutC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal("1150.00", total)
        ' 1000.00 of nights and 150.00 of charges less the 200.00 deposit; change 50.00 from cash.
        Assert.Equal(950D, CDec(TestDb.Scalar("select total from payment where trans_no = 1")))
        Assert.Equal(550D, CDec(TestDb.Scalar("select cash from payment where trans_no = 1")))
        Assert.Equal(400D, CDec(TestDb.Scalar("select card from payment where trans_no = 1")))
        Assert.Equal(550D, CDec(TestDb.Scalar("select cash from archive where room_trans_no = 1")))
        Assert.Equal(1, CInt(TestDb.Scalar("select status from room_transaction where room_trans_no = 1")))
        Assert.Equal("VACANT", TestDb.Scalar("select status from room where room_no = '101'"))
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from room_transaction_night_audit where room_trans_no = 1 and room_night_audit_done = 0")))
    End Sub

    ' O1 from an empty cell: the check-out opens without a stay; the search under the summary (now
    ' within the form) loads the open stay of the room picked.
    <Fact>
    Public Sub CheckOut_SearchByRoom_LoadsStay()
        Start()
        SeedStay()
        Cell("")
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim total As String = Nothing, inView As Boolean
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c)
                                                       inView = c.ClientRectangle.Contains(c.Frame2.Bounds)
                                                       c.cmbsearch.SelectedIndex = 1
                                                       c.Combo1.SelectedIndex = c.Combo1.FindStringExact("101")
                                                       total = c.TotalPayable.Text
                                                       c.cmdSummCancel.PerformClick()
                                                   End Sub))
            LODGE.My.MyProject.Forms.frmMain.mnuoutC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.True(inView)
        Assert.Equal("1150.00", total)
    End Sub

    ' A tender short of the amount due is refused and nothing is posted.
    <Fact>
    Public Sub CheckOut_ShortTender_Refused()
        Start()
        SeedStay()
        Dim f = CheckoutForm()
        Using d As New OBDialogs(
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p)
                                                          OBDialogs.Tender(p, "90000")
                                                          p.cmdExit.PerformClick()
                                                      End Sub),
            OBDialogs.Answer("OK", "less than total dues"))
            f.cmdSummUpdate.PerformClick()
            d.WaitAll()
        End Using
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from payment")))
        Assert.Equal(0, CInt(TestDb.Scalar("select status from room_transaction where room_trans_no = 1")))
    End Sub

    ' Change comes out of cash only: a card amount above the due with too little cash is refused.
    <Fact>
    Public Sub Tender_CashBackFromCard_Refused()
        Start()
        SeedStay()
        Dim f = CheckoutForm()
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p)
                                                          OBDialogs.Tender(p, "1000", "100000")
                                                          p.cmdExit.PerformClick()
                                                      End Sub),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Answer("OK", "cash-back"))
            LODGE.My.MyProject.Forms.frmSplitTender.ShowDialog()
            d.WaitAll()
        End Using
        Assert.Equal(0D, LODGE.g_SplitCredit)
    End Sub

    ' A letter typed in the cheque amount is passed over, as in the other tenders: "5000x" is a
    ' cheque of 50.00. Back on the cheque after cash, a 0 typed after it makes it 500.00.
    <Fact>
    Public Sub Tender_LetterInCheque_Ignored()
        Start()
        SeedStay()
        CheckoutForm()
        Dim cheque As String = Nothing, again As String = Nothing
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p)
                                                          OBDialogs.CallPrivate(p, "lblCheque_Click", p, EventArgs.Empty)
                                                          p.txtAction.Text = "5000x"
                                                          cheque = p.lblCheque.Text
                                                          OBDialogs.CallPrivate(p, "lblCash_Click", p, EventArgs.Empty)
                                                          OBDialogs.CallPrivate(p, "lblCheque_Click", p, EventArgs.Empty)
                                                          p.txtAction.Text &= "0"
                                                          again = p.lblCheque.Text
                                                          p.cmdExit.PerformClick()
                                                      End Sub))
            LODGE.My.MyProject.Forms.frmSplitTender.ShowDialog()
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal("50.00", cheque)
        Assert.Equal("500.00", again)
    End Sub

    ' O2: "on account" puts the whole due on the chosen POS debtor: an account debit in the POS
    ' product's database and the debtor's current balance.
    <Fact>
    Public Sub Tender_OnAccount_PostsDebtor()
        Start()
        SeedStay()
        Dim f = CheckoutForm()
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) p.cmdAccount.PerformClick()),
            OBDialogs.Window(Of LODGE.frmCustomerList)(Sub(c)
                                                           c.lvCustomer.Items(0).Selected = True
                                                           c.cmdSelect.PerformClick()
                                                       End Sub),
            OBDialogs.Answer("Yes", "Account Sale"))
            LODGE.My.MyProject.Forms.frmSplitTender.ShowDialog()
            d.WaitAll()
        End Using
        Assert.Equal(950D, LODGE.g_SplitAccount)
        Assert.Equal(950D, CDec(PricingScalar("select CustomerTransaction_Amount from CustomerTransaction where CustomerTransaction_CustomerID = 1 and CustomerTransaction_TransactionTypeID = 4")))
        Assert.Equal(950D, CDec(PricingScalar("select Customer_Current from Customer where CustomerID = 1")))
    End Sub

    ' O2: an account sale that is refused, or whose posting fails (a POS database without its company
    ' row), leaves the pad open; left with Exit, the check-out posts nothing.
    <Fact>
    Public Sub Tender_OnAccount_RefusedOrFailed_ChecksOutNothing()
        Start()
        SeedStay()
        Dim refused = {OBDialogs.Answer("No", "Account Sale")}
        Dim failed = {OBDialogs.Answer("Yes", "Account Sale"), OBDialogs.Answer("OK", "error")}
        For Each answers In {refused, failed}
            If answers Is failed Then LODGE.cnnDBPricing.Execute("delete from Company")
            Dim f = CheckoutForm()
            Dim steps As New List(Of Func(Of Form, Boolean)) From {
                OBDialogs.Answer("OK", "Checkout"),
                OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p)
                                                              p.cmdAccount.PerformClick()
                                                              p.cmdExit.PerformClick()
                                                          End Sub),
                OBDialogs.Window(Of LODGE.frmCustomerList)(Sub(c)
                                                               c.lvCustomer.Items(0).Selected = True
                                                               c.cmdSelect.PerformClick()
                                                           End Sub)}
            steps.AddRange(answers)
            Using d As New OBDialogs(steps.ToArray())
                f.cmdSummUpdate.PerformClick()
                d.WaitAll()
                d.AssertNone()
            End Using
            Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from payment")))
            Assert.Equal(0, CInt(TestDb.Scalar("select status from room_transaction where room_trans_no = 1")))
        Next
    End Sub

    ' O3: split check-out: the accommodation (less the deposit) and the extras are tendered apart and
    ' get an invoice each; the payment holds both tenders.
    <Fact>
    Public Sub SplitCheckOut_TwoTendersTwoInvoices()
        Start()
        SeedStay()
        NoPrinter()
        Dim f = CheckoutForm()
        Dim invoices As New List(Of String)
        Using d As New OBDialogs(
            OBDialogs.Answer("OK", "apart"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "80000")),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, Nothing, "15000")),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                         invoices.Add(ReportText(r, "lblInv"))
                                                         r.Dispose()
                                                     End Sub),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                         invoices.Add(ReportText(r, "lblInv"))
                                                         r.Dispose()
                                                     End Sub))
            f.cmdSplitCheckOut.PerformClick()
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal({"TAX INVOICE - Accommodation", "TAX INVOICE - Extra Charges"}, invoices.ToArray())
        Assert.Equal(800D, CDec(TestDb.Scalar("select cash from payment where trans_no = 1")))
        Assert.Equal(150D, CDec(TestDb.Scalar("select card from payment where trans_no = 1")))
        Assert.Equal(1, CInt(TestDb.Scalar("select status from room_transaction where room_trans_no = 1")))
    End Sub

    ' O4: the preview is a pro-forma A4 bill that posts nothing; its tax is taken out of the balance
    ' (950.00 at 15 % holds 123.91).
    <Fact>
    Public Sub Preview_ProForma_TaxOutOfBalance()
        Start()
        SeedStay()
        NoPrinter()
        Dim f = CheckoutForm()
        Dim texts As New Dictionary(Of String, String)
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                         For Each n In {"lblInv", "lblTOT", "lblTax", "lblDepo"}
                                                             texts(n) = ReportText(r, n)
                                                         Next
                                                         r.Dispose()
                                                     End Sub))
            f.Command1.PerformClick()
            d.WaitAll()
        End Using
        Assert.Equal("PRO-FORMA INVOICE", texts("lblInv"))
        Assert.Equal(FormatCurrency(950, 2), texts("lblTOT"))
        Assert.Equal(FormatCurrency(123.91, 2), texts("lblTax"))
        Assert.Equal(FormatCurrency(200, 2), texts("lblDepo"))
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from payment")))
    End Sub

    ' O5: "Checkout" on the stay's cell with a receipt printer chosen prints the slip to it, not the
    ' A4 invoice; the slip's tax is the tax held in the balance, not the tax of the tax (950.00 at
    ' 15 % holds 123.91).
    <Fact>
    Public Sub Slip_TaxOfBalance()
        Start()
        SeedStay()
        Dim dir = SlipPrinter()
        Cell("1")
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c) c.cmdSummUpdate.PerformClick()),
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "95000")),
            OBDialogs.Answer("Yes", "continue"))
            LODGE.My.MyProject.Forms.frmMain.mnuoutC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Dim slip = File.ReadAllText(Directory.GetFiles(dir).Single())
        Assert.Contains("TAX INVOICE", slip)
        Assert.Contains(FormatCurrency(123.91, 2), slip)
        NoPrinter()
    End Sub

    ' A graphics slip that fails on every pass (a charges total that is not a number): its error is
    ' shown, the reprint's error too, and the bill ends; the check-out goes on and closes.
    <Fact>
    Public Sub Slip_FailingEveryPass_Ends()
        Start()
        SeedStay()
        SlipPrinter()
        Dim key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\4Lodge\server")
        key.SetValue("printerPOSgraphics", "1")
        Cell("1")
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim form As LODGE.frmCheckout = Nothing
        ' The test's guard only: a bill that never ends gets a number after a while, so that it ends.
        Dim guard As New Timer With {.Interval = 20000}
        AddHandler guard.Tick, Sub()
                                   guard.Stop()
                                   form.Label4.Text = "150.00"
                               End Sub
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c)
                                                       form = c
                                                       c.Label4.Text = ""
                                                       guard.Start()
                                                       c.cmdSummUpdate.PerformClick()
                                                   End Sub),
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "95000")),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Answer("OK", "Conversion"),
            OBDialogs.Answer("OK", "Conversion"))
            Try
                LODGE.My.MyProject.Forms.frmMain.mnuoutC_Click(Nothing, EventArgs.Empty)
                d.WaitAll()
            Finally
                guard.Dispose()
                key.DeleteValue("printerPOSgraphics", False)
                key.Close()
                NoPrinter()
            End Try
            Assert.Equal(0, d.Left)
            d.AssertNone()
        End Using
        Assert.True(form.IsDisposed)
    End Sub

    ' A text slip that fails once (a charges total that is not a number, a number again by the time its
    ' error is answered) is printed once, from its header, without the lines of the failed pass.
    <Fact>
    Public Sub TextSlip_FailingOnce_PrintedOnce()
        Start()
        SeedStay()
        Dim dir = SlipPrinter()
        Cell("1")
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim form As LODGE.frmCheckout = Nothing
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c)
                                                       form = c
                                                       c.Label4.Text = ""
                                                       c.cmdSummUpdate.PerformClick()
                                                   End Sub),
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "95000")),
            OBDialogs.Answer("Yes", "continue"),
            Function(f)
                If Not (OBDialogs.Text(f) & "").Contains("Conversion") Then Return False
                form.Label4.Text = "150.00"
                Return OBDialogs.Answer("OK")(f)
            End Function)
            LODGE.My.MyProject.Forms.frmMain.mnuoutC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Dim slip = File.ReadAllText(Directory.GetFiles(dir).Single())
        NoPrinter()
        Assert.Equal(1, slip.Split({"TAX INVOICE"}, StringSplitOptions.None).Length - 1)
    End Sub

    ' O6: "Deposit" on the stay's cell: the deposit is written with its tenders and its slip printed.
    <Fact>
    Public Sub Deposit_OnStay_WrittenAndPrinted()
        Start()
        SeedStay()
        Dim dir = SlipPrinter()
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.Tender(p, "30000")),
            OBDialogs.Answer("Yes", "Deposit"))
            Cell("1")
            LODGE.My.MyProject.Forms.frmMain.mnuDepositC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal(500D, CDec(TestDb.Scalar("select sum(deposit) from deposit where room_trans_no = 1")))
        Assert.Single(Directory.GetFiles(dir))
        NoPrinter()
    End Sub

    ' O7: "Deposit" on a reservation of the confirmation form's Room tab takes the deposit tendered
    ' (the amount box, entered and left, keeps the amount) with its cash/card split and confirms the
    ' reservation; Day End > Cashup then runs.
    <Fact>
    Public Sub DepositUpdate_KeepsSplit_ConfirmsReservation()
        Start()
        SeedStay()
        Exec("insert into room_reservation (room_res_no, guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (5, 1, '102', " & D(Today) & ", " & D(Today.AddDays(3)) & ", " & D(Today.AddDays(5)) & ", 'Not Confirmed')")
        Dim amount As String = Nothing
        OBDialogs.FromMenu("frmconfirmation",
            OBDialogs.Window(Of LODGE.frmConfirmation)(Sub(c)
                                                           c.SSTab1.SelectedIndex = 1
                                                           c.ll.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "5").Selected = True
                                                           c.Command12.PerformClick()
                                                           ' As the program's Idle handler does once the tender pad (ended by Dispose) is gone.
                                                           c.Enabled = True
                                                           c.Close()
                                                       End Sub),
            OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.Tender(p, "10000", "2500")),
            OBDialogs.Answer("Yes", "Deposit"),
            OBDialogs.Window(Of LODGE.frmDep)(Sub(p)
                                                  p.ActiveControl = p.data(1)
                                                  p.ActiveControl = p.cmdClose
                                                  amount = p.data(1).Text
                                                  p.cmdClose.PerformClick()
                                              End Sub),
            OBDialogs.Answer("Yes", "confirm"),
            OBDialogs.Answer("OK", "confirmed"))
        Assert.Equal("125.00", amount)
        Assert.Equal(125D, CDec(TestDb.Scalar("select deposit from deposit where room_res_no = 5")))
        Assert.Equal(100D, CDec(TestDb.Scalar("select cash from deposit where room_res_no = 5")))
        Assert.Equal(25D, CDec(TestDb.Scalar("select card from deposit where room_res_no = 5")))
        Assert.Equal("Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = 5"))
        LODGE.My.MyProject.Forms.frmCashup = Nothing
        OBDialogs.FromMenu("frmcashup", OBDialogs.Window(Of LODGE.frmCashup)(Sub(c) c.Close()))
    End Sub

    ' O7: a deposit of 40,000.00 on reservation 5, and one of 125.00 on reservation 40000, are
    ' saved and the reservation confirmed.
    <Theory>
    <InlineData(5, "4000000", 40000)>
    <InlineData(40000, "12500", 125)>
    Public Sub DepositUpdate_LargeAmountOrNumber_Saved(ByVal resNo As Integer, ByVal cents As String, ByVal amount As Decimal)
        Start()
        SeedStay()
        Exec("insert into room_reservation (room_res_no, guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (" & resNo & ", 1, '102', " & D(Today) & ", " & D(Today.AddDays(3)) & ", " & D(Today.AddDays(5)) & ", 'Not Confirmed')")
        OBDialogs.FromMenu("frmconfirmation",
            OBDialogs.Window(Of LODGE.frmConfirmation)(Sub(c)
                                                           c.SSTab1.SelectedIndex = 1
                                                           c.ll.Items.Cast(Of ListViewItem).First(Function(x) x.Text = CStr(resNo)).Selected = True
                                                           c.Command12.PerformClick()
                                                           c.Enabled = True
                                                           c.Close()
                                                       End Sub),
            OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.Tender(p, cents)),
            OBDialogs.Answer("Yes", "Deposit"),
            OBDialogs.Window(Of LODGE.frmDep)(Sub(p) p.cmdClose.PerformClick()),
            OBDialogs.Answer("Yes", "confirm"),
            OBDialogs.Answer("OK", "confirmed"))
        Assert.Equal(amount, CDec(TestDb.Scalar("select deposit from deposit where room_res_no = " & resNo)))
        Assert.Equal("Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = " & resNo))
    End Sub

    ' O8: "Transfer" on the stay's cell, the stay found by its number and the vacant room double-
    ' clicked: the stay, its rates and its nights still to be audited move to that room; the
    ' charges stay on the stay; the rooms change status.
    <Fact>
    Public Sub Transfer_MovesStayAndCharges()
        Start()
        SeedStay()
        Exec("insert into room_transaction_night_audit (room_trans_no, room_trans_date, room_no, rateID, room_night_audit_date, room_night_audit_total, room_night_audit_done) values (1, " & D(Today.AddDays(-2)) & ", '101', 1, " & D(Today) & ", 500, 0)")
        Transfer("102", OBDialogs.Answer("Yes", "Transfer"), OBDialogs.Answer("OK", "102"))
        Assert.Equal("102", TestDb.Scalar("select room_no from room_transaction where room_trans_no = 1"))
        Assert.Equal("VACANT", TestDb.Scalar("select status from room where room_no = '101'"))
        Assert.Equal("OCCUPIED", TestDb.Scalar("select status from room where room_no = '102'"))
        Assert.Equal(2, CInt(TestDb.Scalar("select count(*) from room_transaction_night_audit where room_no = '101'")))
        Assert.Equal("102", TestDb.Scalar("select room_no from room_transaction_night_audit where room_night_audit_done = 0"))
        Assert.Equal(150D, CDec(TestDb.Scalar("select sum(amount) from charges where room_trans_no = 1")))
        Assert.Equal(1, CInt(TestDb.Scalar("select count(*) from room_transfer where room_trans_no = 1")))
    End Sub

    ' A transfer into an occupied room is refused.
    <Fact>
    Public Sub Transfer_ToOccupiedRoom_Refused()
        Start()
        SeedStay()
        Transfer("103", OBDialogs.Answer("OK", "not vacant"))
        Assert.Equal("101", TestDb.Scalar("select room_no from room_transaction where room_trans_no = 1"))
    End Sub

    ' "Transfer" on a cell: stay 1 is found by its number, the room is double-clicked (the steps
    ' answer what that asks) and the form is left with "Exit".
    Private Sub Transfer(ByVal room As String, ByVal ParamArray steps() As Func(Of Form, Boolean))
        Cell("")
        LODGE.My.MyProject.Forms.frmRoomTransfer = Nothing
        Dim found As String = Nothing
        Using d As New OBDialogs({OBDialogs.Window(Of LODGE.frmRoomTransfer)(Sub(f)
                                                                              f.cmbsearch.SelectedIndex = 2
                                                                              f.Combo1.SelectedItem = f.Combo1.Items.Cast(Of Object).First(Function(x) CStr(x) = "1")
                                                                              found = f.RTNo.Text
                                                                              f.lvroom.Items.Cast(Of ListViewItem).First(Function(x) x.Text = room).Selected = True
                                                                              OBDialogs.CallPrivate(f.lvroom, "OnDoubleClick", EventArgs.Empty)
                                                                              f.Command2.PerformClick()
                                                                          End Sub)}.Concat(steps).ToArray())
            LODGE.My.MyProject.Forms.frmMain.mnutransferC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal("1", found)
    End Sub

    ' O9: the "payout" menu action: a payout is recorded under the current declaration; the "-" key
    ' makes it a pay-in.
    <Fact>
    Public Sub Payout_RecordedInDeclaration_PayInNegative()
        Start()
        NoPrinter()
        For Each sign In {"+", "-"}
            OBDialogs.FromMenu("frmpayout",
                OBDialogs.Window(Of LODGE.frmPayout)(Sub(f)
                                                         f.txtPerson.Text = "Front desk"
                                                         f.txtNarrative.Text = "Taxi " & sign
                                                         f.txtAmount.Text = "125.50"
                                                         f.lblSign.Text = sign
                                                         f.cmdProceed.PerformClick()
                                                     End Sub),
                OBDialogs.Answer("Yes", "payout"),
                OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.Dispose()))
        Next
        Dim declaration = CInt(TestDb.Scalar("select Company_DeclarationID from company"))
        Assert.Equal(125.5D, CDec(TestDb.Scalar("select Payout_Amount from payout where Payout_Narrative = 'Taxi +'")))
        Assert.Equal(-125.5D, CDec(TestDb.Scalar("select Payout_Amount from payout where Payout_Narrative = 'Taxi -'")))
        Assert.Equal(2, CInt(TestDb.Scalar("select count(*) from payout where Payout_DeclarationID = " & declaration)))
    End Sub

    ' O10: Day End > Cashup lists the overdue stay; "Checkout" on the row as loaded checks it out,
    ' the list empties and the cash-up goes on.
    <Fact>
    Public Sub OverdueList_ChecksOutSelectedStay()
        Start()
        SeedStay()
        NoPrinter()
        Exec("update room_transaction set lenght_of_stay = " & D(Today.AddDays(-1)) & " where room_trans_no = 1")
        LODGE.My.MyProject.Forms.frmCheckoutDetails = Nothing
        LODGE.My.MyProject.Forms.frmCashup = Nothing
        OBDialogs.FromMenu("frmcashup",
            OBDialogs.Answer("OK", "Checkouts"),
            OBDialogs.Window(Of LODGE.frmCheckoutDetails)(Sub(l) l.cmdCheckout.PerformClick()),
            OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c) c.cmdSummUpdate.PerformClick()),
            OBDialogs.Answer("OK", "Checkout"),
            OBDialogs.Window(Of LODGE.frmSplitTender)(Sub(p) OBDialogs.Tender(p, "95000")),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.Dispose()),
            OBDialogs.Window(Of LODGE.frmCashup)(Sub(c) c.Close()))
        Assert.Equal(1, CInt(TestDb.Scalar("select status from room_transaction where room_trans_no = 1")))
    End Sub

    ' O10 on a room with two overdue stays: "Checkout" on the later row opens check-out on that row's stay.
    <Fact>
    Public Sub OverdueList_OfARoomWithTwoStays_ChecksOutTheRowsStay()
        Start()
        SeedStay()
        Exec("update room_transaction set lenght_of_stay = " & D(Today.AddDays(-1)) & " where room_trans_no = 1")
        Exec("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, status) values (2, " & D(Today.AddDays(-5)) & ", 1, '101', " & D(Today.AddDays(-3)) & ", 0)")
        LODGE.My.MyProject.Forms.frmCheckoutDetails = Nothing
        LODGE.My.MyProject.Forms.frmCheckout = Nothing
        Dim l = LODGE.My.MyProject.Forms.frmCheckoutDetails
        l.Show()
        Dim shown As String = Nothing
        Using d As New OBDialogs(OBDialogs.Window(Of LODGE.frmCheckout)(Sub(c)
                                                                          shown = c.RTNo.Text
                                                                          c.Dispose()
                                                                      End Sub))
            l.GvSearchResult.CurrentCell = l.GvSearchResult.Rows.Cast(Of DataGridViewRow).First(Function(r) CDate(r.Cells(4).Value) = Today.AddDays(-3)).Cells(0)
            l.cmdCheckout.PerformClick()
            d.WaitAll()
            d.AssertNone()
        End Using
        l.Dispose()
        Assert.Equal("2", shown)
    End Sub

    ' O11: the "expected in/out guests" menu action: expected departures between two dates are
    ' reported, one line a stay.
    <Fact>
    Public Sub ExpectedOut_Reported()
        Start()
        SeedStay()
        LODGE.My.MyProject.Forms.frmINOUT = Nothing
        Dim report As Object = Nothing
        OBDialogs.FromMenu("rptexpectedinoutguest",
            OBDialogs.Window(Of LODGE.frmINOUT)(Sub(f)
                                                    f.cmbMonth.SelectedIndex = 1
                                                    f.BtnPrint.PerformClick()
                                                    f.Button1.PerformClick()
                                                End Sub),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                         report = r.CrViewer1.ReportSource
                                                         r.Dispose()
                                                     End Sub))
        Assert.IsType(Of LODGE.RptOut)(report)
        Assert.Equal(1, LODGE.rstemp.RecordCount)
        Assert.Equal("Guest Checkout Today", DirectCast(DirectCast(report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), CrystalDecisions.CrystalReports.Engine.TextObject).Text)
    End Sub

    ' O8 on a room that also held an earlier, checked-out stay: the stay double-clicked in the list
    ' is the one transferred.
    <Fact>
    Public Sub Transfer_MovesTheStayDoubleClicked()
        Start()
        SeedStay()
        Exec("update room_transaction set status = 1 where room_trans_no = 1")
        Exec("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, status) values (2, " & D(Today) & ", 1, '101', " & D(Today.AddDays(2)) & ", 0)")
        Cell("")
        LODGE.My.MyProject.Forms.frmRoomTransfer = Nothing
        Using d As New OBDialogs({OBDialogs.Window(Of LODGE.frmRoomTransfer)(Sub(f)
                                                                              f.cmbsearch.SelectedIndex = 2
                                                                              f.Combo1.SelectedItem = f.Combo1.Items.Cast(Of Object).First(Function(x) CStr(x) = "2")
                                                                              f.lvtran.Items(0).Selected = True
                                                                              OBDialogs.CallPrivate(f.lvtran, "OnDoubleClick", EventArgs.Empty)
                                                                              f.lvroom.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "102").Selected = True
                                                                              OBDialogs.CallPrivate(f.lvroom, "OnDoubleClick", EventArgs.Empty)
                                                                              f.Command2.PerformClick()
                                                                          End Sub), OBDialogs.Answer("Yes", "Transfer"), OBDialogs.Answer("OK", "102")})
            LODGE.My.MyProject.Forms.frmMain.mnutransferC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal("102", TestDb.Scalar("select room_no from room_transaction where room_trans_no = 2"))
        Assert.Equal("101", TestDb.Scalar("select room_no from room_transaction where room_trans_no = 1"))
    End Sub

    ' O6: the stay's deposit pad left with Exit, then "Deposit" on a reservation: the deposit is the
    ' reservation's.
    <Fact>
    Public Sub Deposit_OnReservationAfterStayPadExited_IsReservations()
        Start()
        SeedStay()
        NoPrinter()
        Exec("insert into room_reservation (room_res_no, guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (5, 1, '102', " & D(Today) & ", " & D(Today.AddDays(3)) & ", " & D(Today.AddDays(5)) & ", 'Not Confirmed')")
        LODGE.My.MyProject.Forms.frmSplitTenderDep = Nothing
        Using d As New OBDialogs(OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.CallPrivate(p, "picExit_Click", p, EventArgs.Empty)))
            Cell("1")
            LODGE.My.MyProject.Forms.frmMain.mnuDepositC_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Using d As New OBDialogs(
            OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.Tender(p, "10000")),
            OBDialogs.Answer("Yes", "Deposit"),
            OBDialogs.Answer("OK", "Printer"))
            Cell("5")
            LODGE.My.MyProject.Forms.frmMain.mnuDeposit_Click(Nothing, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal(100D, CDec(TestDb.Scalar("select deposit from deposit where room_res_no = 5 and room_trans_no = 0")))
    End Sub

    ' O9: an amount cleared and left reads 0.00.
    <Fact>
    Public Sub Payout_AmountClearedAndLeft_ReadsZero()
        Start()
        Dim amount As String = Nothing
        OBDialogs.FromMenu("frmpayout",
            OBDialogs.Window(Of LODGE.frmPayout)(Sub(f)
                                                     Try
                                                         f.ActiveControl = f.txtAmount
                                                         f.txtAmount.Text = ""
                                                         f.ActiveControl = f.txtNarrative
                                                         amount = f.txtAmount.Text
                                                     Finally
                                                         f.cmdExit.PerformClick()
                                                     End Try
                                                 End Sub))
        Assert.Equal("0.00", amount)
    End Sub

End Class
