' Builds and shows the extra-charges invoice at checkout, when payment is split across cash,
' credit, debit and cheque amounts. One method fills a Crystal report from several sources: the
' company record, the customer's open sales of payment type 5, room and guest lookups, the form's
' labels and the shared split-tender totals. It then hands the report to the viewer form modally.
' It works through the shared connection Cnn and the shared recordsets rs, rs1, rs2 and rstemp,
' passing each through its check routine right before reopening it. It also writes the shared
' period_of_stay value, and any exception is shown in a message box and logged.
Imports ADODB
Imports System.Data.SqlClient

Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rtn is matched against Customer.CustomerID in the sales query and against
    ''' room_transaction.room_trans_no in the invoice-guest query, so callers must pass a value that
    ''' fits both; it is ByRef but never assigned here.
    ''' </summary>
    Sub GenerateBILLPOSsplitCOExtra(ByRef rtn As Integer)
        Dim fs As New Scripting.FileSystemObject
        ' All three names before As Object are Object, so rptDoc's label members are resolved by
        ' late binding at run time. A renamed report field only fails when this runs, and lands in
        ' the Catch.
        Dim rptDoc, strsql, elkz As Object, blnEntrohr As Boolean, horamaxo, horaminio As String
        Try
            rptDoc = New cryBillingPOS
            Call check_RS1()
            ' rs1 stays open as the company record; its name, address, phone, tax number and tax
            ' percentage are read further down.
            rs1.Open("exec qryComp", Cnn)

            ' Only sales not yet done and with payment type 5 are listed; rtn is concatenated as a
            ' number, not quoted.
            strsql = "SELECT CustomerTransaction.CustomerTransaction_ReferenceID, CustomerTransaction.CustomerTransaction_Date, CustomerTransaction.CustomerTransaction_Reference, CustomerTransaction.CustomerTransaction_Done, Sale.Sale_PaymentType, Sale.Sale_Total, Customer.CustomerID, Customer.Customer_InvoiceName " & _
                "FROM (Customer INNER JOIN CustomerTransaction ON Customer.CustomerID = CustomerTransaction.CustomerTransaction_CustomerID) INNER JOIN Sale ON CustomerTransaction.CustomerTransaction_ReferenceID = Sale.SaleID " & _
                "WHERE (((CustomerTransaction.CustomerTransaction_Done)=0) AND ((Sale.Sale_PaymentType)=5) AND ((Customer.CustomerID)= " & rtn & "));"

            Call check_RS()
            rs = getRS_Pricing(strsql)

            ' On an empty result the report's first table gets no new data source, and the header
            ' labels are still filled.
            If rs.BOF Or rs.EOF Then
            Else
                rptDoc.Database.Tables(1).SetDataSource(rs, 3)
            End If


            rptDoc.lblComp.SetText(rs1("Company_Name"))
            rptDoc.lblAdd.SetText(rs1("Company_PhysicalAddress"))
            rptDoc.lblPh.SetText("Phone No.    : " & rs1("Company_Telephone").Value)
            rptDoc.lblVat.SetText("VAT Reg. No. : " & rs1("Company_TaxNumber").Value)
            ' The shared bolInv flag decides whether the printout is titled as a tax invoice or a
            ' pro-forma.
            If bolInv = True Then
                rptDoc.lblInv.SetText("TAX INVOICE - Extra Charges")
            Else
                rptDoc.lblInv.SetText("PRO-FORMA INVOICE")
            End If

            rptDoc.lblGID.SetText(GuestNo.Text)

            Call check_RS2()
            ' Quotes in the room number are doubled so the literal stays intact; when no room type
            ' matches, the label shows the bare room number.
            rs2.Open("select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & RoomNo.Text.Replace("'", "''") & "'", Cnn)
            If rs2.RecordCount > 0 Then
                rptDoc.lblRN.SetText(RoomNo.Text & " - " & rs2("typeCode").Value)
            Else
                rptDoc.lblRN.SetText(RoomNo.Text)
            End If

            rptDoc.lblT.SetText(RTNo.Text)
            rptDoc.lblRTNO.SetText(lblORNo.Text)

            rptDoc.lbld.SetText(CheckoutDate.Text)
            rptDoc.lblRate.SetText(strRATE)
            rptDoc.lblLOS.SetText(strLOS)

            Call check_RS2()
            ' Val turns a non-numeric guest number into 0.
            rs2.Open("select * from guest where guest_id = " & Val(GuestNo.Text), Cnn)

            rptDoc.lblGName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            rptDoc.lblGAdd.SetText(UCase(rs2.Fields("address").Value))

            Call check_RS2()
            ' The billed party is the guest in inv_guest_id of this transaction; when there is no
            ' such row, the staying guest's own details are printed instead.
            rs2.Open("SELECT guest.* FROM room_transaction INNER JOIN guest ON room_transaction.inv_guest_id = guest.guest_id WHERE (((room_transaction.room_trans_no)=" & rtn & ") AND ((room_transaction.guest_id)=" & Val(GuestNo.Text) & "));", Cnn)
            If rs2.RecordCount <> 0 Then
                rptDoc.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
                rptDoc.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
                rptDoc.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
            Else
                Call check_RS2()
                rs2.Open("select * from guest where guest_id = " & Val(GuestNo.Text), Cnn)

                rptDoc.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
                rptDoc.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
                rptDoc.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
            End If

            ' Deposit and amount-paid are fixed at zero, and both the total and the charge come
            ' from Label4.
            rptDoc.lblDepo.SetText("0.00")
            rptDoc.lblTOT.SetText(FormatCurrency(Label4.Text, 2))
            rptDoc.lblC.SetText(FormatCurrency(Label4.Text, 2))
            rptDoc.lblA.SetText("0.00")
            rptDoc.txtNotes.SetText(lblNotes.Text)


            If (rs1("Company_TaxPer").Value > 0) Then

                ' Negative totals are clamped to 0 before tax is worked out.
                elkz = CDec(Label4.Text)

                rptDoc.lblTax.SetText(FormatCurrency((IIf(elkz <= 0, 0, elkz) * rs1("Company_TaxPer").Value) / 100, 2))
                elkz = IIf(elkz <= 0, 0, elkz)
                ' lblTax is set again, so it ends with the tax contained in a tax-inclusive total.
                ' Example: a total of 115 at 15 percent gives 115 - 115/1.15 = 15.00.
                rptDoc.lblTax.SetText(FormatCurrency(((elkz * 1) - ((elkz * 1) / (1 + (rs1("Company_TaxPer").Value / 100)))), 2))
                ' A null tax word falls back to VAT as the caption.
                rptDoc.txtTax.SetText(IIf(IsDBNull(rs1("Company_TaxWord").Value), "VAT", rs1("Company_TaxWord").Value) & " :")
            Else
                rptDoc.lblTax.SetText(" ")
                rptDoc.txtTax.SetText(" ")
            End If

            rptDoc.txtCash.SetText(FormatCurrency(ig_SplitCash, 2))
            rptDoc.txtCC.SetText(FormatCurrency(ig_SplitCredit, 2))
            rptDoc.txtDC.SetText(FormatCurrency(ig_SplitDebit, 2))
            rptDoc.txtCh.SetText(FormatCurrency(ig_SplitCheque, 2))
            ' Tendered is the plain sum of the four split amounts.
            rptDoc.txtTender.SetText(FormatCurrency(ig_SplitCash + ig_SplitDebit + ig_SplitCheque + ig_SplitCredit, 2))

            ' Change is printed only when something was tendered; otherwise it shows 0.00.
            If (ig_SplitCash + ig_SplitDebit + ig_SplitCheque + ig_SplitCredit) > 0 Then
                rptDoc.txtChange.SetText(FormatCurrency(ig_SplitChange, 2))
            Else
                rptDoc.txtChange.SetText(FormatCurrency(0, 2))
            End If

            Call check_RStemp()
            rstemp.Open("select * from company", Cnn)
            If rstemp.RecordCount > 0 Then
                ' period_of_stay is 0 or 1 in the branches below. For any other value no
                ' night-audit query is opened, and a null setting counts as 0.
                period_of_stay = CInt(IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value), 0, rstemp.Fields("Company_CalPeriod").Value))
                If period_of_stay = 0 Then
                    blnEntrohr = False
                    ' The cutoff is read as a four-character value whose first two and last two
                    ' characters become hours and minutes. Example: 1100 becomes 11:00:00.
                    horaminio = If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Left(rstemp.Fields("Company_CO_CutOff").Value, 2))
                    horaminio = horaminio & ":" & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Right(rstemp.Fields("Company_CO_CutOff").Value, 2))
                    horaminio = horaminio & ":00"

                    horamaxo = If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Left(rstemp.Fields("Company_NightAudit").Value, 2))
                    horamaxo = horamaxo & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Right(rstemp.Fields("Company_NightAudit").Value, 2))
                    horamaxo = horamaxo & ":00"

                    ' A null cutoff or night-audit time yields 0:0:00, which forces the date-based
                    ' selection. Otherwise the current time must fall strictly between cutoff and
                    ' night audit. Example: with 1100 and 2300, a run at 14:30 selects by date.
                    If horaminio = "0:0:00" Or horamaxo = "0:0:00" Then
                        blnEntrohr = True
                    ElseIf TimeOfDay > CDate(horaminio) And TimeOfDay < CDate(horamaxo) Then
                        blnEntrohr = True
                    End If

                    Call check_RStemp()
                    If blnEntrohr = True Then
                        ' Inside the window, every night-audit row dated up to today is taken for
                        ' the room transaction.
                        rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & Val(RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                    Else
                        ' Outside the window, only night-audit rows already marked done are taken.
                        rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_done)=1) AND ((room_transaction_night_audit.room_trans_no)=" & Val(RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                    End If
                ElseIf period_of_stay = 1 Then
                    Call check_RStemp()
                    ' With period 1, all night-audit rows of the transaction are taken, whatever
                    ' their date or done flag.
                    rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_trans_no)=" & Val(RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                End If
            Else
                Call check_RStemp()
                ' With no company row, the date-up-to-today selection is used.
                rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & Val(RTNo.Text) & ")) GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)

            End If
            rptDoc.Section1.Suppress = True

            ' The viewer is assigned its source before ShowDialog, and the method returns only
            ' after the viewer is closed.
            frmReportShow.CrViewer1.ReportSource = rptDoc

            frmReportShow.ShowDialog()

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            ' The log entry names Reservation_NEW as the location, although the method sits on
            ' frmCheckout.
            WriteLog("There occured an error in Reservation_NEW->GenerateBILLPOSsplitCOExtra() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
