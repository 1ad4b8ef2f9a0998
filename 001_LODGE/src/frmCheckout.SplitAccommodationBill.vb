' Builds and shows a tax or pro-forma invoice for a guest's accommodation charges when a checkout
' is settled by split tender. The header is filled from the company record, the room and the
' guest, and the bill-to block uses the guest linked to the room transaction, falling back to the
' staying guest. It then computes the balance after deposit and the tax contained in it, and
' prints the cash, credit, debit and cheque amounts held in the shared xg_Split values.
' Night-audit rows are then chosen by the company's calculation period and its cut-off and
' night-audit times, bound to a subreport, and the report opens modally. The shared recordsets
' rs1, rs2 and rstemp are each passed through their check_ routine before being reopened, and any
' exception is shown and logged rather than raised.
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rtn is used only to find the bill-to guest; the night-audit rows further down are keyed on
    ''' RTNo.Text instead. The method never assigns rtn.
    ''' </summary>
    Public Sub GenerateBILLPOSsplitCOAccom(ByRef rtn As Integer)
        Dim FSO As New Scripting.FileSystemObject
        Try
            ' Declared as Object, so the label and subreport members used below are resolved at
            ' run time against cryBillingPOS and are not checked when compiling.
            Dim rptPrice As Object
            Dim CO_CutOffTime As String, NightAuditTime As String

            rptPrice = New cryBillingPOS

            check_RS1()
            ' rs1 must stay on the company row until the tax block reads Company_TaxPer, so it
            ' must not be reused before then.
            rs1.Open("exec qryComp", Cnn)
            rptPrice.lblComp.SetText(rs1.Fields!Company_Name)
            rptPrice.lblAdd.SetText(rs1.Fields!Company_PhysicalAddress)
            rptPrice.lblPh.SetText("Phone No.    : " & rs1.Fields!Company_Telephone.Value)
            rptPrice.lblVat.SetText("VAT Reg. No. : " & rs1.Fields!Company_TaxNumber.Value)
            ' The shared bolInv flag decides whether the heading reads as a tax invoice or a
            ' pro-forma invoice.
            If bolInv = True Then
                rptPrice.lblInv.SetText("TAX INVOICE - Accommodation")
            Else
                rptPrice.lblInv.SetText("PRO-FORMA INVOICE")
            End If

            rptPrice.lblGID.SetText(GuestNo.Text)

            check_RS2()
            ' Single quotes in the room number are doubled so the value stays inside the SQL
            ' string literal. If the room has no type, only the number is printed.
            rs2.Open("select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(RoomNo.Text, "'", "''") & "'", Cnn)
            If rs2.RecordCount > 0 Then
                rptPrice.lblRN.SetText(RoomNo.Text & " - " & rs2.Fields("typeCode").Value)
            Else
                rptPrice.lblRN.SetText(RoomNo.Text)
            End If
            rptPrice.lblT.SetText(RTNo.Text)

            rptPrice.lblRTNO.SetText(lblORNo.Text)

            rptPrice.lbld.SetText(CheckoutDate.Text)
            rptPrice.lblRate.SetText(strRATE)
            rptPrice.lblLOS.SetText(strLOS)

            check_RS2()
            ' CLng(Val(...)) turns non-numeric guest text into 0, so the query stays numeric.
            rs2.Open("select * from guest where guest_id = " & CLng(Val(GuestNo.Text)), Cnn)
            rptPrice.lblGName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            rptPrice.lblGAdd.SetText(UCase(rs2.Fields("address").Value))

            check_RS2()
            ' This looks for a separate invoice guest on this transaction whose stay guest matches
            ' the current guest. If there is none, the else branch bills the staying guest.
            rs2.Open("SELECT guest.* FROM room_transaction INNER JOIN guest ON room_transaction.inv_guest_id = guest.guest_id WHERE (((room_transaction.room_trans_no)=" & rtn & ") AND ((room_transaction.guest_id)=" & CLng(Val(GuestNo.Text)) & "));", Cnn)
            If rs2.RecordCount <> 0 Then
                rptPrice.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
                rptPrice.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
                ' A null tax number prints as a blank after the "TAX No. :" prefix.
                rptPrice.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))
            Else
                check_RS2()
                rs2.Open("select * from guest where guest_id = " & CLng(Val(GuestNo.Text)), Cnn)
                rptPrice.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
                rptPrice.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
                rptPrice.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))
            End If

            rptPrice.lblDepo.SetText(FormatCurrency(lbldep.Text, 2))
            ' The amount due is the bill total less the deposit, for example 1150 - 200 = 950. A
            ' negative result means the deposit exceeds the bill.
            rptPrice.lblTOT.SetText(FormatCurrency(CDec(Label3.Text) - CDec(lbldep.Text), 2))
            rptPrice.lblC.SetText("0.00")
            rptPrice.lblA.SetText(FormatCurrency(Label3.Text, 2))

            rptPrice.txtNotes.SetText(lblNotes.Text)

            If rs1.Fields("Company_TaxPer").Value > 0 Then
                Dim tax__Total As Object = CDec(Label3.Text) - CDec(lbldep.Text)
                rptPrice.lblTax.SetText(FormatCurrency(IIf(tax__Total <= 0, 0, tax__Total) * rs1.Fields("Company_TaxPer").Value / 100, 2))
                ' A zero or negative balance is clamped to zero, so no negative tax is shown.
                tax__Total = IIf(tax__Total <= 0, 0, tax__Total)
                ' The rate is treated as already included in the balance, so the tax is the
                ' balance less the balance divided by (1 + rate). For example, 950 at 15% gives
                ' 950 - 950/1.15 = 950 - 826.09 = 123.91.
                rptPrice.lblTax.SetText(FormatCurrency(((tax__Total * 1) - ((tax__Total * 1) / (1 + (rs1.Fields("Company_TaxPer").Value / 100)))), 2))
                ' If no tax word is set for the company, the caption defaults to "VAT".
                rptPrice.txtTax.SetText(IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value) = True, "VAT", rs1.Fields("Company_TaxWord").Value) & " :")
            Else
                rptPrice.lblTax.SetText(" ")
                rptPrice.txtTax.SetText(" ")
            End If

            rptPrice.txtCash.SetText(FormatCurrency(xg_SplitCash, 2))
            rptPrice.txtCC.SetText(FormatCurrency(xg_SplitCredit, 2))
            rptPrice.txtDC.SetText(FormatCurrency(xg_SplitDebit, 2))
            rptPrice.txtCh.SetText(FormatCurrency(xg_SplitCheque, 2))

            ' Tendered is the sum of the four split amounts.
            rptPrice.txtTender.SetText(FormatCurrency(xg_SplitCash + xg_SplitDebit + xg_SplitCheque + xg_SplitCredit, 2))

            ' Change from xg_SplitChange is printed only when something was tendered. Otherwise it
            ' reads 0.00.
            If xg_SplitCash + xg_SplitDebit + xg_SplitCheque + xg_SplitCredit > 0 Then
                rptPrice.txtChange.SetText(FormatCurrency(xg_SplitChange, 2))
            Else
                rptPrice.txtChange.SetText(FormatCurrency(0, 2))
            End If

            check_RStemp()
            rstemp.Open("select * from company", Cnn)
            If rstemp.RecordCount > 0 Then
                ' A null calculation period counts as 0. Only periods 0 and 1 reopen rstemp with a
                ' night-audit query.
                period_of_stay = IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value) = True, 0, rstemp.Fields("Company_CalPeriod").Value)

                If period_of_stay = 0 Then
                    Dim CompOn As Boolean = False
                    ' The cut-off time is stored as text. Its first two and last two characters
                    ' become "HH:MM:00", so "1100" gives "11:00:00". A null value gives "0:0:00".
                    CO_CutOffTime = If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value) = True, "0", Strings.Left(rstemp.Fields("Company_CO_CutOff").Value, 2))
                    CO_CutOffTime = CO_CutOffTime & ":" & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value) = True, "0", Strings.Right(rstemp.Fields("Company_CO_CutOff").Value, 2))
                    CO_CutOffTime &= ":00"
                    NightAuditTime = If(IsDBNull(rstemp.Fields("Company_NightAudit").Value) = True, "0", Strings.Left(rstemp.Fields("Company_NightAudit").Value, 2))
                    NightAuditTime = NightAuditTime & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value) = True, "0", Strings.Right(rstemp.Fields("Company_NightAudit").Value, 2))
                    NightAuditTime &= ":00"
                    ' If either time is missing, the window test is skipped and the stay is
                    ' treated as inside it.
                    If CO_CutOffTime = "0:0:00" Or NightAuditTime = "0:0:00" Then
                        CompOn = True
                    ElseIf TimeOfDay > CO_CutOffTime And TimeOfDay < NightAuditTime Then
                        CompOn = True
                    End If
                    check_RStemp()
                    If CompOn = True Then
                        ' Inside the window, every audit row dated up to today is billed. Outside
                        ' it, the query below keeps only rows already flagged as audited. Today is
                        ' concatenated as text, in the session's date format.
                        rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                                        "FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) " &
                                        "WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & CLng(Val(RTNo.Text)) & ")) " &
                                        "GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                    Else
                        rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                                        "FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) " &
                                        "WHERE (((room_transaction_night_audit.room_night_audit_done)=1) AND ((room_transaction_night_audit.room_trans_no)=" & CLng(Val(RTNo.Text)) & ")) " &
                                        "GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                    End If

                ElseIf period_of_stay = 1 Then
                    check_RStemp()
                    ' With period 1, every audit row of the transaction is billed, whatever its
                    ' date or audit flag.
                    rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                                        "FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) " &
                                        "WHERE (((room_transaction_night_audit.room_trans_no)=" & CLng(Val(RTNo.Text)) & ")) " &
                                        "GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
                End If
            Else
                check_RStemp()
                ' With no company row, the bill takes audit rows dated up to today.
                rstemp.Open("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                                "FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) " &
                                "WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=" & CLng(Val(RTNo.Text)) & ")) " &
                                "GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", Cnn)
            End If

            ' With no rows, the detail section is hidden instead of showing an empty subreport.
            If rstemp.RecordCount = 0 Then
                rptPrice.Section1.Suppress = True
            Else
                rptPrice.Section1.Suppress = False
                ' The night-audit recordset becomes the data of the subreport's first table.
                rptPrice.Subreport1.OpenSubreport.Database.Tables(1).SetDataSource(rstemp, 3)
            End If
            frmReportShow.CrViewer1.ReportSource = rptPrice

            ' The dialog is modal, so the method returns only after the viewer is closed.
            frmReportShow.ShowDialog()

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            ' The log text names Reservation_NEW as the source, not this form.
            WriteLog("There occured an error in Reservation_NEW->GenerateBILLPOSsplitCOAccom() !.. " + vbNewLine + ex.Message)
        End Try
    End Sub

End Class
