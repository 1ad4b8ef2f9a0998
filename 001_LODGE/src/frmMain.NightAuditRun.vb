' Runs the night audit that closes business days, and dispatches the main toolbar's buttons.
' NightAuditRun reads the company's allowed audit time and the newest night_audit row, whose date
' is the open business date. It then branches on how many days that date lies behind today. Each
' closing branch takes a backup first, marks room_transaction_night_audit rows for the closed
' dates with an audit ID, runs NightAuditReport and inserts a night_audit row for the next open
' date. ResetNightAuditID follows any run that is not stopped early.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the negative, zero and one-day branches of NightAuditRun return without doing
    ''' anything; the catch-up branch for two or more days does not check it and runs anyway.
    ''' </summary>
    Private FormLoading_NightAudit As Boolean

    ''' <summary>
    ''' Closes the business day. The number of days between the open night-audit date and today
    ''' picks the path: nothing, today only, yesterday plus today (yesterday alone before the
    ''' allowed time), or a catch-up over missed days.
    ''' Passing False hides the too-early message.
    ''' </summary>
    Private Sub NightAuditRun(Optional ByVal ShowBeforeTimeMessage As Boolean = True)
        ' Allowed audit time as an "HH:MM:00" string built from the company row. A stored 0600
        ' gives 06:00:00, and a null gives 0:0:00, midnight, which no time of day is earlier than.
        Dim check_arrival As String
        Dim rs3 As New ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Try
            Dim strSql As String
            check_RStemp()
            rstemp.Open("select * from company", Cnn)
            If (rstemp.RecordCount > 0) Then
                check_arrival = If(IsDBNull(rstemp("Company_NightAudit").Value) = True, "0", VB.Left(rstemp("Company_NightAudit").Value, 2))
                check_arrival = check_arrival & ":" & If(IsDBNull(rstemp("Company_NightAudit").Value) = True, "0", VB.Right(rstemp("Company_NightAudit").Value, 2))
                check_arrival = check_arrival & ":00"
                ' Under Option Strict Off the string is converted to a Date for this comparison;
                ' both sides sit on the same base date, so only the time of day is compared.
                If TimeOfDay < check_arrival Then
                    rs.Open("SELECT TOP 1 night_audit_Date From night_audit order by night_audit_Date DESC;", Cnn)
                    If rs.RecordCount = 1 Then
                        ' Before the allowed time, a run is refused only when the open date is
                        ' already today; an open date behind today still goes on to close past
                        ' days.
                        If Date.Today = CDate(rs("night_audit_Date").Value) Then
                            If ShowBeforeTimeMessage Then MsgBox("Night Audit is not allowed before " & check_arrival & " !", MsgBoxStyle.Critical, "4LODGE Night Audit")
                            Exit Sub
                        End If
                    End If
                    rs = Nothing
                End If
            End If
            Dim rs_MonthEnd As New ADODB.Recordset
            Dim MonthEndId As Integer
            rs_MonthEnd.Open("Select Max(MonthEndId) As MonthEndId From MonthEnd", Cnn)
            ' The newest month-end ID is stamped on every night_audit row this run inserts; an
            ' empty MonthEnd table yields a null here, and the conversion error lands in the outer
            ' Catch.
            MonthEndId = rs_MonthEnd("MonthEndId").Value
            check_RStemp()
            rstemp.Open("SELECT TOP 1 night_audit_Date From night_audit order by night_audit_Date DESC;", Cnn)
            ' The newest audit row's date is the open business date this run starts closing from.
            Dim s1 As Date = rstemp("night_audit_Date").Value 'Night Audit Date

            Dim nacf_short As Short 'Numeric : night audit count for now
            nacf_short = IIf(DateDiff(DateInterval.Day, CDate(S1), CDate(Today)) = 0, 1, DateDiff(DateInterval.Day, CDate(S1), CDate(Today)))
            ' The whole-day gap picks the branch: with an open date of the 3rd it is 0 on the 3rd,
            ' 1 on the 4th, and 2 or more from the 5th on.
            nacf_short = DateDiff(DateInterval.Day, CDate(S1), CDate(Today))

            ' An open date later than today does nothing here apart from the ResetNightAuditID
            ' call after the branches.
            If nacf_short < 0 Then
                If FormLoading_NightAudit Then Exit Sub
            ElseIf nacf_short = 0 Then
                If FormLoading_NightAudit Then Exit Sub
                check_RStemp()
                rstemp.Open("SELECT * From night_audit;", Cnn)
                Try
                    ' A False result or any exception from the backup stops the audit before any
                    ' posting is marked or any row is inserted.
                    If TakeBackup() = False Then Exit Sub
                Catch ex As Exception
                    MsgBox("There occured an error while taking backup. Night Audit Process will not continue. Please contact 4Lodge Support Team." & ex.Message)
                    Exit Sub
                End Try
                check_RS2()
                rs2.Open("SELECT MAX(night_auditID) AS id From night_audit;", Cnn)
                ' Today's postings take the open audit's ID, the same ID the report is run for.
                Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1, NightAuditID=" & rs2.Fields("id").Value & " where room_night_audit_date = '" & Today() & "'")
                NightAuditReport(rs2.Fields("id").Value)
                ' Today's row already exists as the open date, so tomorrow becomes the next open
                ' date; a second run today then finds a gap of -1 and does nothing.
                Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" + CStr(Today.AddDays(1)) + "', " + CStr(MonthEndId) + ")")
                MsgBox("Night Audit process has been completed.", MsgBoxStyle.Critical, "4LODGE Night Audit")
            ElseIf nacf_short = 1 Then
                If FormLoading_NightAudit Then Exit Sub
                ' Finds today's cash-up declarations per user; in this method only the row count
                ' of the result is used.
                strSql = "SELECT Declaration.DeclarationID, user_login.user_name, Sum(Declaration.Declaration_Cash) AS SumOfDeclaration_Cash, Sum(Declaration.Declaration_CashServer) AS SumOfDeclaration_CashServer, Sum(Declaration.Declaration_CashCount) AS SumOfDeclaration_CashCount, Sum(Declaration.Declaration_Cheque) AS SumOfDeclaration_Cheque, Sum(Declaration.Declaration_ChequeServer) AS SumOfDeclaration_ChequeServer, Sum(Declaration.Declaration_ChequeCount) AS SumOfDeclaration_ChequeCount, Sum(Declaration.Declaration_Card) AS SumOfDeclaration_Card, Sum(Declaration.Declaration_CardServer) AS SumOfDeclaration_CardServer, Sum(Declaration.Declaration_CardCount) AS SumOfDeclaration_CardCount, Sum(Declaration.Declaration_Payout) AS SumOfDeclaration_Payout, Sum(Declaration.Declaration_PayoutServer) AS SumOfDeclaration_PayoutServer, Sum(Declaration.Declaration_PayoutCount) AS SumOfDeclaration_PayoutCount, user_login.user_name, Declaration.DeclarationID "
                strSql = strSql & "FROM Declaration INNER JOIN user_login ON Declaration.Declaration_PersonID = user_login.user_id WHERE (((Declaration.Declaration_Date) Between '" & Today() & " 00:00:00' And '" & Today() & " 23:59:59')) GROUP BY user_login.user_name, Declaration.DeclarationID;"
                check_RS1()
                rs1.Open(strSql, Cnn)
                ' With no declarations the user is warned and offered the cash-up dialog, but the
                ' audit carries on whatever the dialog does.
                If rs1.RecordCount = 0 Then
                    MessageBox.Show("All active 4LODGE Devices have to be declared/cashed up before your Night Audit Run." & vbNewLine & vbNewLine & "In order to Cashup click   Dayend Functions -> Cashup")
                    If frmCashup.Setup Then frmCashup.ShowDialog(Me)
                End If
                Try
                    If TakeBackup() = False Then Exit Sub
                Catch ex As Exception
                    MsgBox("There occured an error while taking backup. Night Audit Process will not continue. Please contact 4Lodge Support Team." & ex.Message)
                    Exit Sub
                End Try
                check_RStemp()
                rstemp.Open("SELECT TOP 1 * From night_audit order by night_audit_Date DESC;", Cnn)
                ' The open date's postings are marked with the open date's own row ID, the newest
                ' row, as S1 above.
                If rstemp.RecordCount = 1 Then
                    Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1, NightAuditID=" & rstemp.Fields("night_auditID").Value & " where room_night_audit_date = '" & S1 & "'")
                End If
                ' Before the allowed time, today stays open, as in the catch-up below: only the
                ' open date (yesterday) closes and today becomes the open date.
                Dim closeDate As Date = Today
                If TimeOfDay < check_arrival Then closeDate = Today.AddDays(-1)
                check_RS2()
                rs2.Open("SELECT MAX(night_auditID) AS id From night_audit;", Cnn)
                ' The close date's postings take the newest audit ID, the one the report is run for.
                Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1, NightAuditID=" & rs2.Fields("id").Value & " where room_night_audit_date = '" & closeDate & "'")
                NightAuditReport(rs2.Fields("id").Value)
                ' With the open date the 4th and an allowed time of 06:00: at 05:00 on the 5th
                ' only the 4th closes and the 5th becomes open; at 07:00 the 4th's and 5th's
                ' postings are both marked and the 6th becomes open.
                Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" + CStr(closeDate.AddDays(1)) + "', " + CStr(MonthEndId) + ")")
                MsgBox("Night Audit process has been completed.", MsgBoxStyle.Critical, "4LODGE Night Audit")
            ElseIf nacf_short > 1 Then
                'Take backup
                Try
                    ' Unlike the shorter gaps, this branch ignores FormLoading_NightAudit and
                    ' takes its backup before the cash-up check.
                    If TakeBackup() = False Then Exit Sub
                Catch ex As Exception
                    MsgBox("There occured an error while taking backup. Night Audit Process will not continue. Please contact 4Lodge Support Team." & ex.Message)
                    Exit Sub
                End Try
                'Do All Cashup
                strSql = "SELECT Declaration.DeclarationID, user_login.user_name, Sum(Declaration.Declaration_Cash) AS SumOfDeclaration_Cash, Sum(Declaration.Declaration_CashServer) AS SumOfDeclaration_CashServer, Sum(Declaration.Declaration_CashCount) AS SumOfDeclaration_CashCount, Sum(Declaration.Declaration_Cheque) AS SumOfDeclaration_Cheque, Sum(Declaration.Declaration_ChequeServer) AS SumOfDeclaration_ChequeServer, Sum(Declaration.Declaration_ChequeCount) AS SumOfDeclaration_ChequeCount, Sum(Declaration.Declaration_Card) AS SumOfDeclaration_Card, Sum(Declaration.Declaration_CardServer) AS SumOfDeclaration_CardServer, Sum(Declaration.Declaration_CardCount) AS SumOfDeclaration_CardCount, Sum(Declaration.Declaration_Payout) AS SumOfDeclaration_Payout, Sum(Declaration.Declaration_PayoutServer) AS SumOfDeclaration_PayoutServer, Sum(Declaration.Declaration_PayoutCount) AS SumOfDeclaration_PayoutCount, user_login.user_name, Declaration.DeclarationID "
                strSql = strSql & "FROM Declaration INNER JOIN user_login ON Declaration.Declaration_PersonID = user_login.user_id WHERE (((Declaration.Declaration_Date) Between '" & Today() & " 00:00:00' And '" & Today() & " 23:59:59')) GROUP BY user_login.user_name, Declaration.DeclarationID;"
                check_RS1()
                rs1.Open(strSql, Cnn)
                ' As above, missing declarations only prompt; they never stop the catch-up.
                If rs1.RecordCount = 0 Then
                    MsgBox("All active 4LODGE Devices have to be declared/cashed up before your Night Audit Run." & vbNewLine & vbNewLine & "In order to Cashup click   Dayend Functions -> Cashup", MsgBoxStyle.Critical, "4LODGE Night Audit")
                    If frmCashup.Setup Then frmCashup.ShowDialog(Me)
                End If

                ' The count shown is the raw gap. Past the allowed time the loop closes one day
                ' more than this, because today is included.
                MsgBox("The 4LODGE Night Audit date is different than the current computer system date." & vbNewLine & "4LODGE will do Night Audit for all days including today." & vbNewLine & vbNewLine & "A Night Audit has not been done for the last " & CStr(nacf_short) & " day(s).", MsgBoxStyle.Critical, "4LODGE Night Audit")

                Dim lastNightAuditDate As DateTime = DateAndTime.Today
                ' Before the allowed time, today stays open and the loop stops at yesterday. For
                ' example, with the open date the 1st and the time 05:00 on the 5th against an
                ' allowed time of 06:00, the loop covers the 1st to the 4th and the 5th becomes
                ' the open date.
                If TimeOfDay < check_arrival Then lastNightAuditDate = lastNightAuditDate.AddDays(-1)
                Dim NightAuditReportPerDayStatus As Boolean = False

                ' Answering Yes turns off the per-day reports, and No prints a report for each
                ' day; the loop closes every day either way.
                If MessageBox.Show(Me, "Do you wish to do Night Audit for all missed days.", "Auto Night Audit Run", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    NightAuditReportPerDayStatus = True
                End If
                Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' OLE Automation dates count whole days as integers, so each step is one calendar
                ' day. The loop starts at the open audit date, whose row exists already.
                For nadts = CDate(S1).ToOADate To lastNightAuditDate.ToOADate Step +1
                    'Run NightAudit for these dates
                    Cnn.Execute("if not exists(select * from night_audit where night_audit_Date='" & (Date.FromOADate(nadts)) & "') insert into night_audit (night_audit_Date, MonthEndId) values ('" & (Date.FromOADate(nadts)) & "', " & CStr(MonthEndId) & ")")
                    check_RS2()
                    ' The highest night_auditID at this point serves as the day's audit ID for
                    ' both the posting update and the report.
                    rs2.Open("SELECT MAX(night_auditID) AS id From night_audit;", Cnn)
                    Dim autoNADocID As Integer = rs2.Fields("id").Value
                    Cnn.Execute("update room_transaction_night_audit set room_night_audit_done=1, NightAuditID=" & autoNADocID & " where room_night_audit_date = '" & (Date.FromOADate(nadts)) & "'")
                    If Not NightAuditReportPerDayStatus Then
                        NightAuditReport(rs2.Fields("id").Value)
                    End If
                Next nadts
                Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                ' With the open date the 1st and a run at 07:00 on the 5th against 06:00, the loop
                ' has closed the 1st to the 5th and this inserts the 6th as the new open date.
                Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" + CStr(lastNightAuditDate.AddDays(1)) + "', " + CStr(MonthEndId) + ")")
                MsgBox("Night Audit process has been completed.", MsgBoxStyle.Critical, "4LODGE Night Audit")
            End If
            ' Reached after every branch that did not exit early, including the negative-gap case.
            ResetNightAuditID()
        Catch ex As Exception
            ' Any failure is shown and logged, including one raised after some days were already
            ' closed; nothing done before the failure is rolled back here.
            MsgBox("There occured an error" & Environment.NewLine & ex.Message)
            WriteLog("There occured an error_frmMain_NightAuditRun" & Environment.NewLine & ex.Message)
        Finally
            ' The Finally block also restores the cursor when a branch leaves through Exit Sub.
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches on each toolbar button's Key string; keys whose cases are empty do nothing.
    ''' </summary>
    Private Sub tb_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Dim computerName, ipAddress As String
        Select Case eventArgs.button.Key
            Case "audit"
                ' Called with the default argument, so a run before the allowed time shows the
                ' refusal message.
                NightAuditRun()

            Case "update"

            Case "maintenance"

            Case "reservation"

            Case "transaction"
                mnuIn.Enabled = False
            Case "restaurant"
                ' These forms open modally, blocking the main form until they are closed.
                frmRestaurant.ShowDialog()
            Case "Bar"
                frmBar.ShowDialog()
            Case "pool"
                frmPool.ShowDialog()
            Case "view"
            Case "shutdown"
                ' Shutdown writes the log-off entry, releases this machine's terminal rows, and
                ' then stops the process at once with End.
                Call AuditTrack(userLogin & " has logged off")
                ' Terminal cleanup runs only when the server path does not start with c:\,
                ' compared case-insensitively, so a server path on the local C: drive skips it.
                If LCase(VB.Left(serverPath, 3)) <> "c:\" Then
                    computerName = GetComputerNameAPI() 'Computer Name'
                    Dim rs1 As Object
                    ' The computer name is matched against the POS_IPAddress column, with quotes
                    ' doubled for the SQL literal; only the current record's POS_CID gets its
                    ' POS_RefID reset to 0.
                    rs1 = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(computerName, "'", "''") & "';")
                    If rs1.RecordCount Then Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & rs1!POS_CID & ";")

                    ' A second lookup by IP address covers terminals registered by address; an
                    ' empty address skips it.
                    ipAddress = GetIPAddress()
                    If ipAddress <> "" Then
                        rs1 = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(ipAddress, "'", "''") & "';")
                        If rs1.RecordCount Then Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & rs1!POS_CID & ";")
                    End If
                End If
                End
        End Select

    End Sub

End Class
