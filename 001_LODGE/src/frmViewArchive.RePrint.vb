' Builds the confirmation letter for one reservation and shows it in the report viewer.
' GenerateRePrint reads the reservation row into rs, the company row into rs1 and guest rows into
' rs2, with rstemp reused for each side lookup. Each shared recordset is reopened only after its
' check_ call. The values fill text fields on a cryReservation report, and the body text comes
' from a template file whose placeholders take company banking details and night-audit totals. The
' finished report is passed to frmReportShow and shown modally.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmViewArchive
    Inherits System.Windows.Forms.Form
    Private Sub GenerateRePrint(ByRef resNo As Object)
        ' r is typed As Object, so every r.xxx.SetText call binds late and a wrong field name
        ' fails only at run time.
        Dim r As Object = New cryReservation

        Dim strFullName As String
        Dim fso As New Scripting.FileSystemObject
        Dim f As Object
        Dim mBody
        Dim cDep
        Dim tDeposit As Decimal

        check_RS()
        ' A non-numeric reservation number throws before any query runs.
        rs.Open("select * from room_reservation where room_res_no = " & CInt(resNo), Cnn)

        check_RS1()
        rs1.Open("select * from company", Cnn)
        check_RS2()
        ' The first guest lookup uses the booking guest, filling the name and address labels and
        ' provisional invoice, tax and salutation labels.
        rs2.Open("select * from guest where guest_id = " & rs.Fields("guest_id").Value, Cnn)

        r.lbld.SetText(Now)
        r.lblComp.SetText(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_Name").Value) = True, " ", rs1.Fields("Company_Name").Value))
        r.lblAddPh.SetText(Replace(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_PhysicalAddress").Value) = True, " ", rs1.Fields("Company_PhysicalAddress").Value), Microsoft.VisualBasic.vbNewLine, " "))
        r.lblAddPo.SetText(Replace(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_PostalAddress").Value) = True, " ", rs1.Fields("Company_PostalAddress").Value), Microsoft.VisualBasic.vbNewLine, " "))
        r.lblTel.SetText(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_Telephone").Value) = True, " ", rs1.Fields("Company_Telephone").Value))
        r.lblFax.SetText(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_Fax").Value) = True, " ", rs1.Fields("Company_Fax").Value))
        r.lblName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        r.lblAdd.SetText(UCase(rs2.Fields("address").Value))
        r.lblNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        r.lblAddInv.SetText(UCase(rs2.Fields("address").Value))
        r.lblTaxInv.SetText(UCase("TAX No. : " & Microsoft.VisualBasic.IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))
        r.lblDear.SetText("Dear " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("mi").Value & "") & " " & UCase(rs2.Fields("last_name").Value))

        check_RS2()
        ' This picks the invoice guest, or the booking guest when inv_guest_id is null. It
        ' overwrites the invoice, tax and salutation labels, while lblName and lblAdd keep the
        ' booking guest.
        rs2.Open("select * from guest where guest_id = " & Microsoft.VisualBasic.IIf(IsDBNull(rs.Fields("inv_guest_id").Value), rs.Fields("guest_id").Value, rs.Fields("inv_guest_id").Value), Cnn)
        r.lblNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        r.lblAddInv.SetText(UCase(rs2.Fields("address").Value))
        r.lblTaxInv.SetText(UCase("TAX No. : " & Microsoft.VisualBasic.IIf(IsDBNull(rs2.Fields("tax_no").Value) = True, " ", rs2.Fields("tax_no").Value)))

        r.lblDear.SetText("Dear " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("mi").Value & "") & " " & UCase(rs2.Fields("last_name").Value))


        r.lblSDate.SetText(rs.Fields("date_reserved"))

        ' lenght_of_stay is read as a date and serves as the departure date, here and in the night
        ' count below.
        r.lblEDate.SetText(CDate(rs.Fields("lenght_of_stay").Value))
        r.lblResNo.SetText(rs.Fields("room_res_no"))
        r.lblRoomNo.SetText(rs.Fields("room_no"))

        check_RStemp()
        ' The room number is quoted as text with single quotes doubled; when no room type matches,
        ' "-" is printed.
        rstemp.Open("select room_type.typeDesc, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            r.lblRoomType.SetText(rstemp.Fields("typeDesc"))
        Else
            r.lblRoomType.SetText("-")
        End If

        check_RStemp()
        ' Only the first rate description row is shown; with none the label reads UNKNOWN.
        rstemp.Open("SELECT room_reservation_rate.rateDesc FROM room_reservation INNER JOIN room_reservation_rate ON room_reservation.room_res_no = room_reservation_rate.room_res_no WHERE (((room_reservation.room_res_no)=" & CInt(resNo) & "));", Cnn)
        If rstemp.RecordCount <> 0 Then
            r.lblRate.SetText(rstemp.Fields("rateDesc"))
        Else
            r.lblRate.SetText("UNKNOWN")
        End If
        ' Adults and children show as "adults/children", e.g. 2 and 1 give "2/1".
        r.txtAC.SetText(rs.Fields("room_adults").Value & "/" & rs.Fields("room_childs").Value)
        check_RStemp()
        ' A deposit counts only when reservation, guest and room all match.
        rstemp.Open("select * from deposit where room_res_no = " & rs.Fields("room_res_no").Value & " and guest_id = " & rs.Fields("guest_id").Value & " and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            ' A deposit taken in several parts has a row for each: the letter shows their total.
            Do While Not rstemp.EOF
                ' A null deposit amount adds 0 to the total.
                tDeposit += Microsoft.VisualBasic.IIf(IsDBNull(rstemp.Fields("deposit").Value) = True, 0, rstemp.Fields("deposit").Value)
                rstemp.MoveNext()
            Loop
            r.lbldep.SetText(FormatCurrency(tDeposit, 2))
            ' A zero total retitles the document as a quotation; any other amount leaves the
            ' report's own heading.
            If tDeposit = 0 Then
                r.lblInv.SetText("Quotation for your reservation")
            End If
        Else
            ' No deposit rows get the same treatment as a zero total: 0.00 and quotation wording.
            r.lbldep.SetText("0.00")
            r.lblInv.SetText("Quotation for your reservation")
        End If
        ' Nights are the day difference between arrival and departure, with a same-day stay
        ' counted as 1: the 10th to the 13th gives 3, and the 10th to the 10th gives 1.
        r.lblLOS.SetText(Microsoft.VisualBasic.IIf(DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) = 0, 1, DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value))))

        r.lblChIn.SetText(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_CI").Value) = True, " ", rs1.Fields("Company_CI").Value))
        r.lblChOut.SetText(Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_CO").Value) = True, " ", rs1.Fields("Company_CO").Value))
        r.lblTDate.SetText(rs.Fields("reservation_date").Value)

        r.lblBy.SetText(UCase(userLogin))

        ' The template is read from the program's folder; if the file is absent, lblBody keeps the
        ' report's own text.
        strFullName = VB6.GetPath & "\4LODGE.txt"

        If fso.FileExists(strFullName) Then
            f = fso.OpenTextFile(strFullName, Scripting.IOMode.ForReading, True, Scripting.Tristate.TristateFalse)
            mBody = f.ReadAll
            mBody = Replace(mBody, "#1", rs1.Fields("Company_DepositPercent").Value & "% ")
            mBody = Replace(mBody, "#2", ": " & rs1.Fields("Company_AccountNumber").Value & " Bank Name: " & rs1.Fields("Company_BankName").Value)
            check_RStemp()
            ' SUM gives one row even with no audit rows, holding null, so the null check is what
            ' turns an empty audit into 0.
            rstemp.Open("SELECT SUM(room_reservation_night_audit.room_night_audit_total) as sTotal From room_reservation_night_audit WHERE (((room_reservation_night_audit.room_res_no)=" & CInt(resNo) & "));", Cnn)
            If rstemp.RecordCount <> 0 Then
                cDep = Microsoft.VisualBasic.IIf(IsDBNull(rstemp.Fields("sTotal").Value) = True, 0, rstemp.Fields("sTotal").Value)
            Else
                cDep = 0
            End If
            mBody = Replace(mBody, "#6", "Branch Name : " & Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_BranchName").Value) = True, " ", rs1.Fields("Company_BranchName").Value) & " Branch Code: " & Microsoft.VisualBasic.IIf(IsDBNull(rs1.Fields("Company_BranchCode").Value) = True, " ", rs1.Fields("Company_BranchCode").Value))
            mBody = Replace(mBody, "#3", FormatCurrency(cDep, 2))
            ' The due date (#4) counts Company_DepositDays from today, not from the reservation
            ' date.
            mBody = Replace(mBody, "#4", Today.AddDays(rs1.Fields("Company_DepositDays").Value))
            ' The deposit due (#5) is the audit total times the percentage: 1500 at 30 gives
            ' 450.00.
            mBody = Replace(mBody, "#5", FormatCurrency((cDep * rs1.Fields("Company_DepositPercent").Value) / 100, 2))
            ' Windows line breaks become single carriage returns before the text goes into the
            ' report field.
            mBody = Replace(mBody, Microsoft.VisualBasic.vbNewLine, vbCr)


            r.lblBody.SetText(mBody)
        End If
        ' The viewer gets the filled report with intReport set to 1, and ShowDialog blocks until
        ' it closes.
        frmReportShow.CrViewer1.ReportSource = r
        frmReportShow.mReport = r
        frmReportShow.intReport = 1
        frmReportShow.ShowDialog()
    End Sub
End Class
