' Area R (reservations and guests): each job through the forms' own handlers, as a user drives them
' (fields set, buttons clicked), against the test database; then the rules the jobs rest on.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

''' <summary>
''' What the reservation and check-in tests share: a room type with rooms 101 and 102 (two adults
''' each), a default rate over the coming year built from rate-builder rows, a guest, and a hand on
''' the modal boxes a step opens.
''' </summary>
Friend Module RoomFixture
    ' Price of the rate: weekday / weekend, per adult position, extra adult and child.
    Public Const Day1 As Decimal = 100, Day2 As Decimal = 80, DayExtra As Decimal = 50, DayChild As Decimal = 30
    Public Const End1 As Decimal = 150, End2 As Decimal = 120, EndExtra As Decimal = 70, EndChild As Decimal = 40
    Public Const Levy As Decimal = 5
    Public RateID As Integer

    ''' <summary>The test database with the rooms, the rate (covering from today to rateTo) and guest 1.</summary>
    Public Sub Seed(Optional ByVal rateTo As Date = Nothing)
        TestDb.Reset()
        If rateTo = Nothing Then rateTo = Today.AddDays(365)
        Cnn.Execute("insert into room_type (typeCode, typeDesc) values ('DBL', 'Double Room')")
        Dim typeID = TestDb.Scalar("select max(typeID) from room_type")
        Cnn.Execute("insert into room (room_no, typeID, status, maxAdult) values ('101', " & typeID & ", 'VACANT', 2)")
        Cnn.Execute("insert into room (room_no, typeID, status, maxAdult) values ('102', " & typeID & ", 'VACANT', 2)")
        Cnn.Execute("insert into room_rate (typeID, rateCode, rateFromDate, rateToDate, rateDesc, rateChildNotChargable, rateWDay1Adult, rateWEnd1Adult, rate_ChargeTourLevy, rateDefault) values (" &
                    typeID & ", 'STD', '" & Today.AddDays(-1) & "', '" & rateTo & "', 'Standard', 1, " & Day1 & ", " & End1 & ", " & Levy & ", 1)")
        RateID = TestDb.Scalar("select max(rateID) from room_rate")
        ' rateBuilderWType 0 weekday / 1 weekend, AType 0 adult / 1 child, Adults = position (0 = extra).
        For Each b In {({0, 0, 1, Day1}), ({0, 0, 2, Day2}), ({0, 0, 0, DayExtra}), ({0, 1, 0, DayChild}),
                       ({1, 0, 1, End1}), ({1, 0, 2, End2}), ({1, 0, 0, EndExtra}), ({1, 1, 0, EndChild})}
            Cnn.Execute("insert into rate_builder (rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) values (" &
                        RateID & ", 1, " & b(3) & ", " & b(0) & ", " & b(1) & ", " & b(2) & ")")
        Next
        Cnn.Execute("insert into guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) values (1, 'Smith', 'John', 'A', '1 Main Road', '40', 'Male', 'Kenya', '123', 'Acme', '0', '0', 'john@example.com', 'Nill')")
        Cnn.Execute("insert into country (cName) values ('Kenya')")
    End Sub

    ''' <summary>The next Friday at least a week ahead: a stay from it has a weekday night, then Saturday.</summary>
    Public Function NextFriday() As Date
        Dim d = Today.AddDays(7)
        While d.DayOfWeek <> DayOfWeek.Friday
            d = d.AddDays(1)
        End While
        Return d
    End Function

    ''' <summary>The calendar cell the main window hands the forms: the room's row, no date column.</summary>
    Public Sub SelectCell(ByVal roomNo As String, Optional ByVal data As String = "")
        ReDim arrTag(1, 2)
        ReDim arrData(1, 2)
        arrTag(0, 1) = roomNo
        arrData(0, 0) = data
        nRow = 0
        nCol = 0
    End Sub

    ''' <summary>A row click on a list: the row is selected and the control's click raised.</summary>
    Public Sub ClickRow(ByVal list As AxMSComctlLib.AxListView, ByVal text As String)
        For Each row As ListViewItem In list.Items
            row.Selected = (row.Text = text)
        Next
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A new reservation or check-in form (T) on the cell of roomNo, filled in for guest 1 and made up to the
    ''' summary ("Next"), as the user fills it.
    ''' </summary>
    Public Function UpToSummary(Of T As {Form, New})(ByVal arrival As Date, ByVal departure As Date, ByVal adults As Integer, ByVal children As Integer, ByVal roomNo As String) As T
        SelectCell(roomNo)
        Dim f As New T
        f.Show()
        ' The two forms have the same fields (Friend, so found by name).
        Dim field = Function(name As String) As Object
                        Return f.Controls.Find(name, True)(0)
                    End Function
        field("lblGuestCode").Text = "1"
        field("datelbl").Text = arrival
        field("txtEndDate").Text = departure
        field("lblNights").Text = (departure - arrival).Days
        field("txtAdults").Value = adults
        field("txtChilds").Value = children
        field("cmdClose").PerformClick()
        Return f
    End Function

    ''' <summary>The edit form (T) opened on the chart cell of room 101 that holds stay or reservation no.</summary>
    Public Function OpenEdit(Of T As {Form, New})(ByVal no As Integer) As T
        SelectCell("101", CStr(no))
        Dim f As New T
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' A chart cell's item (the main window's handler named item) on the cell of room 101 holding data:
    ''' the form it opens (T) is filled by fill, then Next and the summary's save button are pressed,
    ''' every other window answered No (said). True when the form opened on its fields (summary tabs
    ''' and guest page hidden) and showed the summary tabs at Next.
    ''' </summary>
    Public Function FromCell(Of T As Form)(ByVal data As String, ByVal item As String, ByVal fill As Action(Of T), Optional ByRef said As OBDialogs = Nothing) As Boolean
        Dim shown As Boolean
        SelectCell("101", data)
        Using d As New OBDialogs(DialogResult.No)
            d.On(Of T)(Sub(f)
                           Dim field = Function(name As String) f.Controls.Find(name, True)(0)
                           shown = Not field("TabControl1").Visible AndAlso Not field("Frame1").Visible
                           fill(f)
                           CType(field("cmdClose"), Button).PerformClick()
                           shown = shown AndAlso field("TabControl1").Visible
                           CType(field("cmdSummUpdate"), Button).PerformClick()
                       End Sub)
            CallByName(LODGE.My.MyProject.Forms.frmMain, item, CallType.Method, Nothing, EventArgs.Empty)
            said = d
        End Using
        Return shown
    End Function

    Public Function Count(ByVal sql As String) As Integer
        Return CInt(TestDb.Scalar(sql))
    End Function

    ''' <summary>The lines the program's audit trail (AuditTrack) wrote today.</summary>
    Public Function AuditText() As String
        Dim file = serverPath & "\Log\4LodgeLog" & Now.ToString("yyyyMMdd") & ".txt"
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function
End Module

<Collection("Program")>
Public Class AreaRTests
    Inherits WindowTests

    ''' <summary>A new reservation of room 101 for guest 1, made up to the summary ("Next").</summary>
    Private Function Reserve(ByVal arrival As Date, ByVal departure As Date, ByVal adults As Integer, ByVal children As Integer, Optional ByVal roomNo As String = "101") As Reservation_NEW
        Return UpToSummary(Of Reservation_NEW)(arrival, departure, adults, children, roomNo)
    End Function

    <Fact>
    Public Sub NewReservation_SavesTheBookingItsRateAndEachNightPriced()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = Reserve(fri, fri.AddDays(2), 2, 1)
            f.cmdSummUpdate.PerformClick()
            Dim resNo = TestDb.Scalar("select max(room_res_no) from room_reservation")
            Assert.Equal("Not Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = " & resNo))
            Assert.Equal("101", TestDb.Scalar("select room_no from room_reservation where room_res_no = " & resNo))
            Assert.Equal(1, CInt(TestDb.Scalar("select guest_id from room_reservation where room_res_no = " & resNo)))
            Assert.Equal(RateID, CInt(TestDb.Scalar("select rateID from room_reservation_rate where room_res_no = " & resNo)))
            ' Friday is priced as a weekday, Saturday as weekend; the one child is free.
            Assert.Equal(Day1 + Day2, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri & "'")))
            Assert.Equal(End1 + End2, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
            Assert.Equal(Levy, CDec(TestDb.Scalar("select max(room_night_audit_TLevy) from room_reservation_night_audit where room_res_no = " & resNo)))
            Assert.Equal(0, Count("select count(*) from room_reservation_rate_tran where room_res_no = " & resNo))
            Assert.Equal(1, Count("select count(*) from room_reservation"))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_SavesItsOwnRowAndRates_NotThoseOfAReservationOpenedAfterIt()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            ' Room 101 is being reserved when a reservation of room 102 is opened (as at another workstation).
            SelectCell("101")
            Dim f As New Reservation_NEW
            f.Show()
            SelectCell("102")
            Dim other As New Reservation_NEW
            other.Show()
            Dim resNo = f.lblTransCode.Text
            f.lblGuestCode.Text = "1"
            f.datelbl.Text = fri
            f.txtEndDate.Text = fri.AddDays(2)
            f.lblNights.Text = 2
            f.txtAdults.Value = 2
            f.cmdClose.PerformClick()
            f.cmdSummUpdate.PerformClick()
            Assert.Equal("101", TestDb.Scalar("select room_no from room_reservation where room_res_no = " & resNo))
            Assert.Equal(2, Count("select count(*) from room_reservation_night_audit where room_res_no = " & resNo))
            Assert.Equal(0, Count("select count(*) from room_reservation where room_no is not null and room_res_no = " & other.lblTransCode.Text))
            Assert.Equal(0, Count("select count(*) from room_reservation_rate_builder where room_res_no = " & other.lblTransCode.Text))
            Assert.Equal(8, Count("select count(*) from room_reservation_rate_builder"))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_ChargesAdultsAboveTheRoomAndChildrenAboveTheFreeOne()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Reserve(fri, fri.AddDays(2), 3, 2)
            Dim resNo = TestDb.Scalar("select max(room_res_no) from room_reservation")
            Assert.Equal(Day1 + Day2 + DayExtra + DayChild, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri & "'")))
            Assert.Equal(End1 + End2 + EndExtra + EndChild, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_AtARoomWiseRate_PricesTheNightPastItsEndAtTheRoomPrice()
        Dim fri = NextFriday()
        ' The room-wise default rate ends on the Friday; the Saturday lies only in another rate, not a default one.
        Seed(fri)
        Cnn.Execute("update room_rate set IsRoomWiseRate = 1")
        Cnn.Execute("insert into room_rate (typeID, rateCode, rateFromDate, rateToDate, rateDesc, rateChildNotChargable, rateWDay1Adult, rateWEnd1Adult, rate_ChargeTourLevy, rateDefault) select typeID, 'LTR', '" & fri.AddDays(1) & "', '" & fri.AddDays(30) & "', 'Later', 1, 60, 90, 0, 0 from room_type")
        Using d As New OBDialogs(DialogResult.No)
            Dim f = Reserve(fri, fri.AddDays(2), 2, 0)
            Assert.Equal(Day1, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & f.lblTransCode.Text & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
            Assert.Equal(FormatNumber(2 * Day1, 2), f.lblTotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_OpensOnTheCellsRoomWithTheDefaultRate_AndUndoRemovesOnlyItsOwnRow()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Reserve(fri, fri.AddDays(2), 2, 0).cmdSummUpdate.PerformClick()
            Dim kept = TestDb.Scalar("select max(room_res_no) from room_reservation")
            SelectCell("102")
            Dim f As New Reservation_NEW
            f.Show()
            Assert.Equal("102", f.lblRoomNo.Text)
            Assert.Equal("Double Room", f.lblRoomNoCat.Text)
            Assert.Equal(RateID, CInt(f.lblRoomRate.Tag))
            Assert.Equal(CStr(Today), f.datelbl.Text)
            Assert.Equal(2, Count("select count(*) from room_reservation"))
            f.cmdExit.PerformClick()
            Assert.Equal(1, Count("select count(*) from room_reservation"))
            Assert.Equal(kept, TestDb.Scalar("select room_res_no from room_reservation"))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_ClosedBeforeReserving_LeavesNothingBehind()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = Reserve(fri, fri.AddDays(2), 2, 0)
            Assert.Equal(2, Count("select count(*) from room_reservation_night_audit"))
            f.Close()
            Assert.Equal(0, Count("select count(*) from room_reservation"))
            Assert.Equal(0, Count("select count(*) from room_reservation_night_audit"))
            Assert.Equal(0, Count("select count(*) from room_reservation_rate_tran"))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_FromAnEmptyCell_OpensOnItsFields_AsksForTheCheckoutDate_AndShowsTheSummary()
        Seed()
        Dim fri = NextFriday()
        Dim d As OBDialogs = Nothing
        ' The licence gate's first refusal only stamps the day its grace period starts.
        FromCell(Of Reservation_NEW)("", "mnuResRoomC_Click", Nothing)
        Assert.True(FromCell(Of Reservation_NEW)("", "mnuResRoomC_Click",
            Sub(f)
                f.cmdClose.PerformClick()
                f.lblGuestCode.Text = "1"
                f.datelbl.Text = fri
                f.txtAdults.Value = 2
                f.cmdClose.PerformClick()
                f.txtEndDate.Text = fri.AddDays(2)
                f.lblNights.Text = 2
            End Sub, d))
        Assert.True(d.SaidAny("Please select/create guest"))
        Assert.True(d.SaidAny("Please enter the Checkout Date"))
        Assert.Equal(2, Count("select count(*) from room_reservation_night_audit"))
    End Sub

    <Fact>
    Public Sub NewReservation_IsRefusedWhenNoRateCoversANight()
        Seed(NextFriday())
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f = Reserve(fri, fri.AddDays(2), 2, 0)
            Assert.True(d.SaidAny("You do not have any Room Rate available"))
            Assert.False(f.frmSumm.Visible)
            Assert.Equal(0, Count("select count(*) from room_reservation_night_audit"))
        End Using
    End Sub

    <Fact>
    Public Sub NewReservation_IsRefusedOverAnotherBookingOfTheRoom()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Reserve(fri, fri.AddDays(3), 2, 0).cmdSummUpdate.PerformClick()
            d.Said.Clear()
            Dim f = Reserve(fri.AddDays(1), fri.AddDays(2), 2, 0)
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(3, Count("select count(*) from room_reservation_night_audit"))
        End Using
    End Sub

    <Fact>
    Public Sub RoomList_MovesTheNewReservationToTheRoomPicked()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            SelectCell("101")
            Dim f As New Reservation_NEW
            f.Show()
            ClickRow(f.lvroom, "102")
            Assert.Equal("102", f.lblRoomNo.Text)
            Assert.Equal("102", TestDb.Scalar("select room_no from room_reservation_rate_tran where room_res_no = " & f.lblTransCode.Text))
            Assert.Equal(8, Count("select count(*) from room_reservation_rate_builder_tran where room_no = '102' and room_res_no = " & f.lblTransCode.Text))
        End Using
    End Sub

    ''' <summary>Reservation of room 101 from Friday for two nights, saved; its number.</summary>
    Private Function Booked(ByVal fri As Date) As Integer
        Reserve(fri, fri.AddDays(2), 2, 0).cmdSummUpdate.PerformClick()
        Return CInt(TestDb.Scalar("select max(room_res_no) from room_reservation"))
    End Function

    <Fact>
    Public Sub EditReservation_RepricesTheLongerStayAndWritesTheChangeToTheAuditTrail()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim resNo = Booked(fri)
            Dim f = OpenEdit(Of EditReservation_NEW)(resNo)
            Assert.Equal("Not Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = " & resNo))
            Assert.Equal(CStr(resNo), f.lblTransCode.Text)
            Assert.Equal(8, Count("select count(*) from room_reservation_rate_builder_tran_temp where room_res_no = " & resNo))
            f.txtEndDate.Text = fri.AddDays(3)
            f.cmdClose.PerformClick()
            f.cmdSummUpdate.PerformClick()
            Assert.Equal(fri.AddDays(3), CDate(TestDb.Scalar("select lenght_of_stay from room_reservation where room_res_no = " & resNo)))
            Assert.Equal(3, Count("select count(*) from room_reservation_night_audit where room_res_no = " & resNo))
            Assert.Equal(End1 + End2, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri.AddDays(2) & "'")))
            Assert.Equal(0, Count("select count(*) from room_reservation_rate_tran_temp"))
            Assert.Contains("has  made the following changes", AuditText())
        End Using
    End Sub

    <Fact>
    Public Sub EditReservation_FromItsCell_OpensOnItsFields_AndShowsTheSummaryAtNext()
        Seed()
        Dim fri = NextFriday()
        Dim resNo As Integer
        Using d As New OBDialogs(DialogResult.No)
            resNo = Booked(fri)
        End Using
        Assert.True(FromCell(Of EditReservation_NEW)(CStr(resNo), "mnuEditReservation_Click", Sub(f) f.txtEndDate.Text = fri.AddDays(3)))
        Assert.Equal(3, Count("select count(*) from room_reservation_night_audit where room_res_no = " & resNo))
    End Sub

    <Fact>
    Public Sub EditReservation_IsRefusedWhenTheNewDepartureFallsInAnotherBooking()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim first = Booked(fri)
            Reserve(fri.AddDays(3), fri.AddDays(6), 2, 0).cmdSummUpdate.PerformClick()
            Dim f = OpenEdit(Of EditReservation_NEW)(first)
            d.Said.Clear()
            f.txtEndDate.Text = fri.AddDays(5)
            f.cmdClose.PerformClick()
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(fri.AddDays(2), CDate(TestDb.Scalar("select lenght_of_stay from room_reservation where room_res_no = " & first)))
        End Using
    End Sub

    <Fact>
    Public Sub ReservationLetter_IsAQuotationUntilADepositIsHeld()
        Seed()
        Dim fri = NextFriday()
        Dim resNo As Integer
        Using New OBDialogs(DialogResult.No)
            resNo = Booked(fri)
        End Using
        ' Each letter has a hand of its own, which takes the viewer afresh however it was shown before.
        Using d As New OBDialogs(DialogResult.No)
            LODGE.My.MyProject.Forms.EditReservation_NEW.GenerateReport(resNo, False)
            Dim r = CType(d.Reports.Single(), cryReservation)
            Assert.Equal("Quotation for your reservation", r.lblInv.Text)
            Assert.Equal("2", r.lblLOS.Text)
            Assert.Equal("JOHN SMITH", r.lblName.Text)
        End Using
        Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, deposit) values (" & resNo & ", 1, '101', 100)")
        Using d As New OBDialogs(DialogResult.No)
            LODGE.My.MyProject.Forms.EditReservation_NEW.GenerateReport(resNo, False)
            Assert.NotEqual("Quotation for your reservation", CType(d.Reports.Single(), cryReservation).lblInv.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GroupReservation_ReservesTheAllocatedRoomForTheGroupGuest()
        Seed()
        Dim fri = NextFriday()
        SelectCell("101")
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmGroupReservation
            f.Show()
            f.txtGuestID.Text = "1"
            f.datelbl.Text = fri
            f.txtEndDate.Text = fri.AddDays(2)
            f.cmd_Next.PerformClick()
            ClickRow(f.lvroom, "102")
            f.Command1.PerformClick()
            Dim resNo = TestDb.Scalar("select max(room_res_no) from room_reservation")
            Assert.Equal("102", TestDb.Scalar("select room_no from room_reservation where room_res_no = " & resNo))
            Assert.Equal(1, CInt(TestDb.Scalar("select inv_guest_id from room_reservation where room_res_no = " & resNo)))
            Assert.Equal(Day1 + End1, CDec(TestDb.Scalar("select sum(room_night_audit_total) from room_reservation_night_audit where room_res_no = " & resNo)))
            Assert.Equal(CStr(resNo), f.lblReservationNo.Text)
            ' The same room over the same nights is refused.
            ClickRow(f.lvroom, "102")
            f.Command1.PerformClick()
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(1, Count("select count(*) from room_reservation"))
        End Using
    End Sub

    <Fact>
    Public Sub BanquetCheckout_ListsConfirmedUnpaidBookings_AndBillsTheBalanceAfterDeposits()
        Seed()
        For Each b In {"1, 'Confirmed', 0", "2, 'Not Confirmed', 0", "3, 'Confirmed', 1"}
            Cnn.Execute("insert into banquet_reservation (banquet_res_no, client_name, date_reserved, status, paid) select " & Split(b, ",")(0) & ", 'Acme', '" & Today & "', " & Split(b, ",")(1) & ", " & Split(b, ",")(2))
        Next
        Cnn.Execute("insert into banquet_res_details (banquet_res_no, banquet_no, engineering_no, meal_no, quantity, amount) values (1, 4, 0, 0, 1, 1000)")
        Cnn.Execute("insert into banquet_res_details (banquet_res_no, banquet_no, engineering_no, meal_no, quantity, amount) values (1, 4, 0, 0, 10, 500)")
        Cnn.Execute("insert into deposit (banquet_res_no, guest_id, room_no, deposit) values (1, 0, '4', 300)")
        bBanquetOut = True
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmConfirmation
            f.Show()
            Assert.Equal({"1"}, f.lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            ClickRow(f.lv, "1")
            Assert.Equal(2, f.brd.Items.Count)
            Assert.Equal("1500.00", f.Label8.Text)
            Assert.Equal("300.00", f.lbldep.Text)
            Assert.Equal("1200.00", f.TotalPayable.Text)
            f.cmdPreview.PerformClick()
            Dim r = CType(d.Reports.Single(), cryBillingBanquet)
            Assert.Equal("PRO-FORMA INVOICE", CType(r.Section6.ReportObjects("lblInv"), CrystalDecisions.CrystalReports.Engine.TextObject).Text)
            Assert.Equal(FormatCurrency(1200, 2), CType(r.Section9.ReportObjects("lblBalance"), CrystalDecisions.CrystalReports.Engine.TextObject).Text)
        End Using
    End Sub

    <Fact>
    Public Sub GuestEdit_SavesTheGuestAndWritesTheChangeToTheAuditTrail()
        Seed()
        LODGE.My.MyProject.Forms.frmGuestData.mowd = "edit"
        check_RS()
        rs.Open("select * from guest", Cnn)
        Dim f As New frmGuestDataEdit
        f.Show()
        f.data(0).Text = "1"
        f.fillType()
        f.txtLN.Text = "Smyth"
        f.cmdClose.PerformClick()
        Assert.Equal("Smyth", TestDb.Scalar("select last_name from guest where guest_id = 1"))
        Assert.Contains("LastName: from Smith to  Smyth", AuditText())
    End Sub

    <Fact>
    Public Sub CountryData_AddsTheCountry()
        Seed()
        LODGE.My.MyProject.Forms.frmCountry.mowd = "add"
        check_RS()
        rs.Open("select * from country order by cName asc", Cnn)
        Dim f As New frmCountryData
        f.Show()
        f.data(1).Text = "Ghana"
        f.cmdClose.PerformClick()
        Assert.Equal(1, Count("select count(*) from country where cName = 'Ghana'"))
    End Sub
    ''' <summary>
    ''' Two more rates of the room type: "Special" over the coming year (weekday 60 + 40, weekend
    ''' 90 + 60 for two adults) and "Short", which ends before the stay does. The Special's ID.
    ''' </summary>
    Private Function AddRates(ByVal fri As Date) As Integer
        Dim typeID = TestDb.Scalar("select typeID from room where room_no = '101'")
        Cnn.Execute("insert into room_rate (typeID, rateCode, rateFromDate, rateToDate, rateDesc, rateChildNotChargable, rateWDay1Adult, rateWEnd1Adult, rate_ChargeTourLevy, rateDefault) values (" & typeID & ", 'SHT', '" & Today.AddDays(-1) & "', '" & fri & "', 'Short', 1, 10, 10, 0, 0)")
        Cnn.Execute("insert into room_rate (typeID, rateCode, rateFromDate, rateToDate, rateDesc, rateChildNotChargable, rateWDay1Adult, rateWEnd1Adult, rate_ChargeTourLevy, rateDefault) values (" & typeID & ", 'SPC', '" & Today.AddDays(-1) & "', '" & Today.AddDays(365) & "', 'Special', 1, 60, 90, 0, 0)")
        Dim id = CInt(TestDb.Scalar("select max(rateID) from room_rate"))
        For Each b In {({0, 1, 60}), ({0, 2, 40}), ({1, 1, 90}), ({1, 2, 60})}
            Cnn.Execute("insert into rate_builder (rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) values (" & id & ", 1, " & b(2) & ", " & b(0) & ", 0, " & b(1) & ")")
        Next
        Return id
    End Function

    ''' <summary>In the rate picker: the row of the rate selected, then clicked or double-clicked.</summary>
    Private Shared Sub PickRate(ByVal f As frmRoomRateSelect, ByVal rateDesc As String, ByVal twice As Boolean)
        For Each row As ListViewItem In f.lv.Items
            row.Selected = (row.SubItems(1).Text = rateDesc)
        Next
        GetType(Control).GetMethod(If(twice, "OnDoubleClick", "OnClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lv, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub RatePicker_ListsTheRatesCoveringTheStay_AndTheOneDoubleClickedPricesEachNight()
        Seed()
        Dim fri = NextFriday()
        Dim special = AddRates(fri)
        Dim listed As String() = Nothing
        SelectCell("101")
        ' The picker writes to the rows of the form the program opens, the default instance.
        Dim f = LODGE.My.MyProject.Forms.Reservation_NEW
        Try
            Using d As New OnModal(Of frmRoomRateSelect)(Sub(p)
                                                             listed = p.lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
                                                             PickRate(p, "Special", True)
                                                         End Sub)
                f.Show()
                f.lblGuestCode.Text = "1"
                f.datelbl.Text = fri
                f.txtEndDate.Text = fri.AddDays(2)
                f.lblNights.Text = 2
                f.txtAdults.Value = 2
                f.cmdRateSelect.PerformClick()
                Assert.Empty(d.Said)
                Assert.Equal({"Special", "Standard"}, listed)
                Assert.Equal(special, CInt(f.lblRoomRate.Tag))
                Assert.Equal(special, CInt(TestDb.Scalar("select rateID from room_reservation_rate_tran where room_res_no = " & f.lblTransCode.Text)))
                f.cmdClose.PerformClick()
                Dim resNo = f.lblTransCode.Text
                Assert.Equal(100D, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri & "'")))
                Assert.Equal(150D, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
                Assert.Empty(d.Said)
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub RatePicker_LeftWithoutChoosing_KeepsTheRateTheBookingHad(ByVal withExit As Boolean)
        Seed()
        Dim fri = NextFriday()
        AddRates(fri)
        SelectCell("101")
        Dim f = LODGE.My.MyProject.Forms.Reservation_NEW
        Try
            Using d As New OnModal(Of frmRoomRateSelect)(Sub(p)
                                                             PickRate(p, "Special", False)
                                                             If withExit Then p.cmdExit.PerformClick() Else p.Close()
                                                         End Sub)
                f.Show()
                f.datelbl.Text = fri
                f.txtEndDate.Text = fri.AddDays(2)
                f.cmdRateSelect.PerformClick()
                Assert.Equal(RateID, CInt(f.lblRoomRate.Tag))
                Assert.Equal(RateID, CInt(TestDb.Scalar("select rateID from room_reservation_rate_tran where room_res_no = " & f.lblTransCode.Text)))
                Assert.Empty(d.Said)
            End Using
        Finally
            f.Close()
        End Try
    End Sub
    ''' <summary>A double click on the row of a list whose first column is text.</summary>
    Private Shared Sub DoubleClickRow(ByVal list As AxMSComctlLib.AxListView, ByVal text As String)
        For Each row As ListViewItem In list.Items
            row.Selected = (row.Text = text)
        Next
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ReservationInfo_ShowsTheBooking_AndSavesTheGuestPickedInstead()
        Seed()
        Dim fri = NextFriday()
        Cnn.Execute("insert into guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) values (2, 'Jones', 'Mary', 'B', '2 Hill Road', '30', 'Female', 'Kenya', '456', 'Acme', '0', '0', 'mary@example.com', 'Nill')")
        Dim f As New frmGuestInfo
        Try
            Using d As New OBDialogs(DialogResult.No)
                Dim resNo = Booked(fri)
                Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, deposit) values (" & resNo & ", 1, '101', 75)")
                f.depA(resNo, "R")
                f.Show()
                Assert.Equal("Smith", f.lblLName.Text)
                Assert.Equal("101", f.lblRoom.Text)
                Assert.Equal("2", f.lblLOS.Text)
                Assert.Equal("75.00", f.lblDep.Text)
                Assert.Equal(FormatNumber(Day1, 2), f.lblRoomRate.Text)
                f.cmdEditGuest.PerformClick()
                f.cmdGuestCode.PerformClick()
                DoubleClickRow(f.l, "2")
                f.cmdDoneEditingGuest.PerformClick()
                Assert.Equal(2, CInt(TestDb.Scalar("select guest_id from room_reservation where room_res_no = " & resNo)))
                Assert.Equal("Jones", f.lblLName.Text)
            End Using
        Finally
            f.Close()
        End Try
    End Sub
    ''' <summary>The main windows the tests made, kept (as the program keeps its own) and their chart redraw stopped.</summary>
    Private Shared ReadOnly Mains As New List(Of frmMain)

    ''' <summary>A main window (not shown) whose chart cell holds reservation resNo of room 101.</summary>
    Private Function MainOn(ByVal resNo As Integer) As frmMain
        Dim m As New frmMain
        m.Timer1.Enabled = False
        Mains.Add(m)
        SelectCell("101", CStr(resNo))
        Return m
    End Function

    <Fact>
    Public Sub Confirm_MarksTheReservationConfirmedAndWritesTheAuditTrail()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.Yes)
            Dim resNo = Booked(fri)
            MainOn(resNo).mnuConfirmationRes_Click(Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("Room Reservation No " & resNo & " has been confirmed"))
            Assert.Equal("Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = " & resNo))
            Assert.Contains("has  made a confirmation for reservation  No " & resNo, AuditText())
        End Using
    End Sub

    <Fact>
    Public Sub Confirm_AReservationNumberAbove32767()
        Seed()
        Cnn.Execute("insert into room_reservation (room_res_no, guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (40000, 1, '101', '" & Today & "', '" & Today.AddDays(7) & "', '" & Today.AddDays(8) & "', 'Not Confirmed')")
        Using d As New OBDialogs(DialogResult.Yes)
            MainOn(40000).mnuConfirmationRes_Click(Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("Room Reservation No 40000 has been confirmed"))
            Assert.Equal("Confirmed", TestDb.Scalar("select status from room_reservation where room_res_no = 40000"))
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_DeletesTheReservationWithItsRatesAndNights()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.Yes)
            Dim resNo = Booked(fri)
            MainOn(resNo).mnuConfirmationCancel_Click(Nothing, EventArgs.Empty)
            For Each table In {"room_reservation", "room_reservation_rate", "room_reservation_rate_builder", "room_reservation_night_audit"}
                Assert.Equal(0, Count("select count(*) from " & table & " where room_res_no = " & resNo))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_IsRefusedWhileTheReservationHoldsADeposit()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.Yes)
            Dim resNo = Booked(fri)
            Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, deposit) values (" & resNo & ", 1, '101', 100)")
            MainOn(resNo).mnuConfirmationCancel_Click(Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("Reservation cancellation is not allowed. Since there is a deposit of : " & FormatCurrency(100, 2)))
            Assert.Equal(1, Count("select count(*) from room_reservation where room_res_no = " & resNo))
            Assert.Equal(2, Count("select count(*) from room_reservation_night_audit where room_res_no = " & resNo))
        End Using
    End Sub

    <Fact>
    Public Sub GuestExport_WritesEveryGuestToTheCsvFile()
        Seed()
        Dim file = Application.StartupPath & "\4LODGE_Customer.csv"
        Dim f As New frmGuestData
        Try
            Using d As New OBDialogs(DialogResult.OK)
                f.Show()
                f.BtnExport.PerformClick()
                Assert.True(d.SaidAny("Guest File Exported and Saved as " & file))
                Dim lines = IO.File.ReadAllLines(file)
                Assert.Equal(2, lines.Length)
                Assert.StartsWith("""guest_id"",""last_name"",""first_name""", lines(0))
                Assert.StartsWith("1,""Smith"",""John"",""A"",""1 Main Road""", lines(1))
            End Using
        Finally
            f.Close()
            IO.File.Delete(file)
        End Try
    End Sub
    <Fact>
    Public Sub GroupReservation_FindsTheGuestBySearch_AndReservesAtTheRateChosen()
        Seed()
        Dim fri = NextFriday()
        Dim special = AddRates(fri)
        Cnn.Execute("insert into guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) values (2, 'Jones', 'Mary', 'B', '2 Hill Road', '30', 'Female', 'Kenya', '456', 'Acme', '0', '0', 'mary@example.com', 'Nill')")
        SelectCell("101")
        Dim f As New frmGroupReservation
        Try
            Using d As New OnModal(Of frmRoomRateSelect)(Sub(p) PickRate(p, "Special", True))
                f.Show()
                f.cmdSelectGuest.PerformClick()
                f.Option2.Checked = True
                f.cmbsearch.SelectedIndex = 1
                f.txtsearch.Text = "Jon"
                f.cmdSearch.PerformClick()
                Assert.Equal({"2"}, f.l.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                DoubleClickRow(f.l, "2")
                Assert.Equal("2", f.txtGuestID.Text)
                f.datelbl.Text = fri
                f.txtEndDate.Text = fri.AddDays(2)
                f.cmd_Next.PerformClick()
                ClickRow(f.lvroom, "102")
                f.cmdRateSelect.PerformClick()
                Assert.Equal(special, CInt(f.lblRoomRate.Tag))
                f.Command1.PerformClick()
                Assert.Empty(d.Said)
                Dim resNo = TestDb.Scalar("select max(room_res_no) from room_reservation")
                Assert.Equal(2, CInt(TestDb.Scalar("select guest_id from room_reservation where room_res_no = " & resNo)))
                Assert.Equal(special, CInt(TestDb.Scalar("select rateID from room_reservation_rate where room_res_no = " & resNo)))
                Assert.Equal(60D + 90D, CDec(TestDb.Scalar("select sum(room_night_audit_total) from room_reservation_night_audit where room_res_no = " & resNo)))
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>A click on the date of a month view of form f: the date is chosen and the form's handler runs.</summary>
    Private Shared Sub PickDate(ByVal f As Form, ByVal view As String, ByVal day As Date)
        Dim v = CType(f.Controls.Find(view, True)(0), AxMSComCtl2.AxMonthView)
        v.Value = day
        f.GetType().GetMethod(view & "_DateClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {v, New AxMSComCtl2.DMonthViewEvents_DateClickEvent(day)})
    End Sub

    <Fact>
    Public Sub NewAndEditedReservation_RefuseAnArrivalAfterTheCheckoutDate()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            SelectCell("101")
            Dim f As New Reservation_NEW
            f.Show()
            f.txtEndDate.Text = fri.AddDays(2)
            PickDate(f, "MonthView1", fri.AddDays(3))
            Assert.True(d.SaidAny("must not be later than checkout date"))
            Assert.False(f.cmdOut.Enabled)
            Assert.Equal("", f.datelbl.Text)
            f.Close()
            Dim resNo = Booked(fri)
            d.Said.Clear()
            Dim e = OpenEdit(Of EditReservation_NEW)(resNo)
            PickDate(e, "MonthView1", fri.AddDays(3))
            Assert.True(d.SaidAny("must not be later than checkout date"))
            Assert.False(e.cmdOut.Enabled)
            Assert.Equal(fri, CDate(e.datelbl.Text))
        End Using
    End Sub

    <Fact>
    Public Sub EditReservation_WithTheCheckoutClearedByAnEarlierDate_AsksForTheCheckoutDateAtNext()
        Seed()
        Using d As New OBDialogs(DialogResult.No)
            Dim fri = NextFriday()
            Dim e = OpenEdit(Of EditReservation_NEW)(Booked(fri))
            PickDate(e, "MonthView2", fri.AddDays(-1))
            Assert.Equal("", e.txtEndDate.Text)
            e.cmdClose.PerformClick()
            Assert.True(d.SaidAny("Please enter the Checkout Date..."))
        End Using
    End Sub

    <Fact>
    Public Sub EditReservation_ListsAndPicksAGuestWithNoMiddleInitialFaxOrEmail()
        Seed()
        Cnn.Execute("insert into guest (guest_id, last_name, first_name, address, tel_no) values (2, 'Jones', 'Mary', '2 Hill Road', '456')")
        Using d As New OBDialogs(DialogResult.No)
            Dim f = OpenEdit(Of EditReservation_NEW)(Booked(NextFriday()))
            d.Said.Clear()
            f.Option2.Checked = True
            Assert.Equal({"1", "2"}, f.l.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            DoubleClickRow(f.l, "2")
            Assert.Empty(d.Said)
            Assert.Equal("2", f.lblGuestCode.Text)
            Assert.Equal("2 Hill Road", f.txtAddress.Text)
            Assert.True(f.txtLN.ReadOnly)
        End Using
    End Sub
End Class

''' <summary>
''' Does what a user does in a modal form of type T once it shows (act, once), and answers every
''' other modal box with OK, keeping what it said. A dialog that ends itself with Dispose leaves
''' the windows beneath disabled under Mono; they are enabled again at the end, as the program's
''' idle handler does.
''' </summary>
Friend Class OnModal(Of T As Form)
    Implements IDisposable
    Private WithEvents Tick As New Timer With {.Interval = 50}
    Private Act As Action(Of T)
    Public ReadOnly Said As New List(Of String)

    Public Sub New(ByVal act As Action(Of T))
        Me.Act = act
        OBDialogs.Alive += 1
        Tick.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If TypeOf f Is T Then
                If Act Is Nothing Then Continue For
                Dim a = Act
                Act = Nothing
                a(CType(f, T))
                Continue For
            End If
            Dim text = f.Text
            For Each fld In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If fld.FieldType Is GetType(String) Then text &= " " & CStr(fld.GetValue(f))
            Next
            Said.Add(text)
            f.DialogResult = DialogResult.OK
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OBDialogs.Alive -= 1
        Tick.Stop()
        Tick.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Modal Then f.Enabled = True
        Next
    End Sub
End Class
