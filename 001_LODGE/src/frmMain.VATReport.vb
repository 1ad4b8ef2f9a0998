' Builds and shows the VAT report from the night-audit room totals. The click handler reads
' company settings and rebuilds the aroom_transaction_vat work table with one row per tour-levy
' value. It then reads that table back only to check that it has rows. The summary figures shown
' come from running totals kept in locals: they are first split at the company tax percent and,
' when a tour levy is charged, split again at tax plus levy. An empty result at either check shows
' the no-records report and leaves the handler, and runtime errors go to a message box before
' execution resumes at the next statement.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs openConnectionReport to succeed first, since every query and the truncate go through
    ''' the report connection. Any runtime error jumps to err_sub, which reports it and carries on
    ''' with the statement after the one that failed, so later steps still run.
    ''' </summary>
    Public Sub mnuRptVATReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error GoTo err_sub
        Dim rs As ADODB.Recordset
        Dim SQLstring As String
        Dim CryVrep As New CryVreporting
        Dim crNoRecords As New cryNoRecords
        Dim TotalSales As Decimal
        Dim vatchg As Boolean
        Dim TaxSales As Decimal
        Dim TaxRate As Decimal
        Dim vatrate As Decimal
        Dim rowCount As Object
        Dim Tax As Decimal

        Cursor.Current = Cursors.WaitCursor
        If openConnectionReport() = True Then
            ' The company and Report tables are cross-joined in one query, and only the first
            ' row's values are read below.
            SQLstring = "SELECT company1.Company_Name, company1.Company_ChargeTourLevy, company1.Company_TaxPer," +
                    " Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
            rs = getRSreport(SQLstring)
            CryVrep.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtCompanyName").Text = rs.Fields.Item("Company_Name").Value
            CryVrep.ReportDefinition.Sections("Section1").ReportObjects.item(
                      "txtFilter").Text = IIf(IsDBNull(rs.Fields.Item("Report_Heading").Value),
                       "", rs.Fields.Item("Report_Heading").Value)
            ' Any nonzero Company_ChargeTourLevy turns on the tour-levy split in the tax extract
            ' section.
            vatchg = IIf(rs.Fields.Item("Company_ChargeTourLevy").Value = 0, False, True)
            ' TaxRate is a percent, for example 15 for 15%, and is used in place of any group's
            ' levy that is 0.
            TaxRate = rs.Fields.Item("Company_TaxPer").Value
            rs.Close()
            ' Emptied first so the table holds only rows inserted by this run, which the per-rate
            ' query below reads back.
            cnnDBreport.Execute("Truncate table aroom_transaction_vat;")

            ' Gives one row per distinct levy value with the summed room totals, lowest levy
            ' first; the loop below relies on this order for Tax.
            SQLstring = "SELECT Sum(aroom_transaction_night_audit.room_night_audit_total) " +
                        "AS sTotal, aroom_transaction_night_audit.room_night_audit_TLevy " +
                        "From aroom_transaction_night_audit " +
                        "GROUP BY aroom_transaction_night_audit.room_night_audit_TLevy " +
                        "ORDER BY aroom_transaction_night_audit.room_night_audit_TLevy;"

            '        Summary section.
            rs = getRSreport(SQLstring)
            ' With no night-audit rows, the no-records report is shown with the company name and
            ' the handler exits.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                SQLstring = "SELECT company1.Company_Name" +
                        " FROM [4Lodge].dbo.company as company1, Report;"
                rs = getRSreport(SQLstring)
                crNoRecords.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtCompanyName").Text = rs.Fields.Item("Company_Name").Value
                rs.Close()
                crNoRecords.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtTitle").Text = "VAT Report"
                ' The window caption is copied from the main report's title object, not from the
                ' no-records report.
                frmReportShow.Text = CryVrep.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtTitle").Text
                frmReportShow.CrViewer1.ReportSource = crNoRecords
                frmReportShow.CrViewer1.Refresh()
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            ElseIf rs.RecordCount = 1 Then
                ' Tax keeps this group's levy for the tax extract section.
                TaxSales = rs.Fields.Item("sTotal").Value
                Tax = rs.Fields.Item("room_night_audit_TLevy").Value
                ' vat_incl gets sTotal less its tax part, that is sTotal / (1 + rate/100), and
                ' vat_excl gets sTotal unchanged; with sTotal 115 and rate 15 that is 115 - (115 -
                ' 100) = 100 and 115. A levy of 0 falls back to the company TaxRate.
                cnnDBreport.Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl)" +
                                    " SELECT 'Total Sales VAT @ '," &
                                             IIf(rs.Fields.Item("room_night_audit_TLevy").Value = 0, TaxRate,
                                             rs.Fields.Item("room_night_audit_TLevy").Value) & ", " &
                                    rs.Fields.Item("sTotal").Value -
                                           ((rs.Fields.Item("sTotal").Value * 1) -
                                            ((rs.Fields.Item("sTotal").Value * 1) /
                                             (1 + (IIf(rs.Fields.Item(
                                             "room_night_audit_TLevy").Value = 0, TaxRate,
                                                    rs.Fields.Item("room_night_audit_TLevy").Value) /
                                                      100)))) & ", " & rs.Fields.Item(
                                       "sTotal").Value & ";")
                rs.Close()
            Else  ' get to deal with incase the vat charge is 0 and tax is 0
                ' With two or more groups, TaxSales sums all totals and Tax keeps the last row's
                ' levy, which is the highest one because of the ORDER BY.
                TaxSales = 0
                Tax = 0
                rowCount = 0
                While rs.EOF = False
                    ' Same insert as the single-row case, run once per levy group.
                    cnnDBreport.Execute("INSERT INTO aroom_transaction_vat (heading,vat_rate,vat_incl,vat_excl)" +
                                        " SELECT 'Total Sales VAT @ '," &
                                             IIf(rs.Fields.Item("room_night_audit_TLevy").Value = 0, TaxRate,
                                             rs.Fields.Item("room_night_audit_TLevy").Value) & ", " &
                                    rs.Fields.Item("sTotal").Value -
                                           ((rs.Fields.Item("sTotal").Value * 1) -
                                            ((rs.Fields.Item("sTotal").Value * 1) /
                                             (1 + (IIf(rs.Fields.Item(
                                             "room_night_audit_TLevy").Value = 0, TaxRate,
                                                    rs.Fields.Item("room_night_audit_TLevy").Value) /
                                                      100)))) & ", " &
                                    rs.Fields.Item("sTotal").Value & ";")
                    TaxSales += rs.Fields.Item("sTotal").Value
                    ' The first row is skipped, so a pass over a single row leaves Tax at 0 and
                    ' the tour-levy split below does not run.
                    If rowCount >= 1 Then Tax = rs.Fields.Item("room_night_audit_TLevy").Value
                    rowCount = rowCount + 1
                    rs.MoveNext()
                End While
                rs.Close()

            End If

            '        Get per Tax rate.
            SQLstring = "SELECT * FROM aroom_transaction_vat ORDER BY vat_rate;"
            rs = getRSreport(SQLstring)
            ' Checked again after the inserts; an empty table also ends in the no-records report.
            If rs.BOF Or rs.EOF Then
                rs.Close()
                SQLstring = "SELECT company1.Company_Name" +
                        " FROM [4Lodge].dbo.company as company1, Report;"
                rs = getRSreport(SQLstring)
                crNoRecords.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtCompanyName").Text = rs.Fields.Item("Company_Name").Value
                rs.Close()
                crNoRecords.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtTitle").Text = "VAT Report"
                frmReportShow.Text = CryVrep.ReportDefinition.Sections("Section1").ReportObjects.item(
                        "txtTitle").Text
                frmReportShow.CrViewer1.ReportSource = crNoRecords
                frmReportShow.CrViewer1.Refresh()
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            Else
                ' Only whether the table has rows matters here; the figures below come from
                ' TaxSales, Tax and TaxRate.
                rs.Close()
                vatrate = 0
                If TaxRate > 0 Then
                    ' Negative totals are clamped to 0 before the split.
                    TaxSales = IIf(TaxSales <= 0, 0, TaxSales)
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item(
                                                       "txtVatSales").Text =
                        FormatCurrency((TaxSales * 1) -
                                           ((TaxSales * 1) /
                                             (1 + (TaxRate / 100))), 2)
                    ' vatrate here holds the tax amount, not a rate: TaxSales 115 at TaxRate 15
                    ' gives 115 - 100 = 15.
                    vatrate = (TaxSales * 1) -
                                        ((TaxSales * 1) /
                                          (1 + (TaxRate / 100)))
                Else
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtInSales").Text =
                        FormatNumber(0, 2)
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtExSales").Text =
                        FormatNumber(0, 2)
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtTaxSales").Text =
                        FormatNumber(0, 2)
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item(
                                                     "txtVatSales").Text =
                        FormatNumber(0, 2)
                    CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item(
                                                   "txtNonTaxSales").Text = "0.00"
                End If

            End If
            ' These run whenever the table has rows, so with TaxRate 0 vatrate stays 0 and the
            ' inclusive, exclusive and taxable figures all equal TaxSales.
            CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtInSales").Text =
                FormatNumber(TaxSales, 2)
            CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtExSales").Text =
                FormatNumber(TaxSales - vatrate, 2)
            CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtTaxSales").Text =
                FormatNumber(TaxSales - vatrate, 2)
            CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtVatSales").Text =
                FormatNumber(vatrate, 2)
            CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item(
                "txtNonTaxSales").Text = "0.00"

            '        Tax extract section.
            If vatchg And Tax <> 0 Then
                vatrate = TaxRate
                TaxSales = IIf(TaxSales <= 0, 0, TaxSales)
                ' v is the combined tax-plus-levy part of TaxSales. With TaxSales 116, TaxRate 15
                ' and levy 1, the net is 116 / 1.16 = 100, so v = 16.
                Dim v As Object = ((TaxSales * 1) -
                                        ((TaxSales * 1) /
                                          (1 + ((vatrate + Tax) / 100))))
                ' Tax now holds VAT at TaxRate on the net amount only: (116 - 16) * 15 / 100 = 15,
                ' so the exclusive figure shown is 116 - 15 = 101.
                Tax = (((TaxSales - v) * vatrate) / 100)
                CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtInSales").Text =
                    FormatNumber(TaxSales, 2)
                CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtExSales").Text =
                    FormatNumber(TaxSales - Tax, 2)
                CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtTaxSales").Text =
                    FormatNumber(TaxSales - Tax, 2)
                CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item("txtVatSales").Text =
                    FormatNumber(Tax, 2)
                CryVrep.ReportDefinition.Sections("Section6").ReportObjects.item(
                                                   "txtNonTaxSales").Text = "0.00"
            End If
            '        End Tax extract section
            frmReportShow.Text = "VAT Report"
            frmReportShow.CrViewer1.ReportSource = CryVrep
            frmReportShow.CrViewer1.Refresh()
            Cursor.Current = Cursors.Default
            ' Shown modally, so the handler returns only after the viewer window closes.
            frmReportShow.ShowDialog()
        Else
            MsgBox("Error while loading report database")
        End If
        Exit Sub

err_sub:
        ' The error number and description are joined with no separator between them.
        MsgBox(Err.Number & Err.Description)
        Resume Next
    End Sub
End Class
