Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The full-page (A4) bill of stay rtn from the check-out form's labels: company header, tax
    ''' invoice when bolInv else pro-forma, guest and invoice-to party, the nights charged
    ''' (frmCheckout.getNights), the extra charges, deposit, balance, tax taken out of the balance
    ''' and the tenders. bolPrint sends it to the printer, otherwise it is shown in the viewer.
    ''' </summary>
    Public Sub GenerateBILL_A4(ByVal rtn As Integer, ByVal bolInv As Boolean, ByVal bolPrint As Boolean)
        Try
            Dim rpt As New cryBilling
            Dim total As Decimal = CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text)

            check_RS1()
            rs1.Open("exec qryComp", Cnn)
            BillText(rpt, "lblComp", rs1.Fields("Company_Name").Value & "")
            BillText(rpt, "lblAdd", rs1.Fields("Company_PhysicalAddress").Value & "")
            BillText(rpt, "lblPh", "Phone No.    : " & rs1.Fields("Company_Telephone").Value)
            BillText(rpt, "lblVat", "VAT Reg. No. : " & rs1.Fields("Company_TaxNumber").Value)
            BillText(rpt, "lblInv", IIf(bolInv, "TAX INVOICE", "PRO-FORMA INVOICE"))
            BillText(rpt, "lblGID", frmCheckout.GuestNo.Text)
            check_RStemp()
            rstemp.Open(CreateTextCommand("select room_type.typeCode from room_type, room where room_type.typeID = room.typeID and room.room_no = ?", frmCheckout.RoomNo.Text))
            If rstemp.RecordCount > 0 Then
                BillText(rpt, "lblRN", frmCheckout.RoomNo.Text & " - " & rstemp.Fields("typeCode").Value)
            Else
                BillText(rpt, "lblRN", frmCheckout.RoomNo.Text)
            End If
            BillText(rpt, "lblT", CStr(rtn))
            BillText(rpt, "lblRTNO", frmCheckout.lblORNo.Text)
            BillText(rpt, "lbld", frmCheckout.CheckoutDate.Text)
            BillText(rpt, "lblRate", frmCheckout.strRATE)
            BillText(rpt, "lblLOS", frmCheckout.strLOS)

            check_RS2()
            rs2.Open(CreateTextCommand("select * from guest where guest_id = ?", frmCheckout.GuestNo.Text))
            If rs2.RecordCount > 0 Then
                BillText(rpt, "lblGName", UCase(rs2.Fields("first_name").Value & " " & rs2.Fields("last_name").Value))
                BillText(rpt, "lblGAdd", UCase(rs2.Fields("address").Value & ""))
            End If
            ' The invoice goes to the stay's invoice guest when there is one.
            check_RS2()
            rs2.Open(CreateTextCommand("SELECT guest.* FROM room_transaction INNER JOIN guest ON room_transaction.inv_guest_id = guest.guest_id WHERE room_transaction.room_trans_no = " & CLng(rtn)))
            If rs2.RecordCount = 0 Then
                check_RS2()
                rs2.Open(CreateTextCommand("select * from guest where guest_id = ?", frmCheckout.GuestNo.Text))
            End If
            If rs2.RecordCount > 0 Then
                BillText(rpt, "lblGNameInv", UCase(rs2.Fields("first_name").Value & " " & rs2.Fields("last_name").Value))
                BillText(rpt, "lblGAddInv", UCase(rs2.Fields("address").Value & ""))
                BillText(rpt, "lblGTaxInv", UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
            End If

            BillText(rpt, "lblA", FormatCurrency(frmCheckout.Label3.Text, 2))
            BillText(rpt, "lblC", FormatCurrency(frmCheckout.Label4.Text, 2))
            BillText(rpt, "lblDepo", FormatCurrency(frmCheckout.lbldep.Text, 2))
            BillText(rpt, "lblTOT", FormatCurrency(total, 2))
            BillText(rpt, "txtNotes", frmCheckout.lblNotes.Text)
            If rs1.Fields("Company_TaxPer").Value > 0 Then
                ' Tax is taken out of the tax-inclusive balance: 115 at 15 % holds 15.
                total = IIf(total <= 0, 0, total)
                BillText(rpt, "lblTax", FormatCurrency(total - total / (1 + rs1.Fields("Company_TaxPer").Value / 100), 2))
                BillText(rpt, "txtTax", IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value), "VAT", rs1.Fields("Company_TaxWord").Value) & " :")
            End If
            BillText(rpt, "txtCash", FormatCurrency(g_SplitCash, 2))
            BillText(rpt, "txtCC", FormatCurrency(g_SplitCredit, 2))
            BillText(rpt, "txtDC", FormatCurrency(g_SplitDebit, 2))
            BillText(rpt, "txtCh", FormatCurrency(g_SplitCheque, 2))
            BillText(rpt, "txtTender", FormatCurrency(g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit, 2))
            BillText(rpt, "txtChange", FormatCurrency(g_SplitChange, 2))

            rpt.Database.Tables(0).SetDataSource(frmCheckout.getNights())
            check_RStemp()
            rstemp.Open(CreateTextCommand("SELECT transaction_type.description, charges.charge_date, charges.amount FROM charges INNER JOIN transaction_type ON charges.trans_code = transaction_type.trans_code WHERE charges.room_trans_no = " & CLng(rtn) & " ORDER BY charges.charge_date"))
            rpt.Database.Tables(1).SetDataSource(rstemp)

            If bolPrint Then
                rpt.PrintToPrinter(1, False, 0, 0)
            Else
                frmReportShow.CrViewer1.ReportSource = rpt
                frmReportShow.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmDLL->GenerateBILL_A4() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the text object of that name wherever the layout has it, else in its first section.
    ''' </summary>
    Private Sub BillText(ByVal rpt As ReportDocument, ByVal name As String, ByVal text As String)
        For Each o As ReportObject In rpt.ReportDefinition.ReportObjects
            If String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase) Then
                CType(o, TextObject).Text = text
                Exit Sub
            End If
        Next
        CType(rpt.ReportDefinition.Sections(0).ReportObjects(name), TextObject).Text = text
    End Sub

End Class
