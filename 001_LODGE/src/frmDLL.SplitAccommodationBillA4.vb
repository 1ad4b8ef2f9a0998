' Builds an A4 accommodation bill for a checkout with split payment and shows it in a Crystal
' Reports viewer dialog. The header comes from the company record, the guest and invoice-guest
' records, the room type and values already on frmCheckout. Payment amounts come from
' frmCheckout's split fields. Nightly charge lines are chosen by the company's calculation period
' and time settings and are bound to a subreport. The shared recordsets rs1, rs2 and rstemp are
' reset by their check_ helpers before each reopen, and every parameterised query goes through
' CreateTextCommand on Cnn.
Imports System.Data.SqlClient
Imports ADODB
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rtn is the room transaction number used to find the invoice guest, and bolInv chooses the
    ''' tax-invoice or pro-forma title; the report is modal, so the call returns only after the
    ''' viewer closes.
    ''' </summary>
    Public Sub GenerateBILL_A4_splitCOAccom(ByRef rtn As Integer, ByRef bolInv As Boolean)
        Dim bolNightGo As Boolean
        Dim cutofftime, NightAud As String
        Dim fso As New Scripting.FileSystemObject
        Dim CalPeriod As Object
        Dim rptDCO As Object = New cryBillingPOS

        ' rs1 stays open on the company row for the whole method, because the tax percentage and
        ' tax word are read from it further down.
        check_RS1()
        rs1.Open("exec qryComp", Cnn)

        rptDCO.lblComp.SetText(rs1.Fields("Company_Name"))

        rptDCO.lblAdd.SetText(rs1.Fields("Company_PhysicalAddress"))
        rptDCO.lblPh.SetText("Phone No.    : " & rs1.Fields("Company_Telephone").Value)
        rptDCO.lblVat.SetText("VAT Reg. No. : " & rs1.Fields("Company_TaxNumber").Value)


        If bolInv = True Then
            rptDCO.lblInv.SetText("TAX INVOICE - Accommodation")
        Else
            rptDCO.lblInv.SetText("PRO-FORMA INVOICE")
        End If

        rptDCO.lblGID.SetText(frmCheckout.GuestNo.Text)

        Check_RStemp()
        ' If the room has no matching room type, only the room number is printed.
        rstemp.Open(CreateTextCommand("select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = ?", frmCheckout.RoomNo.Text))
        If rstemp.RecordCount > 0 Then
            rptDCO.lblRN.SetText(frmCheckout.RoomNo.Text & " - " & rstemp.Fields("typeCode").Value)
        Else
            rptDCO.lblRN.SetText(frmCheckout.RoomNo.Text)
        End If

        rptDCO.lblT.SetText(frmCheckout.RTNo.Text)
        rptDCO.lblRTNO.SetText(frmCheckout.lblORNo.Text)
        rptDCO.lbld.SetText(frmCheckout.CheckoutDate.Text)
        rptDCO.lblRate.SetText(frmCheckout.lstRate.SelectedItem.Text)

        rptDCO.lblLOS.SetText(frmCheckout.strLOS)

        check_RS2()
        rs2.Open(CreateTextCommand("select * from guest where guest_id = ?", frmCheckout.GuestNo.Text))
        rptDCO.lblGName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        rptDCO.lblGAdd.SetText(UCase(rs2.Fields("address").Value))

        check_RS2()
        ' The invoice guest is the guest linked through inv_guest_id on this transaction; if there
        ' is no such row, the lines after Else fall back to the checkout guest. A null tax number
        ' prints as a blank after the label.
        rs2.Open(CreateTextCommand("SELECT guest.* FROM room_transaction INNER JOIN guest ON room_transaction.inv_guest_id = guest.guest_id WHERE (((room_transaction.room_trans_no)=" & CInt(rtn) & ") AND ((room_transaction.guest_id)=?));", frmCheckout.GuestNo.Text))
        If rs2.RecordCount <> 0 Then
            rptDCO.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            rptDCO.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
            rptDCO.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))
        Else
            check_RS2()
            rs2.Open(CreateTextCommand("select * from guest where guest_id = ?", frmCheckout.GuestNo.Text))
            rptDCO.lblGNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
            rptDCO.lblGAddInv.SetText(UCase(rs2.Fields("address").Value))
            rptDCO.lblGTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))
        End If

        rptDCO.lblDepo.SetText(FormatCurrency(frmCheckout.lbldep.Text, 2))

        ' The balance due is the total less the deposit, e.g. 500.00 - 200.00 = 300.00.
        rptDCO.lblTOT.SetText(FormatCurrency(CDec(frmCheckout.Label3.Text) - CDec(frmCheckout.lbldep.Text), 2))

        rptDCO.lblC.SetText("0.00")
        rptDCO.lblA.SetText(FormatCurrency(frmCheckout.Label3.Text, 2))
        rptDCO.txtNotes.SetText(frmCheckout.lblNotes.Text)


        If rs1.Fields("Company_TaxPer").Value > 0 Then

            Dim Grand
            Grand = CDec(frmCheckout.Label3.Text)

            ' A zero or negative total is treated as 0, so no negative tax is shown.
            rptDCO.lblTax.SetText(FormatCurrency((IIf(Grand <= 0, 0, Grand) * rs1.Fields("Company_TaxPer").Value) / 100, 2))

            Grand = (IIf(Grand <= 0, 0, Grand))

            ' The tax is taken out of a tax-inclusive total as Grand - Grand / (1 + rate/100);
            ' e.g. Grand 115 at 15% gives 115 - 115/1.15 = 15.00.
            rptDCO.lblTax.SetText(FormatCurrency(Grand * 1 - (Grand * 1) / (1 + rs1.Fields("Company_TaxPer").Value / 100), 2))

            ' The label uses the company's own tax word, or "VAT" when it is null.
            rptDCO.txtTax.SetText(IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value) = True, "VAT", rs1.Fields("Company_TaxWord").Value) & " :")
        Else
            rptDCO.lblTax.SetText(" ")
            rptDCO.txtTax.SetText(" ")
        End If

        rptDCO.txtCash.SetText(FormatCurrency(frmCheckout.xg_SplitCash, 2))
        rptDCO.txtCC.SetText(FormatCurrency(frmCheckout.xg_SplitCredit, 2))
        rptDCO.txtDC.SetText(FormatCurrency(frmCheckout.xg_SplitDebit, 2))
        rptDCO.txtCh.SetText(FormatCurrency(frmCheckout.xg_SplitCheque, 2))
        ' The tendered amount is the sum of the four split payments, e.g. cash 50 + credit 70 =
        ' 120.00.
        rptDCO.txtTender.SetText(FormatCurrency(frmCheckout.xg_SplitCash + frmCheckout.xg_SplitDebit + frmCheckout.xg_SplitCheque + frmCheckout.xg_SplitCredit, 2))
        ' Change is shown only when something was tendered; otherwise it prints 0.00.
        If frmCheckout.xg_SplitCash + frmCheckout.xg_SplitDebit + frmCheckout.xg_SplitCheque + frmCheckout.xg_SplitCredit > 0 Then
            rptDCO.txtChange.SetText(FormatCurrency(frmCheckout.xg_SplitChange, 2))
        Else
            rptDCO.txtChange.SetText(FormatCurrency(0, 2))
        End If



        Check_RStemp()
        rstemp.Open("select * from company", Cnn)
        If rstemp.RecordCount > 0 Then
            ' A null calculation period counts as 0. Period 0 picks the charge lines by time of
            ' day, and period 1 takes every audited line for the transaction.
            CalPeriod = IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value) = True, 0, rstemp.Fields("Company_CalPeriod").Value)
            If CalPeriod = 0 Then
                bolNightGo = False

                ' The cutoff value is read as four characters, hours then minutes, e.g. "1100"
                ' gives "11" and "00", which become "11:00:00". A null value yields "0:0:00".
                cutofftime = If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value) = True, "0", Microsoft.VisualBasic.Left(rstemp.Fields("Company_CO_CutOff").Value, 2))
                cutofftime = cutofftime & ":" & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value) = True, "0", Microsoft.VisualBasic.Right(rstemp.Fields("Company_CO_CutOff").Value, 2))
                cutofftime = cutofftime & ":00"

                NightAud = If(IsDBNull(rstemp.Fields("Company_NightAudit").Value) = True, "0", Microsoft.VisualBasic.Left(rstemp.Fields("Company_NightAudit").Value, 2))
                NightAud = NightAud & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value) = True, "0", Microsoft.VisualBasic.Right(rstemp.Fields("Company_NightAudit").Value, 2))
                NightAud = NightAud & ":00"

                ' If either time is unset, audit dates up to today are included. Otherwise they
                ' are included only when the current time falls strictly between the checkout
                ' cutoff and the night audit time.
                If cutofftime = "0:0:00" Or NightAud = "0:0:00" Then
                    bolNightGo = True

                ElseIf TimeOfDay > cutofftime And TimeOfDay < NightAud Then
                    bolNightGo = True
                End If


                Check_RStemp()
                If bolNightGo = True Then
                    ' This query takes audit lines dated today or earlier, with the date embedded
                    ' as text and the transaction number passed as a parameter.
                    rstemp.Open(CreateTextCommand("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total" &
                                " FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID)" &
                                " WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=?))" &
                                " GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", frmCheckout.RTNo.Text))
                Else

                    ' Outside that window, only lines already marked as audited are listed.
                    rstemp.Open(CreateTextCommand("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total" &
                                " FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID)" &
                                " WHERE (((room_transaction_night_audit.room_night_audit_done)=1) AND ((room_transaction_night_audit.room_trans_no)=?))" &
                                " GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc," &
                                " room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", frmCheckout.RTNo.Text))
                End If
            ElseIf CalPeriod = 1 Then
                Check_RStemp()
                rstemp.Open(CreateTextCommand("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total" &
                           " FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID)" &
                           " WHERE (((room_transaction_night_audit.room_trans_no)=?))" &
                           " GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", frmCheckout.RTNo.Text))
            End If
        Else
            ' With no company row, the same up-to-today selection as the time-window case is used.
            Check_RStemp()
            rstemp.Open(CreateTextCommand("SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total" &
                                " FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID)" &
                                " WHERE (((room_transaction_night_audit.room_night_audit_date)<='" & Today & "') AND ((room_transaction_night_audit.room_trans_no)=?))" &
                                " GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total;", frmCheckout.RTNo.Text))
        End If


        ' With no charge lines, the section holding the charges subreport is hidden instead of
        ' binding an empty source.
        If rstemp.RecordCount = 0 Then
            rptDCO.Section1.Suppress = True
        Else
            rptDCO.Section1.Suppress = False

            ' The charge recordset is bound to the subreport's first table.
            rptDCO.Subreport1.OpenSubreport.Database.Tables(1).SetDataSource(rstemp, 3)
        End If


        frmReportShow.CrViewer1.ReportSource = rptDCO
        frmReportShow.ShowDialog()

        Exit Sub
ERR_Handler:
        MsgBox(Err.Number & Err.Description)
        Resume Next
    End Sub

    ''' <summary>
    ''' Returns a text command on Cnn with one input parameter per value, appended in order, so each
    ''' value fills the next ? in the SQL; values are bound rather than joined into the SQL text.
    ''' </summary>
    Private Function CreateTextCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        cmd.CommandType = CommandTypeEnum.adCmdText
        For Each v As String In values
            ' Each parameter is a Unicode string whose size is the value's length but at least 1,
            ' so an empty string still gets a positive size.
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
        Next
        Return cmd
    End Function

End Class
