' Builds a VAT summary report. It reads company and report-heading settings, rebuilds the
' aroom_transaction_vat working table from night-audit totals, then sums that table and shows the
' figures in a Crystal report dialog. When the summed table has no rows, a no-records report is
' shown instead.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Management
Imports MySharedFunctions

Partial Friend Class frmMain
        Inherits System.Windows.Forms.Form

    Private Sub mnuRptVATReport_Click_OLD()
        Dim x As New CryVreportingOLD, z As New cryNoRecords

        ' Any runtime error shows its number and description, then Resume Next carries on at the
        ' statement after the one that failed.
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor

        ' The report connection must be open before getRSreport and cnnDBreport.Execute are used
        ' below.
        If Not openConnectionReport() Then
            MsgBox("Error while loading report database")
            Exit Sub
        End If

        Dim oRs As ADODB.Recordset

        Dim DBText As String

        Dim bTaxRegistered As Boolean
        Dim taxPer As Decimal

        DBText = "SELECT company1.Company_Name, company1.Company_ChargeTourLevy, company1.Company_TaxPer, Report.Report_Heading FROM company1, Report;"
        oRs = getRSreport(DBText)

        ' Only the first row of the company1 and Report cross join is read.
        x.txtCompanyName.SetText(oRs.Fields("Company_Name"))
        x.txtFilter.SetText(oRs.Fields("Report_Heading"))

        bTaxRegistered = IIf(oRs.Fields("Company_ChargeTourLevy").Value = 0, False, True)
        taxPer = oRs.Fields("Company_TaxPer").Value

        oRs.Close()

        ' Emptying the working table first keeps totals from earlier runs out of the sums below.
        cnnDBreport.Execute("DELETE aroom_transaction_vat.* FROM aroom_transaction_vat;")

        DBText = "SELECT SUM(aroom_transaction_night_audit.room_night_audit_total) as sTotal FROM aroom_transaction_night_audit;"
        ' Only night-audit rows with room_night_audit_TLevy = 0 are summed, so this yields at most
        ' one row.
        DBText = "SELECT Sum(aroom_transaction_night_audit.room_night_audit_total) AS sTotal, aroom_transaction_night_audit.room_night_audit_TLevy From aroom_transaction_night_audit GROUP BY aroom_transaction_night_audit.room_night_audit_TLevy HAVING (((aroom_transaction_night_audit.room_night_audit_TLevy)=0));"
        oRs = getRSreport(DBText)

        Do Until oRs.EOF
            ' The vat_incl expression reduces to sTotal / (1 + taxPer/100), the amount without
            ' VAT, while vat_excl holds the gross total; with taxPer 15 and sTotal 115, vat_incl
            ' is 100 and vat_excl is 115.
            cnnDBreport.Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl) SELECT 'Total Sales VAT @ '," & taxPer & ", " & (oRs.Fields("sTotal").Value - ((oRs.Fields("sTotal").Value * 1) - ((oRs.Fields("sTotal").Value * 1) / (1 + (taxPer / 100))))) & ", " & oRs.Fields("sTotal").Value & ";")
            oRs.MoveNext()
        Loop

        oRs.Close()

        DBText = "SELECT Sum(aroom_transaction_vat.vat_rate) AS SumOfvat_rate, Sum(aroom_transaction_vat.vat_incl) AS SumOfvat_incl, Sum(aroom_transaction_vat.vat_excl) AS SumOfvat_excl, aroom_transaction_vat.heading From aroom_transaction_vat GROUP BY aroom_transaction_vat.heading;"

        oRs = getRSreport(DBText)

        ' No rows means nothing was inserted above, so the empty-report layout is shown with the
        ' company name carried over.
        If oRs.BOF Or oRs.EOF Then
            z.txtCompanyName.SetText(x.txtCompanyName.Text)
            z.txtTitle.SetText("VAT Report")

            My.Forms.frmReportShow.Text = z.txtTitle.Text

            My.Forms.frmReportShow.CrViewer1.ReportSource = z

            Cursor.Current = Cursors.Default

            My.Forms.frmReportShow.ShowDialog()
            Exit Sub
        End If

        ' Only the first heading group is read.
        x.txtInSales.SetText(FormatNumber(oRs.Fields("SumOfvat_excl").Value, 2))
        x.txtExSales.SetText(FormatNumber(oRs.Fields("SumOfvat_incl").Value, 2))
        x.txtTaxSales.SetText(FormatNumber(oRs.Fields("SumOfvat_incl").Value, 2))
        ' Gross minus net gives the VAT amount; in the example above, 115 - 100 = 15.
        x.txtVatSales.SetText(FormatNumber(oRs.Fields("SumOfvat_excl").Value - oRs.Fields("SumOfvat_incl").Value, 2))
        x.txtNonTaxSales.SetText("0.00")

        My.Forms.frmReportShow.Text = "VAT Report"
        My.Forms.frmReportShow.CrViewer1.ReportSource = x
        Cursor.Current = Cursors.Default
        My.Forms.frmReportShow.ShowDialog()
        Exit Sub
ErrorHandler:    ' Error-handling routine.
        MsgBox(Err.Number & Err.Description)
        Resume Next
    End Sub

End Class
