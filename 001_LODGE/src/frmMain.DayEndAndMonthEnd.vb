' Form code for the night-audit side of the program. setDayEndRange turns the two date pickers
' into a range of night_audit IDs, stores it in gDayEndStart and gDayEndEnd, and writes a summary
' label. NightAuditReport builds a Crystal report for one night_audit row from several ADODB
' recordsets on Cnn and shows it modally in frmReportShow. CheckAndRunMonthEnd offers, on a
' month's last day, to close the current MonthEnd row and open the next. setDayEndRange reuses the
' shared rstemp recordset, calling check_RStemp before each query on it.
Option Strict Off
Option Explicit On
Imports System.Globalization
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    Dim s As Object
    Public Sub setDayEndRange()
        Dim dsD As Date
        Dim deD As Date

        dsD = _DTPicker1_0.Value
        deD = _DTPicker1_1.Value
        ' Because Option Strict is off, the Date is turned into its string form, cut to its first
        ' 10 characters and converted back to a Date. This drops the time of day whenever the
        ' short date form is 10 characters long.
        dsD = Strings.Left(dsD, 10)
        deD = Strings.Left(deD, 10)
        ' A reversed range is swapped. Equal dates are swapped too, which changes nothing. The
        ' swap reads the raw picker values again, so the truncation has to be repeated below.
        If dsD >= deD Then
            dsD = _DTPicker1_1.Value
            deD = _DTPicker1_0.Value
        End If

        dsD = Strings.Left(dsD, 10)
        deD = Strings.Left(deD, 10)


        check_RStemp()
        ' The first row, in ascending date order, is the earliest audit on or after the start day.
        ' If none exists, the fallback returns the highest ID, or 0 when the table is empty.
        rstemp.Open("SELECT night_audit.night_auditID From night_audit Where (((night_audit.night_audit_Date) >='" & dsD & " 00:00:00')) ORDER BY night_audit.night_audit_Date;", Cnn)
        If rstemp.BOF Or rstemp.EOF Then
            rstemp.Close()
            rstemp.Open("SELECT IsNull(Max(night_audit.night_auditID),0) AS night_auditID FROM night_audit;", Cnn)
        End If
        ' The check reads the first row of whichever query ran. An ID of 0 ends the method and
        ' leaves gDayEndStart, gDayEndEnd and the label as they were.
        If rstemp.RecordCount > 0 Then
            If rstemp.Fields(0).Value = 0 Then
                Exit Sub
            End If
        End If
        gDayEndStart = rstemp.Fields("night_auditID").Value
        rstemp.Close()

        check_RStemp()
        ' The first row, in descending date order, is the latest audit on or before the end day.
        ' If none exists, the fallback uses the lowest ID.
        rstemp.Open("SELECT night_audit.night_auditID From night_audit Where (((night_audit.night_audit_Date) <= '" & deD & " 23:59:59')) ORDER BY night_audit.night_audit_Date DESC;", Cnn)
        If rstemp.BOF Or rstemp.EOF Then
            rstemp.Close()
            rstemp.Open("SELECT Min(night_audit.night_auditID) AS night_auditID FROM night_audit;", Cnn)
        End If
        gDayEndEnd = rstemp.Fields("night_auditID").Value
        rstemp.Close()


        check_RStemp()
        ' These aggregates yield one row. fromDate and toDate are both null when no audit ID lies
        ' between the two bounds, for example when the start ID is greater than the end ID.
        rstemp.Open("SELECT Count(night_audit.night_auditID) AS [count], Min(night_audit.night_audit_Date) AS fromDate, Max(night_audit.night_audit_Date) AS toDate From night_audit WHERE (((night_audit.night_auditID)>= " & gDayEndStart & ") AND ((night_audit.night_auditID) <= " & gDayEndEnd & "));", Cnn)

        If rstemp.RecordCount > 0 Then
            If IsDBNull(rstemp.Fields("fromDate").Value) And IsDBNull(rstemp.Fields("toDate").Value) Then
                ' When the range holds no audits, both pickers are reset to the latest audit date.
                check_RStemp()
                rstemp.Open("SELECT Max(night_audit.night_audit_Date) AS toDate From night_audit", Cnn)
                _DTPicker1_0.Value = rstemp.Fields("toDate").Value
                _DTPicker1_1.Value = rstemp.Fields("toDate").Value
            Else
                ' The label reads like "From 03 Mar ... to 05 Mar ... covering 3 nights/s.". The
                ' VB6 format "dd mmm yyyy" gives a two-digit day, an abbreviated month name and a
                ' four-digit year.
                lblDayEnd.Text = "From " & VB6.Format(rstemp.Fields("fromDate").Value, "dd mmm yyyy")
                lblDayEnd.Text = lblDayEnd.Text & " to "
                lblDayEnd.Text = lblDayEnd.Text & VB6.Format(rstemp.Fields("toDate").Value, "dd mmm yyyy")
                lblDayEnd.Text = lblDayEnd.Text & " covering " & rstemp.Fields("count").Value & " nights/s."


                _DTPicker1_0.Format = DateTimePickerFormat.Custom
                ' The custom format uses format codes, so the picker shows its current value as
                ' year/month/day.
                _DTPicker1_0.CustomFormat = "yyyy/MM/dd"
                _DTPicker1_1.Format = DateTimePickerFormat.Custom
                _DTPicker1_1.CustomFormat = "yyyy/MM/dd"
            End If
        Else
            check_RStemp()
            rstemp.Open("SELECT Max(night_audit.night_audit_Date) AS toDate From night_audit", Cnn)
            _DTPicker1_0.Value = rstemp.Fields("toDate").Value
            _DTPicker1_1.Value = rstemp.Fields("toDate").Value
        End If
        ' In rental mode, dtEnd is always pushed to 20 months after dtStart.
        If IsRental Then
            dtEnd.Value = DateAdd(DateInterval.Month, 20, dtStart.Value)
        End If
    End Sub
    ''' <summary>
    ''' Builds the report for the single night_audit row nID. Each section that has no rows to show
    ''' is suppressed, and its subreport is only bound when it has data. The Finally block closes
    ''' every recordset that is still open.
    ''' </summary>
    Public Sub NightAuditReport(nID As Integer)
        Dim rs As New ADODB.Recordset
        Dim rsBanking As New ADODB.Recordset
        Dim rsPayout As New ADODB.Recordset
        Dim rsTotal1 As New ADODB.Recordset
        Dim tempSql As String
        Dim report1 As New cryNightAudit
        Dim header0 As String
        Try
            'Company Profile
            If rs.State = 1 Then rs.Close()
            rs.Open("select Company_Name from company", Cnn)
            CType(report1.ReportDefinition.Sections("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text = IIf(IsDBNull(rs.Fields("Company_Name").Value), " ", rs.Fields("Company_Name").Value)
            'Night Audit
            If rs.State = 1 Then rs.Close()
            rs.Open("SELECT * FROM night_audit WHERE night_auditID = " & nID, Cnn)
            ' If no audit row has this ID, a cryNoRecords report is shown instead. It carries the
            ' company name and the title "Night Audit Report".
            If rs.BOF Or rs.EOF Then
                'no record
                Dim noRecs As New cryNoRecords
                CType(noRecs.ReportDefinition.Sections("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text = CType(report1.ReportDefinition.Sections("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text
                CType(noRecs.ReportDefinition.Sections("Section1").ReportObjects.Item("txtTitle"), TextObject).Text = "Night Audit Report"
                frmReportShow.Text = CType(noRecs.ReportDefinition.Sections("Section1").ReportObjects.Item("txtTitle"), TextObject).Text
                frmReportShow.CrViewer1.ReportSource = noRecs
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            End If
            CType(report1.ReportDefinition.Sections("Section1").ReportObjects.Item("txtTitle"), TextObject).Text = "Night Audit Report for " & rs.Fields("night_audit_Date").Value
            header0 = "SELECT Declaration.DeclarationID, user_login.user_name, " & _
            "Sum(Declaration.Declaration_Cash) AS SumOfDeclaration_Cash, " & _
            "Sum(Declaration.Declaration_CashServer) AS SumOfDeclaration_CashServer, " & _
            "Sum(Declaration.Declaration_CashCount) AS SumOfDeclaration_CashCount, " & _
            "Sum(Declaration.Declaration_Cheque) AS SumOfDeclaration_Cheque, " & _
            "Sum(Declaration.Declaration_ChequeServer) AS SumOfDeclaration_ChequeServer, " & _
            "Sum(Declaration.Declaration_ChequeCount) AS SumOfDeclaration_ChequeCount, " & _
            "Sum(Declaration.Declaration_Card) AS SumOfDeclaration_Card, " & _
            "Sum(Declaration.Declaration_CardServer) AS SumOfDeclaration_CardServer, " & _
            "Sum(Declaration.Declaration_CardCount) AS SumOfDeclaration_CardCount, " & _
            "Sum(Declaration.Declaration_Payout) AS SumOfDeclaration_Payout, " & _
            "Sum(Declaration.Declaration_PayoutServer) AS SumOfDeclaration_PayoutServer, " & _
            "Sum(Declaration.Declaration_PayoutCount) AS SumOfDeclaration_PayoutCount, " & _
            "user_login.user_name, Declaration.DeclarationID "
            ' The day window runs from the stored audit date value to 23:59:59 on the same
            ' calendar day. If night_audit_Date holds a time, declarations earlier that day fall
            ' outside the window. Sums are grouped per user and DeclarationID.
            tempSql = header0 & "FROM Declaration INNER JOIN user_login ON Declaration.Declaration_PersonID = user_login.user_id " & _
                                     "WHERE (((Declaration.Declaration_Date) Between '" & rs.Fields("night_audit_Date").Value & "' And '" & Convert.ToDateTime(rs.Fields("night_audit_Date").Value).ToString("yyyy-MM-dd") & " 23:59:59')) " & _
                                     "GROUP BY user_login.user_name, Declaration.DeclarationID;"

            'is there banking?
            If rsBanking.State = 1 Then rsBanking.Close()
            rsBanking.Open(tempSql, Cnn)

            'load payouts
            If rsPayout.State = 1 Then rsPayout.Close()
            rsPayout.Open("SELECT * From Payout WHERE (((Payout.Payout_Date) Between '" & rs.Fields("night_audit_Date").Value & "' And '" & Convert.ToDateTime(rs.Fields("night_audit_Date").Value).ToString("yyyy-MM-dd") & " 23:59:59'));", Cnn)

            'is there banking?
            If rsBanking.RecordCount = 0 Then
                report1.ReportDefinition.Sections("Section2").SectionFormat.EnableSuppress = True
                report1.ReportDefinition.Sections("Section3").SectionFormat.EnableSuppress = True
            Else
                report1.ReportDefinition.Sections("Section2").SectionFormat.EnableSuppress = False
                report1.ReportDefinition.Sections("Section3").SectionFormat.EnableSuppress = False
                ' The existing connections are cleared before binding, so each subreport reads the
                ' in-memory recordset.
                report1.Subreports.Item("banking.rpt").DataSourceConnections.Clear()
                report1.Subreports.Item("banking.rpt").SetDataSource(rsBanking)
                report1.Subreports.Item("banking.rpt - 01").DataSourceConnections.Clear()
                ' Both banking subreports are fed the same recordset.
                report1.Subreports.Item("banking.rpt - 01").SetDataSource(rsBanking) ' this is for group 
            End If
            'is there payout?
            If rsPayout.RecordCount = 0 Then
                report1.ReportDefinition.Sections("Section4").SectionFormat.EnableSuppress = True
            Else
                report1.ReportDefinition.Sections("Section4").SectionFormat.EnableSuppress = False
                report1.Subreports.Item("Payout.rpt").DataSourceConnections.Clear()
                report1.Subreports.Item("Payout.rpt").SetDataSource(rsPayout)
            End If
            Dim currencySymbol As String
            ' The currency symbol comes from the current culture's number format. It prefixes the
            ' room charge total.
            currencySymbol = CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol
            'load room charges
            If rsTotal1.State = 1 Then rsTotal1.Close()
            ' The date is matched exactly, and GROUP BY returns at most one row. With no matching
            ' rows, the text falls back to the symbol plus " 0.00".
            rsTotal1.Open("SELECT SUM(room_transaction_night_audit.room_night_audit_total) as total, room_transaction_night_audit.room_night_audit_date " & _
"From room_transaction_night_audit " & _
"Where (((room_transaction_night_audit.room_night_audit_date) = '" & rs.Fields("night_audit_Date").Value & "')) " & _
"GROUP BY room_transaction_night_audit.room_night_audit_date;", Cnn)
            If rsTotal1.RecordCount <> 0 Then
                CType(report1.ReportDefinition.Sections("Section6").ReportObjects.Item("txtRoomCharge"), TextObject).Text = currencySymbol & " " & FormatNumber(rsTotal1.Fields("total").Value, 2)
            Else
                CType(report1.ReportDefinition.Sections("Section6").ReportObjects.Item("txtRoomCharge"), TextObject).Text = currencySymbol & " 0.00"
            End If
            'load room occupation
            If rsTotal1.State = 1 Then rsTotal1.Close()
            ' A Count query returns one row even when nothing matches, so an empty night normally
            ' shows 0 from the query itself.
            rsTotal1.Open("SELECT Count(room_transaction_night_audit.room_no) AS CountOfroom_no " & _
"From room_transaction_night_audit " & _
"WHERE (((room_transaction_night_audit.room_night_audit_date)='" & rs.Fields("night_audit_Date").Value & "'));", Cnn)
            If rsTotal1.RecordCount <> 0 Then
                CType(report1.ReportDefinition.Sections("Section6").ReportObjects.Item("txtRoomOcc"), TextObject).Text = rsTotal1.Fields("CountOfroom_no").Value
            Else
                CType(report1.ReportDefinition.Sections("Section6").ReportObjects.Item("txtRoomOcc"), TextObject).Text = "0"
            End If
            'load deposit taken but not banked 
            If rsTotal1.State = 1 Then rsTotal1.Close()
            ' Deposits are summed per declaration made within the same day window. SumOfcard
            ' includes card plus cdebit, and cdebit is also totalled on its own. HAVING can filter
            ' on Declaration_Date because that column is in the GROUP BY.
            rsTotal1.Open("SELECT declaration.DeclarationID, Sum(deposit.cash) AS SumOfcash, Sum(deposit.card+deposit.cdebit) AS SumOfcard, Sum(deposit.cheque) AS SumOfcheque, Sum(deposit.cdebit) AS SumOfcdebit, Sum(deposit.deposit) AS SumOfdeposit " & _
"FROM deposit INNER JOIN declaration ON deposit.deposit_DeclarationID = declaration.DeclarationID " & _
"GROUP BY declaration.DeclarationID, declaration.Declaration_Date " & _
"HAVING (((declaration.Declaration_Date) Between '" & rs.Fields("night_audit_Date").Value & "' And '" & Convert.ToDateTime(rs.Fields("night_audit_Date").Value).ToString("yyyy-MM-dd") & " 23:59:59'));", Cnn)
            If rsTotal1.RecordCount = 0 Then
                report1.ReportDefinition.Sections("Section7").SectionFormat.EnableSuppress = True
            Else
                report1.ReportDefinition.Sections("Section7").SectionFormat.EnableSuppress = False
                report1.Subreports.Item("cryDepositSum").DataSourceConnections.Clear()
                report1.Subreports.Item("cryDepositSum").SetDataSource(rsTotal1)
            End If
            frmReportShow.CrViewer1.ReportSource = report1
            frmReportShow.CrViewer1.Refresh()
            Cursor.Current = Cursors.Default
            ' When CheckWhatsAppStatus returns True, the viewer is tagged "NightAudit" and BtnWUP
            ' is made visible before it opens.
            If CheckWhatsAppStatus() Then
                frmReportShow.Tag = "NightAudit"
                frmReportShow.BtnWUP.Visible = True
            End If
            frmReportShow.ShowDialog()
        Catch ex As Exception
            MsgBox("There occured an error" & Environment.NewLine & ex.Message)
            WriteLog("There occured an error_frmMain_NightAuditReport" & Environment.NewLine & ex.Message)
        Finally
            If rs.State = 1 Then rs.Close()
            If rsBanking.State = 1 Then rsBanking.Close()
            If rsPayout.State = 1 Then rsPayout.Close()
            If rsTotal1.State = 1 Then rsTotal1.Close()
        End Try
    End Sub

    Public Sub CheckAndRunMonthEnd()

        Try
            ' Adding one day to the OLE Automation date gives tomorrow. If tomorrow is day 1 of a
            ' month, today is that month's last day.
            If DateAndTime.Day(DateTime.FromOADate((Now).ToOADate() + 1)) = 1 Then
                ' The button flags add up as vbOKCancel (1) + vbAbortRetryIgnore (2) = 3, which is
                ' vbYesNoCancel, plus vbQuestion (32). That shows Yes, No and Cancel buttons, so
                ' vbYes can actually be returned.
                If MsgBox("This is the last day of the month!" & vbCrLf & vbCrLf & "Do you want to do the Month End Now?", vbOKCancel + vbQuestion + vbAbortRetryIgnore, "Month End Run") = vbYes Then
                    ' The latest MonthEnd row is stamped with the current time, and then a new row
                    ' dated tomorrow is inserted. This order matters: done the other way round,
                    ' Max(MonthEndId) would pick the new row.
                    Cnn.Execute("Update MonthEnd set MonthEnd_Date='" & Now & "' where MonthEndId=(Select Max(MonthEndId) From MonthEnd)")
                    Cnn.Execute("Insert Into MonthEnd(MonthEnd_Date) Values('" & Now.AddDays(1) & "')")
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured an error" & Environment.NewLine & ex.Message)
            WriteLog("There occured an error_frmMain_CheckAndRunMonthEnd" & Environment.NewLine & ex.Message)
        End Try
    End Sub
End Class
