' Builds a registration card report for one room transaction and shows it in the report viewer. It
' reads four record sets in turn and copies their values into text objects of a cryRegistration
' report. The transaction row (rs) gives the guest id, room, dates and counts. The first company
' row (rs1) gives the header details, the check-in and check-out text and the deposit terms. Guest
' rows (rs2) give the names, and rstemp is reopened for room type, rate, deposits and the
' night-audit total. When a template text file exists in the program folder, its #1 to #6
' placeholders are filled and the result becomes the report body.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Print Folio"
    ''' <summary>
    ''' Fills the folio report for reservation resNo and shows it modally.
    ''' </summary>
    Private Sub GenerateReportRePrint(ByRef resNo As Object)
        Dim FSO As New Scripting.FileSystemObject
        Dim idleTime As Object
        ' The report is held as Object, so every SetText call is bound late and a misnamed text
        ' object fails only when that line runs.
        Dim cr As Object = New cryRegistration
        Dim ws As Object
        Dim file As Object
        Dim tmp As Object
        check_RS()
        ' CInt converts resNo before it goes into the query, so a value that is not numeric throws
        ' here rather than reaching the database.
        rs.Open("select * from room_transaction where room_trans_no = " & CInt(resNo), Cnn)
        check_RS1()
        rs1.Open("select * from company", Cnn)
        check_RS2()
        ' The guest lookup reads guest_id from the current transaction row, so the transaction
        ' must exist for this to work.
        rs2.Open("select * from guest where guest_id = " & rs.Fields("guest_id").Value, Cnn)
        cr.lbld.SetText(Now)
        cr.lblComp.SetText(IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value))
        cr.lblAddPh.SetText(Replace(IIf(IsDBNull(rs1.Fields("Company_PhysicalAddress").Value), " ", rs1.Fields("Company_PhysicalAddress").Value), vbCrLf, " "))
        cr.lblAddPo.SetText(Replace(IIf(IsDBNull(rs1.Fields("Company_PostalAddress").Value), " ", rs1.Fields("Company_PostalAddress").Value), vbCrLf, " "))
        cr.lblTel.SetText(IIf(IsDBNull(rs1.Fields("Company_Telephone").Value), " ", rs1.Fields("Company_Telephone").Value))
        cr.lblFax.SetText(IIf(IsDBNull(rs1.Fields("Company_Fax").Value), " ", rs1.Fields("Company_Fax").Value))
        'Room Guest Details
        cr.lblName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        cr.lblAdd.SetText(UCase(rs2.Fields("address").Value))
        ' The invoice and greeting labels first take the booking guest, and the second guest query
        ' below overwrites them.
        cr.lblNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        cr.lblAddInv.SetText(UCase(rs2.Fields("address").Value))
        cr.lblTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
        cr.lblDear.SetText("Dear " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("mi").Value & "") & " " & UCase(rs2.Fields("last_name").Value))
        '===========================================================================================================================================================
        '===========================================================================================================================================================
        check_RS2()
        ' The invoice guest falls back to the booking guest when inv_guest_id is null or zero. For
        ' example, with guest_id 17, an inv_guest_id of 0 loads guest 17, while 23 loads guest 23.
        rs2.Open("select * from guest where guest_id = " & IIf(IsDBNull(rs.Fields("inv_guest_id").Value), rs.Fields("guest_id").Value, IIf(rs.Fields("inv_guest_id").Value = 0, rs.Fields("guest_id").Value, rs.Fields("inv_guest_id").Value)), Cnn)
        cr.lblNameInv.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        cr.lblAddInv.SetText(UCase(rs2.Fields("address").Value))
        cr.lblTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rs2.Fields("tax_no").Value), " ", rs2.Fields("tax_no").Value)))
        cr.lblDear.SetText("Dear " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("mi").Value & "") & " " & UCase(rs2.Fields("last_name").Value))
        '===========================================================================================================================================================
        '===========================================================================================================================================================
        cr.lblSDate.SetText(rs.Fields("room_trans_date"))
        ' lenght_of_stay holds the end date of the stay, and it is also the end point of the night
        ' count below.
        cr.lblEDate.SetText(CDate(rs.Fields("lenght_of_stay").Value))
        cr.lblResNo.SetText(rs.Fields("room_trans_no"))
        cr.lblRoomNo.SetText(rs.Fields("room_no"))
        cr.lblNotes.SetText(IIf(IsDBNull(rs.Fields("snotes").Value), " ", rs.Fields("snotes").Value))
        check_RStemp()
        ' Single quotes in room_no are doubled so they stay inside the SQL string literal. When no
        ' room type matches, the label shows "-".
        rstemp.Open("select room_type.typeDesc, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            cr.lblRoomType.SetText(rstemp.Fields("typeDesc"))
        Else
            cr.lblRoomType.SetText("-")
        End If
        check_RStemp()
        rstemp.Open("SELECT room_transaction_rate.rateWDay1Adult, room_transaction_rate.rateDesc FROM room_transaction INNER JOIN room_transaction_rate ON room_transaction.room_trans_no = room_transaction_rate.room_trans_no WHERE (((room_transaction.room_trans_no)=" & CInt(resNo) & "));", Cnn)
        If rstemp.RecordCount <> 0 Then
            ' Only the first rate row is used, giving text such as "description  @  " followed by
            ' the adult rate as currency.
            cr.lblRate.SetText(rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2))
        Else
            cr.lblRate.SetText("UNKNOWN")
        End If
        ' Shown as adults/children, for example "2/1".
        cr.txtAC.SetText(rs.Fields("room_adults").Value & "/" & rs.Fields("room_childs").Value)
        check_RStemp()
        ' Deposits must match the same transaction, guest and room.
        rstemp.Open("select * from deposit where room_trans_no = " & rs.Fields("room_trans_no").Value & " and guest_id = " & rs.Fields("guest_id").Value & " and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            ' A deposit taken in several parts has a row for each: the card shows their total.
            Dim dep As Decimal
            Do While Not rstemp.EOF
                ' A null deposit counts as 0, so rows of 100 and 50 give 150.00.
                dep += IIf(IsDBNull(rstemp.Fields("deposit").Value), 0, rstemp.Fields("deposit").Value)
                rstemp.MoveNext()
            Loop
            cr.lbldep.SetText(FormatCurrency(dep, 2))
        Else
            ' With no deposit rows the label shows "0.00" with no currency symbol.
            cr.lbldep.SetText("0.00")
        End If
        ' Nights are counted as whole days from start to end date, with a same-day stay shown as
        ' 1. For example, the 1st to the 4th gives 3.
        cr.lblLOS.SetText(IIf(DateDiff(DateInterval.Day, rs.Fields("room_trans_date").Value, rs.Fields("lenght_of_stay").Value) = 0, 1, DateDiff(DateInterval.Day, rs.Fields("room_trans_date").Value, rs.Fields("lenght_of_stay").Value)))
        cr.lblChIn.SetText(IIf(IsDBNull(rs1.Fields("Company_CI").Value), " ", rs1.Fields("Company_CI").Value))
        cr.lblChOut.SetText(IIf(IsDBNull(rs1.Fields("Company_CO").Value), " ", rs1.Fields("Company_CO").Value))
        cr.lblTDate.SetText(rs.Fields("room_trans_date").Value)
        cr.lblBy.SetText(UCase(userLogin))
        ' The body text comes from this file. If it is absent, lblBody is left as the report
        ' defines it.
        file = VB6.Support.GetPath & "\4LODGE_SIGN-IN.txt"
        If FSO.FileExists(file) Then
            ' The file is opened for reading as ASCII text.
            ws = FSO.OpenTextFile(file, Scripting.IOMode.ForReading, True, Scripting.Tristate.TristateFalse)
            tmp = ws.ReadAll
            ws.Close()
            tmp = Replace(tmp, "#1", rs1.Fields("Company_DepositPercent").Value & "% ")
            tmp = Replace(tmp, "#2", ": " & rs1.Fields("Company_AccountNumber").Value & " Bank Name: " & rs1.Fields("Company_BankName").Value)
            check_RStemp()
            ' SUM over no matching rows still returns one row holding NULL, which the IsDBNull
            ' check below turns into 0.
            rstemp.Open("SELECT SUM(room_transaction_night_audit.room_night_audit_total) as sTotal From room_transaction_night_audit WHERE (((room_transaction_night_audit.room_trans_no)=" & CInt(resNo) & "));", Cnn)
            If rstemp.RecordCount <> 0 Then
                idleTime = IIf(IsDBNull(rstemp.Fields("sTotal").Value), 0, rstemp.Fields("sTotal").Value)
            Else
                idleTime = 0
            End If
            tmp = Replace(tmp, "#6", "Branch Name : " & IIf(IsDBNull(rs1.Fields("Company_BranchName").Value), " ", rs1.Fields("Company_BranchName").Value) & " Branch Code: " & IIf(IsDBNull(rs1.Fields("Company_BranchCode").Value), " ", rs1.Fields("Company_BranchCode").Value))
            tmp = Replace(tmp, "#3", FormatCurrency(idleTime, 2))
            ' #4 becomes today's date plus Company_DepositDays days.
            tmp = Replace(tmp, "#4", Today.AddDays(rs1.Fields("Company_DepositDays").Value))
            ' #5 is the deposit due on the audited total. For example, 1000 at 50 percent gives
            ' 500.00.
            tmp = Replace(tmp, "#5", FormatCurrency((idleTime * rs1.Fields("Company_DepositPercent").Value) / 100, 2))
            ' Each CRLF pair is reduced to a single carriage return before the text is put into
            ' the report body.
            tmp = Replace(tmp, vbCrLf, vbCr)
            cr.lblBody.SetText(tmp)
        End If
        ' The report object is attached to the viewer before the form opens. ShowDialog keeps this
        ' method waiting until the viewer is closed.
        frmReportShow.CrViewer1.ReportSource = cr
        frmReportShow.ShowDialog()
    End Sub
#End Region
End Class
