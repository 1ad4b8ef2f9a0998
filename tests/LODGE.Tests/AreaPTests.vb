' Area P: reports, the report viewer, night-audit reprint and cash-up, run through the program's own forms against
' the test database. The modal forms the code opens are answered as they show; message boxes are answered by OBDialogs and kept.
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

Public Class AreaPTests
    Inherits WindowTests

    Private Shared Function Forms() As LODGE.My.MyProject.MyForms
        Return LODGE.My.MyProject.Forms
    End Function

    ''' <summary>Runs respond on the next form of type T (and title, if given) that the code under test shows.</summary>
    Private Sub WhenShown(Of T As Form)(ByVal respond As Action(Of T), Optional ByVal title As String = Nothing)
        Dim poll As New Timer With {.Interval = 100}
        Dim seen As Form = Nothing
        Pollers.Add(poll)
        ' The form is answered on the tick after it is first seen, when its Load (which may call DoEvents) is over.
        AddHandler poll.Tick, Sub()
                                  Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (title Is Nothing OrElse x.Text = title))
                                  If f Is Nothing Then Exit Sub
                                  If f IsNot seen Then seen = f : Exit Sub
                                  poll.Dispose()
                                  respond(f)
                              End Sub
        poll.Enabled = True
    End Sub

    ''' <summary>Message boxes the code shows while a test runs: their texts, each answered as it opens.</summary>
    Private ReadOnly Boxes As OBDialogs = OBDialogs.Boxes()
    Private ReadOnly Messages As List(Of String) = Boxes.Messages
    Private ReadOnly Pollers As New List(Of Timer)

    ''' <summary>Each test starts from fresh forms: the ones a test leaves open are disposed with its timers.</summary>
    Public Overrides Sub Dispose()
        Boxes.Dispose()
        For Each poll In Pollers
            poll.Dispose()
        Next
        MyBase.Dispose()
        Forms().frmReportShow.Dispose()
        Forms().frmCashup.Dispose()
        Forms().frmDeclare.Dispose()
        Forms().frmNightAuditListNew.Dispose()
        Forms().frmReports.Dispose()
    End Sub

    ''' <summary>Esc on the viewer (its KeyPress handler closes it).</summary>
    Private Shared Sub PressEsc(ByVal viewer As frmReportShow)
        GetType(frmReportShow).GetMethod("frmReportShow_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(viewer, New Object() {viewer, New KeyPressEventArgs(ChrW(27))})
    End Sub

    ''' <summary>A report with its two heading texts set, as the report code sets them.</summary>
    Private Shared Function Report(ByVal title As String) As cryNoRecords
        Dim r As New cryNoRecords
        CType(r.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "My Lodge"
        CType(r.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = title
        Return r
    End Function

    ''' <summary>The text the report viewer shows.</summary>
    Private Shared Function ViewerText(ByVal viewer As frmReportShow) As String
        Return viewer.CrViewer1.Controls(0).Text
    End Function

    ''' <summary>The text the report viewer showed (see WhenViewed).</summary>
    Private Viewed As String

    ''' <summary>The next report viewer shown: its text is kept in Viewed, then Esc closes it.</summary>
    Private Sub WhenViewed()
        WhenShown(Of frmReportShow)(Sub(f)
                                        Viewed = ViewerText(f)
                                        PressEsc(f)
                                    End Sub)
    End Sub

    ''' <summary>
    ''' Two rooms and two audited nights (2 and 3 November) with a stay in room 101 (guest Smith): its nightly charges, a payment, a
    ''' deposit and an extra charge on each night; then Load Reports for the days from..to, set in the main window's
    ''' pickers as the user sets them.
    ''' </summary>
    Private Shared Sub LoadReports(ByVal fromDay As Date, ByVal toDay As Date)
        TestDb.Reset()
        UserID = 1 : userLogin = "4Lodge"
        ' The login opens (and on first use restores) the report database and loads today's range.
        openConnectionReport()
        Forms().frmMain.cmdLoad_Click(Nothing, Nothing)
        Cnn.Execute("UPDATE night_audit SET night_audit_Date = '2026/11/02' WHERE night_auditID = 1")
        Cnn.Execute("INSERT INTO night_audit (night_auditID, night_audit_Date, MonthEndId) VALUES (2, '2026/11/03', 1), (3, '" & Today & "', 1)")
        Cnn.Execute("INSERT INTO room_type (typeID, typeCode, typeDesc) VALUES (1, 'DBL', 'Double')")
        Cnn.Execute("INSERT INTO room (room_no, typeID, status, maxAdult) VALUES ('101', 1, 'OCCUPIED', 2), ('102', 1, 'VACANT', 2)")
        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name) VALUES (1, 'Smith', 'Anna')")
        Cnn.Execute("INSERT INTO room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, status, room_adults) VALUES (5, '2026/11/02', 1, '101', '2026/11/04', 1, 2)")
        Cnn.Execute("INSERT INTO room_transaction_night_audit (room_trans_no, room_trans_date, room_no, rateID, room_night_audit_date, room_night_audit_total, room_night_audit_done, NightAuditID) VALUES (5, '2026/11/02', '101', 1, '2026/11/02', 450, 1, 1), (5, '2026/11/02', '101', 1, '2026/11/03', 450, 1, 2)")
        ' Its rate (weekday, two adults): 200 a night for each adult, allocated to Accommodation.
        Cnn.Execute("INSERT INTO allocated_acc (allocated_accID, allocated_accDesc) VALUES (1, 'Accommodation')")
        Cnn.Execute("INSERT INTO room_rate (rateID, typeID, rateCode, rateDesc) VALUES (1, 1, 'STD', 'Standard')")
        Cnn.Execute("INSERT INTO room_transaction_rate (room_trans_no, room_no, rateID, typeID, rateDesc) VALUES (5, '101', 1, 1, 'Standard')")
        Cnn.Execute("INSERT INTO room_transaction_rate_builder (room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) VALUES (5, '101', 1, 1, 1, 200, 0, 0, 1), (5, '101', 2, 1, 1, 200, 0, 0, 2)")
        Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total, cash, card, cheque, cdebit, payment_DeclarationID, payment_PersonID, NightAuditID) VALUES (11, 1, 5, '2026/11/02', 120, 120, 0, 0, 0, 1, 1, 1), (12, 1, 5, '2026/11/03', 80, 80, 0, 0, 0, 1, 1, 2)")
        Cnn.Execute("INSERT INTO deposit (room_trans_no, guest_id, room_no, date_reserved, deposit, cash, card, cheque, cdebit, deposit_DeclarationID, deposit_PersonID, NightAuditID) VALUES (5, 1, '101', '2026/11/02', 200, 200, 0, 0, 0, 1, 1, 1), (5, 1, '101', '2026/11/03', 70, 70, 0, 0, 0, 1, 1, 2)")
        Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, reference_name, amount, charge_date, NightAuditID) VALUES (1, 5, 2, 5, 'Bar', 35, '2026/11/02', 1), (2, 5, 2, 5, 'Bar', 15, '2026/11/03', 2)")
        ' The user picks the days in the main window and presses Load Reports.
        With Forms().frmMain
            ._DTPicker1_0.Value = fromDay
            ._DTPicker1_1.Value = toDay
            .setDayEndRange()
            .cmdLoad_Click(Nothing, Nothing)
        End With
    End Sub

    ''' <summary>Runs a report from its menu key and gives the text the report viewer shows.</summary>
    Private Function RunReport(ByVal menuKey As String) As String
        WhenViewed()
        Forms().frmMain.doMenuForms(menuKey)
        Return Viewed
    End Function

    ''' <summary>
    ''' Loads the nights fromDay..toDay (LoadReports), runs the report of menuKey, and checks that the viewer
    ''' shows each of the parts and that no message box was shown.
    ''' </summary>
    Private Sub ReportShows(ByVal fromDay As Date, ByVal toDay As Date, ByVal menuKey As String, ByVal ParamArray parts() As String)
        LoadReports(fromDay, toDay)
        Dim shown = RunReport(menuKey)
        For Each part In parts
            Assert.Contains(part, shown)
        Next
        Assert.Empty(Messages)
    End Sub

    ''' <summary>Reservations 7 (Smith, two nights of 300, deposit 100) and 8 (Jones, one night of 250, paid in full by its deposit).</summary>
    Private Shared Sub SeedReservationsWithDeposits()
        TestDb.Reset()
        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name) VALUES (1, 'Smith', 'Anna'), (2, 'Jones', 'Ben')")
        Cnn.Execute("INSERT INTO room_reservation (room_res_no, guest_id, room_no, date_reserved, lenght_of_stay, status, rate_new) VALUES (7, 1, '101', '2026/12/20', '2026/12/22', 'Reserved', 300), (8, 2, '102', '2026/12/20', '2026/12/21', 'Reserved', 250)")
        Cnn.Execute("INSERT INTO room_reservation_night_audit (room_res_no, room_no, room_night_audit_date, room_night_audit_total) VALUES (7, '101', '2026/12/20', 300), (7, '101', '2026/12/21', 300), (8, '102', '2026/12/20', 250)")
        Cnn.Execute("INSERT INTO deposit (room_res_no, guest_id, room_no, date_reserved, deposit, cash) VALUES (7, 1, '101', '2026/12/14', 100, 100), (8, 2, '102', '2026/12/14', 250, 250)")
    End Sub

    <Fact>
    Public Sub CashupSavesADeclarationTheNightAuditAccepts()
        TestDb.Reset()
        UserID = 1 : userLogin = "4Lodge"
        Cnn.Execute("INSERT INTO payment (OR_no, total, cash, card, cheque, cdebit, payment_DeclarationID, payment_PersonID) VALUES (1, 150, 100, 0, 50, 0, 1, 1), (2, 30, 0, 0, 30, 0, 1, 1), (3, 40, 0, 0, 40, 0, 7, 1)")
        Cnn.Execute("INSERT INTO deposit (deposit, cash, card, cheque, cdebit, deposit_DeclarationID) VALUES (200, 0, 200, 0, 0, 1), (60, 0, 0, 60, 0, 1)")
        Cnn.Execute("INSERT INTO payout (Payout_DeclarationID, Payout_Amount) VALUES (1, 20)")

        ' Day End > Cashup: the till is counted, then Declaration.
        Dim netCash As String = Nothing
        WhenShown(Of frmCashup)(Sub(cashup)
                                    ' Two R100 notes in the till and one pack of 10c coins (50 x 10c) in the drawer: 205.00 cash.
                                    For i As Short = 0 To cashup.txtTillNote.UBound
                                        If cashup.lblNoteName(i).Tag = 10000 Then cashup.txtTillNote(i).Text = "2"
                                    Next
                                    cashup.txtDrawCoin(0).Text = "1"
                                    ' 200.00 in the cards grid (typed in cents).
                                    cashup.gridEdit(0).Row = 1
                                    cashup.txtEdit(0).Text = "20000"
                                    GetType(frmCashup).GetMethod("CalculateGrid", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cashup, New Object() {CShort(0)})
                                    netCash = cashup.lblNetCash.Text
                                    WhenShown(Of frmDeclare)(Sub(f) f.cmdDeclare.PerformClick())
                                    WhenViewed()
                                    cashup.frmCashupDeclation_Click()
                                End Sub)
        Forms().frmMain.doMenuForms("frmcashup")

        Assert.Equal("205.00", netCash)
        ' The cash-up print shows the completed declaration.
        Assert.Contains("Complete", Viewed)
        Assert.Contains("205.00", Viewed)

        Assert.Equal(2, CInt(TestDb.Scalar("SELECT Company_DeclarationID FROM company")))
        Dim rs = getRS("SELECT * FROM Declaration WHERE DeclarationID = 1")
        Assert.Equal(205D, CDec(rs.Fields("Declaration_Cash").Value))
        Assert.Equal(100D, CDec(rs.Fields("Declaration_CashServer").Value))
        Assert.Equal(200D, CDec(rs.Fields("Declaration_Card").Value))
        Assert.Equal(200D, CDec(rs.Fields("Declaration_CardServer").Value))
        Assert.Equal(140D, CDec(rs.Fields("Declaration_ChequeServer").Value))
        Assert.Equal(3, CInt(rs.Fields("Declaration_ChequeCount").Value))
        Assert.Equal(20D, CDec(rs.Fields("Declaration_PayoutServer").Value))
        ' The night audit's own check for today's cash-ups (frmMain.NightAuditRun.vb) finds it.
        Dim strSql = "SELECT Declaration.DeclarationID, user_login.user_name, Sum(Declaration.Declaration_Cash) AS SumOfDeclaration_Cash FROM Declaration INNER JOIN user_login ON Declaration.Declaration_PersonID = user_login.user_id WHERE (((Declaration.Declaration_Date) Between '" & Today() & " 00:00:00' And '" & Today() & " 23:59:59')) GROUP BY user_login.user_name, Declaration.DeclarationID;"
        Assert.Equal(1, getRS(strSql).RecordCount)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NightAuditReprintShowsTheChosenAudit()
        TestDb.Reset()
        Cnn.Execute("INSERT INTO night_audit (night_auditID, night_audit_Date, MonthEndId) VALUES (2, '2026/11/02', 1), (3, '2026/11/03', 1)")
        Cnn.Execute("INSERT INTO room_transaction_night_audit (room_trans_no, room_no, room_night_audit_date, room_night_audit_total, room_night_audit_done, NightAuditID) VALUES (1, '101', '2026/11/02', 450, 1, 2), (2, '102', '2026/11/02', 300, 1, 2), (3, '101', '2026/11/03', 99, 1, 3)")
        Dim list = Forms().frmNightAuditListNew
        Dim days As New List(Of String)
        Dim idShown, dayInked As Boolean
        WhenShown(Of frmNightAuditListNew)(Sub(f)
                            ' What the user sees: the ID column hidden, the day's text drawn in its cell.
                            idShown = list.DataList1.Columns(0).Visible
                            Dim shot As New Drawing.Bitmap(list.DataList1.Width, list.DataList1.Height)
                            list.DataList1.DrawToBitmap(shot, New Drawing.Rectangle(Drawing.Point.Empty, shot.Size))
                            Dim cell = list.DataList1.GetCellDisplayRectangle(1, 1, False)
                            dayInked = Enumerable.Range(cell.Left, cell.Width).Any(Function(x) Enumerable.Range(cell.Top, cell.Height).Any(Function(y) shot.GetPixel(x, y).GetBrightness() < 0.5))
                            For Each row As DataGridViewRow In list.DataList1.Rows
                                days.Add(CStr(row.Cells(1).Value))
                            Next
                            ' Double-click the second row: the audit of 2 November.
                            list.DataList1.CurrentCell = list.DataList1.Rows(1).Cells(1)
                            GetType(frmNightAuditListNew).GetMethod("DataList1_DblClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, New Object() {list.DataList1, EventArgs.Empty})
                            list.BeginInvoke(Sub() list.cmdExit.PerformClick())
                        End Sub)
        WhenViewed()
        list.loadItem()

        ' Newest first, the ID column hidden, the day as ddd dd MMM yyyy.
        Assert.Equal(3, days.Count)
        Assert.Equal("Tue 03 Nov 2026", days(0))
        Assert.Equal("Mon 02 Nov 2026", days(1))
        Assert.False(idShown)
        Assert.True(dayInked)
        Assert.Contains("Night Audit Report for 2026/11/02", Viewed)
        Assert.Contains("750.00", Viewed)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ReportViewerShowsAndPrintsTheReport()
        TestDb.Reset()
        Dim printDir = IO.Path.Combine(TestDb.Machine, "printer")
        If IO.Directory.Exists(printDir) Then IO.Directory.Delete(printDir, True)
        Dim shown As String = ""
        Forms().frmReportShow.Text = "Transaction Report"
        Forms().frmReportShow.CrViewer1.ReportSource = Report("Transaction Report")
        WhenShown(Of frmReportShow)(Sub(f)
                                        shown = ViewerText(f)
                                        ' Print: the printer dialog is answered with OK.
                                        WhenShown(Of Form)(Sub(d) d.AcceptButton.PerformClick(), "Print")
                                        f.cmdPrint.PerformClick()
                                        PressEsc(f)
                                    End Sub)
        Forms().frmReportShow.ShowDialog()

        Assert.Contains("My Lodge", shown)
        Assert.Contains("Transaction Report", shown)
        Assert.Single(IO.Directory.GetFiles(printDir, "*.pdf"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ReportViewerMailsTheReportToTheGuest()
        TestDb.Reset()
        IO.File.WriteAllText("C:\4LODGE\EmailTemplate\StatementEmailTemplate_LODGE.html", "<p>Your statement</p>")
        Dim mailDir = IO.Path.Combine(TestDb.Machine, "mail")
        If IO.Directory.Exists(mailDir) Then IO.Directory.Delete(mailDir, True)
        ' The mail sink on the port the program's SmtpPort setting names.
        Dim sink = Process.Start("python3", "'" & TestDb.Root & "/stubs/mailsink/mailsink.py' '" & mailDir & "' " & Configuration.ConfigurationManager.AppSettings("SmtpPort"))
        Try
            Threading.Thread.Sleep(1000)
            Dim r = Report("Statement")
            With Forms().frmReportShow
                .Text = "CheckOut"
                .mReport = r
                .CrViewer1.ReportSource = r
                ' The Email button as a caller that shows it sets it: recipient and file name.
                .btnEmail.Tag = "Room12"
                .btnEmail.AccessibleDescription = "guest@example.com"
                .btnEmail.Visible = True
            End With
            WhenShown(Of frmReportShow)(Sub(f)
                                            f.btnEmail.PerformClick()
                                            PressEsc(f)
                                        End Sub)
            Forms().frmReportShow.ShowDialog()
        Finally
            If Not sink.HasExited Then sink.Kill()
        End Try
        Dim mail = IO.File.ReadAllText(Assert.Single(IO.Directory.GetFiles(mailDir, "*.eml")))
        Assert.Contains("guest@example.com", mail)
        Assert.Contains("Your Checkout details from My Lodge", mail)
        Assert.Contains("Room12_", mail)
        Assert.Contains("Email sent successfully to : guest@example.com", Assert.Single(Messages))
    End Sub

    <Fact>
    Public Sub ReportViewerWhatsAppExportsThePdfItShares()
        TestDb.Reset()
        For Each old In IO.Directory.GetFiles(TestDb.Machine, "C:\4LODGE\Email\Cashup_*.pdf")
            IO.File.Delete(old)
        Next
        ' The number the cash-up share goes to (CheckWhatsAppStatus loads it); no file server answers here.
        WMobileNo = "821234567" : WCountryCode = "27" : WVoucherNo = ""
        With Forms().frmReportShow
            .CrViewer1.ReportSource = Report("Cashup")
            .Tag = "Cashup"
            .BtnWUP.Visible = True
        End With
        WhenShown(Of frmReportShow)(Sub(f)
                                        f.BtnWUP.PerformClick()
                                        PressEsc(f)
                                    End Sub)
        Forms().frmReportShow.ShowDialog()

        Dim pdf = Assert.Single(IO.Directory.GetFiles(TestDb.Machine, "C:\4LODGE\Email\Cashup_*.pdf"))
        Assert.StartsWith("%PDF", IO.File.ReadAllText(pdf))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub LoadReportsCopiesTheChosenNightsIntoTheReportDatabase()
        LoadReports(#11/2/2026#, #11/2/2026#)

        Dim rs = getRSreport("SELECT Report_NAStartID, Report_NAEndID FROM Report")
        Assert.Equal(1, CInt(rs.Fields("Report_NAStartID").Value))
        Assert.Equal(1, CInt(rs.Fields("Report_NAEndID").Value))
        Assert.Equal(120D, CDec(getRSreport("SELECT SUM(total) FROM apayment").Fields(0).Value))
        Assert.Equal(200D, CDec(getRSreport("SELECT SUM(deposit) FROM adeposit").Fields(0).Value))
        Assert.Equal(1, CInt(getRSreport("SELECT COUNT(*) FROM aroom_transaction_night_audit").Fields(0).Value))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub MonetaryMovementReportShowsTheLoadedNights()
        ' Payments, deposits and extra charges of both nights.
        ReportShows(#11/2/2026#, #11/3/2026#, "rptmonetarymovement", "Hotel Collection", "120.00", "70.00", "15.00", "(6 records)")
    End Sub

    <Fact>
    Public Sub TransactionsListShowsDepositsAndPaymentsOfThePeriod()
        ' The deposit and the payment of 2 November only.
        ReportShows(#11/2/2026#, #11/2/2026#, "rpttransactionlist", "Transaction Report", "200.00", "120.00", "(2 records)")
    End Sub

    <Fact>
    Public Sub AccommodationChargesReportShowsTheNightlyCharges()
        ReportShows(#11/2/2026#, #11/3/2026#, "accommodationchargesreport", "Accommodation Charges Report", "Smith", "450.00", "(2 records)")
    End Sub

    <Fact>
    Public Sub VatReportSplitsTheLoadedChargesAtTheCompanyRate()
        ReportShows(#11/2/2026#, #11/3/2026#, "rptvatreport", "117.39")
        ' The older VAT report routine, on the same nights, shows the same VAT.
        Viewed = Nothing
        WhenViewed()
        GetType(frmMain).GetMethod("mnuRptVATReport_Click_OLD", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms().frmMain, Nothing)
        Assert.Contains("VAT: 117.39", Viewed)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NtbReportShowsTheLoadedCharges()
        ReportShows(#11/2/2026#, #11/3/2026#, "rptnbtreport", "My Lodge")
    End Sub

    <Fact>
    Public Sub OutstandingDepositsListsReservationsNotCoveredByTheirDeposits()
        SeedReservationsWithDeposits()
        Dim shown = RunReport("rptcurrentoutstandingprofit")

        Assert.Contains("Smith", shown)
        Assert.DoesNotContain("Jones", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SalesDashboardTotalsTheLoadedNights()
        ' Room nights 900 and extra charges 50; payments 200 and deposits 270 received.
        ReportShows(#11/2/2026#, #11/3/2026#, "rptsalesdashboard", "950.00", "470.00", "100.00%")
    End Sub

    <Fact>
    Public Sub AllocationSalesPerformanceReportSumsTheNightsPerAccount()
        ReportShows(#11/2/2026#, #11/3/2026#, "rptallocsalesperformance", "Accommodation", "800.00")
    End Sub

    <Fact>
    Public Sub AllocationSalesPerformanceReportChargesAThirdAdultTheExtraAdultRule()
        LoadReports(#11/2/2026#, #11/3/2026#)
        ' A third adult in room 101 (two at most): 50 a night on the extra adult rule.
        Cnn.Execute("UPDATE room_transaction SET room_adults = 3 WHERE room_trans_no = 5")
        Cnn.Execute("INSERT INTO room_transaction_rate_builder (room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) VALUES (5, '101', 3, 1, 1, 50, 0, 0, 0)")
        Forms().frmMain.cmdLoad_Click(Nothing, Nothing)
        Assert.Contains("900.00", RunReport("rptallocsalesperformance"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub LoadReportsSeedsOneReportRowForSeveralAuditedNights()
        LoadReports(#11/2/2026#, #11/3/2026#)
        ' As in a report database just restored from its template.
        cnnDBreport.Execute("DELETE FROM Report")
        Forms().frmMain.cmdLoad_Click(Nothing, Nothing)
        Assert.Equal(1, CInt(getRSreport("SELECT COUNT(*) FROM Report").Fields(0).Value))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub RoomSheetShowsTheRooms()
        ReportShows(#11/2/2026#, #11/3/2026#, "rptroomsheets", "My Lodge", "VACANT", "(2 records)")
    End Sub

    <Fact>
    Public Sub RoomStatusListsTheOccupiedRoomWithItsGuestAndTheVacantRoomEmpty()
        TestDb.Reset()
        Cnn.Execute("INSERT INTO room_type (typeID, typeCode, typeDesc) VALUES (1, 'DBL', 'Double')")
        Cnn.Execute("INSERT INTO room (room_no, typeID, status, maxAdult) VALUES ('101', 1, 'OCCUPIED', 2), ('102', 1, 'VACANT', 2)")
        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name) VALUES (1, 'Smith', 'Anna')")
        Cnn.Execute("INSERT INTO room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, status) VALUES (5, '2026/11/02', 1, '101', '2026/11/04', 0)")
        ' The list as it opens and after Refresh.
        Dim shown As New List(Of String)
        WhenShown(Of RoomStatus)(Sub(f)
                                     shown.Add(ReportWindowText(f))
                                     f.cmdRefresh.PerformClick()
                                     shown.Add(ReportWindowText(f))
                                     f.cmdClose.PerformClick()
                                 End Sub)
        Forms().frmMain.doMenuForms("rptroomstatus")

        Assert.Equal(2, shown.Count)
        For Each list In shown
            Assert.Contains("101 DBL OCCUPIED Anna Smith 2026/11/04", list.Split(CChar(vbLf)))
            Assert.Contains("102 DBL VACANT  ", list.Split(CChar(vbLf)))
        Next
        Assert.Empty(Messages)
    End Sub

    ''' <summary>Runs a button's Click handler of a form (buttons on frames the window hides can't be clicked).</summary>
    Private Shared Sub Click(ByVal form As Form, ByVal handler As String)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {form, EventArgs.Empty})
    End Sub

    ''' <summary>The labels and rows a legacy report window shows.</summary>
    Private Shared Function ReportWindowText(ByVal report As Form) As String
        Dim lines As New List(Of String)
        For Each c As Control In report.Controls
            If TypeOf c Is DataGridView Then
                For Each row As DataGridViewRow In CType(c, DataGridView).Rows
                    lines.Add(String.Join(" ", row.Cells.Cast(Of DataGridViewCell).Select(Function(x) CStr(x.FormattedValue))))
                Next
            Else
                lines.Add(String.Join(" ", c.Controls.Cast(Of Control).Select(Function(x) x.Text)))
            End If
        Next
        Return report.Text & vbLf & String.Join(vbLf, lines)
    End Function

    ''' <summary>
    ''' Opens the legacy Reports window, where choose picks a report (sets its fields, clicks its button), then closes
    ''' it; the text of the report window that opened (a legacy report window, or the report viewer).
    ''' </summary>
    Private Function LegacyReport(ByVal choose As Action(Of frmReports)) As String
        Dim shown As String = Nothing
        WhenShown(Of frmReports)(Sub(f)
                                     WhenShown(Of rptCollection)(Sub(r)
                                                                     shown = ReportWindowText(r)
                                                                     r.Close()
                                                                 End Sub)
                                     WhenViewed()
                                     choose(f)
                                     f.BeginInvoke(Sub() f.cmdClose.PerformClick())
                                 End Sub)
        Forms().frmReports.ShowDialog()
        Return If(shown, Viewed)
    End Function

    <Fact>
    Public Sub LegacyReportsWindowShowsTheDailyHotelCollection()
        LoadReports(#11/2/2026#, #11/3/2026#)
        Dim shown = LegacyReport(Sub(f)
                                     f.dtDaily.Value = #11/2/2026#
                                     Click(f, "cmdDaily_Click")
                                 End Sub)

        ' The day's payment (120.00) and deposit (200.00): sub-total 320.
        Assert.Contains("Daily Hotel Collection", shown)
        Assert.Contains("My Lodge", shown)
        Assert.Contains("320", shown)
        Assert.Contains("120", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub LegacyMonthlyOutletReportsAskForTheChosenMonthAndYear()
        TestDb.Reset()
        Cnn.Execute("INSERT INTO swimmingpool (swimmingpool_no, description, price) VALUES (1, 'Day pass', 60)")
        Cnn.Execute("INSERT INTO pool (pool_trans_no, room_trans_no, trans_date, total) VALUES (1, 5, '2026/11/02', 120), (2, 5, '2026/10/30', 60)")
        Cnn.Execute("INSERT INTO pool_details (pool_trans_no, swimmingpool_no, quantity, amount) VALUES (1, 1, 2, 120), (2, 1, 1, 60)")
        Dim shown = LegacyReport(Sub(f)
                                     f.Combo3.SelectedIndex = 10
                                     f.Text5.Text = "2026"
                                     Click(f, "Command6_Click")
                                 End Sub)

        ' November 2026's pool tab only (PoolMonthly takes the month first).
        Assert.Contains("Pool Monthly Collection", shown)
        Assert.Contains("November", shown)
        Assert.Contains("Day pass", shown)
        Assert.Contains("120", shown)
        Assert.DoesNotContain("60.00", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub LegacyOutletReportsRefuseAMistypedYear()
        Dim f = Forms().frmReports
        f.Combo1.SelectedIndex = 10 : f.Text2.Text = "2O26"
        f.Combo2.SelectedIndex = 10 : f.Text4.Text = "2O26"
        f.Combo3.SelectedIndex = 10 : f.Text5.Text = "2O26"
        f.Text7.Text = "2O26" : f.Text8.Text = "2O26"
        For Each handler In {"Command3_Click", "Command5_Click", "Command6_Click", "Command8_Click", "Command9_Click"}
            Click(f, handler)
        Next

        ' The restaurant, bar and pool monthly and the pool and bar yearly reports each say so, as the others do.
        Assert.Equal(Enumerable.Repeat("Please enter a valid year.", 5), Messages)
    End Sub

    <Fact>
    Public Sub LegacyOutstandingDepositsReportRunsOnTheServer()
        SeedReservationsWithDeposits()
        Dim shown = LegacyReport(Sub(f) Click(f, "cmdOSD_Click"))

        ' Reservation 7: two nights of 300 against a deposit of 100.
        Assert.Contains("Outstanding Deposits", shown)
        Assert.Contains("Smith", shown)
        Assert.Contains("600", shown)
        Assert.DoesNotContain("Jones", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ExtraChargesReportFromTheMenuShowsTheRestaurantOrdersOfTheLoadedPeriod()
        LoadReports(#11/2/2026#, #11/3/2026#)
        Cnn.Execute("INSERT INTO food (food_no, description, price) VALUES (1, 'Club sandwich', 45)")
        Cnn.Execute("INSERT INTO restaurantorder (restaurant_trans_no, room_trans_no, trans_date, total) VALUES (1, 5, '2026/11/02', 90)")
        Cnn.Execute("INSERT INTO restaurant_order_details (restaurant_trans_no, food_no, quantity, amount) VALUES (1, 1, 2, 90)")
        Dim shown As String = Nothing
        WhenShown(Of rptCollection)(Sub(r)
                                        shown = ReportWindowText(r)
                                        r.Close()
                                    End Sub)
        Forms().frmMain.mnuRptExtraCharges_Click(Nothing, Nothing)

        Assert.NotNull(shown)
        Assert.Contains("My Lodge", shown)
        Assert.Contains("Club sandwich", shown)
        Assert.Contains("90", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub VatReportOfTheMainWindowShowsThePaymentsOfThePeriodWithTheirVat()
        LoadReports(#11/2/2026#, #11/3/2026#)
        Dim shown As String = Nothing
        WhenShown(Of rptCollection)(Sub(r)
                                        shown = ReportWindowText(r)
                                        r.Close()
                                    End Sub)
        GetType(frmMain).GetMethod("GenerateVATReport", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms().frmMain, New Object() {#11/2/2026#, #11/3/2026#})
        Dim legacy = LegacyReport(Sub(f)
                                      f.dtVATS.Value = #11/2/2026# : f.dtVATE.Value = #11/3/2026#
                                      Click(f, "cmdVATReport_Click")
                                  End Sub)

        ' The payments of 120 and 80, VAT included: 200 at the company's 15% holds a VAT of 26.09 on 173.91, in the
        ' main window's report and in the legacy Reports window's.
        For Each seen In {shown, legacy}
            Assert.NotNull(seen)
            Assert.Contains("VAT Report", seen)
            Assert.Contains("My Lodge", seen)
            Assert.Contains(FormatCurrency(26.09, 2), seen)
            Assert.Contains(FormatCurrency(173.91, 2), seen)
        Next
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub OutstandingDepositsListsAReservationWithoutAnyDeposit()
        SeedReservationsWithDeposits()
        Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name) VALUES (3, 'Brown', 'Cleo')")
        Cnn.Execute("INSERT INTO room_reservation (room_res_no, guest_id, room_no, date_reserved, lenght_of_stay, status, rate_new) VALUES (9, 3, '101', '2026/12/24', '2026/12/25', 'Reserved', 200)")
        Cnn.Execute("INSERT INTO room_reservation_night_audit (room_res_no, room_no, room_night_audit_date, room_night_audit_total) VALUES (9, '101', '2026/12/24', 200)")
        Dim shown = RunReport("rptcurrentoutstandingprofit")

        Assert.Contains("Brown", shown)
        Assert.Contains("Smith", shown)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>LoadReports for 2 and 3 November, the loaded nights then at three levy rates: 450 at 0, 450 at 5 and 100 at 10.</summary>
    Private Shared Sub LoadNightsAtThreeLevies()
        LoadReports(#11/2/2026#, #11/3/2026#)
        cnnDBreport.Execute("UPDATE aroom_transaction_night_audit SET room_night_audit_TLevy = 5 WHERE NightAuditID = 2")
        cnnDBreport.Execute("INSERT INTO aroom_transaction_night_audit (room_trans_no, room_trans_date, room_no, rateID, room_night_audit_date, room_night_audit_total, room_night_audit_TLevy, NightAuditID) VALUES (5, '2026/11/02', '101', 1, '2026/11/03', 100, 10, 2)")
    End Sub

    <Fact>
    Public Sub NtbReportShowsEveryLevyRateOfTheLoadedNights()
        LoadNightsAtThreeLevies()
        Dim shown = RunReport("rptnbtreport")

        Assert.DoesNotContain("There are no records", shown)
        Assert.Contains("450.00", shown)
        Assert.Contains("100.00", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub VatReportShowsEveryLevyRateOfTheLoadedNights()
        LoadNightsAtThreeLevies()
        Dim shown = RunReport("rptvatreport")

        Assert.DoesNotContain("There are no records", shown)
        Assert.Contains("450.00", shown)
        Assert.Contains("100.00", shown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ReportViewerSaysWhenTheMailIsNotSent()
        TestDb.Reset()
        IO.File.WriteAllText("C:\4LODGE\EmailTemplate\StatementEmailTemplate_LODGE.html", "<p>Your statement</p>")
        ' No mail sink answers on the program's SmtpPort.
        Dim r = Report("Statement")
        With Forms().frmReportShow
            .Text = "CheckOut"
            .mReport = r
            .CrViewer1.ReportSource = r
            .btnEmail.Tag = "Room12"
            .btnEmail.AccessibleDescription = "guest@example.com"
            .btnEmail.Visible = True
        End With
        WhenShown(Of frmReportShow)(Sub(f)
                                        f.btnEmail.PerformClick()
                                        PressEsc(f)
                                    End Sub)
        Forms().frmReportShow.ShowDialog()

        Assert.Contains("Email could not be sent to : guest@example.com", Assert.Single(Messages))
    End Sub
End Class

''' <summary>
''' Area P, the room letters (reservation letter, registration card), their e-mail and the room forms' Print
''' Summary, against the rooms, rate and guest of RoomFixture (AreaRTests.vb), with the letter bodies and e-mail
''' templates the program ships (001_LODGE/src) laid out where it reads them.
''' </summary>
<Collection("Program")>
Public Class AreaPLetterTests
    Inherits WindowTests

    ''' <summary>Reservation 40 of guest 1 in room 102, today for two nights of 180 at the seeded rate.</summary>
    Private Shared Sub Reservation()
        Seed()
        Cnn.Execute("insert into room_reservation (room_res_no, guest_id, inv_guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status, room_adults, room_childs) values (40, 1, 1, '102', '" & Today & "', '" & Today & "', '" & Today.AddDays(2) & "', 'Confirmed', 2, 0)")
        Cnn.Execute("insert into room_reservation_rate (room_res_no, room_no, rateID, typeID, rateDesc, rateWDay1Adult) select 40, '102', rateID, typeID, rateDesc, rateWDay1Adult from room_rate")
        Cnn.Execute("insert into room_reservation_night_audit (room_res_no, room_no, rateID, room_night_audit_date, room_night_audit_total) values (40, '102', " & RateID & ", '" & Today & "', 180), (40, '102', " & RateID & ", '" & Today.AddDays(1) & "', 180)")
        Cnn.Execute("update company set Company_DepositPercent = 20, Company_DepositDays = 10")
    End Sub

    ''' <summary>
    ''' The main window with reservation 40's chart cell selected (the chart redraw it starts as it is made is
    ''' stopped: it would refill the cells).
    ''' </summary>
    Private Shared Function CellOf40() As frmMain
        Dim main = LODGE.My.MyProject.Forms.frmMain
        main.Timer1.Enabled = False
        SelectCell("102", "40")
        Return main
    End Function

    ''' <summary>
    ''' Runs a chart-cell action of the main window on reservation 40's cell with the shipped letter body beside
    ''' the program, answering message boxes by rules; the text the report viewer showed (left with its Exit button).
    ''' </summary>
    Private Shared Function FromCell(ByVal body As String, ByVal action As Action(Of frmMain), ByVal ParamArray rules() As String) As String
        Dim shown As String = Nothing
        Dim template = Application.StartupPath & "\" & body
        IO.File.Copy(IO.Path.Combine(TestDb.Root, "001_LODGE", "src", body), template, True)
        Try
            Using d As New OBDialogs(rules)
                d.On(Of frmReportShow)(Sub(v)
                                           shown = v.CrViewer1.Controls(0).Text
                                           v.cmdClose.PerformClick()
                                       End Sub)
                action(CellOf40())
            End Using
        Finally
            IO.File.Delete(template)
        End Try
        Return shown
    End Function

    <Fact>
    Public Sub CheckIn_ShowsTheRegistrationCardWithItsBody()
        Reservation()
        Dim shown = FromCell("4LODGE_SIGN-IN.txt", Sub(m) m.mnuConfirmationC_Click(Nothing, EventArgs.Empty), "Are you sure you wish to Check-In=Yes")

        Assert.Contains("Registration Card", shown)
        Assert.Contains("JOHN SMITH", shown)
        Assert.Contains("The charges for your stay as set out above come to " & FormatCurrency(360, 2), shown)
    End Sub

    <Fact>
    Public Sub CheckIn_OfAGuestWithoutAMiddleInitial_ShowsTheRegistrationCard()
        Reservation()
        Cnn.Execute("update guest set mi = NULL where guest_id = 1")
        Dim shown = FromCell("4LODGE_SIGN-IN.txt", Sub(m) m.mnuConfirmationC_Click(Nothing, EventArgs.Empty), "Are you sure you wish to Check-In=Yes")

        Assert.Contains("Registration Card", shown)
        Assert.Contains("JOHN SMITH", shown)
    End Sub

    <Fact>
    Public Sub ReservationConfirmation_OfTheChartCellShowsTheGuestAndTheLetterBody()
        Reservation()
        Dim shown As String = Nothing
        Dim template = Application.StartupPath & "\4LODGE.txt"
        IO.File.Copy(IO.Path.Combine(TestDb.Root, "001_LODGE", "src", "4LODGE.txt"), template, True)
        Try
            Using d As New OBDialogs()
                d.On(Of rptCollection)(Sub(r)
                                           shown = String.Join(vbLf, r.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).Select(Function(x) x.Text))
                                           r.Close()
                                       End Sub)
                GetType(frmMain).GetMethod("GenerateReport", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(CellOf40(), Nothing)
            End Using
        Finally
            IO.File.Delete(template)
        End Try

        Assert.Contains("MR JOHN SMITH", shown)
        Assert.Contains("Thank you for choosing us for your stay.", shown)
    End Sub

    <Fact>
    Public Sub CheckIn_ShowsTheStaysRateAndDepositOnTheRegistrationCard_OrUnknownWithoutARate()
        Reservation()
        Dim shown = FromCell("4LODGE_SIGN-IN.txt", Sub(m) m.mnuConfirmationC_Click(Nothing, EventArgs.Empty), "Are you sure you wish to Check-In=Yes")
        Assert.Contains("Standard  @  " & FormatCurrency(Day1, 2), shown)

        ' Without a rate or a priced night.
        Reservation()
        Cnn.Execute("delete from room_reservation_rate where room_res_no = 40")
        Cnn.Execute("delete from room_reservation_night_audit where room_res_no = 40")
        ' The deposit taken in two parts: the card shows their total.
        Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, date_reserved, deposit, cash) values (40, 1, '102', '" & Today & "', 40000, 40000), (40, 1, '102', '" & Today & "', 500, 500)")
        shown = FromCell("4LODGE_SIGN-IN.txt", Sub(m) m.mnuConfirmationC_Click(Nothing, EventArgs.Empty), "Are you sure you wish to Check-In=Yes")
        Assert.Contains("UNKNOWN", shown)
        Assert.Contains(FormatCurrency(40500, 2), shown)
        Assert.Contains("come to " & FormatCurrency(0, 2), shown)
    End Sub

    <Fact>
    Public Sub CheckIn_OfReservationNumber40000_MakesTheStay()
        Reservation()
        For Each table In {"room_reservation", "room_reservation_rate", "room_reservation_night_audit"}
            Cnn.Execute("update " & table & " set room_res_no = 40000 where room_res_no = 40")
        Next
        LODGE.My.MyProject.Forms.frmMain.Timer1.Enabled = False
        SelectCell("102", "40000")
        Using d As New OBDialogs("Are you sure you wish to Check-In=Yes")
            d.On(Of frmReportShow)(Sub(v) v.cmdClose.PerformClick())
            LODGE.My.MyProject.Forms.frmMain.mnuConfirmationC_Click(Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("CHECKED-IN", getRS("select status from room_reservation where room_res_no = 40000").Fields(0).Value)
        Assert.Equal(2, getRS("select room_trans_no from room_transaction_night_audit where room_trans_no = (select room_trans_no from room_transaction where room_res_no = 40000)").RecordCount)
    End Sub

    <Fact>
    Public Sub ReservationLetter_ShowsItsBody()
        Reservation()
        Dim shown = FromCell("4LODGE.txt", Sub(m) m.mnuReprint_Click(Nothing, EventArgs.Empty))

        Assert.Contains("Quotation for your reservation", shown)
        Assert.Contains("a deposit of 20.00% of the total amount of " & FormatCurrency(360, 2) & ", that is " & FormatCurrency(72, 2) & ", by " & Today.AddDays(10), shown)

        ' The older reprint of the letter, the deposit taken in two parts: it shows their total and is no quotation.
        Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, date_reserved, deposit, cash) values (40, 1, '102', '" & Today & "', 0.4, 0.4), (40, 1, '102', '" & Today & "', 40000, 40000)")
        shown = FromCell("4LODGE.txt", Sub(m) GetType(frmMain).GetMethod("GenerateRePrint_OLD", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {40}))
        Assert.Contains(FormatCurrency(40000.4, 2), shown)
        Assert.DoesNotContain("Quotation for your reservation", shown)
    End Sub

    ''' <summary>The one mail the mail sink (on the port the program's SmtpPort setting names) received while send ran.</summary>
    Private Shared Function Mailed(ByVal send As Action) As String
        Dim mailDir = IO.Path.Combine(TestDb.Machine, "mail")
        If IO.Directory.Exists(mailDir) Then IO.Directory.Delete(mailDir, True)
        Using sink = Process.Start("python3", "'" & TestDb.Root & "/stubs/mailsink/mailsink.py' '" & mailDir & "' " & Configuration.ConfigurationManager.AppSettings("SmtpPort"))
            Threading.Thread.Sleep(1000)
            Try
                send()
            Finally
                sink.Kill()
            End Try
        End Using
        Return IO.File.ReadAllText(Assert.Single(IO.Directory.GetFiles(mailDir, "*.eml")))
    End Function

    <Fact>
    Public Sub CheckInCardEmailed_LandsInTheMailSinkWithItsPdf_AndTheChartGoesOn()
        Reservation()
        ' The templates where the program copies them from, none yet where it sends them from.
        Dim from = IO.Path.Combine(TestDb.Machine, "C:\Temp4LODGE\EmailTemplate\")
        IO.Directory.CreateDirectory(from)
        For Each html In IO.Directory.GetFiles(IO.Path.Combine(TestDb.Root, "001_LODGE", "src", "EmailTemplate"))
            IO.File.Copy(html, IO.Path.Combine(from, IO.Path.GetFileName(html)), True)
        Next
        IO.File.Delete("C:\4LODGE\EmailTemplate\StatementEmailTemplate_LODGE.html")
        Dim mail = Mailed(Sub()
                              Using d As New OBDialogs("email the reservation quote=Yes")
                                  UpToSummary(Of frmCheckin_NEW)(NextFriday(), NextFriday().AddDays(2), 2, 0, "101").cmdSummUpdate.PerformClick()
                                  Assert.True(d.SaidAny("Email sent successfully to : john@example.com"))
                              End Using
                          End Sub)
        Assert.Contains("Your Reservation details from My Lodge", mail)
        Assert.Contains("Dear Guest", mail)
        Assert.Matches("filename=.*Reservation_.*\.pdf", mail)

        ' The viewer that sent it is no disposed window left among the open ones (the next modal window would use it),
        ' and the next message box of the chart shows and takes its answer.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.IsDisposed)
        Using d As New OBDialogs("Are you sure you wish to confirm=Yes")
            CellOf40().mnuConfirmationRes_Click(Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("has been confirmed"))
        End Using
    End Sub

    <Fact>
    Public Sub PrintSummary_PrintsTheSummaryText_OrSaysNoPrinterIsInstalled()
        Seed()
        Dim printDir = IO.Path.Combine(TestDb.Machine, "printer")
        If IO.Directory.Exists(printDir) Then IO.Directory.Delete(printDir, True)
        Try
            Using d As New OBDialogs(DialogResult.OK)
                Dim f = UpToSummary(Of frmCheckin_NEW)(NextFriday(), NextFriday().AddDays(2), 2, 0, "101")
                f.cmdPSumm.PerformClick()
                Assert.True(d.SaidAny("No printers are installed."))
                IO.Directory.CreateDirectory(IO.Path.Combine(printDir, "Office"))
                f.cmdPSumm.PerformClick()
            End Using
            Dim printed = IO.File.ReadAllText(Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(printDir, "Office"))))
            Assert.Matches("Room Number +: +101", printed)
            Assert.Contains("Standard", printed)
        Finally
            If IO.Directory.Exists(printDir) Then IO.Directory.Delete(printDir, True)
        End Try
    End Sub
End Class
