' Area C (check-in and edit check-in): each job through the forms' own handlers, as a user drives
' them, against the test database (rooms, rate and guest of RoomFixture in AreaRTests.vb); then the
' rules the jobs rest on.
Imports System.Windows.Forms
Imports LODGE

<Collection("Program")>
Public Class AreaCTests
    Inherits WindowTests

    ''' <summary>A walk-in of guest 1 into the room of the selected cell, made up to the summary ("Next").</summary>
    Private Function CheckIn(ByVal arrival As Date, ByVal departure As Date, ByVal adults As Integer, ByVal children As Integer, Optional ByVal roomNo As String = "101") As frmCheckin_NEW
        Return UpToSummary(Of frmCheckin_NEW)(arrival, departure, adults, children, roomNo)
    End Function

    ''' <summary>Room 101 checked in from Friday for two nights; the stay's number.</summary>
    Private Function Stay(ByVal fri As Date) As Integer
        CheckIn(fri, fri.AddDays(2), 2, 0).cmdSummUpdate.PerformClick()
        Return CInt(TestDb.Scalar("select max(room_trans_no) from room_transaction"))
    End Function

    <Fact>
    Public Sub WalkIn_LeavesTheStayItsRatesNightlyChargesDepositAndTheRoomOccupied()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = CheckIn(fri, fri.AddDays(2), 2, 1)
            g_SplitCash = 100
            f.txtDep.Text = "100.00"
            f.cmdSummUpdate.PerformClick()
            Dim transNo = TestDb.Scalar("select max(room_trans_no) from room_transaction")
            Assert.Equal("101", TestDb.Scalar("select room_no from room_transaction where room_trans_no = " & transNo))
            Assert.Equal(fri.AddDays(2), CDate(TestDb.Scalar("select lenght_of_stay from room_transaction where room_trans_no = " & transNo)))
            Assert.Equal(RateID, CInt(TestDb.Scalar("select rateID from room_transaction_rate where room_trans_no = " & transNo)))
            ' Friday at the weekday price, Saturday at the weekend price, the one child free, the levy kept.
            Assert.Equal(Day1 + Day2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri & "'")))
            Assert.Equal(End1 + End2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
            Assert.Equal(Levy, CDec(TestDb.Scalar("select max(room_night_audit_TLevy) from room_transaction_night_audit where room_trans_no = " & transNo)))
            Assert.Equal(100D, CDec(TestDb.Scalar("select sum(deposit) from deposit where room_trans_no = " & transNo)))
            Assert.Equal(1, Count("select count(*) from archive where room_trans_no = " & transNo))
            Assert.Equal("OCCUPIED", TestDb.Scalar("select status from room where room_no = '101'"))
        End Using
    End Sub

    <Fact>
    Public Sub WalkIn_FromAnEmptyCell_OpensOnItsFields_AsksForTheCheckoutDate_AndLeavesNoWorkingRateRows()
        Seed()
        Dim fri = NextFriday()
        Dim d As OBDialogs = Nothing
        ' The licence gate's first refusal only stamps the day its grace period starts.
        FromCell(Of frmCheckin_NEW)("", "mnuInC_Click", Nothing)
        Assert.True(FromCell(Of frmCheckin_NEW)("", "mnuInC_Click",
            Sub(f)
                f.lblGuestCode.Text = "1"
                f.datelbl.Text = fri
                f.txtAdults.Value = 2
                f.cmdClose.PerformClick()
                f.txtEndDate.Text = fri.AddDays(2)
                f.lblNights.Text = 2
            End Sub, d))
        Assert.True(d.SaidAny("Please enter the Checkout Date"))
        Assert.Equal(2, Count("select count(*) from room_transaction_night_audit"))
        ' The rows Next copied the rate from are gone, so no later walk-in copies them again.
        Assert.Equal(0, Count("select count(*) from room_transaction_rate_builder_tran"))
    End Sub

    <Fact>
    Public Sub WalkIn_LeavesTheRatesOfAnotherWalkInBeingMade_SoItsNightsAreNotDoubled()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            ' A walk-in into room 102 is opened before room 101 is checked in, and made after it.
            SelectCell("102")
            Dim other As New frmCheckin_NEW
            other.Show()
            Stay(fri)
            other.lblGuestCode.Text = "1"
            other.datelbl.Text = fri
            other.txtEndDate.Text = fri.AddDays(2)
            other.lblNights.Text = 2
            other.txtAdults.Value = 2
            other.cmdClose.PerformClick()
            Dim transNo = other.lblTransCode.Text
            Assert.Equal(8, Count("select count(*) from room_transaction_rate_builder where room_trans_no = " & transNo))
            Assert.Equal(Day1 + Day2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub WalkIn_ChargesAdultsAboveTheRoomAndChildrenAboveTheFreeOne()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            CheckIn(fri, fri.AddDays(2), 3, 2)
            Dim transNo = TestDb.Scalar("select max(room_trans_no) from room_transaction")
            Assert.Equal(Day1 + Day2 + DayExtra + DayChild, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri & "'")))
            Assert.Equal(End1 + End2 + EndExtra + EndChild, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))

            ' Five adults in a room for five: the rate prices four places, as the rate form makes it, and the fifth adult nothing.
            Cnn.Execute("update room set maxAdult = 5 where room_no = '102'")
            Cnn.Execute("insert into rate_builder (rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) select rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, p.n from rate_builder, (select 3 as n union select 4) p where rateBuilderAdults = 2")
            transNo = CheckIn(fri, fri.AddDays(2), 5, 0, "102").lblTransCode.Text
            Assert.Equal(End1 + 3 * End2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub WalkIn_RefusesAnOccupiedRoomFromTheRoomList()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Stay(fri)
            SelectCell("102")
            Dim f As New frmCheckin_NEW
            f.Show()
            d.Said.Clear()
            ClickRow(f.lvroom, "101")
            Assert.True(d.SaidAny("is occupied"))
            Assert.Equal("102", f.lblRoomNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WalkIn_IsRefusedOverAReservationOfTheRoom()
        Seed()
        Dim fri = NextFriday()
        Cnn.Execute("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (1, '101', '" & Today & "', '" & fri.AddDays(1) & "', '" & fri.AddDays(3) & "', 'Confirmed')")
        Using d As New OBDialogs(DialogResult.OK)
            Dim f = CheckIn(fri, fri.AddDays(2), 2, 0)
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(0, Count("select count(*) from room_transaction_night_audit"))
        End Using
    End Sub

    <Fact>
    Public Sub WalkInAndEditStay_AreRefusedInsideALongerReservationOfTheRoom()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            ' Reservations that begin the night before the stay and end on or after its departure.
            Cnn.Execute("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (1, '102', '" & Today & "', '" & fri.AddDays(-1) & "', '" & fri.AddDays(2) & "', 'Confirmed')")
            CheckIn(fri, fri.AddDays(2), 2, 0, "102")
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(0, Count("select count(*) from room_transaction_night_audit"))
            Dim transNo = Stay(fri)
            Cnn.Execute("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (1, '101', '" & Today & "', '" & fri.AddDays(-1) & "', '" & fri.AddDays(4) & "', 'Confirmed')")
            Dim f = OpenEdit(Of frmEditCheckin_NEW)(transNo)
            d.Said.Clear()
            f.txtEndDate.Text = fri.AddDays(3)
            f.cmdClose.PerformClick()
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(fri.AddDays(2), CDate(TestDb.Scalar("select lenght_of_stay from room_transaction where room_trans_no = " & transNo)))
        End Using
    End Sub

    <Fact>
    Public Sub EditStay_MovesItToAnotherRoom_CopiesTheEditedRatesBack_AndFreesTheOldRoom()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim transNo = Stay(fri)
            Dim f = OpenEdit(Of frmEditCheckin_NEW)(transNo)
            Assert.Equal("101", f.lblRoomNo.Text)
            Assert.Equal(8, Count("select count(*) from room_transaction_rate_builder_tran_temp where room_trans_no = " & transNo))
            ClickRow(f.lvroom, "102")
            f.txtEndDate.Text = fri.AddDays(3)
            f.cmdClose.PerformClick()
            f.cmdSummUpdate.PerformClick()
            Assert.Equal("102", TestDb.Scalar("select room_no from room_transaction where room_trans_no = " & transNo))
            Assert.Equal(3, Count("select count(*) from room_transaction_night_audit where room_trans_no = " & transNo & " and room_no = '102'"))
            Assert.Equal(1, Count("select count(*) from room_transaction_rate where room_trans_no = " & transNo & " and room_no = '102'"))
            Assert.Equal(0, Count("select count(*) from room_transaction_rate_tran_temp"))
            Assert.Equal("OCCUPIED", TestDb.Scalar("select status from room where room_no = '102'"))
            Assert.Equal("VACANT", TestDb.Scalar("select status from room where room_no = '101'"))
        End Using
    End Sub

    <Fact>
    Public Sub EditStay_FromItsCell_OpensOnItsFields_AndShowsTheSummaryAtNext()
        Seed()
        Dim fri = NextFriday()
        Dim transNo As Integer
        Using d As New OBDialogs(DialogResult.No)
            transNo = Stay(fri)
        End Using
        Assert.True(FromCell(Of frmEditCheckin_NEW)(CStr(transNo), "mnuEditCheckIn_Click", Sub(f) f.txtEndDate.Text = fri.AddDays(3)))
        Assert.Equal(3, Count("select count(*) from room_transaction_night_audit where room_trans_no = " & transNo))

        ' Five adults in a room for five: the stay's rate prices four places, as the rate form makes it, and the fifth adult nothing.
        Cnn.Execute("update room set maxAdult = 5 where room_no = '101'")
        Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) select room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, p.n from room_transaction_rate_builder, (select 3 as n union select 4) p where rateBuilderAdults = 2")
        Assert.True(FromCell(Of frmEditCheckin_NEW)(CStr(transNo), "mnuEditCheckIn_Click", Sub(f) f.txtAdults.Value = 5))
        Assert.Equal(End1 + 3 * End2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
    End Sub

    <Fact>
    Public Sub EditStay_IsRefusedWhenALaterNightMeetsAReservation()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim transNo = Stay(fri)
            Cnn.Execute("insert into room_reservation (room_res_no, guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (50, 1, '101', '" & Today & "', '" & fri.AddDays(3) & "', '" & fri.AddDays(5) & "', 'Confirmed')")
            Dim f = OpenEdit(Of frmEditCheckin_NEW)(transNo)
            d.Said.Clear()
            f.txtEndDate.Text = fri.AddDays(5)
            f.cmdClose.PerformClick()
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(fri.AddDays(2), CDate(TestDb.Scalar("select lenght_of_stay from room_transaction where room_trans_no = " & transNo)))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationCard_ShowsTheStayGuestRateAndDeposit()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = CheckIn(fri, fri.AddDays(2), 2, 0)
            g_SplitCash = 50
            f.txtDep.Text = "50.00"
            f.cmdSummUpdate.PerformClick()
            Dim r = CType(d.Reports.Single(), cryRegistration)
            Assert.Equal("JOHN SMITH", r.lblName.Text)
            Assert.Equal("101", r.lblRoomNo.Text)
            Assert.Equal("Double Room", r.lblRoomType.Text)
            Assert.Equal("Standard", r.lblRate.Text)
            Assert.Equal("2", r.lblLOS.Text)
            Assert.Equal(FormatCurrency(50, 2), r.lbldep.Text)
        End Using
    End Sub
    <Fact>
    Public Sub WalkIn_ClosedAfterNext_LeavesNoHalfMadeStay_ButAStayCheckedInStays()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = CheckIn(fri, fri.AddDays(2), 2, 0)
            Assert.Equal(2, Count("select count(*) from room_transaction_night_audit"))
            f.Close()
            Assert.Equal(0, Count("select count(*) from room_transaction"))
            Assert.Equal(0, Count("select count(*) from room_transaction_night_audit"))
            Assert.Equal(0, Count("select count(*) from room_transaction_rate_tran"))
            Dim transNo = Stay(fri)
            Assert.Equal(1, Count("select count(*) from room_transaction where room_trans_no = " & transNo))
            Assert.Equal(2, Count("select count(*) from room_transaction_night_audit where room_trans_no = " & transNo))
        End Using
    End Sub

    <Fact>
    Public Sub WalkIn_StoresADepositOfAThousandOrMoreWhole()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim f = CheckIn(fri, fri.AddDays(2), 2, 0)
            g_SplitCash = 1500
            ' As the deposit button shows the tender, with a thousands separator.
            f.txtDep.Text = FormatNumber(1500, 2)
            f.cmdSummUpdate.PerformClick()
            Assert.Equal(1500D, CDec(TestDb.Scalar("select sum(deposit) from deposit where room_trans_no = " & TestDb.Scalar("select max(room_trans_no) from room_transaction"))))
        End Using
    End Sub

    <Fact>
    Public Sub EditStay_StoresADepositOfAThousandOrMoreWhole()
        Seed()
        Dim fri = NextFriday()
        Using d As New OBDialogs(DialogResult.No)
            Dim transNo = Stay(fri)
            Dim f = OpenEdit(Of frmEditCheckin_NEW)(transNo)
            f.cmdClose.PerformClick()
            g_SplitCash = 1500
            f.txtDep.Text = FormatNumber(1500, 2)
            f.cmdSummUpdate.PerformClick()
            Assert.Equal(1500D, CDec(TestDb.Scalar("select sum(deposit) from deposit where room_trans_no = " & transNo)))
        End Using
    End Sub

    <Fact>
    Public Sub EditStay_NumberedAbove32767_IsSaved()
        Seed()
        Dim fri = NextFriday()
        Cnn.Execute("alter table room_transaction auto_increment = 40000")
        Using d As New OBDialogs(DialogResult.No)
            Dim transNo = Stay(fri)
            Assert.Equal(40000, transNo)
            Dim f = OpenEdit(Of frmEditCheckin_NEW)(transNo)
            f.txtEndDate.Text = fri.AddDays(3)
            f.cmdClose.PerformClick()
            f.cmdSummUpdate.PerformClick()
            Assert.Equal(fri.AddDays(3), CDate(TestDb.Scalar("select lenght_of_stay from room_transaction where room_trans_no = " & transNo)))
            Assert.Equal(3, Count("select count(*) from room_transaction_night_audit where room_trans_no = " & transNo))
        End Using
    End Sub
End Class
