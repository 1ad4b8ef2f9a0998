' Rebuilds a per-night breakdown of allocated accommodation charges and shows it as a Crystal
' report grouped by room type, rate and allocated account. The click handler first empties
' aroom_transaction_rate_builder_details. It then walks the night-audit rows joined to their room
' transactions and, for each night, copies the matching aroom_transaction_rate_builder rows into
' that table, choosing weekend or weekday rules and splitting adults and children into priced
' tiers. After that it fills the report heading, sets the allocated account VAT to the company tax
' percentage, aggregates the detail rows and binds them to the report, or shows a blank report
' when nothing aggregates. The detail table is shared state, so it must be truncated and refilled
' before the aggregate query reads it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Reports"
    ''' <summary>
    ''' Builds and shows the Account Allocation Sales Performance report. Detail rows and report
    ''' queries go through cnnDBreport, while the VAT update uses cnnDB. In either report outcome
    ''' frmReportShow is shown modally, so the handler returns only after the viewer is closed.
    ''' </summary>
    Public Sub mnuRptAccAllPerformance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim rsReport As ADODB.Recordset
        Dim rsReportRates As ADODB.Recordset
        Dim MaxAdults As Short
        Dim MaxChilds As Short
        Dim i As Short
        Dim SQLstring As String

        Dim rptDoc As New cryAccAllocPerformance
        Dim rptDocBlank As New cryNoRecords
        ' Any runtime error jumps to Err_display, which shows the error and resumes at the
        ' statement after the failing one, so a failed insert or lookup does not end the loop over
        ' night rows.
        On Error GoTo Err_display
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Everything below needs the report connection. When openConnectionReport returns False,
        ' only a message box is shown and no table is touched.
        If openConnectionReport() = True Then

            ' The detail table is rebuilt on every run, so rows from an earlier run never add into
            ' the sums of the aggregate query below.
            cnnDBreport.Execute("Truncate table aroom_transaction_rate_builder_details;")

            ' Each audited night of a room transaction is a separate row and is processed on its
            ' own, so every night contributes its own set of charge rows. Ordering by
            ' room_trans_no keeps the nights of one transaction together.
            SQLstring = "SELECT aroom_transaction_night_audit.room_night_audit_date, aroom_transaction_night_audit.room_no, aroom_transaction_night_audit.rateID, aroom_transaction.room_trans_no, aroom_transaction.room_trans_date, aroom_transaction.lenght_of_stay, aroom_transaction.room_adults, aroom_transaction.room_childs" & _
" FROM aroom_transaction_night_audit INNER JOIN aroom_transaction ON aroom_transaction_night_audit.room_trans_no = aroom_transaction.room_trans_no" & _
" ORDER BY aroom_transaction.room_trans_no;"

            rsReport = getRSreport(SQLstring)
            While rsReport.EOF = False
                ' Both limits are reset for every night row; without this, a room or rate that is
                ' not found would reuse the previous row's maximum.
                MaxAdults = 0
                MaxChilds = 0

                ' Saturday and Sunday nights use the weekend rules (rateBuilderWType = 1). Every
                ' other night takes the Else branch, which repeats these steps with
                ' rateBuilderWType = 0.
                If Weekday(rsReport.Fields("room_night_audit_date").Value) = vbSaturday Or Weekday(rsReport.Fields("room_night_audit_date").Value) = vbSunday Then
                    ' Room numbers are embedded as SQL literals, so single quotes are doubled to
                    ' keep a room number that contains an apostrophe inside the literal.
                    SQLstring = "SELECT room1.room_no, room1.maxAdult From [4Lodge].dbo.room as room1 WHERE (((room1.room_no)='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "'));"
                    rsReportRates = getRSreport(SQLstring)
                    ' If the room is not found, MaxAdults stays 0 for this night row.
                    If rsReportRates.RecordCount <> 0 Then
                        MaxAdults = rsReportRates.Fields("maxAdult").Value
                    End If
                    ' Adults up to the room's maxAdult are priced by position, each with the rule
                    ' for rateBuilderAdults = i, and any adults beyond that get the rule for
                    ' rateBuilderAdults = 0. For example, 3 adults in a room with maxAdult 2
                    ' insert the rules for positions 1 and 2 and then the rule for 0 once. If the
                    ' room was not found (MaxAdults 0), all 3 adults get the rule for 0.
                    If rsReport.Fields("room_adults").Value > MaxAdults Then
                        'Insert Weekend Rules
                        For i = 1 To MaxAdults
                            ' Each Execute is an INSERT ... SELECT, so it copies every builder row
                            ' of this transaction that matches the rate, day type, adult type and
                            ' adult position, and it copies nothing if none match. The night date,
                            ' transaction number and room number come from the current audit row.
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 1 AND rateBuilderAType = 0 AND rateBuilderAdults = " & i & " AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i
                        ' Runs room_adults - MaxAdults times, adding one copy of the surplus-adult
                        ' rules (rateBuilderAdults = 0) for each extra adult.
                        For i = 1 To rsReport.Fields("room_adults").Value - MaxAdults
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 1 AND rateBuilderAType = 0 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i

                        ' Closes the room lookup before the variable is reused for the child rate
                        ' lookup; the child recordset opened next is the one closed at the end of
                        ' the loop body.
                        rsReportRates.Close()

                        ' rateChildNotChargable is the number of children that stay free on this
                        ' rate, room and transaction. If no row is found, MaxChilds stays 0.
                        SQLstring = "select rateChildNotChargable from aroom_transaction_rate where rateID = " & rsReport.Fields("rateID").Value & " AND room_no='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "' AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";"
                        rsReportRates = getRSreport(SQLstring)
                        If rsReportRates.RecordCount <> 0 Then
                            MaxChilds = rsReportRates.Fields("rateChildNotChargable").Value
                        End If
                        ' Children up to rateChildNotChargable add no rows, and each extra child
                        ' adds one copy of the child rules (rateBuilderAType = 1). For example, 3
                        ' children with 1 free insert the child rules twice. With no matching rate
                        ' row, MaxChilds stays 0 and all 3 are charged.
                        If rsReport.Fields("room_childs").Value > MaxChilds Then
                            'Insert Weekend Child Rules
                            For i = 1 To rsReport.Fields("room_childs").Value - MaxChilds
                                cnnDBreport.Execute("" & _
                                    "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                    " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                    " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 1 AND rateBuilderAType = 1 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                            Next i
                        End If
                    Else
                        ' Here the adults fit within the room maximum, so each adult is priced by
                        ' position from 1 to room_adults and no surplus rule is used. For example,
                        ' 2 adults in a room for 2 insert the rules for positions 1 and 2, and 0
                        ' adults run the loop no times.
                        For i = 1 To rsReport.Fields("room_adults").Value
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 1 AND rateBuilderAType = 0 AND rateBuilderAdults = " & i & " AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i

                        ' As in the branch above, the room lookup is closed before the child rate
                        ' lookup replaces it in the same variable.
                        rsReportRates.Close()

                        SQLstring = "select rateChildNotChargable from aroom_transaction_rate where rateID = " & rsReport.Fields("rateID").Value & " AND room_no='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "' AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";"
                        rsReportRates = getRSreport(SQLstring)
                        If rsReportRates.RecordCount <> 0 Then
                            MaxChilds = rsReportRates.Fields("rateChildNotChargable").Value
                        End If
                        If rsReport.Fields("room_childs").Value > MaxChilds Then
                            'Insert Weekend Child Rules
                            For i = 1 To rsReport.Fields("room_childs").Value - MaxChilds
                                cnnDBreport.Execute("" & _
                                    "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                    " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                    " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 1 AND rateBuilderAType = 1 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                            Next i
                        End If
                    End If
                Else
                    ' Weekday nights follow the same steps as weekend nights, using the room's
                    ' maxAdult to split positional adult rules from surplus adult rules.
                    SQLstring = "SELECT room1.room_no, room1.maxAdult From [4Lodge].dbo.room as room1 WHERE (((room1.room_no)='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "'));"
                    rsReportRates = getRSreport(SQLstring)
                    If rsReportRates.RecordCount <> 0 Then
                        MaxAdults = rsReportRates.Fields("maxAdult").Value
                    End If
                    If rsReport.Fields("room_adults").Value > MaxAdults Then
                        'Insert Weekday Rules
                        For i = 1 To MaxAdults
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 0 AND rateBuilderAType = 0 AND rateBuilderAdults = " & i & " AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i
                        ' Each surplus weekday adult adds one copy of the weekday rules with
                        ' rateBuilderAdults = 0.
                        For i = 1 To rsReport.Fields("room_adults").Value - MaxAdults
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 0 AND rateBuilderAType = 0 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i

                        rsReportRates.Close()

                        SQLstring = "select rateChildNotChargable from aroom_transaction_rate where rateID = " & rsReport.Fields("rateID").Value & " AND room_no='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "' AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";"
                        rsReportRates = getRSreport(SQLstring)
                        If rsReportRates.RecordCount <> 0 Then
                            MaxChilds = rsReportRates.Fields("rateChildNotChargable").Value
                        End If
                        ' Each weekday child beyond the free count adds one copy of the weekday
                        ' child rules (rateBuilderWType = 0, rateBuilderAType = 1).
                        If rsReport.Fields("room_childs").Value > MaxChilds Then
                            'Insert Weekday Child Rules
                            For i = 1 To rsReport.Fields("room_childs").Value - MaxChilds
                                cnnDBreport.Execute("" & _
                                    "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                    " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                    " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 0 AND rateBuilderAType = 1 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                            Next i
                        End If
                    Else
                        ' Weekday counterpart of the within-maximum case: one positional rule set
                        ' is inserted for each adult.
                        For i = 1 To rsReport.Fields("room_adults").Value
                            cnnDBreport.Execute("" & _
                                "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 0 AND rateBuilderAType = 0 AND rateBuilderAdults = " & i & " AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                        Next i

                        rsReportRates.Close()

                        SQLstring = "select rateChildNotChargable from aroom_transaction_rate where rateID = " & rsReport.Fields("rateID").Value & " AND room_no='" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "' AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";"
                        rsReportRates = getRSreport(SQLstring)
                        If rsReportRates.RecordCount <> 0 Then
                            MaxChilds = rsReportRates.Fields("rateChildNotChargable").Value
                        End If
                        If rsReport.Fields("room_childs").Value > MaxChilds Then
                            'Insert Weekday Child Rules
                            For i = 1 To rsReport.Fields("room_childs").Value - MaxChilds
                                cnnDBreport.Execute("" & _
                                    "INSERT INTO aroom_transaction_rate_builder_details (room_night_audit_date,room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                                    " SELECT '" & rsReport.Fields("room_night_audit_date").Value & "'," & rsReport.Fields("room_trans_no").Value & ", '" & Replace(rsReport.Fields("room_no").Value & "", "'", "''") & "', aroom_transaction_rate_builder.rateBuilderID, aroom_transaction_rate_builder.rateBuilderRateID, aroom_transaction_rate_builder.rateBuilderAllocatedAccID, aroom_transaction_rate_builder.rateBuilderAllocatedAccPrice, aroom_transaction_rate_builder.rateBuilderWType, aroom_transaction_rate_builder.rateBuilderAType, aroom_transaction_rate_builder.rateBuilderAdults" & _
                                    " from aroom_transaction_rate_builder where rateBuilderRateID = " & rsReport.Fields("rateID").Value & " AND rateBuilderWType = 0 AND rateBuilderAType = 1 AND rateBuilderAdults = 0 AND room_trans_no = " & rsReport.Fields("room_trans_no").Value & ";")
                            Next i
                        End If
                    End If
                End If
                ' Closes the child rate lookup opened in whichever branch ran, before moving on to
                ' the next night row.
                rsReportRates.Close()
                rsReport.MoveNext()
            End While
            ' With the detail table filled, the night recordset is no longer needed, and rsReport
            ' is reused for the heading lookup.
            rsReport.Close()
            ' Cross joins the company table with Report. Only the first row of the result is read
            ' for the heading texts.
            SQLstring = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
            rsReport = getRSreport(SQLstring)
            CType(rptDoc.ReportDefinition.Sections("Section8").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rsReport.Fields("Company_Name").Value
            ' A null Report_Heading is shown as an empty filter text instead of being assigned
            ' directly.
            CType(rptDoc.ReportDefinition.Sections("Section8").ReportObjects("txtFilter"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rsReport.Fields("Report_Heading").Value), "", rsReport.Fields("Report_Heading").Value)
            rsReport.Close()
            ' Runs on the main connection and gives every allocated_acc row the company tax
            ' percentage before the aggregate below reads allocated_accVat to take VAT out of the
            ' prices.
            cnnDB.Execute("UPDATE allocated_acc SET allocated_accVat = (SELECT Company_TaxPer FROM company)")
            ' For each room type, rate and allocated account, sums the charged prices and also the
            ' prices with VAT removed, computed as price / (1 + VAT / 100). It also counts the
            ' detail rows, which is the number of charges allocated to that account.
            SQLstring = "SELECT room_type1.typeID, room_type1.typeDesc, room_rate1.rateID, room_rate1.rateDesc, allocated_acc1.allocated_accDesc, allocated_acc1.allocated_accID, Sum(aroom_transaction_rate_builder_details.rateBuilderAllocatedAccPrice) AS SUMrateBuilderAllocatedAccPrice, Sum((aroom_transaction_rate_builder_details.rateBuilderAllocatedAccPrice)/(1+allocated_acc1.allocated_accVat/100)) AS SUMrateBuilderAllocatedAccPriceExlcu, allocated_acc1.allocated_accFixCost, allocated_acc1.allocated_accVat, Count(aroom_transaction_rate_builder_details.rateBuilderAllocatedAccID) AS CountOfrateBuilderAllocatedAccID, allocated_acc1.allocated_accDesc"
            ' The inner joins drop any detail row whose rate, room type or allocated account has
            ' no matching row, so such charges are left out of the totals.
            SQLstring = SQLstring & " FROM (aroom_transaction_rate_builder_details INNER JOIN ([4Lodge].dbo.room_rate as room_rate1 INNER JOIN [4Lodge].dbo.room_type as room_type1 ON room_rate1.typeID = room_type1.typeID) ON aroom_transaction_rate_builder_details.rateBuilderRateID = room_rate1.rateID) INNER JOIN [4Lodge].dbo.allocated_acc as allocated_acc1 ON aroom_transaction_rate_builder_details.rateBuilderAllocatedAccID = allocated_acc1.allocated_accID GROUP BY room_type1.typeID, room_type1.typeDesc, room_rate1.rateID, room_rate1.rateDesc, allocated_acc1.allocated_accDesc, allocated_acc1.allocated_accID, allocated_acc1.allocated_accFixCost, allocated_acc1.allocated_accVat, allocated_acc1.allocated_accDesc, room_rate1.typeID, aroom_transaction_rate_builder_details.rateBuilderAllocatedAccID;"
            rsReport = getRSreport(SQLstring)
            ' No aggregate rows means no detail row joined to a rate, room type and allocated
            ' account, and in that case the blank report is shown instead.
            If rsReport.BOF Or rsReport.EOF Then
                ' The company name was already written into the main report's header above, so it
                ' is copied from there rather than queried again.
                CType(rptDocBlank.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = CType(rptDoc.ReportDefinition.Sections("Section8").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text
                frmReportShow.CrViewer1.ReportSource = rptDocBlank
                frmReportShow.CrViewer1.Refresh()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                frmReportShow.ShowDialog()
            Else
                ' Binds the aggregated recordset as the data of the report's first table before
                ' the viewer is given the report.
                rptDoc.Database.Tables(0).SetDataSource(rsReport)
                frmReportShow.Text = "Account Allocation Sales Performance"
                frmReportShow.CrViewer1.ReportSource = rptDoc
                frmReportShow.CrViewer1.Refresh()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                frmReportShow.ShowDialog()
            End If
        Else
            ' Reached only when the report connection could not be opened, in which case nothing
            ' was truncated or inserted.
            MsgBox("Error while loading report database")
        End If
        Exit Sub
' Shows Err.Number followed directly by Err.Description in a single message box.
Err_display:
        MsgBox(Err.Number & Err.Description)
        ' Continues at the statement after the one that raised the error, so the handler carries
        ' on instead of exiting.
        Resume Next
    End Sub

#End Region
End Class
