' Builds and shows the NTB sales report. It reads company settings and the report heading,
' rebuilds the aroom_transaction_vat table from night-audit totals grouped by levy rate, then
' fills the summary text fields on the Crystal report and shows it modally in frmReportShow. If
' there are no night-audit rows, or the VAT table is still empty afterwards, a separate no-records
' report with only the company name and title is shown. The summary amounts are worked out in
' memory from the grouped totals, using the company tax percentage and, when tour levy is charged,
' the levy rate.
Imports CrystalDecisions.CrystalReports.Engine

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub mnuRptNTBReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Details is the populated report and NoRecords the fallback. Both have their text objects
        ' set directly by section and object name, so renaming either in the report designer
        ' breaks these lookups at run time.
        Dim Details As New CryVNTBreporting
        Dim NoRecords As New cryNoRecords

        Dim rsTemp1 As ADODB.Recordset
        Dim strFilter As String
        Dim VatYN As Boolean
        Dim TaxSales As Decimal
        Dim NonTaxSales As Decimal
        ' VatRate holds the company tax percentage. VatExcl and VatRate1 are reused further down
        ' for different quantities, so check which stage you are in before changing them.
        Dim VatRate, VatExcl As Decimal
        Dim VatRate1 As Decimal
        Dim vatrate2 As Object

        ' The handler shows the error and then leaves the method, so no later step runs with
        ' unset values.
        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor

        ' getRSreport and cnnDBreport are used only after this connection has opened successfully.
        If Not openConnectionReport() Then
            MsgBox("Error while loading report database")
            Exit Sub
        Else

            ' Company is cross-joined with Report, and only the first row of the result is read.
            rsTemp1 = getRSreport("SELECT company1.Company_Name, company1.Company_ChargeTourLevy, company1.Company_TaxPer, Report.Report_Heading FROM [4lodge].dbo.company as company1, Report;")

            CType(Details.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsTemp1.Fields("Company_Name").Value
            CType(Details.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = IIf(IsDBNull(rsTemp1.Fields("Report_Heading").Value), "", rsTemp1.Fields("Report_Heading").Value)

            ' Any non-zero Company_ChargeTourLevy turns on the levy split at the end of the
            ' method.
            VatYN = IIf(rsTemp1.Fields("Company_ChargeTourLevy").Value = 0, False, True)
            VatRate = rsTemp1.Fields("Company_TaxPer").Value
            rsTemp1.Close()
            ' The table is cleared first, so it holds only the groups written by this run.
            cnnDBreport.Execute("Truncate table aroom_transaction_vat;")

            'load and create the vat table before the insert report is called
            strFilter = "SELECT Sum(aroom_transaction_night_audit.room_night_audit_total) AS sTotal, aroom_transaction_night_audit.room_night_audit_TLevy " & "From aroom_transaction_night_audit " & "GROUP BY aroom_transaction_night_audit.room_night_audit_TLevy " & "ORDER BY aroom_transaction_night_audit.room_night_audit_TLevy;"

            rsTemp1 = getRSreport(strFilter)

            ' An empty grouped result means no night-audit rows at all.
            If rsTemp1.BOF Or rsTemp1.EOF Then
                rsTemp1.Close()

                rsTemp1 = getRSreport("SELECT company1.Company_Name FROM [4Lodge].dbo.company as company1, Report;")

                CType(NoRecords.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsTemp1.Fields("Company_Name").Value
                rsTemp1.Close()
                CType(NoRecords.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "NTB Report"
                ' The window caption is taken from the txtTitle object in Details, not from
                ' NoRecords.
                frmReportShow.Text = CType(Details.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text
                frmReportShow.CrViewer1.ReportSource = NoRecords
                frmReportShow.CrViewer1.Refresh()
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            End If

            'check how many records in the report

            If rsTemp1.RecordCount = 1 Then 'only one tax rate
                ' A single group is counted entirely as taxed sales, whatever its levy, so
                ' NonTaxSales stays 0.
                TaxSales = rsTemp1.Fields("sTotal").Value
                VatRate1 = rsTemp1.Fields("room_night_audit_TLevy").Value
                ' A levy of 0 falls back to the company rate. vat_incl receives sTotal with the
                ' rate stripped and vat_excl receives the gross sTotal. For example, sTotal 115 at
                ' 15 gives 115 - (115 - 115/1.15) = 100 in vat_incl and 115 in vat_excl.
                cnnDBreport.Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl) SELECT 'Total Sales VAT @ '," & IIf(rsTemp1.Fields("room_night_audit_TLevy").Value = 0, VatRate, rsTemp1.Fields("room_night_audit_TLevy").Value) & ", " & rsTemp1.Fields("sTotal").Value - (rsTemp1.Fields("sTotal").Value * 1 - (rsTemp1.Fields("sTotal").Value * 1 / (1 + (IIf(rsTemp1.Fields("room_night_audit_TLevy").Value = 0, VatRate, rsTemp1.Fields("room_night_audit_TLevy").Value) / 100)))) & ", " & rsTemp1.Fields("sTotal").Value & ";")
                rsTemp1.Close()
            Else ' two or more records for the report
                TaxSales = 0
                VatRate1 = 0
                vatrate2 = 0

                ' The rows come sorted by ascending levy, so VatRate1 ends up holding the highest
                ' non-zero levy seen.
                Do Until rsTemp1.EOF = True
                    cnnDBreport.Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl) SELECT 'Total Sales VAT @ '," & IIf(rsTemp1.Fields("room_night_audit_TLevy").Value = 0, VatRate, rsTemp1.Fields("room_night_audit_TLevy").Value) & ", " & rsTemp1.Fields("sTotal").Value - (rsTemp1.Fields("sTotal").Value * 1 - (rsTemp1.Fields("sTotal").Value * 1 / (1 + (IIf(rsTemp1.Fields("room_night_audit_TLevy").Value = 0, VatRate, rsTemp1.Fields("room_night_audit_TLevy").Value) / 100)))) & ", " & rsTemp1.Fields("sTotal").Value & ";")

                    ' Zero-levy totals are kept apart as non-taxable sales, and only non-zero
                    ' levies add to TaxSales.
                    If rsTemp1.Fields("room_night_audit_TLevy").Value = 0 Then
                        NonTaxSales = NonTaxSales + rsTemp1.Fields("sTotal").Value
                    Else
                        TaxSales = TaxSales + rsTemp1.Fields("sTotal").Value
                        VatRate1 = rsTemp1.Fields("room_night_audit_TLevy").Value
                    End If

                    rsTemp1.MoveNext()
                Loop

                rsTemp1.Close()
            End If

            ' Every levy group is written above; when the table is still empty the no-records
            ' report below is shown.
            strFilter = "SELECT * FROM aroom_transaction_vat ORDER BY vat_rate;"

            rsTemp1 = getRSreport(strFilter)

            If rsTemp1.BOF Or rsTemp1.EOF Then
                rsTemp1.Close()

                rsTemp1 = getRSreport("SELECT company1.Company_Name FROM [4Lodge].dbo.company as company1, Report;")

                CType(NoRecords.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsTemp1.Fields("Company_Name").Value
                rsTemp1.Close()
                CType(NoRecords.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "NTB Report"
                frmReportShow.Text = CType(Details.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text
                frmReportShow.CrViewer1.ReportSource = NoRecords
                frmReportShow.CrViewer1.Refresh()
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            End If

            rsTemp1.Close()
            VatExcl = 0
            If VatRate > 0 Then
                ' A negative taxed total is clamped to 0 before the VAT is derived.
                TaxSales = IIf(TaxSales <= 0, 0, TaxSales)
                ' This is the VAT contained in a VAT-inclusive amount. For example, 1150 at 15
                ' gives 1150 - 1150/1.15 = 150.
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtVatSales"), TextObject).Text = FormatCurrency(CDec(TaxSales * 1 - TaxSales * 1 / (1 + (VatRate / 100))), 2)
                VatExcl = CDec(TaxSales * 1 - TaxSales * 1 / (1 + (VatRate / 100)))
            Else
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtInSales"), TextObject).Text = FormatNumber(0, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtExSales"), TextObject).Text = FormatNumber(0, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtTaxSales"), TextObject).Text = FormatNumber(0, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtVatSales"), TextObject).Text = FormatNumber(0, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtNonTaxSales"), TextObject).Text = "0.00"
            End If

            ' These assignments always run and overwrite whatever either branch above set. When
            ' VatRate is 0, VatExcl stays 0, so excluding and taxed sales both equal TaxSales.
            CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtInSales"), TextObject).Text = FormatNumber(TaxSales, 2)
            CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtExSales"), TextObject).Text = FormatNumber(TaxSales - VatExcl, 2)
            CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtTaxSales"), TextObject).Text = FormatNumber(TaxSales - VatExcl, 2)
            CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtVatSales"), TextObject).Text = FormatNumber(VatExcl, 2)
            CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtNonTaxSales"), TextObject).Text = "0.00"

            ' VatRate1 is 0 here when no group had a non-zero levy, so the split is skipped and
            ' the figures above stand.
            If VatYN And VatRate1 <> 0 Then

                Dim amt As Object

                VatExcl = VatRate

                TaxSales = IIf(TaxSales <= 0, 0, TaxSales)
                ' The amount is grossed down by the combined VAT and levy percentage. For example,
                ' 1200 with VatRate 15 and levy 5 divides by 1.2, so the net is 1000 and amt is
                ' 200.
                amt = TaxSales * 1 - (TaxSales * 1 / (1 + ((VatExcl + VatRate1) / 100)))

                ' VatRate1 now holds the levy amount, which is the net times the levy percent.
                ' Continuing the example, 1000 * 5 / 100 gives 50, so the excluding and taxed
                ' fields show 1150 and the VAT field shows 50.
                VatRate1 = (TaxSales - amt) * VatRate1 / 100

                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtInSales"), TextObject).Text = FormatNumber(TaxSales, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtExSales"), TextObject).Text = FormatNumber(TaxSales - VatRate1, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtTaxSales"), TextObject).Text = FormatNumber(TaxSales - VatRate1, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtVatSales"), TextObject).Text = FormatNumber(VatRate1, 2)
                CType(Details.ReportDefinition.Sections("Section6").ReportObjects("txtNonTaxSales"), TextObject).Text = FormatNumber(NonTaxSales, 2)
            End If

            ' The caption is fixed here rather than read from the report's title object.
            frmReportShow.Text = "VAT Report"
            frmReportShow.CrViewer1.ReportSource = Details
            frmReportShow.CrViewer1.Refresh()
            Cursor.Current = Cursors.Default
            frmReportShow.ShowDialog()
            Exit Sub
        End If
        Exit Sub

ErrorHandler:
        ' The error number and description are joined with no separator between them.
        MsgBox(CStr(Err.Number) & Err.Description)
        Exit Sub

    End Sub

End Class
