' Each report button runs a query through the shared connection Cnn into the shared recordset
' rstemp and shows the result as an rdcReport, modally, in frmReportShow. Each report first runs
' qryComp to put the company name on the report, then calls check_RStemp before rstemp is opened
' again for the main query. An empty result shows the report with no data source; otherwise the
' recordset is bound to the report. DefInstance keeps one live form, building a new one once the
' old one is disposed.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmReports
    Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As frmReports
        Get
            ' A new form is built when none exists or the last one was closed and disposed.
            ' m_InitializingDefInstance is True only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmReports()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmReports)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdMonthly_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMonthly.Click
        ' Either empty field, or a year that is not a whole number in range, stops the report.
        Dim intYear As Short
        If cbomonth.Text = "" Or txtyear.Text = "" OrElse Not Short.TryParse(txtyear.Text, intYear) Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
        Else
            ' SelectedIndex is zero-based, so the first month in the list is passed as 1. If the
            ' typed text matches no item, SelectedIndex is -1 and 0 is passed.
            GenerateMonthlyReport(cbomonth.SelectedIndex + 1, intYear)
        End If
    End Sub

    Private Sub cmdOSD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOSD.Click
        Cursor.Current = Cursors.WaitCursor
        ' check_RStemp is called before every Open of the shared rstemp, both here and after the
        ' company-name read.
        check_RStemp()

        rstemp.Open("exec qryComp", Cnn) 'Get Company Name
        Dim CompName As String
        CompName = rstemp.Fields("Company_Name").Value
        Dim frmOrigSealedDispatch As Object = New rdcReport("Outstanding Deposits")
        ' The Field object is passed as it is; because the report is typed Object and Option
        ' Strict is Off, SetText is bound at run time.
        frmOrigSealedDispatch.txtCompanyName.SetText(rstemp.Fields("Company_Name"))
        check_RStemp()

        Dim strsql As String
        ' The query keeps reservations whose summed deposits are below their summed night-audit
        ' totals. For example, audits of 100+150=250 against deposits of 200 pass, because
        ' 200<250. A reservation with no deposit rows has a NULL sum, so the comparison is not
        ' true and the row is dropped. LOS is the day count from date_reserved to lenght_of_stay.
        strsql = "SELECT room_reservation.room_res_no, Sum(room_reservation_night_audit.room_night_audit_total) AS SumOfroom_night_audit_total, DateDiff(day,room_reservation.date_reserved,room_reservation.lenght_of_stay) AS LOS, room_reservation.room_no, room_reservation.status, (SELECT SUM(deposit.deposit) FROM deposit WHERE deposit.room_res_no = room_reservation.room_res_no) AS TDEP, 0 AS Exp1, room_reservation.rate_new, guest.guest_id, guest.first_name, guest.last_name, guest.tel_no, room_reservation.date_reserved, room_reservation.lenght_of_stay "
        strsql = strsql & "FROM (room_reservation INNER JOIN room_reservation_night_audit ON room_reservation.room_res_no = room_reservation_night_audit.room_res_no) INNER JOIN guest ON room_reservation.guest_id = guest.guest_id "
        strsql = strsql & "GROUP BY room_reservation.room_res_no, DateDiff(day,room_reservation.date_reserved,room_reservation.lenght_of_stay), room_reservation.room_no, room_reservation.status, room_reservation.rate_new, guest.guest_id, guest.first_name, guest.last_name, guest.tel_no, room_reservation.date_reserved, room_reservation.lenght_of_stay "
        strsql = strsql & "HAVING ((((SELECT SUM(deposit.deposit) FROM deposit WHERE deposit.room_res_no = room_reservation.room_res_no))<Sum([room_reservation_night_audit].[room_night_audit_total])));"

        rstemp.Open(strsql, Cnn)
        ' With no rows, the report is shown unbound. The SetText calls write each text object's
        ' current text back to it.
        If rstemp.BOF = True Or rstemp.EOF = True Then
            frmOrigSealedDispatch.txtCompanyName.SetText(frmOrigSealedDispatch.txtCompanyName.Text)
            frmOrigSealedDispatch.txtTitle.SetText(frmOrigSealedDispatch.txtTitle.Text)
            frmReportShow.Text = frmOrigSealedDispatch.txtTitle.Text
            frmReportShow.CrViewer1.ReportSource = frmOrigSealedDispatch
            Cursor.Current = Cursors.Default : frmReportShow.ShowDialog()
        Else
            ' The open recordset is bound to the report's table at index 1.
            frmOrigSealedDispatch.Database.Tables(1).SetDataSource(rstemp, 3)

            frmOrigSealedDispatch.VerifyOnEveryPrint = True
            frmReportShow.Text = frmOrigSealedDispatch.txtTitle.Text
            frmReportShow.CrViewer1.ReportSource = frmOrigSealedDispatch
            Cursor.Current = Cursors.Default : frmReportShow.ShowDialog()
        End If
    End Sub

    Private Sub cmdTraReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTraReport.Click
        ' The two pickers' values are passed as the start and finish of the period.
        GenerateTraReport(dtTraRepS.Value, dtTraRepE.Value)
    End Sub
    ''' <summary>
    ''' The end bound is midnight after the finish day, so a finish value at 09:00 on some day still
    ''' takes in that whole day. The start is cut back to midnight of its own day.
    ''' </summary>
    Public Sub GenerateTraReport(ByRef startDate As Date, ByRef finishdate As Date)
        Cursor.Current = Cursors.WaitCursor
        check_RStemp()

        rstemp.Open("exec qryComp", Cnn) 'Get Company Name
        Dim CompName As String
        CompName = rstemp.Fields("Company_Name").Value
        Dim frmDepositReport As Object = New rdcReport("Transaction Report")
        frmDepositReport.txtCompanyName.SetText(rstemp.Fields("Company_Name"))
        check_RStemp()

        Dim strsql As String
        ' Deposit rows get trans_code 0 and payment rows get guest_id and room_no 0, so both
        ' halves line up column by column. UNION drops rows that are identical in every column.
        ' The LEFT JOINs keep rows with no declaration or user. IIf uses room_res_no when
        ' room_trans_no is 0. The dates are put into the SQL text as quoted strings.
        strsql = "SELECT 'Deposit' AS type, 0 AS trans_code, IIf(deposit.room_trans_no=0,deposit.room_res_no,deposit.room_trans_no) AS room_trans_no, deposit.guest_id, deposit.room_no, deposit.date_reserved, deposit.deposit, deposit.cash, deposit.card, deposit.cheque, deposit.cdebit, declaration.DeclarationID, declaration.Declaration_Date, user_login.user_name, deposit.dep_id FROM (deposit LEFT JOIN declaration ON deposit.deposit_DeclarationID = declaration.DeclarationID) LEFT JOIN user_login ON deposit.deposit_PersonID = user_login.user_id WHERE (((deposit.date_reserved)<'" & finishdate.Date.AddDays(1) & "' And (deposit.date_reserved)>='" & startDate.Date & "')) Union "
        strsql = strsql & "SELECT 'Payment' AS type, payment.trans_code, payment.trans_no, 0 AS guest_id, 0 AS room_no, payment.date_paid, payment.total, payment.cash, payment.card, payment.cheque, payment.cdebit, declaration.DeclarationID, declaration.Declaration_Date, user_login.user_name, payment.OR_no FROM (payment LEFT JOIN declaration ON payment.payment_DeclarationID = declaration.DeclarationID) LEFT JOIN user_login ON payment.payment_PersonID = user_login.user_id WHERE (((payment.date_paid)<'" & finishdate.Date.AddDays(1) & "' And (payment.date_paid)>='" & startDate.Date & "'));"

        rstemp.Open(strsql, Cnn)
        If rstemp.BOF = True Or rstemp.EOF = True Then
            frmDepositReport.txtCompanyName.SetText(frmDepositReport.txtCompanyName.Text)
            frmDepositReport.txtTitle.SetText(frmDepositReport.txtTitle.Text)
            frmReportShow.Text = frmDepositReport.txtTitle.Text
            frmReportShow.CrViewer1.ReportSource = frmDepositReport
            Cursor.Current = Cursors.Default : frmReportShow.ShowDialog()
        Else
            ' Binding the recordset to the report's table 1 happens only when the union returned
            ' rows.
            frmDepositReport.Database.Tables(1).SetDataSource(rstemp, 3)

            frmDepositReport.VerifyOnEveryPrint = True
            frmReportShow.Text = frmDepositReport.txtTitle.Text
            frmReportShow.CrViewer1.ReportSource = frmDepositReport
            Cursor.Current = Cursors.Default : frmReportShow.ShowDialog()
        End If
    End Sub

    Private Sub cmdVATReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVATReport.Click
        ' The two VAT pickers' values are passed as start and end to GenerateVATReport.
        GenerateVATReport(dtVATS.Value, dtVATE.Value)
    End Sub

End Class
