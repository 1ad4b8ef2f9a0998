' Builds and shows a sales dashboard Crystal report for the lodge by running a series of aggregate
' queries through openConnectionReport and getRSreport. Each result is written as formatted text
' into a text object in Section1 of a crySalesCubeSuper report. The later totals are not kept in
' variables: they are read back from those text objects with CDec and combined, so the text
' objects act as the shared state between steps and the order of the steps matters. When it
' finishes, the report is shown modally in frmReportShow, and any runtime error jumps to a single
' handler at the end.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Math
Imports System.Management
Imports _4POSCommon.clsCommon
Imports _4POSCommon
Imports _4POSWhatsApp
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Menu handler that fills every dashboard field and then displays the report, or shows a
    ''' message if the report database cannot be opened.
    ''' </summary>
    Public Sub mnuRptSalesDashboard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Any runtime error from here on, including a missing report object name or a failed CDec
        ' conversion, goes to L0.
        On Error GoTo L0
        Dim rs As ADODB.Recordset
        Dim strSQL As String
        Dim strCompanyName, strFilter As String
        Dim curCashTotal, curChequeTotal, curCardTotal, curCurrentTotal, curTotal As Decimal
        Dim curCubeStockTotal As Decimal

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Declared As Object, so every objRpt.ReportDefinition access below is late bound and a
        ' wrong section or object name fails only at run time.
        Dim objRpt As Object = New crySalesCubeSuper
        ' When openConnectionReport returns anything other than True, no query runs and the user
        ' is asked to load the report first.
        If openConnectionReport() = True Then
            ' The comma join is a cross join of company and Report, and only the first row's
            ' company name and heading are read.
            strSQL = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
            rs = getRSreport(strSQL)
            ' A NULL company name or heading becomes an empty string rather than being assigned as
            ' DBNull.
            strCompanyName = IIf(IsDBNull(rs.Fields("Company_Name").Value) = True, "", rs.Fields("Company_Name").Value)
            strFilter = IIf(IsDBNull(rs.Fields("Report_Heading").Value) = True, "", rs.Fields("Report_Heading").Value)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = strCompanyName
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = strFilter
            rs.Close()

            'Get Payout
            strSQL = "SELECT Sum(apayout.Payout_Amount) AS [amount] FROM apayout;"
            ' SUM over an empty table returns NULL, and that case is written as "0.00".
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtPayout"), TextObject).Text = "0.00"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtPayout"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
            End If
            rs.Close()

            'Get outage
            strSQL = "SELECT Sum(([Declaration_Cash]+[Declaration_Cheque]+[Declaration_Card]-[Declaration_Payout])-([Declaration_CashServer]+[Declaration_ChequeServer]+[Declaration_CardServer]-[Declaration_PayoutServer])) AS amount FROM adeclaration;"
            ' Outage is declared media minus server media, summed over rows; for example, declared
            ' 100+0+50-10=140 against server 100+0+45-10=135 gives 5.00. A NULL in any column
            ' makes that row's expression NULL, and SUM skips it.
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtOutage"), TextObject).Text = "0.00"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtOutage"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
            End If
            rs.Close()

            'Get Stock sold cube
            strSQL = "SELECT Sum(aroom_transaction_night_audit.room_night_audit_total) AS [amount] FROM aroom_transaction_night_audit;"
            ' The night audit total fills both txtCubeStock and txtStockSold, and txtCubeStock is
            ' recomputed later from txtStockSold plus charges.
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                curCubeStockTotal = 0
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeStock"), TextObject).Text = "0.00"
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text = "0.00"
            Else
                curCubeStockTotal = rs.Fields("amount").Value
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeStock"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
            End If
            rs.Close()

            ' COUNT never returns NULL, so the else branch runs, and 0 is written for an empty
            ' table; every audit row with a room_no counts, so one room audited on several nights
            ' counts several times.
            strSQL = "SELECT Count(aroom_transaction_night_audit.room_no) AS CountOfroom_no FROM aroom_transaction_night_audit;"
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("CountOfroom_no").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSoldContent"), TextObject).Text = "0"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSoldContent"), TextObject).Text = rs.Fields("CountOfroom_no").Value
            End If
            rs.Close()

            'Total Money Media
            curCashTotal = 0.0
            curCardTotal = 0.0
            curChequeTotal = 0.0
            curCurrentTotal = 0.0
            curTotal = 0.0

            ' An aggregate with no GROUP BY returns exactly one row, so the loop body runs once.
            strSQL = "SELECT Sum(apayment.total) AS AmountTotal, Sum(apayment.cash) AS amountCash, Sum(apayment.card) AS amountCard, " & _
            "Sum(apayment.cheque) AS amountCheque, Sum(apayment.cdebit) AS amountCredit " & _
            "From apayment;"
            rs = getRSreport(strSQL)
            Do While rs.EOF = False
                ' A NULL sum contributes the string "0", which is implicitly converted to 0 when
                ' added to the Decimal.
                curTotal = curTotal + IIf(IsDBNull(rs.Fields("AmountTotal").Value) = True, "0", rs.Fields("AmountTotal").Value)
                curCashTotal = curCashTotal + IIf(IsDBNull(rs.Fields("amountCash").Value) = True, "0", rs.Fields("amountCash").Value)
                curCardTotal = curCardTotal + IIf(IsDBNull(rs.Fields("amountCard").Value) = True, "0", rs.Fields("amountCard").Value)
                ' The cdebit sum feeds curCurrentTotal, which is shown as txtMoneyDRcard.
                curCurrentTotal = curCurrentTotal + IIf(IsDBNull(rs.Fields("amountCredit").Value) = True, "0", rs.Fields("amountCredit").Value)
                curChequeTotal = curChequeTotal + IIf(IsDBNull(rs.Fields("amountCheque").Value) = True, "0", rs.Fields("amountCheque").Value)
                rs.MoveNext()
            Loop
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCash"), TextObject).Text = FormatNumber(curCashTotal, 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCRcard"), TextObject).Text = FormatNumber(curCardTotal, 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyDRcard"), TextObject).Text = FormatNumber(curCurrentTotal, 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCheque"), TextObject).Text = FormatNumber(curChequeTotal, 2)
            rs.Close()

            ' Both money totals start from the payment total here, and the deposit amount is added
            ' to them in the next step.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeMoney"), TextObject).Text = FormatNumber(curTotal, 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyTotal"), TextObject).Text = FormatNumber(curTotal, 2)

            'Get Deposit
            strSQL = "SELECT IsNull(Sum(adeposit.deposit),0) AS [amount], IsNull(Sum(adeposit.cash),0) as amountCash, " & _
            "IsNull(Sum(card),0) as amountCard, IsNull(Sum(cheque),0) as amountCheque, IsNull(Sum(cdebit),0) as amountCredit FROM adeposit;"
            ' Every sum is wrapped in IsNull(...,0), so amount is never NULL here and the else
            ' branch always runs.
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositSold"), TextObject).Text = "0.00"
            Else
                ' The current text is parsed back and the deposit added; for example, "1,250.00"
                ' plus 300 gives "1,550.00". This relies on CDec reading FormatNumber's output,
                ' including group separators, under the current culture.
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeMoney"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeMoney"), TextObject).Text) + CDec(rs.Fields("amount").Value), 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyTotal"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyTotal"), TextObject).Text) + CDec(rs.Fields("amount").Value), 2)

                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositSold"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
                ' Each money media total gets the matching deposit column added, so the media
                ' fields show payments plus deposits.
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCash"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCash"), TextObject).Text) + CDec(rs.Fields("amountCash").Value), 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCRcard"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCRcard"), TextObject).Text) + CDec(rs.Fields("amountCard").Value), 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyDRcard"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyDRcard"), TextObject).Text) + CDec(rs.Fields("amountCredit").Value), 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCheque"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyCheque"), TextObject).Text) + CDec(rs.Fields("amountCheque").Value), 2)
            End If
            rs.Close()

            'Get stock return
            strSQL = "SELECT Sum(acharges.amount) AS [amount] FROM acharges;"
            ' The acharges total becomes txtStockDepositReturn, which later feeds the stock
            ' totals.
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text = "0.00"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
            End If
            rs.Close()

            ' Only night audit rows whose date matches Report_NAEndDate are summed. Both fields
            ' written here are replaced later by the computed account figure.
            strSQL = "SELECT Sum(aroom_transaction_night_audit1.room_night_audit_total) AS amount " & _
            "FROM [4Lodge].dbo.room_transaction_night_audit as  aroom_transaction_night_audit1 " & _
            "INNER JOIN Report ON aroom_transaction_night_audit1.room_night_audit_date = Report.Report_NAEndDate"
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("amount").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtAccountPayment"), TextObject).Text = "0.00"
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeAccount"), TextObject).Text = "0.00"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtAccountPayment"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeAccount"), TextObject).Text = FormatNumber(rs.Fields("amount").Value, 2)
            End If
            rs.Close()

            'Get total occupancy room
            strSQL = "SELECT Count(room1.room_no) AS CountOfroom_no " & _
             "FROM [4Lodge].dbo.room as room1;"
            ' A NULL count would write "0.00", while the normal branch writes the bare count.
            rs = getRSreport(strSQL)
            If IsDBNull(rs.Fields("CountOfroom_no").Value) = True Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTotalRoom"), TextObject).Text = "0.00"
            Else
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTotalRoom"), TextObject).Text = rs.Fields("CountOfroom_no").Value
            End If
            rs.Close()

            ' Occupied room nights are the audit row count copied from txtStockSoldContent.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtNoDayOcc"), TextObject).Text = CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSoldContent"), TextObject).Text
            ' Occupancy is calculated only when there are occupied nights; otherwise txtOccPer
            ' keeps its design text. For example, 12 audit rows against 30 rooms gives 40.00%.
            If CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtNoDayOcc"), TextObject).Text) <> 0 Then
                CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtOccPer"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtNoDayOcc"), TextObject).Text) / CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTotalRoom"), TextObject).Text) * 100, 2) & "%"
            End If
            ' Stock is charges plus night audit sold; for example, 200 + 1,000 gives 1,200.00. The
            ' same sum is also written to txtStockTotal and txtTotalStockMove.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeStock"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text) + CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text), 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockTotal"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text) + CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text), 2)
            ' These two fields repeat the sold and charges values, reformatted to two decimals.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold1"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text), 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockCreditTotal1"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text), 2)
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTotalStockMove"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockDepositReturn"), TextObject).Text) + CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtStockSold"), TextObject).Text), 2)
            ' Till money is total money plus outage minus payout; for example, 1,550 + 5 - 40
            ' gives 1,515.00.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyTill"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtMoneyTotal"), TextObject).Text) + CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtOutage"), TextObject).Text) - CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtPayout"), TextObject).Text), 2)
            ' Account is stock minus money; for example, 1,200 - 1,550 gives -350.00. This uses
            ' the recomputed txtCubeStock, so it must come after the stock step.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeAccount"), TextObject).Text = FormatNumber(CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeStock"), TextObject).Text) - CDec(CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeMoney"), TextObject).Text), 2)
            ' Copying the figure here replaces the date-filtered night audit sum written earlier.
            CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtAccountPayment"), TextObject).Text = CType(objRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCubeAccount"), TextObject).Text

            ' The wait cursor is reset before ShowDialog, which blocks until the viewer form is
            ' closed.
            frmReportShow.Text = "Sale Dashboard"
            frmReportShow.CrViewer1.ReportSource = objRpt
            System.Windows.Forms.Cursor.Current = Cursors.Default
            frmReportShow.ShowDialog()
        Else
            MsgBox("Database not found. Please click on Load Report First")
        End If
        Exit Sub
' Error 94 (invalid use of Null) and error 6 (overflow) end the handler silently; any other error
' shows its number and description run together.
L0:
        If Err.Number = 94 Then Exit Sub
        If Err.Number = 6 Then Exit Sub
        MsgBox(Err.Number & Err.Description)
    End Sub
End Class
