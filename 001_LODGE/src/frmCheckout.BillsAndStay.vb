Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the stay rs holds (room_transaction; its first row is the one checked out): the stays
    ''' of rs in lvtran, the stay's labels, its rates (lstRate), the nights the bill charges
    ''' (lstDaily, Label3), the extra charges (Label4: the stay's charges, and for a room linked to
    ''' a POS debtor the debtor's open account sales), the deposits (lbldep) and TotalPayable (room
    ''' plus extras), with the summary tab. Amounts are written without grouping, as the
    ''' check-out reads them back with Val.
    ''' </summary>
    Public Sub fillt()
        Dim rsT As ADODB.Recordset
        Dim amt, charj, dep As Decimal
        Dim n As Integer
        Try
            lvtran.ListItems.Clear()
            If rs.RecordCount = 0 Then Exit Sub
            rs.MoveFirst()
            Do While Not rs.EOF
                lst = lvtran.ListItems.Add(, , rs.Fields("room_trans_no"))
                lst.SubItems(1) = VB6Date(rs.Fields("room_trans_date").Value)
                lst.SubItems(2) = rs.Fields("guest_id").Value & ""
                lst.SubItems(3) = rs.Fields("room_no").Value & ""
                lst.SubItems(4) = VB6Date(rs.Fields("lenght_of_stay").Value)
                rs.MoveNext()
            Loop
            rs.MoveFirst()
            RTNo.Text = rs.Fields("room_trans_no").Value
            GuestNo.Text = rs.Fields("guest_id").Value & ""
            RoomNo.Text = rs.Fields("room_no").Value & ""
            CheckinDate.Text = VB6Date(rs.Fields("room_trans_date").Value)
            lblNotes.Text = rs.Fields("snotes").Value & ""
            datelbl2.Text = CheckinDate.Text
            txtEndDate2.Text = VB6Date(rs.Fields("lenght_of_stay").Value)
            lblGuest.Text = GuestNo.Text
            lblRoomNo2.Text = RoomNo.Text

            ' Rates of the stay; the first is the one the bills print.
            lstRate.ListItems.Clear()
            strRATE = ""
            rsT = CheckoutCommand("select distinct rateDesc from room_transaction_rate where room_trans_no = ?", CLng(RTNo.Text)).Execute()
            Do While Not rsT.EOF
                lstRate.ListItems.Add(, , rsT.Fields("rateDesc").Value & "")
                If strRATE = "" Then strRATE = rsT.Fields("rateDesc").Value & ""
                rsT.MoveNext()
            Loop

            ' The nights the bill charges.
            lstDaily.ListItems.Clear()
            amt = 0
            n = 0
            rsT = getNights()
            Do While Not rsT.EOF
                lst = lstDaily.ListItems.Add(, , VB6Date(rsT.Fields("room_night_audit_date").Value))
                lst.SubItems(1) = rsT.Fields("room_no").Value & ""
                lst.SubItems(2) = rsT.Fields("rateDesc").Value & ""
                lst.SubItems(3) = FormatNumber(rsT.Fields("room_night_audit_total").Value, 2)
                amt = amt + rsT.Fields("room_night_audit_total").Value
                n = n + 1
                rsT.MoveNext()
            Loop
            strLOS = CStr(n)
            lblNights2.Text = strLOS

            rsT = CheckoutCommand("select sum(amount) from charges where room_trans_no = ?", CLng(RTNo.Text)).Execute()
            charj = IIf(IsDBNull(rsT.Fields(0).Value), 0, rsT.Fields(0).Value)
            If openConnection_Pricing() Then
                rsT = CheckoutCommand("select * from room where room_no = ?", RoomNo.Text).Execute()
                If rsT.RecordCount > 0 Then
                    If rsT.Fields("CustomerID").Value <> 0 And rsT.Fields("CustomerLinked").Value = True Then
                        rsT = getRS_Pricing("SELECT Sum(Sale.Sale_Total) FROM CustomerTransaction INNER JOIN Sale ON CustomerTransaction.CustomerTransaction_ReferenceID = Sale.SaleID WHERE CustomerTransaction.CustomerTransaction_Done = 0 AND Sale.Sale_PaymentType = 5 AND CustomerTransaction.CustomerTransaction_CustomerID = " & CLng(rsT.Fields("CustomerID").Value))
                        If Not IsDBNull(rsT.Fields(0).Value) Then charj = charj + rsT.Fields(0).Value
                    End If
                End If
            End If

            rsT = CheckoutCommand("select sum(deposit) from deposit where room_trans_no = ?", CLng(RTNo.Text)).Execute()
            dep = IIf(IsDBNull(rsT.Fields(0).Value), 0, rsT.Fields(0).Value)

            Label3.Text = FormatNumber(amt, 2, , , TriState.False)
            Label4.Text = FormatNumber(charj, 2, , , TriState.False)
            lbldep.Text = FormatNumber(dep, 2, , , TriState.False)
            TotalPayable.Text = FormatNumber(amt + charj, 2, , , TriState.False)
            lblTotal.Text = FormatCurrency(amt, 2)
            lblECharge.Text = FormatCurrency(charj, 2)
            txtDep2.Text = FormatCurrency(dep, 2)
            lblTotalAmount.Text = FormatCurrency(amt + charj, 2)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckout->fillt() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function VB6Date(ByVal value As Object) As String
        If IsDBNull(value) Then Return ""
        Return CStr(CDate(value).Date)
    End Function

    ''' <summary>
    ''' The nights of stay RTNo that the bill charges, chosen as the bills choose them (frmCheckout.4,
    ''' frmDLL.5): calculation period 1 takes every night; period 0 takes the nights up to today
    ''' while the time is between the check-out cut-off and the night audit (or either is not set),
    ''' otherwise only the nights already audited.
    ''' </summary>
    Public Function getNights() As ADODB.Recordset
        Dim sWhere As String = "room_transaction_night_audit.room_night_audit_date <= ? AND "
        Dim CO_CutOff, NightAudit As String
        check_RStemp()
        rstemp.Open("select * from company", Cnn)
        If rstemp.RecordCount > 0 Then
            If IIf(IsDBNull(rstemp.Fields("Company_CalPeriod").Value), 0, rstemp.Fields("Company_CalPeriod").Value) = 1 Then
                sWhere = ""
            ElseIf Not IsDBNull(rstemp.Fields("Company_CO_CutOff").Value) And Not IsDBNull(rstemp.Fields("Company_NightAudit").Value) Then
                CO_CutOff = Strings.Left(rstemp.Fields("Company_CO_CutOff").Value, 2) & ":" & Strings.Right(rstemp.Fields("Company_CO_CutOff").Value, 2) & ":00"
                NightAudit = Strings.Left(rstemp.Fields("Company_NightAudit").Value, 2) & ":" & Strings.Right(rstemp.Fields("Company_NightAudit").Value, 2) & ":00"
                If Not (TimeOfDay > CDate(CO_CutOff) And TimeOfDay < CDate(NightAudit)) Then
                    sWhere = "room_transaction_night_audit.room_night_audit_done = 1 AND "
                End If
            End If
        End If
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "SELECT room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                          "FROM room_transaction_rate INNER JOIN room_transaction_night_audit ON (room_transaction_rate.room_trans_no = room_transaction_night_audit.room_trans_no) AND (room_transaction_rate.rateID = room_transaction_night_audit.rateID) " &
                          "WHERE " & sWhere & "room_transaction_night_audit.room_trans_no = ? " &
                          "GROUP BY room_transaction_night_audit.room_trans_date, room_transaction_night_audit.room_no, room_transaction_rate.rateDesc, room_transaction_night_audit.room_night_audit_date, room_transaction_night_audit.room_night_audit_total " &
                          "ORDER BY room_transaction_night_audit.room_night_audit_date"
        If sWhere.StartsWith("room_transaction_night_audit.room_night_audit_date") Then
            cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adDBTimeStamp, , , Today))
        End If
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CLng(Val(RTNo.Text))))
        getNights = cmd.Execute()
    End Function

    ''' <summary>
    ''' A text command on Cnn whose "?" markers take the values in order (text or number).
    ''' </summary>
    Private Function CheckoutCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        For Each value As Object In values
            If TypeOf value Is String Then
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(value), 1), value))
            Else
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , value))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Bill of a room linked to a POS debtor (iCustID): the stay's header, nights and totals, the
    ''' tenders, and the debtor's open account sales that the check-out settles; summary form.
    ''' </summary>
    Public Sub GenerateBILLPOS(ByVal iCustID As Integer, ByVal bolPrint As Boolean)
        BillPOS(iCustID, bolPrint, False)
    End Sub

    ''' <summary>
    ''' As GenerateBILLPOS, with each open account sale listed (date, reference, payment type,
    ''' amount).
    ''' </summary>
    Public Sub GenerateBILLPOSD(ByVal iCustID As Integer, ByVal bolPrint As Boolean)
        BillPOS(iCustID, bolPrint, True)
    End Sub

    Private Sub BillPOS(ByVal iCustID As Integer, ByVal bolPrint As Boolean, ByVal bolDetail As Boolean)
        Try
            Dim rptPrice As Object = New cryBillingPOS
            Dim rsNights As ADODB.Recordset
            Dim rsSales As ADODB.Recordset
            Dim total As Decimal = CDec(TotalPayable.Text) - CDec(lbldep.Text)

            check_RS1()
            rs1.Open("exec qryComp", Cnn)
            rptPrice.lblComp.SetText(rs1.Fields("Company_Name"))
            rptPrice.lblAdd.SetText(rs1.Fields("Company_PhysicalAddress"))
            rptPrice.lblPh.SetText("Phone No.    : " & rs1.Fields("Company_Telephone").Value)
            rptPrice.lblVat.SetText("VAT Reg. No. : " & rs1.Fields("Company_TaxNumber").Value)
            If bolInv = True Then
                rptPrice.lblInv.SetText("TAX INVOICE")
            Else
                rptPrice.lblInv.SetText("PRO-FORMA INVOICE")
            End If
            rptPrice.lblGID.SetText(GuestNo.Text)
            rptPrice.lblRN.SetText(RoomNo.Text)
            rptPrice.lblT.SetText(RTNo.Text)
            rptPrice.lblRTNO.SetText(lblORNo.Text)
            rptPrice.lbld.SetText(CheckoutDate.Text)
            rptPrice.lblRate.SetText(strRATE)
            rptPrice.lblLOS.SetText(strLOS)

            rsSales = getRS_Pricing("SELECT Customer_InvoiceName FROM Customer WHERE CustomerID = " & iCustID)
            If rsSales.RecordCount > 0 Then rptPrice.lblGNameInv.SetText(UCase(rsSales.Fields("Customer_InvoiceName").Value & ""))
            check_RS2()
            rs2.Open("select * from guest where guest_id = " & CLng(Val(GuestNo.Text)), Cnn)
            If rs2.RecordCount > 0 Then
                rptPrice.lblGName.SetText(UCase(rs2.Fields("first_name").Value & " " & rs2.Fields("last_name").Value))
                rptPrice.lblGAdd.SetText(UCase(rs2.Fields("address").Value & ""))
            End If

            rptPrice.lblDepo.SetText(FormatCurrency(lbldep.Text, 2))
            rptPrice.lblA.SetText(FormatCurrency(Label3.Text, 2))
            rptPrice.lblC.SetText(FormatCurrency(Label4.Text, 2))
            rptPrice.lblTOT.SetText(FormatCurrency(total, 2))
            rptPrice.txtNotes.SetText(lblNotes.Text)
            If rs1.Fields("Company_TaxPer").Value > 0 Then
                ' Tax is taken out of the tax-inclusive balance: 115 at 15 % holds 15.
                total = IIf(total <= 0, 0, total)
                rptPrice.lblTax.SetText(FormatCurrency(total - total / (1 + rs1.Fields("Company_TaxPer").Value / 100), 2))
                rptPrice.txtTax.SetText(IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value), "VAT", rs1.Fields("Company_TaxWord").Value) & " :")
            Else
                rptPrice.lblTax.SetText(" ")
                rptPrice.txtTax.SetText(" ")
            End If
            rptPrice.txtCash.SetText(FormatCurrency(g_SplitCash, 2))
            rptPrice.txtCC.SetText(FormatCurrency(g_SplitCredit, 2))
            rptPrice.txtDC.SetText(FormatCurrency(g_SplitDebit, 2))
            rptPrice.txtCh.SetText(FormatCurrency(g_SplitCheque, 2))
            rptPrice.txtTender.SetText(FormatCurrency(g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit, 2))
            rptPrice.txtChange.SetText(FormatCurrency(g_SplitChange, 2))

            rsNights = getNights()
            If rsNights.RecordCount = 0 Then
                rptPrice.Section1.Suppress = True
            Else
                rptPrice.Section1.Suppress = False
                rptPrice.Subreport1.OpenSubreport.Database.Tables(1).SetDataSource(rsNights, 3)
            End If
            If bolDetail Then
                rsSales = getRS_Pricing("SELECT CustomerTransaction.CustomerTransaction_Date, CustomerTransaction.CustomerTransaction_Reference, Sale.Sale_PaymentType, Sale.Sale_Total " &
                    "FROM CustomerTransaction INNER JOIN Sale ON CustomerTransaction.CustomerTransaction_ReferenceID = Sale.SaleID " &
                    "WHERE CustomerTransaction.CustomerTransaction_Done = 0 AND Sale.Sale_PaymentType = 5 AND CustomerTransaction.CustomerTransaction_CustomerID = " & iCustID)
                rptPrice.Database.Tables(1).SetDataSource(rsSales, 3)
            End If

            If bolPrint Then
                rptPrice.PrintToPrinter(1, False, 0, 0)
            Else
                frmReportShow.CrViewer1.ReportSource = rptPrice
                frmReportShow.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckout->GenerateBILLPOS() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Search by (Guest ID, Room No., Room Trans. No.): Combo1 offers the values of the open stays.
    ''' </summary>
    Private Sub cmbsearch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbsearch.SelectedIndexChanged
        Dim col As String = Choose(cmbsearch.SelectedIndex + 1, "guest_id", "room_no", "room_trans_no")
        Try
            Combo1.Items.Clear()
            check_RS1()
            rs1.Open("select distinct " & col & " from room_transaction where status <> 1 order by " & col, Cnn)
            Do While Not rs1.EOF
                Combo1.Items.Add(rs1.Fields(0).Value)
                rs1.MoveNext()
            Loop
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckout->cmbsearch_SelectedIndexChanged() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the open stay whose search column holds the value picked in Combo1.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        If cmbsearch.SelectedIndex < 0 Or Combo1.Text = "" Then Exit Sub
        LoadStay("select * from room_transaction where status <> 1 and " & Choose(cmbsearch.SelectedIndex + 1, "guest_id", "room_no", "room_trans_no") & " = ?", Combo1.Text)
    End Sub

    Private Sub lvtran_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvtran.DblClick
        If lvtran.SelectedItem Is Nothing Then Exit Sub
        LoadStay("select * from room_transaction where status <> 1 and room_trans_no = ?", lvtran.SelectedItem.Text)
    End Sub

    Private Sub LoadStay(ByVal sql As String, ByVal value As String)
        Try
            check_RS()
            rs = CheckoutCommand(sql, value).Execute()
            If rs.RecordCount = 0 Then Exit Sub
            lblORNo.Text = datenow & rs.Fields(0).Value & Label12.Text
            RoomNo.Text = rs.Fields(3).Value
            Command1.Enabled = True
            fillt()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckout->LoadStay() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "&Undo": leaves the check-out without posting anything.
    ''' </summary>
    Private Sub cmdSummCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' "&Split Payment wrt Accommodation && other charges": the accommodation (room less deposit)
    ''' and the extra charges are tendered apart (xg_Split*, ig_Split*) and get an invoice each;
    ''' the stay is then closed as "&Exit" closes it, with both tenders together.
    ''' </summary>
    Private Sub cmdSplitCheckOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSplitCheckOut.Click
        Dim accAccom As Boolean
        If MsgBox("Are you sure, you want to Checkout this Customer, paying the accommodation and the other charges apart?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        splitCO = True
        Try
            If Not SplitTender(CDec(Label3.Text) - CDec(lbldep.Text)) Then Exit Sub
            xg_SplitCash = g_SplitCash : xg_SplitDebit = g_SplitDebit : xg_SplitCheque = g_SplitCheque
            xg_SplitCredit = g_SplitCredit : xg_SplitChange = g_SplitChange : xg_SplitAccount = g_SplitAccount
            accAccom = pyAccountSplit
            If Not SplitTender(CDec(Label4.Text)) Then Exit Sub
            ig_SplitCash = g_SplitCash : ig_SplitDebit = g_SplitDebit : ig_SplitCheque = g_SplitCheque
            ig_SplitCredit = g_SplitCredit : ig_SplitChange = g_SplitChange : ig_SplitAccount = g_SplitAccount
            g_SplitCash = xg_SplitCash + ig_SplitCash
            g_SplitDebit = xg_SplitDebit + ig_SplitDebit
            g_SplitCheque = xg_SplitCheque + ig_SplitCheque
            g_SplitCredit = xg_SplitCredit + ig_SplitCredit
            g_SplitChange = xg_SplitChange + ig_SplitChange
            g_SplitAccount = xg_SplitAccount + ig_SplitAccount
            pyAccountSplit = accAccom Or pyAccountSplit
            cmdSummUpdate_Click(cmdSplitCheckOut, New System.EventArgs())
        Finally
            splitCO = False
        End Try
    End Sub

    ''' <summary>
    ''' One tender of a split check-out for the amount due; False when the tender falls short.
    ''' </summary>
    Private Function SplitTender(ByVal due As Decimal) As Boolean
        g_SplitCash = 0 : g_SplitDebit = 0 : g_SplitCheque = 0 : g_SplitCredit = 0 : g_SplitChange = 0 : g_SplitAccount = 0
        pyAccountSplit = False
        If due <= 0 Then Return True
        frmSplitTender.lblDue.Text = FormatNumber(due, 2)
        frmSplitTender.ShowDialog()
        Return g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit + g_SplitAccount >= due
    End Function

    ''' <summary>
    ''' The stay's bill after check-out: the tax invoice, or for a split check-out one invoice for
    ''' the accommodation and one for the extra charges.
    ''' </summary>
    Private Sub BillStay()
        If splitCO Then
            frmDLL.GenerateBILL_A4_splitCOAccom(CInt(RTNo.Text), bolInv)
            frmDLL.GenerateBILL_A4_splitCOExtra(CInt(RTNo.Text), bolInv)
        Else
            frmDLL.GenerateBILL(CInt(RTNo.Text), bolInv)
        End If
    End Sub

End Class
