' Builds and shows a Transaction Report covering every deposit and payment dated within the range
' stored in the Report table. The menu handler reads that range, then GenerateTraReport fills the
' company name, runs one parameterised union query into the shared rstemp recordset, and hands it
' to a Crystal report shown modally in frmReportShow, or shows a no-records report when the query
' returns nothing. A second routine builds a VAT report by refilling the aroom_transaction_vat
' work table from night-audit totals at a fixed 2 percent rate.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the report date range and passes it on; both connection and report setup happen only
    ''' when openConnectionReport succeeds.
    ''' </summary>
    Public Sub mnuRptTransactionsLists_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Errors here and inside GenerateTraReport are shown in a message box, and no report
        ' is shown.
        On Error GoTo ErrorHandler

        Dim rsInvoice As ADODB.Recordset
        Dim sSql As String

        If openConnectionReport() Then
            ' Company and Report are cross-joined, so only the first row's dates are used; an
            ' empty result makes the field read fail and fall to the handler.
            sSql = "SELECT company1.Company_Name, Report.Report_Heading, Report.Report_NAStartDate, Report.Report_NAEndDate FROM [4lodge].dbo.company as company1, Report;" 'selects the company from the company table

            rsInvoice = getRSreport(sSql)

            GenerateTraReport(rsInvoice.Fields("Report_NAStartDate").Value, rsInvoice.Fields("Report_NAEndDate").Value)

            rsInvoice.Close()
        End If

        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & Err.Description)

    End Sub

    ''' <summary>
    ''' Builds the report from rows whose date lies between startDate and finishdate inclusive;
    ''' neither argument is reassigned despite ByRef.
    ''' </summary>
    Private Sub GenerateTraReport(ByRef startDate As Date, ByRef finishdate As Date)
        Dim companyname As String
        Dim rsTempInv As ADODB.Recordset
        Dim sSql, sSql1 As String


        ' Both report objects are created up front and only one is shown, chosen by whether the
        ' query returns rows.
        Dim crTransactions As New cryTransactions
        Dim crNoRecords As New cryNoRecords

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' rstemp is shared: it first holds the company query and is then reopened for the
        ' transactions, with check_RStemp called before each Open.
        check_RStemp()

        With rstemp
            .Open("exec qryComp", Cnn)
        End With

        companyname = rstemp.Fields("Company_Name").Value

        sSql1 = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;" 'selects the company from the company table


        rsTempInv = getRSreport(sSql1)

        CType(crTransactions.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text = companyname

        rsTempInv.Close()

        check_RStemp()

        ' Deposits use room_trans_no, or room_res_no when that is 0; deposits have trans_code 0
        ' and payments guest_id 0, so both halves share one column layout. UNION drops rows that
        ' are identical in every column.
        sSql = "SELECT 'Deposit' AS type, 0 AS trans_code, " & _
                "IIf(deposit.room_trans_no=0,deposit.room_res_no,deposit.room_trans_no) AS room_trans_no, " & _
                "deposit.guest_id, " & _
                "deposit.room_no, " & _
                "deposit.date_reserved, " & _
                "deposit.deposit, " & _
                "deposit.cash, " & _
                "deposit.card, " & _
                "deposit.cheque, " & _
                "deposit.cdebit, " & _
                "declaration.DeclarationID, " & _
                "declaration.Declaration_Date, " & _
                "user_login.user_name, " & _
                "deposit.dep_id " & _
                "FROM (deposit LEFT JOIN declaration ON deposit.deposit_DeclarationID = declaration.DeclarationID) LEFT JOIN user_login ON deposit.deposit_PersonID = user_login.user_id " & _
                "WHERE (((deposit.date_reserved)<=? " & _
                "And (deposit.date_reserved)>=?)) Union "


        ' Payments need a matching room_transaction row (inner join), while declaration and user
        ' are optional (left joins) and come back as nulls when missing.
        sSql = sSql & "SELECT 'Payment' AS type, " & _
                "payment.trans_code, " & _
                "payment.trans_no, " & _
                "0 AS guest_id, " & _
                "room_transaction.room_no, " & _
                "payment.date_paid, " & _
                "payment.total, " & _
                "payment.cash, " & _
                "payment.card, " & _
                "payment.cheque, " & _
                "payment.cdebit, " & _
                "declaration.DeclarationID, " & _
                "declaration.Declaration_Date, " & _
                "user_login.user_name, " & _
                "payment.OR_no " & _
                "FROM ((payment LEFT JOIN declaration ON payment.payment_DeclarationID = declaration.DeclarationID) LEFT JOIN user_login ON payment.payment_PersonID = user_login.user_id) INNER JOIN room_transaction ON payment.trans_no = room_transaction.room_trans_no " & _
                "WHERE (((payment.date_paid)<=? " & _
                "And (payment.date_paid)>=?));"

        Dim cmdTrans As New ADODB.Command
        cmdTrans.ActiveConnection = Cnn
        cmdTrans.CommandText = sSql
        ' The ? markers bind by position, so the append order must match the SQL: deposit upper
        ' bound, deposit lower bound, payment upper bound, payment lower bound. Swapping any pair
        ' reverses a range and returns no rows.
        cmdTrans.Parameters.Append(cmdTrans.CreateParameter("depFinish", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, 0, finishdate))
        cmdTrans.Parameters.Append(cmdTrans.CreateParameter("depStart", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, 0, startDate))
        cmdTrans.Parameters.Append(cmdTrans.CreateParameter("payFinish", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, 0, finishdate))
        cmdTrans.Parameters.Append(cmdTrans.CreateParameter("payStart", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, 0, startDate))

        rstemp.Open(cmdTrans)

        ' An empty result leaves both BOF and EOF true, which sends control to the no-records
        ' report.
        If rstemp.BOF Or rstemp.EOF Then

            sSql1 = "SELECT company1.Company_Name FROM [4Lodge].dbo.company as company1, Report;" 'selects the company from the company table
            rsTempInv = getRSreport(sSql1)

            CType(crNoRecords.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text = rsTempInv.Fields("Company_Name").Value

            rsTempInv.Close()

            CType(crNoRecords.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtTitle"), TextObject).Text = "Transaction Report"

            frmReportShow.Text = CType(crTransactions.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtTitle"), TextObject).Text

            frmReportShow.CrViewer1.ReportSource = crNoRecords
            frmReportShow.CrViewer1.Refresh()
            ' The wait cursor is reset before ShowDialog, which blocks until the viewer closes.
            Cursor.Current = System.Windows.Forms.Cursors.Default

            frmReportShow.ShowDialog()

        Else

            ' The open rstemp recordset becomes the data for the report's first table.
            crTransactions.Database.Tables(0).SetDataSource(rstemp)

            frmReportShow.Text = "Transaction Report"

            frmReportShow.CrViewer1.ReportSource = crTransactions
            frmReportShow.CrViewer1.Refresh()
            Cursor.Current = System.Windows.Forms.Cursors.Default

            frmReportShow.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Fills a VAT report from night-audit totals, recording each total and its amount with 2
    ''' percent VAT taken out in aroom_transaction_vat, then summing them.
    ''' </summary>
    Private Sub mnuRptNTBReport_Click_OLD()
        Dim reportNTBRepDetVall As Object
        Dim reportNTBRepDetVal As Object
        On Error GoTo ErrorHandler

        Dim rs As ADODB.Recordset
        Dim s As String
        Dim tl As Boolean
        Dim vat As Decimal

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If openConnectionReport() Then

            '1: get company table information
            s = "SELECT company1.Company_Name, company1.Company_ChargeTourLevy, company1.Company_TaxPer, Report.Report_Heading FROM company1, Report;"
            rs = getRSreport(s)

            ' Company name and report heading come from the first row of the company and Report
            ' cross join.
            reportNTBRepDetVall.txtCompanyName.SetText(rs.Fields("Company_Name"))
            reportNTBRepDetVall.txtFilter.SetText(rs.Fields("Report_Heading"))
            tl = IIf(rs.Fields("Company_ChargeTourLevy").Value = 0, False, True)
            ''NOTe Company_ChargeTourLevy = Checkbox
            vat = 2
            rs.Close()

            With cnnDBreport
                ' The work table is emptied first so the later sums cover only this run's rows.
                .Execute("DELETE aroom_transaction_vat.* FROM aroom_transaction_vat;")
            End With

            s = "SELECT SUM(aroom_transaction_night_audit.room_night_audit_total) as sTotal FROM aroom_transaction_night_audit;"
            ' This second query replaces the first: it gives one total per distinct non-zero TLevy
            ' value, so audit rows with TLevy 0 are left out.
            s = "SELECT Sum(aroom_transaction_night_audit.room_night_audit_total) AS sTotal, aroom_transaction_night_audit.room_night_audit_TLevy From aroom_transaction_night_audit GROUP BY aroom_transaction_night_audit.room_night_audit_TLevy HAVING (((aroom_transaction_night_audit.room_night_audit_TLevy)<>0));"

            rs = getRSreport(s)
            While Not rs.EOF
                With cnnDBreport
                    ' vat_excl gets the total and vat_incl gets total minus (total minus
                    ' total/1.02), which is total/1.02; for a total of 102 that is 102 - (102 -
                    ' 100) = 100.
                    .Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl)" &
                            " SELECT 'Total Sales VAT @ '," & vat & ", " &
                            rs.Fields("sTotal").Value - ((rs.Fields("sTotal").Value * 1) -
                            ((rs.Fields("sTotal").Value * 1) / (1 + (vat / 100)))) & ", " &
                            rs.Fields("sTotal").Value & ";")
                End With
                rs.MoveNext()
            End While

            rs.Close()

            ' Every inserted row has the same heading, so this normally gives one summed row, or
            ' none when nothing was inserted.
            s = "SELECT Sum(aroom_transaction_vat.vat_rate) AS SumOfvat_rate, Sum(aroom_transaction_vat.vat_incl) AS SumOfvat_incl, Sum(aroom_transaction_vat.vat_excl) AS SumOfvat_excl, aroom_transaction_vat.heading From aroom_transaction_vat GROUP BY aroom_transaction_vat.heading;"

            rs = getRSreport(s)

            ' No rows means there were no non-zero TLevy totals, so the empty report is shown with
            ' the company name copied over.
            If rs.BOF Or rs.EOF Then

                reportNTBRepDetVal.txtCompanyName.SetText(reportNTBRepDetVall.txtCompanyName.Text)
                reportNTBRepDetVal.txtTitle.SetText("VAT Report")
                frmReportShow.Text = reportNTBRepDetVal.txtTitle.Text

                frmReportShow.CrViewer1.ReportSource = reportNTBRepDetVal
                Cursor.Current = System.Windows.Forms.Cursors.Default

                frmReportShow.ShowDialog()

            Else
                reportNTBRepDetVall.txtInSales.SetText(FormatNumber(rs.Fields("SumOfvat_excl").Value, 2))
                reportNTBRepDetVall.txtExSales.SetText(FormatNumber(rs.Fields("SumOfvat_incl").Value, 2))
                reportNTBRepDetVall.txtTaxSales.SetText(FormatNumber(rs.Fields("SumOfvat_incl").Value, 2))
                ' The VAT amount is vat_excl minus vat_incl, for example 102 - 100 = 2.00.
                reportNTBRepDetVall.txtVatSales.SetText(FormatNumber(rs.Fields("SumOfvat_excl").Value - rs.Fields("SumOfvat_incl").Value, 2))
                reportNTBRepDetVall.txtNonTaxSales.SetText("0.00")
                frmReportShow.Text = "VAT Report"

                frmReportShow.CrViewer1.ReportSource = reportNTBRepDetVall
                Cursor.Current = System.Windows.Forms.Cursors.Default

                frmReportShow.ShowDialog()

            End If
        Else
            MsgBox("Error while loading report database")
        End If

        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & Err.Description)
        ' Unlike the handler above, Resume Next carries on at the statement after the failing one,
        ' so later steps still run after the message.
        Resume Next


    End Sub

End Class
