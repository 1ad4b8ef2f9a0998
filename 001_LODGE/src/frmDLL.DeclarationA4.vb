' Fills a cash-declaration report from one declaration object and shows it in a modal viewer. The
' company name is read first from the qryComp procedure through the shared rs1 recordset and Cnn
' connection. The declaration's items are then walked twice, once for coins and once for notes,
' filling up to ten numbered rows of each kind and summing their values. Those sums are combined
' with the declaration's float and its till and server figures to fill the totals and outage
' columns. The finished report is handed to frmReportShow, which is shown modally at the end.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and displays the report for lDeclaration without returning a value; the declaration
    ''' is only read, never changed, even though it is passed ByRef. The caller must pass a
    ''' declaration that can be enumerated as floatItem objects and that exposes the header, float
    ''' and payment figures used below. Any missing report object name, or a database error from
    ''' qryComp, raises an exception before the viewer is shown.
    ''' </summary>
    Public Sub printDeclarationA4(ByRef lDeclaration As declaration)
        ' Running value of all printed coin rows, in currency units after the division by 100; it
        ' starts at zero as a Decimal default.
        Dim totalCoin As Decimal
        ' Loop variable shared by both passes; each pass reuses it for the next floatItem taken
        ' from the declaration.
        Dim oDeclarationItem As floatItem
        ' ctr numbers coin rows and ctr1 numbers note rows, so coins and notes each fill their own
        ' slots 1 to 10 regardless of how the two kinds are interleaved in the collection.
        Dim ctr, ctr1 As Short
        ' Running value of all printed note rows; it is summed the same way as totalCoin.
        Dim totalNote As Decimal
        ' Fresh report instance for this call, so text set here never leaks into a later printout.
        Dim crv As New cryDeclaration
        ' check_RS1 runs before rs1 is reopened, so whatever it does to the shared recordset
        ' happens before qryComp is executed on Cnn.
        check_RS1()
        rs1.Open("exec qryComp", Cnn)
        ' Only the first row of qryComp is read; a null Company_Name prints a single space, which
        ' keeps the header object from receiving a DBNull value.
        CType(crv.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value)
        ' The header label depends only on the complete flag: True prints "Complete", and anything
        ' else prints "(Current)".
        If lDeclaration.complete Then
            CType(crv.ReportDefinition.Sections("Section1").ReportObjects("txtType"), TextObject).Text = "Complete"
        Else
            CType(crv.ReportDefinition.Sections("Section1").ReportObjects("txtType"), TextObject).Text = "(Current)"
        End If
        ' The date and id are assigned straight to Text, so they rely on implicit conversion to
        ' string and print in whatever default form that conversion gives.
        CType(crv.ReportDefinition.Sections("Section1").ReportObjects("txtDate"), TextObject).Text = lDeclaration.declarationDate
        CType(crv.ReportDefinition.Sections("Section1").ReportObjects("txtDeclaration"), TextObject).Text = lDeclaration.id

        ' Coin slots are numbered from 1 to match the txtCent1 to txtCent10 object names.
        ctr = 1

        ' First pass: only items flagged as coins are handled here; notes are picked up by the
        ' second pass over the same collection.
        For Each oDeclarationItem In lDeclaration
            If oDeclarationItem.coin = True Then
                ' Only counter values 1 to 10 have a Case, so an eleventh or later coin is neither
                ' printed nor added to totalCoin, although the counter still advances.
                Select Case ctr
                    Case 1
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent1"), TextObject).Text = oDeclarationItem.name
                        ' Pieces counted = full packs times pack size plus loose units; for
                        ' example, 2 packs of 20 plus 5 loose gives 45.
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty1"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        ' Row value = pieces times unit divided by 100, so unit is taken in
                        ' hundredths; for example, 45 pieces with a unit of 50 gives 2250 / 100 =
                        ' 22.50, shown with two decimals.
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt1"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        ' The same value that was printed is added to totalCoin, so the coin total
                        ' always equals the sum of the printed coin rows.
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 2
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent2"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty2"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt2"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 3
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent3"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty3"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt3"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 4
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent4"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty4"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt4"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 5
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent5"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty5"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt5"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 6
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent6"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty6"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt6"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 7
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent7"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty7"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt7"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 8
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent8"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty8"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt8"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 9
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent9"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty9"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt9"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 10
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCent10"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCqty10"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCamt10"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalCoin = totalCoin + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                End Select
                ' The counter moves on only for coin items, so note items do not leave gaps in the
                ' coin slots.
                ctr = ctr + 1
            End If

        Next

        ' Note slots also start at 1, independent of how many coins were seen.
        ctr1 = 1

        For Each oDeclarationItem In lDeclaration
            ' Second pass: any item whose coin flag is False is treated as a note, with the same
            ' pieces and value arithmetic as the coin rows.
            If oDeclarationItem.coin = False Then
                ' As with coins, only the first ten notes are printed and totalled; later notes
                ' still advance ctr1 but match no Case.
                Select Case ctr1
                    Case 1
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes1"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty1"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt1"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 2
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes2"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty2"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt2"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 3
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes3"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty3"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt3"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 4
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes4"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty4"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt4"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 5
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes5"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty5"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt5"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 6
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes6"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty6"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt6"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 7
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes7"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty7"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt7"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 8
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes8"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty8"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt8"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 9
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNotes9"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty9"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        ' The extra parentheses around packQuantity * pack do not change the
                        ' result, because multiplication already binds tighter than addition.
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt9"), TextObject).Text = FormatCurrency((((oDeclarationItem.packQuantity * oDeclarationItem.pack) + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                    Case 10
                        ' The name object for slot ten is looked up as txtNote10, unlike the
                        ' txtNotesN names of slots one to nine, so the report definition must
                        ' contain exactly that name.
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNote10"), TextObject).Text = oDeclarationItem.name
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNqty10"), TextObject).Text = oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity
                        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNamt10"), TextObject).Text = FormatCurrency(((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100, 2)
                        totalNote = totalNote + (((oDeclarationItem.packQuantity * oDeclarationItem.pack + oDeclarationItem.unitQuantity) * oDeclarationItem.unit) / 100)
                End Select
                ' Incremented only for notes, which keeps the note slots contiguous.
                ctr1 = ctr1 + 1
            End If

        Next
        ' These totals cover only the printed rows, so they agree with what a reader can add up on
        ' the page.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCtot"), TextObject).Text = FormatCurrency(totalCoin, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNtot"), TextObject).Text = FormatCurrency(totalNote, 2)

        ' Net cash adds the declared float to the counted coins and notes; for example, coins
        ' 22.50, notes 300.00 and float 100.00 give 422.50.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtNetCash"), TextObject).Text = FormatCurrency(totalCoin + totalNote + lDeclaration.float, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtFloat"), TextObject).Text = FormatCurrency(lDeclaration.float, 2)
        ' Total cash excludes the float and is the figure the net cash above builds on.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtTotalCash"), TextObject).Text = FormatCurrency(totalCoin + totalNote, 2)
        ' Counts are printed with no decimals, while the till and server amounts below use
        ' FormatNumber with two decimals rather than a currency symbol.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtPayNo"), TextObject).Text = FormatNumber(lDeclaration.payoutCount, 0)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtPayTill"), TextObject).Text = FormatNumber(lDeclaration.payoutPOS, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtPayServer"), TextObject).Text = FormatNumber(lDeclaration.payoutServer, 2)
        ' Each outage is the till (POS) amount minus the server amount, so a positive value means
        ' the till recorded more; for example, 120.00 against 100.00 gives 20.00.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtPayOutage"), TextObject).Text = FormatNumber(lDeclaration.payoutPOS - lDeclaration.payoutServer, 2)

        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCashNo"), TextObject).Text = FormatNumber(lDeclaration.cashCount, 0)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCashTill"), TextObject).Text = FormatNumber(lDeclaration.cashPOS, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCashServer"), TextObject).Text = FormatNumber(lDeclaration.cashServer, 2)
        ' Cash, card and cheque lines repeat the payout pattern: count, till amount, server amount
        ' and their difference.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCashOutage"), TextObject).Text = FormatNumber(lDeclaration.cashPOS - lDeclaration.cashServer, 2)

        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCardNo"), TextObject).Text = FormatNumber(lDeclaration.cardCount, 0)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCardTill"), TextObject).Text = FormatNumber(lDeclaration.cardPOS, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCardServer"), TextObject).Text = FormatNumber(lDeclaration.cardServer, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtCardOutage"), TextObject).Text = FormatNumber(lDeclaration.cardPOS - lDeclaration.cardServer, 2)

        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtChqNo"), TextObject).Text = FormatNumber(lDeclaration.chequeCount, 0)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtChqTill"), TextObject).Text = FormatNumber(lDeclaration.chequePOS, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtChqServer"), TextObject).Text = FormatNumber(lDeclaration.chequeServer, 2)
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtChqOutage"), TextObject).Text = FormatNumber(lDeclaration.chequePOS - lDeclaration.chequeServer, 2)

        ' Each count is prefixed with "0" as a string before conversion, so an empty value
        ' converts to 0 and a value of 7 becomes "07", which converts to 7. The CShort conversions
        ' cannot hold counts above 32767, and the sum is a Decimal because of the first CDec.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtTotNo"), TextObject).Text = FormatNumber(CDec(0 & lDeclaration.payoutCount) + CShort(0 & lDeclaration.cashCount) + CShort(0 & lDeclaration.cardCount) + CShort(0 & lDeclaration.chequeCount), 0)
        ' Till total = cash + card + cheque takings minus payouts; a digits argument of -1 lets
        ' FormatCurrency use the regional default number of decimals.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtTotTill"), TextObject).Text = FormatCurrency(lDeclaration.cashPOS + lDeclaration.cardPOS + lDeclaration.chequePOS - lDeclaration.payoutPOS, -1)
        ' Server total uses the same formula as the till total, but on the server-side figures.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtTotServer"), TextObject).Text = FormatCurrency(lDeclaration.cashServer + lDeclaration.cardServer + lDeclaration.chequeServer - lDeclaration.payoutServer, -1)
        ' The grand outage is till total minus server total, which equals the sum of the cash,
        ' card and cheque outages minus the payout outage.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtTotOutage"), TextObject).Text = FormatCurrency(lDeclaration.cashPOS + lDeclaration.cardPOS + lDeclaration.chequePOS - lDeclaration.payoutPOS - (lDeclaration.cashServer + lDeclaration.cardServer + lDeclaration.chequeServer - lDeclaration.payoutServer), -1)
        '' Here Modify the Total
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtAccountNo"), TextObject).Text = FormatNumber(lDeclaration.depositCount, 0)
        ' The deposit count and server amount are printed on their own and are not included in any
        ' of the totals above.
        CType(crv.ReportDefinition.Sections("Section2").ReportObjects("txtAccountSales"), TextObject).Text = FormatCurrency(lDeclaration.depositServer, 2)

        ' frmReportShow is used through its default form instance, so this report replaces
        ' whatever report that viewer showed before.
        frmReportShow.CrViewer1.ReportSource = crv
        frmReportShow.CrViewer1.Refresh()
        ' Resets the wait cursor, presumably set by the caller, before the viewer opens.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' The share button and the "Cashup" tag are set only when CheckWhatsAppStatus returns
        ' True, and they are set before ShowDialog so the viewer sees them when it opens. Nothing
        ' here hides the button again when the check is False.
        If CheckWhatsAppStatus() Then
            frmReportShow.Tag = "Cashup"
            frmReportShow.BtnWUP.Visible = True
        End If
        ' Modal display: this method does not return until the viewer is closed.
        frmReportShow.ShowDialog()
    End Sub

End Class
