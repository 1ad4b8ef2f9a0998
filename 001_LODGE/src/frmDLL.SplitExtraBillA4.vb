' Builds and shows a printed bill for the extra charges on room transaction rtn, pulled from a
' checkout screen. Company details from qryComp and the charge rows for rtn feed the report
' object. Guest, room, rate, totals and split-payment amounts are copied from frmCheckout and the
' guest tables into its text fields. bolInv chooses the invoice heading, and the company
' calculation period decides which night-audit rows are queried. The code works through the shared
' recordsets rs, rs1, rs2 and rstemp on Cnn, and the report is shown modally in frmReportShow.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Partial Friend Class frmDLL
	Inherits System.Windows.Forms.Form
		Public Sub GenerateBILL_A4_splitCOExtra(ByRef rtn As Integer, ByRef bolInv As Boolean)

        'this sub is for extra charges - transaction no
        Dim bln12hrs As Boolean

        Dim fs As New Scripting.FileSystemObject


        Dim Cookie, dbretrieve As Object
        ' Cookie is created before the error handler is armed, so every later step fills this one
        ' report instance.
        Cookie = New cryBillingPOS
        ' Any failure below shows a message and resumes at the next statement, so the report can
        ' still be shown with some fields left unset.
        On Error GoTo err_Renamed

        ' Each Open on a shared recordset is preceded by its matching check_ call, an order kept
        ' throughout this sub.
        Call check_RS1()
        rs1.Open("exec qryComp", Cnn)

        Call check_RS()
        ' Charge rows are tied to archive through room_trans_no and restricted by HAVING to rtn;
        ' the inner join on restaurantorder keeps only charges whose trans_no matches a restaurant
        ' order.
        rs.Open("SELECT archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, charges.charge_date FROM restaurantorder INNER JOIN (archive INNER JOIN (charges INNER JOIN transaction_type ON charges.trans_code = transaction_type.trans_code) ON archive.room_trans_no = charges.room_trans_no) ON restaurantorder.restaurant_trans_no = charges.trans_no GROUP BY archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, charges.charge_date HAVING (((archive.room_trans_no)=" & rtn & "));", Cnn)
        ' When the query returns no rows, no data source is bound and the report's first table
        ' stays unfilled.
        If (rs.BOF = True) Or (rs.EOF = True) Then
        Else
            dbretrieve = Cookie.Database.Tables(1)

            dbretrieve.SetDataSource(rs, 3)
        End If

        Cookie.lblComp.SetText(rs1.Fields("Company_Name"))

        Cookie.lblAdd.SetText(rs1.Fields("Company_PhysicalAddress"))

        Cookie.lblPh.SetText("Phone No.    : " & rs1.Fields("Company_Telephone").Value)

        Cookie.lblVat.SetText("VAT Reg. No. : " & rs1.Fields("Company_TaxNumber").Value)

        ' True gives the tax-invoice heading for extra charges; False gives the pro-forma heading.
        If bolInv = True Then
            Cookie.lblInv.SetText("TAX INVOICE - Extra Charges")
        Else
            Cookie.lblInv.SetText("PRO-FORMA INVOICE")
        End If
        Cookie.lblGID.SetText(frmCheckout.GuestNo.Text)

        Call check_RStemp()
        ' Single quotes in the room number are doubled so the typed value stays inside the SQL
        ' string literal.
        rstemp.Open("select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(frmCheckout.RoomNo.Text, "'", "''") & "'", Cnn)
        ' The room's typeCode is appended only when a matching room type is found, for example "12
        ' - DBL"; otherwise just the room number is shown.
        If rstemp.RecordCount > 0 Then
            Cookie.lblRN.SetText(frmCheckout.RoomNo.Text & " - " & rstemp.Fields("typeCode").Value)
        Else
            Cookie.lblRN.SetText(frmCheckout.RoomNo.Text)
        End If

        Cookie.lblT.SetText(frmCheckout.RTNo.Text)

        Cookie.lblRTNO.SetText(frmCheckout.lblORNo.Text)

        Cookie.lbld.SetText(frmCheckout.CheckoutDate.Text)

        Cookie.lblRate.SetText(frmCheckout.lstRate.SelectedItem.Text)

        Cookie.lblLOS.SetText(frmCheckout.strLOS)

        Call check_RS2()
        ' Val turns a non-numeric guest number into 0, so the lookup then targets guest_id 0.
        rs2.Open("select * from guest where guest_id = " & Val(frmCheckout.GuestNo.Text), Cnn)

        Cookie.lblGName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        Cookie.lblGAdd.SetText(UCase(rs2.Fields("address").Value))

        Call check_RS2()
        ' Looks for a separate invoice guest linked through inv_guest_id for this transaction and
        ' guest.
        rs2.Open("SELECT guest.* FROM room_transaction INNER JOIN guest ON room_transaction.inv_guest_id = guest.guest_id WHERE (((room_transaction.room_trans_no)=" & rtn & ") AND ((room_transaction.guest_id)=" & Val(frmCheckout.GuestNo.Text) & "));", Cnn)


        ' With no linked invoice guest, the invoice name, address and tax number fall back to the
        ' staying guest. A null tax_no shows as a single space in both branches.
        If rs2.RecordCount <> 0 Then
            Cookie.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            Cookie.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
            Cookie.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
        Else
            Call check_RS2()
            rs2.Open("select * from guest where guest_id = " & Val(frmCheckout.GuestNo.Text), Cnn)

            Cookie.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            Cookie.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
            Cookie.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
        End If

        Cookie.lblDepo.SetText("0.00")

        ' Total and the amount on the next line both use the checkout total from
        ' frmCheckout.Label4; deposit and the other amount are fixed at 0.00.
        Cookie.lblTOT.SetText(FormatCurrency(frmCheckout.Label4.Text, 2))
        Cookie.lblC.SetText(FormatCurrency(frmCheckout.Label4.Text, 2))
        Cookie.lblA.SetText("0.00")


        Cookie.txtNotes.SetText(frmCheckout.lblNotes.Text)

        Dim v As Object

        ' Tax lines appear only when the company tax percentage is above zero; otherwise both tax
        ' fields are blanked.
        If rs1.Fields("Company_TaxPer").Value > 0 Then
            v = FormatCurrency(frmCheckout.Label4.Text, 2)
            Cookie.lblTax.SetText(FormatCurrency((IIf(v <= 0, 0, v) * rs1.Fields("Company_TaxPer").Value) / 100, 2))
            v = IIf(v <= 0, 0, v)
            ' Treats the total as tax-inclusive and extracts the tax. For example, with v = 115
            ' and 15 percent, 115 - 115 / 1.15 = 15.00. Negative totals are clamped to 0 first.
            ' This value replaces the one set just above.
            Cookie.lblTax.SetText(FormatCurrency((v * 1) - ((v * 1) / (1 + (rs1.Fields("Company_TaxPer").Value / 100))), 2))

            ' A null tax word falls back to "VAT", and the label gets a trailing colon.
            Cookie.txtTax.SetText((IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value), "VAT", rs1.Fields("Company_TaxWord").Value)) & " :")

        Else
            Cookie.lblTax.SetText(" ")
            Cookie.txtTax.SetText(" ")
        End If

        Cookie.txtCash.SetText(FormatCurrency(frmCheckout.ig_SplitCash, 2))
        Cookie.txtCC.SetText(FormatCurrency(frmCheckout.ig_SplitCredit, 2))
        Cookie.txtDC.SetText(FormatCurrency(frmCheckout.ig_SplitDebit, 2))
        Cookie.txtCh.SetText(FormatCurrency(frmCheckout.ig_SplitCheque, 2))
        ' Tendered is the sum of the four split amounts. Change is printed only when that sum is
        ' positive; otherwise 0.00 is shown.
        Cookie.txtTender.SetText(FormatCurrency(frmCheckout.ig_SplitCash + frmCheckout.ig_SplitDebit + frmCheckout.ig_SplitCheque + frmCheckout.ig_SplitCredit, 2))
        If (frmCheckout.ig_SplitCash + frmCheckout.ig_SplitDebit + frmCheckout.ig_SplitCheque + frmCheckout.ig_SplitCredit) > 0 Then
            Cookie.txtChange.SetText(FormatCurrency(frmCheckout.ig_SplitChange, 2))
        Else
            Cookie.txtChange.SetText(FormatCurrency(0, 2))
        End If

        Dim strNightAudit As String, strCutOff As String
        Dim e As Object
        Call check_RStemp()
        rstemp.Open("select * from company", Cnn)
        If rstemp.RecordCount > 0 Then
            ' A null calculation period counts as 0. Only 0 and 1 lead to a night-audit query; any
            ' other value skips it.
            e = IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value), 0, rstemp.Fields("Company_CalPeriod").Value)
            If e = 0 Then
                bln12hrs = False
                ' The cut-off and night-audit times are built from the first and last two
                ' characters of the stored value, so "1000" becomes "10:00:00". A null value
                ' becomes "0:0:00".
                strCutOff = If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Left(rstemp.Fields("Company_CO_CutOff").Value, 2))
                strCutOff = strCutOff & ":" & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Right(rstemp.Fields("Company_CO_CutOff").Value, 2))
                strCutOff = strCutOff & ":00"

                strNightAudit = If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Left(rstemp.Fields("Company_NightAudit").Value, 2))
                strNightAudit = strNightAudit & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Right(rstemp.Fields("Company_NightAudit").Value, 2))
                strNightAudit = strNightAudit & ":00"

                ' A missing time, or a current time strictly between cut-off and night audit,
                ' selects the query of audit rows dated up to today. Otherwise only rows with
                ' room_night_audit_done = 1 are taken.
                If strCutOff = "0:0:00" Or strNightAudit = "0:0:00" Then
                    bln12hrs = True
                ElseIf TimeOfDay > CDate(strCutOff) And TimeOfDay < CDate(strNightAudit) Then
                    bln12hrs = True
                End If

                Call check_RStemp()
                If bln12hrs Then
                    rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & Val(frmCheckout.RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                Else
                    rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_done)=1) AND ((room_transaction_night_audit.room_trans_no)=" & Val(frmCheckout.RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                End If

            ElseIf e = 1 Then
                Call check_RStemp()
                ' Period 1 takes every night-audit row for the transaction, with no date or done
                ' filter.
                rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_trans_no)=" & Val(frmCheckout.RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
            End If

        Else
            ' With no company row, the date-limited query up to today is used.
            Call check_RStemp()
            rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & Val(frmCheckout.RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
        End If

        ' Section1 is suppressed on the report before it is handed to the viewer.
        Cookie.Section1.Suppress = True

        frmReportShow.CrViewer1.ReportSource = Cookie

        ' ShowDialog blocks until the viewer is closed. Exit Sub then keeps normal flow out of the
        ' error handler.
        frmReportShow.ShowDialog()
        Exit Sub
err_Renamed:
        ' The error number and description are joined with no separator, and Resume Next continues
        ' right after the failing statement.
        MsgBox(Err.Number & Err.Description)
        Resume Next

    End Sub
End Class
