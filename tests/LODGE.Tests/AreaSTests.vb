' Area S: start-up, login and the main window (JOBS S1-S12), through the program's own code against the
' test database, beginning behind the licence and version-expiry checks. The program's modal windows
' are answered by OBDialogs (Dialogs.vb).
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

<Collection("Program")>
Public Class AreaSTests
    Inherits WindowTests

    ''' <summary>The main windows a test made; their chart redraw is stopped after it, so that none redraws later.</summary>
    Private ReadOnly Mains As New List(Of frmMain)

    Private Function NewMain() As frmMain
        Dim f As New frmMain
        Mains.Add(f)
        Return f
    End Function

    Public Overrides Sub Dispose()
        For Each f In Mains
            f.Timer1.Enabled = False
        Next
        MyBase.Dispose()
    End Sub

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>Runs a form's own (private) method.</summary>
    Private Shared Function Run(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    Private Shared Function Count(ByVal sql As String) As Integer
        Return CInt(TestDb.Scalar(sql))
    End Function

    ''' <summary>The logged-on user of the seed (Default, user 2) and the business day opened today.</summary>
    Private Shared Sub LoggedOn()
        TestDb.Reset()
        UserID = 2
        userLogin = "Default"
        IsRental = False
        Cnn.Execute("update company set Company_NightAudit = '0000'")
    End Sub

    ''' <summary>Rooms 101-103 of one type, guests 1 and 2.</summary>
    Private Shared Sub Rooms()
        Cnn.Execute("insert into room_type (typeID, typeCode, typeDesc) values (1, 'STD', 'Standard')")
        For Each r In {"101", "102", "103"}
            Cnn.Execute("insert into room (room_no, typeID, status, roomColor, Location) values ('" & r & "', 1, 'VACANT', 16777215, '" & If(r = "103", "Garden", "") & "')")
        Next
        Cnn.Execute("insert into guest (guest_id, last_name, first_name) values (1, 'Smith', 'John'), (2, 'Jones', 'Mary')")
    End Sub

    Private Shared Sub Reservation(ByVal roomNo As String, ByVal arrival As Date, ByVal departure As Date, ByVal status As String, Optional ByVal guestID As Integer = 1)
        Cnn.Execute("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status) values (" & guestID & ", '" & roomNo & "', '" & Today & "', '" & arrival & "', '" & departure & "', '" & status & "')")
    End Sub

    Private Shared Sub Stay(ByVal roomNo As String, ByVal arrival As Date, ByVal departure As Date, Optional ByVal guestID As Integer = 2)
        Cnn.Execute("insert into room_transaction (room_trans_date, guest_id, room_no, lenght_of_stay, status) values ('" & arrival & "', " & guestID & ", '" & roomNo & "', '" & departure & "', 0)")
    End Sub

    ''' <summary>
    ''' A main window (not shown) with its chart drawn from yesterday over a week; the redraw its
    ''' filters started while it was made is stopped first.
    ''' </summary>
    Private Function Chart() As frmMain
        Dim f = NewMain()
        f.Timer1.Enabled = False
        f.dtStart.Value = Today.AddDays(-1)
        f.dtEnd.Value = Today.AddDays(6)
        f.fillCal()
        Return f
    End Function

    ''' <summary>Lets the main window's pending chart redraw (Timer1) run.</summary>
    Private Shared Sub Settle(ByVal f As frmMain)
        Dim until = Now.AddSeconds(20)
        While f.Timer1.Enabled AndAlso Now < until
            Application.DoEvents()
        End While
    End Sub

    Private Shared Function RowOf(ByVal f As frmMain, ByVal roomNo As String) As Integer
        For r = 0 To f.fill.Rows_ - 1
            If CStr(f.fill.Rows(r).Cells(1).Value) = roomNo Then Return r
        Next
        Return -1
    End Function

    Private Shared Function ColOf(ByVal f As frmMain, ByVal d As Date) As Integer
        For c = 2 To f.fill.ColumnCount - 1
            If Date.FromOADate(f.fill.GetColumnDate(c)) = d Then Return c
        Next
        Return -1
    End Function

    ''' <summary>The backup utility the night audit starts and waits for (c:\4Lodge\quadavia.exe), as a program that ends at once.</summary>
    Private Shared Sub BackupUtility()
        Directory.CreateDirectory("c:/4Lodge")
        For Each name In {"c:\4Lodge\quadavia.exe", "c:/4Lodge/quadavia.exe"}
            File.WriteAllText(name, "#!/bin/sh" & vbLf & "exit 0" & vbLf)
            Process.Start("chmod", "+x """ & name & """").WaitForExit()
        Next
    End Sub

    ' ---- S1 start-up ------------------------------------------------------------------------------

    <Fact>
    Public Sub S1_Start_DatabaseOptimizeUpgradesAnOlderDatabase()
        TestDb.Reset()
        Cnn.Execute("delete from Menu where Menu_Name = '4LODGE Initialize'")
        Cnn.Execute("drop table CompanyExt")
        Cnn.Execute("delete from CountryCode")
        Run(New frmAddGuest, "DatabaseOptimize")
        Assert.Equal(1, Count("select count(*) from Menu where Menu_Name = '4LODGE Initialize' and Menu_Action = '4lodgeinitialize'"))
        Assert.Equal(1, Count("select count(*) from CompanyExt where CompanyID = 1"))
        Assert.Equal(0, Count("select count(*) from CompanyExt where IsRental = 1"))
        Assert.Equal(55, Count("select count(*) from CountryCode"))
    End Sub

    <Fact>
    Public Sub S1_Start_TheDataSourceTheLoginWritesOpensTheDatabase()
        TestDb.Reset()
        Dim login As New frmAddGuest
        Assert.True(Run(login, "AddDSN", "4Lodge", "4Lodge Database", "(local)", "sa", "Lodge2026", False))
        ' Read under the key name the program wrote (Mono keeps a name with doubled backslashes apart from
        ' the plain one until it is written out).
        Assert.Equal("C:\\WINDOWS\\System32\\sqlsrv32.dll", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\ODBC\\ODBC.INI\\4Lodge").GetValue("Driver"))
        StrConnectionProvider = ""
        Assert.True(openConnectionLocal())
        Assert.True(openConnection())
        Assert.Equal("c:\4LodgeServer\", serverPath)
    End Sub

    ' ---- S2 login --------------------------------------------------------------------------------

    <Fact>
    Public Sub S2_Login_RestoresTheUsersReportDatabaseAndOpensTheMainWindow()
        TestDb.Reset()
        cnnDB.Execute("DROP DATABASE IF EXISTS Lodgereport2")
        cnnDBreport = Nothing
        UserID = 0
        Dim login = LODGE.My.MyProject.Forms.frmAddGuest
        login.Text1.Text = "Default"
        login.Text2.Text = "password"
        Using d As New OBDialogs()
            Run(login, "Command1_Click", Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("4LODGE - Lodge Management System"))
        End Using
        Assert.Equal(2S, UserID)
        Assert.Equal("Default", userLogin)
        Assert.True(blnuserSupervisor)
        Assert.Equal(1, Count("select count(*) from master.dbo.sysdatabases where name = 'Lodgereport2'"))
        Assert.Equal(1, CInt(getRSreport("select count(*) from Report").Fields(0).Value))
        Assert.Equal(1, CInt(getRSreport("select Report_NAEndID from Report").Fields(0).Value))
    End Sub

    <Fact>
    Public Sub S2_Login_WithAWrongPassword_IsRefused()
        TestDb.Reset()
        UserID = 0
        Dim login As New frmAddGuest
        login.Text1.Text = "Default"
        login.Text2.Text = "wrong"
        Using d As New OBDialogs("Invalid User/Password=OK")
            Run(login, "Command1_Click", Nothing, EventArgs.Empty)
            Assert.True(d.SaidAny("Invalid User/Password"))
            Assert.False(d.SaidAny("4LODGE - Lodge Management System"))
        End Using
        Assert.Equal(0S, UserID)
    End Sub

    ' ---- S3 forgotten passwords ------------------------------------------------------------------

    <Fact>
    Public Sub S3_ForgotPassword_MailsTheUsersAndPasswordsToTheCompanyAddress()
        TestDb.Reset()
        Cnn.Execute("update company set Company_Email = 'owner@example.com'")
        Dim folder = Path.Combine(TestDb.Machine, "mail")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim sink = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(TestDb.Root, "stubs", "mailsink", "mailsink.py") & """ """ & folder & """ " & Configuration.ConfigurationManager.AppSettings("SmtpPort")) With {.UseShellExecute = False})
        Try
            Threading.Thread.Sleep(1000)
            Assert.False(sink.HasExited, "the mail sink could not start (is the SMTP port in use?)")
            Using d As New OBDialogs("A mail has been sent=OK")
                Run(New frmAddGuest, "LinkLabel1_LinkClicked", Nothing, Nothing)
                Assert.True(d.SaidAny("A mail has been sent to your registered Email Id - owner@example.com"))
            End Using
            Dim mail = File.ReadAllText(Directory.GetFiles(folder).Single())
            Assert.Contains("owner@example.com", mail)
            Assert.Contains("Username - Default", mail)
            Assert.DoesNotContain("Username - 4Lodge", mail)
        Finally
            If Not sink.HasExited Then sink.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub S3_ForgotPassword_WithoutACompanyAddress_SaysSoAndSendsNothing()
        TestDb.Reset()
        Cnn.Execute("update company set Company_Email = NULL")
        Using d As New OBDialogs("Registered Email Id not found=OK")
            Run(New frmAddGuest, "LinkLabel1_LinkClicked", Nothing, Nothing)
            Assert.True(d.SaidAny("Registered Email Id not found."))
        End Using
    End Sub

    ' ---- S4 reset of the default user's password -------------------------------------------------

    <Fact>
    Public Sub S4_ResetDefaultPassword_WithTodaysCode_SetsTheKnownPassword()
        TestDb.Reset()
        Using d As New OBDialogs("Re-Set Default Password Authorization=>" & Today.ToString("dd") & "##" & Today.ToString("MM"), "recheck all passwords=Yes")
            Run(New frmAddGuest, "LinkLabel2_LinkClicked", Nothing, Nothing)
        End Using
        Assert.Equal("1234567890", TestDb.Scalar("select user_password from user_login where user_name = 'Default'"))
    End Sub

    <Fact>
    Public Sub S4_ResetDefaultPassword_WithAnotherCode_ChangesNothing()
        TestDb.Reset()
        Using d As New OBDialogs("Re-Set Default Password Authorization=>" & Today.ToString("MM") & "##" & Today.AddDays(1).ToString("dd"), "incorrect=OK")
            Run(New frmAddGuest, "LinkLabel2_LinkClicked", Nothing, Nothing)
            Assert.True(d.SaidAny("The password you provided is incorrect!"))
        End Using
        Assert.Equal("password", TestDb.Scalar("select user_password from user_login where user_name = 'Default'"))
    End Sub

    ' ---- S5 main window and menu bar -------------------------------------------------------------

    <Fact>
    Public Sub S5_MainWindow_BuildsTheMenuBarFromTheMenuTable()
        LoggedOn()
        Cnn.Execute("update Menu set Menu_Hide = 1 where Menu_Action = 'frmmonthend'")
        Dim f = NewMain()
        Using d As New OBDialogs()
            f.ShowDialog()
        End Using
        Dim tops = f.MainMenu1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
        Assert.Equal(Count("select count(*) from Menu where Menu_Section = 'LODGE' and Menu_ParentID = 1 and Menu_Type = 'Menu' and Menu_Hide = 0"), tops.Count)
        Dim dayEnd = CType(f.MainMenu1.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Day End"), ToolStripMenuItem)
        Dim actions = dayEnd.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) CStr(i.Tag)).ToList()
        Assert.Contains("frmnightaudit", actions)
        Assert.DoesNotContain("frmmonthend", actions)
        ' The report range starts at today's audit.
        Assert.Equal(Today, f._DTPicker1_0.Value.Date)
        Assert.Equal(Today, f._DTPicker1_1.Value.Date)
    End Sub

    <Fact>
    Public Sub S5_MainWindow_AMenuItemRunsItsAction()
        LoggedOn()
        Dim f = NewMain()
        Using d As New OBDialogs()
            f.ShowDialog()
            Dim reservations = CType(f.MainMenu1.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Reservation"), ToolStripMenuItem)
            Run(f, "MainMenu1_ItemClicked", reservations.DropDownItems.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = "frmcancelreservation"), EventArgs.Empty)
            Assert.True(d.SaidAny("Search Reservations and Guests"))
        End Using
    End Sub

    ' ---- S6 room chart ---------------------------------------------------------------------------

    <Fact>
    Public Sub S6_RoomChart_MarksReservedConfirmedAndCheckedInNights()
        LoggedOn()
        Rooms()
        Reservation("101", Today, Today.AddDays(2), "Not Confirmed")
        Reservation("102", Today.AddDays(1), Today.AddDays(3), "Confirmed")
        Stay("103", Today.AddDays(-1), Today.AddDays(1))
        Dim f = Chart()
        Assert.Equal(3, f.fill.Rows_)
        Assert.Equal("R", arrTag(RowOf(f, "101"), ColOf(f, Today)))
        Assert.Equal("C", arrTag(RowOf(f, "102"), ColOf(f, Today.AddDays(1))))
        Assert.Equal("IN", arrTag(RowOf(f, "103"), ColOf(f, Today)))
        Assert.Equal(CStr(TestDb.Scalar("select room_res_no from room_reservation where room_no = '101'")), arrData(RowOf(f, "101"), ColOf(f, Today)))
        Assert.True(String.IsNullOrEmpty(arrTag(RowOf(f, "101"), ColOf(f, Today.AddDays(5)))))
    End Sub

    <Fact>
    Public Sub S6_RoomChart_TheLocationFilterRedrawsWithThatLocationsRoomsOnly()
        LoggedOn()
        Rooms()
        Dim f = Chart()
        f.Setup()
        f.cboLocation.SelectedIndex = f.cboLocation.Items.IndexOf("Garden")
        Settle(f)
        Assert.False(f.Timer1.Enabled)
        Assert.Equal(1, f.fill.Rows_)
        Assert.Equal("103", CStr(f.fill.Rows(0).Cells(1).Value))
    End Sub

    <Fact>
    Public Sub S6_RoomChart_ForRentalsShowsTwentyOneMonths()
        LoggedOn()
        Rooms()
        IsRental = True
        Dim f = Chart()
        Assert.Equal(f.dtStart.Value.AddMonths(20).Date, f.dtEnd.Value.Date)
        Assert.Equal(2 + 21, f.fill.ColumnCount)
    End Sub

    <Fact>
    Public Sub S6_RoomChart_PickingAMonthAndYearShowsThatMonth()
        LoggedOn()
        Rooms()
        Dim f = NewMain()
        f.Setup()
        f.Timer1.Enabled = False
        Assert.Equal(MonthName(Month(Today)), f.ComboMonthSelection.Text)
        f.ComboYearSelection.SelectedIndex = 2
        f.ComboMonthSelection.SelectedIndex = 2
        Assert.Equal(DateSerial(Year(Today) + 1, 3, 1), f.dtStart.Value.Date)
    End Sub

    ' ---- S7 cell menus ---------------------------------------------------------------------------

    <Fact>
    Public Sub S7_CellClick_OnTodaysUnconfirmedReservation_OffersTheReservationMenuWithoutCheckIn()
        LoggedOn()
        Rooms()
        Reservation("101", Today, Today.AddDays(2), "Not Confirmed")
        Dim f = NewMain()
        f.gUnBit = 127 ' the unconfirmed-reservation rights the login gives the seed user
        Using d As New OBDialogs()
            f.Show()
            Settle(f)
        End Using
        Run(f, "fill_ClickEvent", f.fill, New DataGridViewCellEventArgs(ColOf(f, Today), RowOf(f, "101")))
        Assert.True(f.mnuViewCalR.Visible)
        Assert.False(f.mnuConfirmationC.Enabled)
        Assert.True(f.mnuConfirmationRes.Enabled)
        Assert.Equal(CStr(TestDb.Scalar("select room_res_no from room_reservation")), arrData(nRow, nCol))
        f.mnuViewCalR.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub S7_CellClick_OnAnEmptyFutureNight_OffersReservingButNotWalkIn()
        LoggedOn()
        Rooms()
        Dim f = NewMain()
        Using d As New OBDialogs()
            f.Show()
            Settle(f)
        End Using
        Run(f, "fill_ClickEvent", f.fill, New DataGridViewCellEventArgs(ColOf(f, Today.AddDays(3)), RowOf(f, "102")))
        Assert.True(f.mnuViewCal.Visible)
        Assert.False(f.mnuInC.Enabled)
        Assert.True(f.mnuResRoomC.Enabled)
        f.mnuViewCal.Close()
        f.Close()
    End Sub

    ' ---- S8 search -------------------------------------------------------------------------------

    <Fact>
    Public Sub S8_Search_FindsAReservationByGuestAndConfirmsIt()
        LoggedOn()
        Rooms()
        Reservation("101", Today.AddDays(1), Today.AddDays(3), "Not Confirmed")
        Reservation("102", Today.AddDays(1), Today.AddDays(3), "Not Confirmed", 2)
        ' The main window (the one the search works on), with its chart drawn; its Search button.
        Dim f = LODGE.My.MyProject.Forms.frmMain
        Using d As New OBDialogs()
            f.Show()
            Settle(f)
        End Using
        Dim found As Integer, state As String = Nothing
        Using d As New OBDialogs("Are you sure you wish to confirm=Yes", "has been confirmed=OK")
            d.On(Of frmSearch)(Sub(s)
                                   s.txtSearch.Text = "Smith"
                                   s.cmdFind.PerformClick()
                                   found = s.grdResults.Rows.Count
                                   state = CStr(s.grdResults.Rows(0).Tag)
                                   s.cmdConfirm.PerformClick()
                                   If s.Visible Then s.Close()
                               End Sub)
            Run(f, "cmdSearch_Click", f.cmdSearch, EventArgs.Empty)
            Assert.True(d.SaidAny("has been confirmed"))
        End Using
        Assert.Equal(1, found)
        Assert.Equal("R", state)
        Assert.Equal("Confirmed", TestDb.Scalar("select status from room_reservation where room_no = '101'"))
        Assert.Equal("Not Confirmed", TestDb.Scalar("select status from room_reservation where room_no = '102'"))
    End Sub

    <Fact>
    Public Sub S8_Search_AStayOffersCheckOutAndDepositOnly()
        LoggedOn()
        Rooms()
        Stay("103", Today.AddDays(-1), Today.AddDays(1))
        Dim s As New frmSearch
        s.Show()
        s.txtSearch.Text = "103"
        s.cmdFind.PerformClick()
        Assert.Equal("IN", s.grdResults.Rows(0).Tag)
        Assert.True(s.cmdCheckOut.Enabled)
        Assert.True(s.cmdDeposit.Enabled)
        Assert.False(s.cmdCheckIn.Enabled)
        Assert.False(s.cmdCancel.Enabled)
        s.Close()
    End Sub

    ' ---- S9 night audit --------------------------------------------------------------------------

    ''' <summary>A posting of room 101 for the night of d.</summary>
    Private Shared Sub Posting(ByVal d As Date)
        Cnn.Execute("insert into room_transaction_night_audit (room_trans_no, room_trans_date, room_no, rateID, room_night_audit_date, room_night_audit_total, room_night_audit_TLevy, room_night_audit_done) values (1, '" & Today.AddDays(-3) & "', '101', 1, '" & d & "', 100, 0, 0)")
    End Sub

    <Fact>
    Public Sub S9_NightAudit_OneDayBehind_ClosesTheDayShowsTheReportAndOpensTomorrow()
        LoggedOn()
        BackupUtility()
        ' An earlier audit, then the open day's.
        Cnn.Execute("update night_audit set night_audit_Date = '" & Today.AddDays(-2) & "'")
        Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" & Today.AddDays(-1) & "', 1)")
        Cnn.Execute("insert into Declaration (Declaration_Date, Declaration_PersonID, Declaration_Cash) values ('" & Now & "', 2, 100)")
        Dim openID = Count("select max(night_auditID) from night_audit")
        Posting(Today.AddDays(-1))
        Posting(Today)
        Using d As New OBDialogs("completed=OK")
            NewMain().doMenuForms("frmnightaudit")
            Assert.True(d.SaidAny("Night Audit process has been completed."))
            Assert.Contains("frmReportShow", d.Windows)
            ' Then month end is offered, on the month's last day only.
            Assert.Equal(Today.AddDays(1).Day = 1, d.SaidAny("This is the last day of the month!"))
        End Using
        Assert.Equal(2, Count("select count(*) from room_transaction_night_audit where room_night_audit_done = 1 and NightAuditID = " & openID))
        Assert.Equal(1, Count("select count(*) from night_audit where night_audit_Date = '" & Today.AddDays(1) & "' and MonthEndId = 1"))
        ' The same audit before the allowed time closes the open day alone and opens today.
        If TimeOfDay >= #11:58:00 PM# Then Return
        Cnn.Execute("delete from night_audit where night_audit_Date = '" & Today.AddDays(1) & "'")
        Cnn.Execute("update room_transaction_night_audit set room_night_audit_done = 0")
        Cnn.Execute("update company set Company_NightAudit = '2359'")
        Using d As New OBDialogs("completed=OK")
            NewMain().doMenuForms("frmnightaudit")
            Assert.True(d.SaidAny("Night Audit process has been completed."))
        End Using
        Assert.Equal(1, Count("select count(*) from room_transaction_night_audit where room_night_audit_done = 1 and room_night_audit_date = '" & Today.AddDays(-1) & "'"))
        Assert.Equal(0, Count("select count(*) from room_transaction_night_audit where room_night_audit_done = 1 and room_night_audit_date = '" & Today & "'"))
        Assert.Equal(1, Count("select count(*) from night_audit where night_audit_Date = '" & Today & "' and MonthEndId = 1"))
        Assert.Equal(0, Count("select count(*) from night_audit where night_audit_Date > '" & Today & "'"))
    End Sub

    <Fact>
    Public Sub S9_NightAudit_SameDay_MarksTodaysPostingsWithTheOpenAuditsID()
        LoggedOn()
        BackupUtility()
        Cnn.Execute("update night_audit set night_audit_Date = '" & Today.AddDays(-2) & "'")
        Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" & Today & "', 1)")
        Dim openID = Count("select max(night_auditID) from night_audit")
        Posting(Today)
        Using d As New OBDialogs("completed=OK")
            Run(NewMain(), "NightAuditRun", True)
        End Using
        Assert.Equal(openID, Count("select NightAuditID from room_transaction_night_audit"))
    End Sub

    <Fact>
    Public Sub S9_NightAudit_DaysBehind_CatchesUpEachMissedDayInTheOpenMonth()
        LoggedOn()
        BackupUtility()
        Cnn.Execute("update night_audit set night_audit_Date = '" & Today.AddDays(-3) & "'")
        Cnn.Execute("insert into Declaration (Declaration_Date, Declaration_PersonID, Declaration_Cash) values ('" & Now & "', 2, 100)")
        Posting(Today.AddDays(-2))
        ' The open day's own posting too.
        Posting(Today.AddDays(-3))
        Using d As New OBDialogs("for all missed days=Yes", "completed=OK", "Night Audit date is different=OK")
            Run(NewMain(), "NightAuditRun", True)
            Assert.True(d.SaidAny("A Night Audit has not been done for the last 3 day(s)."))
        End Using
        For Each back In {3, 2, 1, 0, -1}
            Assert.Equal(1, Count("select count(*) from night_audit where night_audit_Date = '" & Today.AddDays(-back) & "' and MonthEndId = 1"))
        Next
        For Each back In {3, 2}
            Assert.Equal(Count("select night_auditID from night_audit where night_audit_Date = '" & Today.AddDays(-back) & "'"), Count("select NightAuditID from room_transaction_night_audit where room_night_audit_done = 1 and room_night_audit_date = '" & Today.AddDays(-back) & "'"))
        Next
    End Sub

    <Fact>
    Public Sub S9_NightAudit_BeforeTheAuditTimeOnTheOpenDay_IsNotAllowed()
        LoggedOn()
        If TimeOfDay >= #11:58:00 PM# Then Return
        Cnn.Execute("update company set Company_NightAudit = '2359'")
        Using d As New OBDialogs("not allowed=OK")
            Run(NewMain(), "NightAuditRun", True)
            Assert.True(d.SaidAny("Night Audit is not allowed before 23:59:00 !"))
        End Using
        Assert.Equal(1, Count("select count(*) from night_audit"))
    End Sub

    <Fact>
    Public Sub S9_NightAudit_AtMainWindowLoad_OnlyAMissedCatchUpRuns()
        LoggedOn()
        Cnn.Execute("update night_audit set night_audit_Date = '" & Today.AddDays(-1) & "'")
        Dim f = NewMain()
        Using d As New OBDialogs()
            f.ShowDialog()
            Assert.False(d.SaidAny("Night Audit"))
        End Using
        Assert.Equal(1, Count("select count(*) from night_audit"))
    End Sub

    ' ---- S10 month end ---------------------------------------------------------------------------

    <Fact>
    Public Sub S10_MonthEnd_ClosesTheOpenPeriodAndOpensTheNext()
        LoggedOn()
        Dim f = NewMain()
        Using d As New OBDialogs("Are you sure to run Month End=Yes", "Month End process completed=OK")
            f.doMenuForms("frmmonthend")
            Assert.True(d.SaidAny("Month End process completed."))
        End Using
        Assert.Equal(2, Count("select count(*) from MonthEnd"))
        Assert.Equal(Today.AddDays(1), CDate(TestDb.Scalar("select MonthEnd_Date from MonthEnd where MonthEndId = 2")).Date)
        ' The current month has no audit yet: the report range is today.
        Assert.Equal(Today, f._DTPicker1_0.Value.Date)
    End Sub

    <Fact>
    Public Sub S10_MonthEnd_OnAnUnregisteredPC_IsRefused()
        LoggedOn()
        IsTrial = True
        Try
            Using d As New OBDialogs("not registered=OK")
                NewMain().DoMonthEnd()
                Assert.True(d.SaidAny("This PC is not registered."))
            End Using
        Finally
            IsTrial = False
        End Try
        Assert.Equal(1, Count("select count(*) from MonthEnd"))
    End Sub

    <Fact>
    Public Sub S10_ReportRange_CurrentAndPreviousMonthFollowTheMonthEndPeriods()
        LoggedOn()
        Cnn.Execute("insert into MonthEnd (MonthEnd_Date) values ('" & Today & "')")
        Cnn.Execute("update night_audit set night_audit_Date = '" & Today.AddDays(-10) & "'")
        Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" & Today.AddDays(-9) & "', 1), ('" & Today.AddDays(-1) & "', 2), ('" & Today & "', 2)")
        Dim f = NewMain()
        Run(f, "cmdPrevMonth_Click", Nothing, EventArgs.Empty)
        Assert.Equal(Today.AddDays(-10), f._DTPicker1_0.Value.Date)
        Assert.Equal(Today.AddDays(-9), f._DTPicker1_1.Value.Date)
        Run(f, "cmdCurrentMonth_Click", Nothing, EventArgs.Empty)
        Assert.Equal(Today.AddDays(-1), f._DTPicker1_0.Value.Date)
        Assert.Equal(Today, f._DTPicker1_1.Value.Date)
        Assert.Contains("covering 2 nights", f.lblDayEnd.Text)
    End Sub

    ' ---- S11 Pastel export -----------------------------------------------------------------------

    <Fact>
    Public Sub S11_PastelExport_WritesTheHeaderAndEveryRow()
        LoggedOn()
        Cnn.Execute("insert into PastelDescription (Period, GDC, AccountNumber, Reference, Decription1, Amount, CostCode) values (1, 'G', '1000', 'R1', 'Rooms', 250, 0), (1, 'G', '2000', 'R2', 'Bar', 40, 7)")
        Dim file = serverPath & "4LODGEPAS" & Today.ToString("yyyyMMdd") & ".csv"
        Using d As New OBDialogs("succesfully exported=OK")
            NewMain().doMenuForms("rptexporttocsvfile")
            Assert.True(d.SaidAny("Pastel CSV File, was succesfully exported to"))
        End Using
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("""Period"",""PastelDate"",""GDC""", lines(0))
        Assert.Contains("1000", lines(1))
        Assert.Contains(", ,", lines(1))
        Assert.Contains(",7,", lines(2))
    End Sub

    ' ---- S12 closing -----------------------------------------------------------------------------

    ''' <summary>
    ''' The main window shown and closed by a user on a machine whose server share is path, with this
    ''' computer's terminal row in use; the terminal's POS_RefID afterwards.
    ''' </summary>
    Private Function TerminalAfterClosing(ByVal path As String) As Integer
        LoggedOn()
        Cnn.Execute("insert into Terminals (POS_Name, POS_IPAddress, POS_RefID) values ('Till', '" & GetComputerNameAPI() & "', 1)")
        Dim f = NewMain()
        Using d As New OBDialogs()
            f.Show()
            Settle(f)
        End Using
        serverPath = path
        f.Close()
        Return Count("select POS_RefID from Terminals where POS_Name = 'Till'")
    End Function

    <Fact>
    Public Sub S12_ClosingOnATerminal_ReleasesItsTerminalRow()
        Assert.Equal(0, TerminalAfterClosing("\\lodgeserver\c\4LodgeServer\"))
    End Sub

    <Fact>
    Public Sub S12_ClosingOnTheServer_LeavesTheTerminalsAlone()
        Assert.Equal(1, TerminalAfterClosing("c:\4LodgeServer\"))
    End Sub

End Class
