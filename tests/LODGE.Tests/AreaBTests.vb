' Area B: banquet bookings, halls and lookup lists, meals, extra charges and outlets (JOBS B1-B12),
' through the program's own forms against the test database; modal windows are answered by OBDialogs
' (Dialogs.vb).
Imports System.Windows.Forms

Friend Module BData
    ''' <summary>
    ''' A hall "Main Hall" (100 pax), a function, a set-up, an engineering option, a meal "Roast" at
    ''' 85.00 of the seeded type Buffet, and extra-charge items Coffee (20.00) and Sandwich (45.50).
    ''' </summary>
    Public Sub SeedBanquet()
        Exec("insert into banquet (banquet_no, location, pax) values (1, 'Main Hall', '100')")
        Exec("insert into [function] (function_no, description) values (1, 'Wedding')")
        Exec("insert into setup (setup_no, description) values (1, 'Theatre')")
        Exec("insert into engineering (eng_no, description) values (1, 'Sound')")
        Exec("insert into meal (meal_no, mealtype_no, description, price) values (1, 1, 'Roast', 85)")
        Exec("insert into food (food_no, description, price) values (1, 'Coffee', 20)")
        Exec("insert into food (food_no, description, price) values (2, 'Sandwich', 45.50)")
    End Sub

    ''' <summary>An unpaid booking (1 unless told) of the Main Hall on the day, from 11:30 (unless told) to 14:00.</summary>
    Public Sub SeedBooking(ByVal day As Date, Optional ByVal no As Integer = 1, Optional ByVal client As String = "Beta Club", Optional ByVal start As String = "11:30:00")
        Exec("insert into banquet_reservation (banquet_res_no, reservation_date, client_name, address, contact_no, date_reserved, time_start, time_end, function_no, setup_no, backdrop, meal_total, confirmation_date, time_served, status, guest_id, Paid) values (" & no & ", " & D(Today) & ", '" & client & "', 'Hill Road', '555', " & D(day) & ", '" & day.ToString("yyyy-MM-dd") & " " & start & "', '" & day.ToString("yyyy-MM-dd") & " 14:00:00', 1, 1, 'Red', 850, " & D(day) & ", '" & day.ToString("yyyy-MM-dd") & " 12:00:00', 'Not Confirmed', 0, 0)")
        Exec("insert into banquet_res_details (banquet_res_no, banquet_no, engineering_no, meal_no, quantity, amount) values (" & no & ", 1, 1, 1, 10, 850)")
    End Sub

    ''' <summary>
    ''' The booking form (default instance) filled as a user would: client, the day at 11:30-14:00,
    ''' the first function, set-up, hall, engineering and Buffet meal, quantity 10.
    ''' </summary>
    Public Function BookingForm(ByVal day As Date) As LODGE.frmBanquetRes
        LODGE.My.MyProject.Forms.frmBanquetRes = Nothing
        Dim f = LODGE.My.MyProject.Forms.frmBanquetRes
        f.Show()
        FillBooking(f, day)
        Return f
    End Function

    Public Sub FillBooking(ByVal f As LODGE.frmBanquetRes, ByVal day As Date)
        f.txtClient.Text = "Acme"
        f.txtAddress.Text = "2 Long Street"
        f.txtContactNo.Text = "555 0100"
        f.txtDateReserved.Value = day
        f.Combo1.Value = day.Date.AddHours(11.5)
        f.Combo2.Value = day.Date.AddHours(14)
        f.txtTimeServed.Value = day.Date.AddHours(12)
        f.txtConfirmDate.Value = Today.AddDays(5)
        f.cboFunc.SelectedIndex = 0
        f.cboSetup.SelectedIndex = 0
        f.cboLoc.SelectedIndex = 0
        f.cboEng.SelectedIndex = 0
        f.cboMealType.SelectedIndex = 0
        f.cboMealDes.SelectedIndex = 0
        f.txtQuantity.Text = "10"
        f.txtBackdrop.Text = "Blue"
    End Sub

    ''' <summary>The extra-charges form on stay 1 (Restaurant2 settles what it takes).</summary>
    Public Function ChargesForm(ByVal walkIn As Boolean) As LODGE.frmRestaurant
        LODGE.My.MyProject.Forms.frmRestaurant = Nothing
        LODGE.My.MyProject.Forms.Restaurant2 = Nothing
        Dim f = LODGE.My.MyProject.Forms.frmRestaurant
        f.Show()
        If walkIn Then
            f.cboGuestType.SelectedIndex = 1
        Else
            f.l.Items(0).Selected = True
            OBDialogs.CallPrivate(f, "l_ClickEvent", f.l, EventArgs.Empty)
        End If
        Return f
    End Function

    ''' <summary>Double-clicks an item of the list with a quantity and answers "another charge?" with No.</summary>
    Public Sub TakeItem(ByVal f As LODGE.frmRestaurant, ByVal item As Integer, ByVal quantity As String, ByVal settle As Func(Of Form, Boolean))
        f.lv.Items(item).Selected = True
        Using d As New OBDialogs(OBDialogs.Input(quantity), OBDialogs.Answer("No", "another charge"), settle)
            OBDialogs.CallPrivate(f, "lv_DblClick", f.lv, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
    End Sub
End Module

<Collection("LODGE")>
Public Class AreaBTests
    Inherits WindowTests

    ' B1: Banqueting > New Banquet Reservation: a booking writes its detail line, the header with the
    ' meal total (quantity x price) and the deposit taken (2,000.00 in full), and shows the confirmation
    ' letter.
    <Fact>
    Public Sub Booking_WritesDetailHeaderDeposit()
        Start()
        SeedBanquet()
        NoPrinter()
        Dim day = Today.AddDays(20)
        Dim amount As String = Nothing
        Dim letter As Object = Nothing
        OBDialogs.FromMenu("frmbanquetres",
            OBDialogs.Window(Of LODGE.frmBanquetRes)(Sub(f)
                                                         FillBooking(f, day)
                                                         amount = f.lblAmount.Text
                                                         f.cmdDeposit.PerformClick()
                                                         ' As Windows does once the tender pad (ended by Dispose) is gone.
                                                         f.Enabled = True
                                                         f.BtnUpdate.PerformClick()
                                                     End Sub),
            OBDialogs.Window(Of LODGE.frmSplitTenderDep)(Sub(p) OBDialogs.Tender(p, "200000")),
            OBDialogs.Answer("Yes", "Deposit"),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                         letter = r.CrViewer1.ReportSource
                                                         r.Close()
                                                     End Sub))
        ' The viewer, closed (not disposed) inside the booking's modal loop, is disposed now.
        LODGE.My.MyProject.Forms.frmReportShow = Nothing
        Assert.Equal("850.00", amount)
        Assert.IsType(Of LODGE.cryReserveBanquet)(letter)
        Assert.Equal(850D, CDec(TestDb.Scalar("select amount from banquet_res_details where banquet_res_no = 1 and banquet_no = 1 and meal_no = 1")))
        Assert.Equal(850D, CDec(TestDb.Scalar("select meal_total from banquet_reservation where banquet_res_no = 1")))
        Assert.Equal("Not Confirmed", TestDb.Scalar("select status from banquet_reservation where banquet_res_no = 1"))
        Assert.Equal(day.Date, CDate(TestDb.Scalar("select date_reserved from banquet_reservation where banquet_res_no = 1")).Date)
        Assert.Equal(2000D, CDec(TestDb.Scalar("select deposit from deposit where banquet_res_no = 1")))
        ' The next booking, saved without a deposit, takes no cash from this one's tender.
        OBDialogs.FromMenu("frmbanquetres",
            OBDialogs.Window(Of LODGE.frmBanquetRes)(Sub(f)
                                                         FillBooking(f, day.AddDays(1))
                                                         f.BtnUpdate.PerformClick()
                                                     End Sub),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.cmdClose.PerformClick()))
        Assert.Equal(0D, CDec(TestDb.Scalar("select cash from deposit where banquet_res_no = 2")))
    End Sub

    ' B1, B3: a booking saved through its form keeps its times, and the calendar shows it at those
    ' times; the letter's Exit closes the booking form.
    <Fact>
    Public Sub Booking_TimesShownOnCalendar()
        Start()
        SeedBanquet()
        Dim day = Today.AddDays(20)
        Dim shown As String = Nothing
        OBDialogs.FromMenu("frmbanquetres",
            OBDialogs.Window(Of LODGE.frmBanquetRes)(Sub(f)
                                                         FillBooking(f, day)
                                                         f.Combo2.Value = day.Date.AddHours(16).AddMinutes(43)
                                                         f.BtnUpdate.PerformClick()
                                                     End Sub),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.cmdClose.PerformClick()))
        OBDialogs.FromMenu("frmbanqdashboard",
            OBDialogs.Window(Of LODGE.frmBanqDashBoard)(Sub(f)
                                                            f.dtStart.Value = day
                                                            f.btnShow.PerformClick()
                                                            shown = CStr(f.Grd1.Rows(0).Cells(1).Value)
                                                            f.btnExit.PerformClick()
                                                        End Sub))
        Assert.Equal("11:30 AM - 4:43 PM", shown)
    End Sub

    ' The letter names the set-up chosen, and its body (the template beside the program) the deposit
    ' owed at the company's percent and the day it is due, the company's deposit days from today.
    <Fact>
    Public Sub Booking_LetterSetupAndDepositDue()
        Start()
        SeedBanquet()
        NoPrinter()
        Exec("update company set Company_DepositDays = 10, Company_DepositPercent = 20")
        Dim template = Application.StartupPath & "\4LODGE_BANQUET.txt"
        IO.File.WriteAllText(template, "Pay #5 by #4.")
        Try
            Dim f = BookingForm(Today.AddDays(20))
            Dim letter As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            Using d As New OBDialogs(OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r)
                                                                                  letter = r.CrViewer1.ReportSource
                                                                                  r.Dispose()
                                                                              End Sub))
                f.BtnUpdate.PerformClick()
                d.WaitAll()
                d.AssertNone()
            End Using
            Assert.Equal("Theatre", CType(letter.ReportDefinition.Sections("Section6").ReportObjects("lblSetup"), CrystalDecisions.CrystalReports.Engine.TextObject).Text)
            Assert.Equal("Pay " & FormatCurrency(170, 2) & " by " & Today.AddDays(10) & ".", CType(letter, LODGE.cryReserveBanquet).lblBody.Text)
        Finally
            IO.File.Delete(template)
        End Try
    End Sub

    ' A booking of the same hall, day and start time as an unpaid one is refused.
    <Fact>
    Public Sub Booking_TimeConflict_Refused()
        Start()
        SeedBanquet()
        Dim day = Today.AddDays(20)
        SeedBooking(day)
        Dim f = BookingForm(day)
        Using d As New OBDialogs(OBDialogs.Answer("OK", "Conflict Detected"))
            f.BtnUpdate.PerformClick()
            d.WaitAll()
            Assert.Equal(0, d.Left)
        End Using
        Assert.Equal(1, CInt(TestDb.Scalar("select count(*) from banquet_res_details")))
        f.Dispose()
    End Sub

    ' A booking for a day already past is refused.
    <Fact>
    Public Sub Booking_PastDate_Refused()
        Start()
        SeedBanquet()
        Dim f = BookingForm(Today.AddDays(-1))
        Dim shown As String = Nothing
        Using d As New OBDialogs(Function(w)
                                     shown = OBDialogs.Text(w)
                                     Return OBDialogs.Answer("OK")(w)
                                 End Function)
            f.BtnUpdate.PerformClick()
            d.WaitAll()
        End Using
        Assert.Contains("Reservation Date should not be less", shown)
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from banquet_res_details")))
        f.Dispose()
    End Sub

    ' An end time picked before the start time on the same afternoon is refused when the end picker
    ' is left (an evening start with a morning end runs overnight).
    <Fact>
    Public Sub Booking_EndBeforeStart_Refused()
        Start()
        SeedBanquet()
        Dim day = Today.AddDays(20)
        Dim f = BookingForm(day)
        f.Combo1.Value = day.Date.AddHours(14)
        f.Combo2.Value = day.Date.AddHours(13)
        Using d As New OBDialogs(OBDialogs.Answer("OK", "Time End must be higher than Time Start"))
            OBDialogs.CallPrivate(f, "Combo1_SelectedIndexChanged", f.Combo1, EventArgs.Empty)
            OBDialogs.CallPrivate(f, "Combo2_SelectedIndexChanged", f.Combo2, EventArgs.Empty)
            d.WaitAll()
            Assert.Equal(0, d.Left)
        End Using
        f.Dispose()
    End Sub

    ' B2: a booking double-clicked in the month view of the calendar opens to view, with its values,
    ' and cannot be changed.
    <Fact>
    Public Sub Booking_ViewOnly()
        Start()
        SeedBanquet()
        Dim day = Today.AddDays(20)
        SeedBooking(day)
        Dim shown As String = Nothing
        OBDialogs.FromMenu("frmbanqdashboard",
            OBDialogs.Window(Of LODGE.frmBanqDashBoard)(Sub(f)
                                                            f.dtStart.Value = day
                                                            f.btnShow.PerformClick()
                                                            f.Grd1.CurrentCell = f.Grd1.Rows(0).Cells(1)
                                                            OBDialogs.CallPrivate(f, "Grd1_CellDoubleClick", f.Grd1, New DataGridViewCellEventArgs(1, 0))
                                                            ' As Windows does once the booking (ended by Dispose) is gone.
                                                            f.Enabled = True
                                                            f.btnExit.PerformClick()
                                                        End Sub),
            OBDialogs.Window(Of LODGE.frmBanquetRes)(Sub(v)
                                                         shown = v.txtClient.Text & "|" & v.cboLoc.Text & "|" & v.BtnUpdate.Enabled
                                                         v.BtnExit.PerformClick()
                                                     End Sub))
        Assert.Equal("Beta Club|Main Hall(100)|False", shown)
    End Sub

    ' B3: Banqueting > Show Banqueting Bookings, day view: each booking in the hour row it starts in,
    ' of its hall, on the day of the event; a start at 11:30 in "11 AM - 12 PM", one at 23:30 in
    ' "11 PM - 12 AM". A booking without a start time, which stops the filling, is reported (in
    ' the month view the dashboard opens with, and in the day view).
    <Fact>
    Public Sub Dashboard_DayView_ShowsBookingOnEventDay()
        Start()
        SeedBanquet()
        Dim day = Today.AddDays(20)
        SeedBooking(day)
        SeedBooking(day, 2, "Late Club", "23:30:00")
        SeedBooking(day, 3, "No Time")
        Exec("update banquet_reservation set time_start = null where banquet_res_no = 3")
        Dim rows As New List(Of String)
        OBDialogs.FromMenu("frmbanqdashboard", OBDialogs.Answer("OK", "error"), OBDialogs.Window(Of LODGE.frmBanqDashBoard)(Sub(f)
                                                                                  f.cmbType.SelectedIndex = 1
                                                                                  f.dtStart.Value = day
                                                                                  f.btnShow.PerformClick()
                                                                                  For Each i In {10, 22}
                                                                                      rows.Add(f.Grd1.Rows(i).Cells(0).Value & ": " & CStr(f.Grd1.Rows(i).Cells(1).Value))
                                                                                  Next
                                                                                  f.btnExit.PerformClick()
                                                                              End Sub), OBDialogs.Answer("OK", "error"))
        Assert.Equal({"11 AM - 12 PM: 1 - Beta Club", "11 PM - 12 AM: 2 - Late Club"}, rows.ToArray())
    End Sub

    ' B3, day view: a time label double-clicked opens no booking (its slot's hour is no booking number).
    <Fact>
    Public Sub Dashboard_DayView_TimeLabelOpensNothing()
        Start()
        SeedBanquet()
        SeedBooking(Today.AddDays(20), 11)
        OBDialogs.FromMenu("frmbanqdashboard", OBDialogs.Window(Of LODGE.frmBanqDashBoard)(Sub(f)
                                                                                  f.cmbType.SelectedIndex = 1
                                                                                  f.btnShow.PerformClick()
                                                                                  f.Grd1.CurrentCell = f.Grd1.Rows(10).Cells(0)
                                                                                  OBDialogs.CallPrivate(f, "Grd1_CellDoubleClick", f.Grd1, New DataGridViewCellEventArgs(0, 10))
                                                                                  f.btnExit.PerformClick()
                                                                              End Sub))
    End Sub

    ' B4: Banqueting > Banquet Confirmation: a booking picked from the list and confirmed is Confirmed.
    <Fact>
    Public Sub Confirmation_ConfirmsPickedBooking()
        Start()
        SeedBanquet()
        SeedBooking(Today.AddDays(20))
        Dim listed As String = Nothing
        OBDialogs.FromMenu("frmconfirmation",
            OBDialogs.Window(Of LODGE.frmConfirmation)(Sub(f)
                                                           f.lv.Items(0).Selected = True
                                                           OBDialogs.CallPrivate(f.lv, "OnClick", EventArgs.Empty)
                                                           f.Command11.PerformClick()
                                                           listed = f.lv.ListItems(1).SubItems(6)
                                                           f.Command6.PerformClick()
                                                       End Sub),
            OBDialogs.Answer("OK", "has been confirmed"))
        Assert.Equal("Confirmed", TestDb.Scalar("select status from banquet_reservation where banquet_res_no = 1"))
        Assert.Equal("Confirmed", listed)
    End Sub

    ' B5: Banqueting > Banquet Check-out: a letter typed in the amount is passed over, as the room
    ' check-out's pad does: "85000x" is 850.00 in cash, and the booking is paid. The cash is typed
    ' as 85.00, Enter goes to the cheque and back on the cash "0x" is typed after it.
    <Fact>
    Public Sub CheckOut_LetterInAmount_PaidInCash()
        Start()
        SeedBanquet()
        SeedBooking(Today)
        Exec("update banquet_reservation set status = 'Confirmed'")
        OBDialogs.FromMenu("frmbanquetout",
            OBDialogs.Window(Of LODGE.frmConfirmation)(Sub(f)
                                                           f.lv.Items(0).Selected = True
                                                           OBDialogs.CallPrivate(f.lv, "OnClick", EventArgs.Empty)
                                                           f.cmdOut.PerformClick()
                                                           ' As Windows does once the tender pad and the invoice are gone.
                                                           f.Enabled = True
                                                           f.Close()
                                                       End Sub),
            OBDialogs.Answer("OK", "Checkout this Customer"),
            OBDialogs.Window(Of LODGE.frmSplitTenderBanq)(Sub(p)
                                                              p.txtAction.Text = "8500"
                                                              OBDialogs.CallPrivate(p, "picDigitEnter_Click")
                                                              OBDialogs.CallPrivate(p, "lblCash_Click", p, EventArgs.Empty)
                                                              OBDialogs.Tender(p, p.txtAction.Text & "0x")
                                                          End Sub),
            OBDialogs.Answer("Yes", "continue"),
            OBDialogs.Window(Of LODGE.frmReportShow)(Sub(r) r.cmdClose.PerformClick()))
        Assert.Equal(850D, CDec(TestDb.Scalar("select cash from payment")))
        Assert.True(CBool(TestDb.Scalar("select Paid from banquet_reservation")))
    End Sub

    ' B6: Update > Banquet Database: a hall added through the hall list is saved and listed.
    <Fact>
    Public Sub Halls_AddListed()
        Start()
        Dim listed As String = Nothing
        OBDialogs.FromMenu("frmfuncroom",
            OBDialogs.Window(Of LODGE.frmFuncRoom)(Sub(f)
                                                       f.BtnAdd.PerformClick()
                                                       ' As Windows does once the edit dialog (ended by Dispose) is gone.
                                                       f.Enabled = True
                                                       listed = f.lv.ListItems(1).SubItems(1)
                                                       f.BtnClose.PerformClick()
                                                   End Sub),
            OBDialogs.Window(Of LODGE.frmFuncRoomData)(Sub(w)
                                                           w.data(1).Text = "Garden"
                                                           w.data(2).Text = "60"
                                                           w.cmdClose.PerformClick()
                                                       End Sub))
        Assert.Equal("60", TestDb.Scalar("select pax from banquet where location = 'Garden'"))
        Assert.Equal("Garden", listed)
    End Sub

    ' B7: Update > Banquet Others: a function added on the first tab is saved and listed.
    <Fact>
    Public Sub Functions_AddListed()
        Start()
        Dim listed As String = Nothing
        OBDialogs.FromMenu("frmothers",
            OBDialogs.Window(Of LODGE.frmOthers)(Sub(f)
                                                     f.BtnAdd.PerformClick()
                                                     ' As Windows does once the edit dialog (ended by Dispose) is gone.
                                                     f.Enabled = True
                                                     listed = f.lvF.ListItems(1).SubItems(1)
                                                     f.BtnClose.PerformClick()
                                                 End Sub),
            OBDialogs.Window(Of LODGE.FunctionData)(Sub(w)
                                                        w.data(1).Text = "Conference"
                                                        w.BtnUpdate.PerformClick()
                                                    End Sub))
        Assert.Equal(1, CInt(TestDb.Scalar("select count(*) from [function] where description = 'Conference'")))
        Assert.Equal("Conference", listed)
    End Sub

    ' B8: Update > Meals: a meal added through the meal list takes its meal type and the price typed
    ' in cents.
    <Fact>
    Public Sub Meals_AddListed()
        Start()
        SeedBanquet()
        Dim listed As Integer
        OBDialogs.FromMenu("frmmeal",
            OBDialogs.Window(Of LODGE.frmMeal)(Sub(f)
                                                   f.BtnAdd.PerformClick()
                                                   ' As Windows does once the edit dialog (ended by Dispose) is gone.
                                                   f.Enabled = True
                                                   listed = f.lv.ListItems.Count
                                                   f.BtnClose.PerformClick()
                                               End Sub),
            OBDialogs.Window(Of LODGE.frmMealData)(Sub(w)
                                                       w.Combo1.SelectedItem = "Plate-In"
                                                       w.data(2).Text = "Fish"
                                                       w.data(3).Text = "9550"
                                                       w.cmdClose.PerformClick()
                                                   End Sub))
        Assert.Equal(95.5D, CDec(TestDb.Scalar("select price from meal where description = 'Fish' and mealtype_no = 2")))
        Assert.Equal(2, listed)
    End Sub

    ' B9: Update > Extra Charges: an extra-charge item added through the list is saved with its price.
    <Fact>
    Public Sub ExtraItems_AddListed()
        Start()
        Dim listed As String = Nothing
        OBDialogs.FromMenu("frmothers2",
            OBDialogs.Window(Of LODGE.frmOthers2)(Sub(f)
                                                      f.SSTab1.SelectedIndex = 0
                                                      f.BtnAdd.PerformClick()
                                                      ' As Windows does once the edit dialog (ended by Dispose) is gone.
                                                      f.Enabled = True
                                                      listed = f.lvF.ListItems(1).SubItems(1)
                                                      f.Command1.PerformClick()
                                                  End Sub),
            OBDialogs.Window(Of LODGE.FoodData)(Sub(w)
                                                    w.data(1).Text = "Laundry"
                                                    w.data(2).Text = "3000"
                                                    w.BtnUpdate.PerformClick()
                                                End Sub))
        Assert.Equal(30D, CDec(TestDb.Scalar("select price from food where description = 'Laundry'")))
        Assert.Equal("Laundry", listed)
    End Sub

    ' B10: Transaction > Extra Charges: an extra charge to a room lands on the stay: a charge row and
    ' the stay's charge total.
    <Fact>
    Public Sub ExtraCharge_ToRoom_LandsOnStay()
        Start()
        SeedStay()
        SeedBanquet()
        LODGE.My.MyProject.Forms.frmRestaurant = Nothing
        LODGE.My.MyProject.Forms.Restaurant2 = Nothing
        OBDialogs.FromMenu("frmrestaurant",
            OBDialogs.Window(Of LODGE.frmRestaurant)(Sub(f)
                                                         f.l.Items(0).Selected = True
                                                         OBDialogs.CallPrivate(f, "l_ClickEvent", f.l, EventArgs.Empty)
                                                         f.lv.Items(0).Selected = True
                                                         OBDialogs.CallPrivate(f, "lv_DblClick", f.lv, EventArgs.Empty)
                                                     End Sub),
            OBDialogs.Input("2"),
            OBDialogs.Answer("No", "another charge"),
            OBDialogs.Window(Of LODGE.Restaurant2)(Sub(w) w.Command1.PerformClick()))
        Assert.Equal(40D, CDec(TestDb.Scalar("select amount from charges where charge_no = 2 and room_trans_no = 1")))
        Assert.Equal(190D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' Paid in cash, the order becomes a payment and the stay's charges stay as they were.
    <Fact>
    Public Sub ExtraCharge_Cash_IsPayment()
        Start()
        SeedStay()
        SeedBanquet()
        Dim f = ChargesForm(False)
        TakeItem(f, 1, "1", OBDialogs.Window(Of LODGE.Restaurant2)(Sub(w)
                                                                      w.Option1.Checked = True
                                                                      w.Command1.PerformClick()
                                                                  End Sub))
        Assert.Equal(45.5D, CDec(TestDb.Scalar("select total from payment where trans_code = 3")))
        Assert.Equal(150D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' A walk-in has no stay: the order is charged for confirmation under a reference name.
    <Fact>
    Public Sub ExtraCharge_WalkIn_ChargedToReference()
        Start()
        SeedStay()
        SeedBanquet()
        Dim f = ChargesForm(True)
        TakeItem(f, 0, "3", OBDialogs.Window(Of LODGE.Restaurant2)(Sub(w)
                                                                      Assert.True(w.Option3.Checked)
                                                                      w.txtName.Text = "Mr Brown"
                                                                      w.Command1.PerformClick()
                                                                  End Sub))
        Assert.Equal(60D, CDec(TestDb.Scalar("select amount from charges where reference_name = 'Mr Brown' and room_trans_no = 0")))
    End Sub

    ' A line voided before settling leaves the order and its total.
    <Fact>
    Public Sub ExtraCharge_VoidLine_LowersTotal()
        Start()
        SeedStay()
        SeedBanquet()
        Dim f = ChargesForm(False)
        f.lv.Items(1).Selected = True
        Using d As New OBDialogs(OBDialogs.Input("1"), OBDialogs.Answer("Yes", "another charge"))
            OBDialogs.CallPrivate(f, "lv_DblClick", f.lv, EventArgs.Empty)
            d.WaitAll()
        End Using
        f.lv.Items(0).Selected = True
        Using d As New OBDialogs(
            OBDialogs.Input("2"),
            OBDialogs.Answer("No", "another charge"),
            OBDialogs.Window(Of LODGE.Restaurant2)(Sub(w)
                                                      w.lvtran.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(1).Text = "2").Selected = True
                                                      w.Command3.PerformClick()
                                                      w.Command1.PerformClick()
                                                  End Sub),
            OBDialogs.Answer("Yes", "delete/void"))
            OBDialogs.CallPrivate(f, "lv_DblClick", f.lv, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from restaurant_order_details where food_no = 2")))
        Assert.Equal(40D, CDec(TestDb.Scalar("select total from restaurantorder where restaurant_trans_no = 2")))
        Assert.Equal(190D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' B11: Transaction > Bar: a bar order charged to the guest's room lands on the stay, in cents.
    ' Saved with the room cleared, the form stays open until a room is picked.
    <Fact>
    Public Sub BarOrder_ChargedToRoom()
        Start()
        SeedStay()
        Exec("insert into liquor (liquor_no, description, quantity, price, selling_price, ROP) values (1, 'Lager', 48, 8, 25.25, 12)")
        Dim stayed As Boolean
        OBDialogs.FromMenu("frmbar",
            OBDialogs.Window(Of LODGE.frmBar)(Sub(f)
                                                  f.l.Items(0).Selected = True
                                                  OBDialogs.CallPrivate(f.l, "OnClick", EventArgs.Empty)
                                                  f.lv.Items(0).Selected = True
                                                  OBDialogs.CallPrivate(f.lv, "OnDoubleClick", EventArgs.Empty)
                                                  f.Command1.PerformClick()
                                              End Sub),
            OBDialogs.Input("2"),
            OBDialogs.Window(Of LODGE.Bar2)(Sub(w)
                                                w.Option2.Checked = True
                                                w.Combo1.Text = ""
                                                w.Command1.PerformClick()
                                                stayed = w.Visible
                                                w.Combo1.Text = "101"
                                                OBDialogs.CallPrivate(w.Combo1, "OnSelectedIndexChanged", EventArgs.Empty)
                                                w.Command1.PerformClick()
                                            End Sub))
        Assert.True(stayed)
        Assert.Equal(50.5D, CDec(TestDb.Scalar("select amount from charges where trans_code = 4")))
        Assert.Equal(200.5D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' A room that had an earlier stay, now checked out: the bar order lands on the stay in the house
    ' (150 + 50.50) and the checked-out stay keeps its total.
    <Fact>
    Public Sub BarOrder_ChargedToRoom_LeavesCheckedOutStay()
        Start()
        SeedStay()
        Exec("update room_transaction set room_trans_no = 2 where room_trans_no = 1")
        Exec("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, total_charges, status) values (1, " & D(Today.AddDays(-9)) & ", 1, '101', " & D(Today.AddDays(-7)) & ", 60, 1)")
        Exec("insert into liquor (liquor_no, description, quantity, price, selling_price, ROP) values (1, 'Lager', 48, 8, 25.25, 12)")
        OBDialogs.FromMenu("frmbar",
            OBDialogs.Window(Of LODGE.frmBar)(Sub(f)
                                                  f.l.Items(0).Selected = True
                                                  OBDialogs.CallPrivate(f.l, "OnClick", EventArgs.Empty)
                                                  f.lv.Items(0).Selected = True
                                                  OBDialogs.CallPrivate(f.lv, "OnDoubleClick", EventArgs.Empty)
                                                  f.Command1.PerformClick()
                                              End Sub),
            OBDialogs.Input("2"),
            OBDialogs.Window(Of LODGE.Bar2)(Sub(w)
                                                w.Option2.Checked = True
                                                w.Command1.PerformClick()
                                            End Sub))
        Assert.Equal(200.5D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 2")))
        Assert.Equal(60D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' B12: Transaction > Pool: a walk-in's pool order paid in cash is a payment, its total shown in
    ' cents. A guest id with no guest row leaves the walk-in shown, and the charge to a room, with no
    ' stay to charge, saves nothing and leaves the form open for the payment.
    <Fact>
    Public Sub PoolOrder_PaidCash()
        Start()
        SeedStay()
        Exec("insert into swimmingpool (swimmingpool_no, description, price) values (1, 'Day pass', 35.25)")
        ' A settle form an earlier test closed would show its labels again.
        LODGE.My.MyProject.Forms.Pool2 = Nothing
        Dim shown As String = Nothing
        OBDialogs.FromMenu("frmpool",
            OBDialogs.Window(Of LODGE.frmPool)(Sub(f)
                                                   f.cboGuestType.SelectedIndex = 1
                                                   f.lv.Items(0).Selected = True
                                                   OBDialogs.CallPrivate(f.lv, "OnDoubleClick", EventArgs.Empty)
                                                   f.Command1.PerformClick()
                                               End Sub),
            OBDialogs.Input("2"),
            OBDialogs.Window(Of LODGE.Pool2)(Sub(w)
                                                 w.txtGID.Text = "9"
                                                 shown = w.Label9.Text & "|" & w.Label4.Text
                                                 w.Option2.Checked = True
                                                 w.Command1.PerformClick()
                                                 w.Option1.Checked = True
                                                 w.Command1.PerformClick()
                                             End Sub))
        Assert.Equal("70.50|Walk-In Guest", shown)
        Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from charges where trans_code = 5")))
        Assert.Equal(70.5D, CDec(TestDb.Scalar("select total from payment where trans_code = 5")))
        Assert.Equal(70.5D, CDec(TestDb.Scalar("select total from pool where room_trans_no = 0")))
    End Sub

    ' The same for a pool order charged to the room (150 + 70), saved first with the room cleared.
    <Fact>
    Public Sub PoolOrder_ChargedToRoom_LeavesCheckedOutStay()
        Start()
        SeedStay()
        Exec("update room_transaction set room_trans_no = 2 where room_trans_no = 1")
        Exec("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, total_charges, status) values (1, " & D(Today.AddDays(-9)) & ", 1, '101', " & D(Today.AddDays(-7)) & ", 60, 1)")
        Exec("insert into swimmingpool (swimmingpool_no, description, price) values (1, 'Day pass', 35)")
        Dim stayed As Boolean
        OBDialogs.FromMenu("frmpool",
            OBDialogs.Window(Of LODGE.frmPool)(Sub(f)
                                                   f.l.Items(0).Selected = True
                                                   OBDialogs.CallPrivate(f.l, "OnClick", EventArgs.Empty)
                                                   f.lv.Items(0).Selected = True
                                                   OBDialogs.CallPrivate(f.lv, "OnDoubleClick", EventArgs.Empty)
                                                   f.Command1.PerformClick()
                                               End Sub),
            OBDialogs.Input("2"),
            OBDialogs.Window(Of LODGE.Pool2)(Sub(w)
                                                 w.Option2.Checked = True
                                                 w.Combo1.Text = ""
                                                 w.Command1.PerformClick()
                                                 stayed = w.Visible
                                                 w.Combo1.Text = "101"
                                                 OBDialogs.CallPrivate(w.Combo1, "OnSelectedIndexChanged", EventArgs.Empty)
                                                 w.Command1.PerformClick()
                                             End Sub))
        Assert.True(stayed)
        Assert.Equal(220D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 2")))
        Assert.Equal(60D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' B13: Update > Extra Charges, Liquor tab: a liquor item added is saved with its stock, prices,
    ' re-order point and expiry date, and listed. Edit with no item picked opens nothing.
    <Fact>
    Public Sub LiquorItems_AddListed()
        Start()
        Dim listed As String = Nothing
        Dim expiry = Today.AddMonths(6)
        OBDialogs.FromMenu("frmothers2",
            OBDialogs.Window(Of LODGE.frmOthers2)(Sub(f)
                                                      f.SSTab1.SelectedIndex = 1
                                                      f.BtnEdit2.PerformClick()
                                                      f.BtnAdd2.PerformClick()
                                                      listed = f.lvD.ListItems(1).SubItems(1) & "|" & f.lvD.ListItems(1).SubItems(5)
                                                      f.Command1.PerformClick()
                                                  End Sub),
            OBDialogs.Window(Of LODGE.LiquorData)(Sub(w)
                                                      w.data(1).Text = "Gin"
                                                      w.data(2).Text = "24"
                                                      w.data(3).Text = "80"
                                                      w.data(4).Text = "120"
                                                      w.data(5).Text = "6"
                                                      w.dt1.Value = expiry
                                                      OBDialogs.CallPrivate(w, "dt1_Change", w.dt1, EventArgs.Empty)
                                                      w.BtnUpdate.PerformClick()
                                                  End Sub))
        Assert.Equal(120D, CDec(TestDb.Scalar("select selling_price from liquor where description = 'Gin' and quantity = 24 and price = 80 and ROP = 6")))
        Assert.Equal(expiry, CDate(TestDb.Scalar("select expiry_date from liquor where description = 'Gin'")).Date)
        Assert.Equal("Gin|6", listed)
    End Sub

    ' B14: Update > Extra Charges, Swimming Pool tab: a pool item edited keeps its number and takes
    ' the new price. Edit with the item unpicked (a click below it) opens nothing.
    <Fact>
    Public Sub PoolItems_EditSaved()
        Start()
        Exec("insert into swimmingpool (swimmingpool_no, description, price) values (1, 'Day pass', 35)")
        Dim listed As String = Nothing
        OBDialogs.FromMenu("frmothers2",
            OBDialogs.Window(Of LODGE.frmOthers2)(Sub(f)
                                                      f.SSTab1.SelectedIndex = 2
                                                      f.lvP.Items(0).Selected = False
                                                      f.BtnEdit3.PerformClick()
                                                      f.lvP.Items(0).Selected = True
                                                      f.BtnEdit3.PerformClick()
                                                      listed = f.lvP.ListItems(1).SubItems(2)
                                                      f.Command1.PerformClick()
                                                  End Sub),
            OBDialogs.Window(Of LODGE.PoolData)(Sub(w)
                                                    w.data(2).Text = "40"
                                                    w.cmdClose.PerformClick()
                                                End Sub))
        Assert.Equal(40D, CDec(TestDb.Scalar("select price from swimmingpool where swimmingpool_no = 1 and description = 'Day pass'")))
        Assert.Equal(40D, CDec(listed))
    End Sub

    ' A charge posted to the stay elsewhere while the order is being settled is kept: the order adds
    ' to the stay's charge total as it stands then (150 + 60 + 40).
    <Fact>
    Public Sub ExtraCharge_ToRoom_KeepsChargePostedMeanwhile()
        Start()
        SeedStay()
        SeedBanquet()
        Dim f = ChargesForm(False)
        TakeItem(f, 0, "2", OBDialogs.Window(Of LODGE.Restaurant2)(Sub(w)
                                                                      Exec("update room_transaction set total_charges = total_charges + 60 where room_trans_no = 1")
                                                                      w.Command1.PerformClick()
                                                                  End Sub))
        Assert.Equal(250D, CDec(TestDb.Scalar("select total_charges from room_transaction where room_trans_no = 1")))
    End Sub

    ' B10: a quantity of 0 is asked again; cancelled then, nothing is taken.
    <Fact>
    Public Sub ExtraCharge_ZeroQuantity_AskedAgain()
        Start()
        SeedStay()
        SeedBanquet()
        Dim f = ChargesForm(False)
        f.lv.Items(0).Selected = True
        Using d As New OBDialogs(OBDialogs.Input("0"), OBDialogs.Input(""))
            OBDialogs.CallPrivate(f, "lv_DblClick", f.lv, EventArgs.Empty)
            d.WaitAll()
            d.AssertNone()
        End Using
        Assert.Equal(1, CInt(TestDb.Scalar("select count(*) from restaurant_order_details")))
    End Sub

End Class
