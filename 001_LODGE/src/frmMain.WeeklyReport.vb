' Builds and shows a hotel collection report for an inclusive range of night audit IDs. It first
' fills the report's header text objects with the company name and report heading, then runs one
' UNION ALL query over payments, deposits and extra charges. If that query returns rows, they
' become the data source of the weekly report. Otherwise a header-only report is shown. Both
' report objects are closed and disposed in Finally on every path.
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub GenerateWeeklyReport(ByVal StartId As Integer, ByVal endId As Integer)
        Dim rpt As cryNoRecords = Nothing
        ' Declared as Object, so the ReportDefinition, Database, Close and Dispose calls on it are
        ' resolved at run time.
        Dim oRpt As Object = Nothing
        Try
            rpt = New cryNoRecords
            oRpt = New RptWeekly
            Dim CompName As String = ""
            Dim TitleReport As String = ""
            ' If the connection does not open, CompName and TitleReport stay empty and the header
            ' is still filled with them.
            If openConnectionReport() = True Then
                check_RStemp()
                Dim sSql As String
                ' The comma join with no WHERE pairs every company row with every Report row; only
                ' the current (first) record is read below.
                sSql = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
                rstemp = getRSreport(sSql)
                If (rstemp.RecordCount <> 0) Then
                    ' A null column becomes an empty string.
                    CompName = IIf(IsDBNull(rstemp.Fields("Company_Name").Value), "", rstemp.Fields("Company_Name").Value)
                    TitleReport = IIf(IsDBNull(rstemp.Fields("Report_Heading").Value), "", rstemp.Fields("Report_Heading").Value)
                End If
            End If

            CType(oRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = CompName
            CType(oRpt.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = TitleReport
            CType(oRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Hotel Collection"

            check_RStemp()
            ' Each branch returns the same eight columns, with zero in the amount columns of the
            ' other two kinds. BETWEEN is inclusive, so StartId 10 and endId 16 cover audits 10
            ' through 16. The LEFT JOINs keep payments and charges that have no room transaction,
            ' leaving room_no null.
            Dim strsql As String = "" +
                "SELECT  aroom_transaction.room_no, apayment.OR_no, apayment.trans_code, apayment.trans_no, apayment.date_paid, " +
                "apayment.total AS payment, 0 AS deposit, 0 AS extracharge " +
                "FROM apayment LEFT JOIN aroom_transaction ON apayment.trans_no=aroom_transaction.room_trans_no " +
                "where apayment.NightAuditID between " & StartId & " and " & endId & " " +
                " UNION ALL " +
                "SELECT  adeposit.room_no, room_res_no AS OR_No, room_res_no AS trans_code, room_trans_no AS trans_no, date_reserved AS date_paid, " +
                "0 AS payment,  deposit, 0 AS extracharge  " +
                " FROM adeposit WHERE deposit<>0 " +
                "and adeposit.NightAuditID between " & StartId & " and " & endId &
                " UNION ALL " +
                "SELECT  aroom_transaction.room_no, acharges.reference_name AS OR_No, acharges.trans_code, acharges.trans_no, acharges.charge_date AS date_paid, " +
                "0 AS payment, 0 as deposit, acharges.amount AS extracharge " +
                "FROM acharges LEFT JOIN aroom_transaction ON acharges.trans_no=aroom_transaction.room_trans_no " +
                "where acharges.NightAuditID between " & StartId & " and " & endId & " "
            rstemp = getRSreport(strsql)
            ' With no rows, the cryNoRecords report is shown instead of feeding an empty recordset
            ' to RptWeekly.
            If (rstemp.RecordCount = 0) Then
                CType(rpt.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = CompName
                CType(rpt.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Hotel Collection"
                frmReportShow.Text = "No Record"
                frmReportShow.CrViewer1.ReportSource = rpt
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                ' Exit Sub still runs Finally, so both reports are closed once the dialog returns.
                Exit Sub
            End If

            ' The recordset is bound to the first table of RptWeekly, so its columns must match
            ' that table's fields.
            oRpt.Database.Tables(0).SetDataSource(rstemp)
            frmReportShow.CrViewer1.ReportSource = oRpt
            frmReportShow.ShowDialog()
        Catch ex As Exception
            MsgBox("There occured an error while generating report!" & Environment.NewLine & ex.Message)
        Finally
            If rpt IsNot Nothing Then
                rpt.Close()
                rpt.Dispose()
            End If
            If oRpt IsNot Nothing Then
                oRpt.Close()
                oRpt.Dispose()
            End If
        End Try
    End Sub

End Class
