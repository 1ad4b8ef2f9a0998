' Builds and shows a reservation letter for one reservation number. It reads the reservation, the
' first company row and the guest, fills labels on a cryReservation report, then shows the report
' modally in frmReportShow's viewer. Room type, rate and deposits come from more queries on the
' shared rstemp recordset, which is reopened after check_RStemp each time. An optional text file
' beside the program supplies the letter body, whose #1 to #5 placeholders are filled with company
' terms, the stay total, a due date and a deposit amount.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports AxMSFlexGridLib
Imports AxInterop.MSComctlLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports ADODB
Imports System.Data.OleDb
Imports AxMSComCtl2
Imports Microsoft.VisualBasic.PowerPacks
Imports CrystalDecisions.Windows.Forms
Imports AxMSCommLib
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub GenerateRePrint_OLD(ByRef resNo As Object)
        Dim fs As Scripting.FileSystemObject
        Dim fldr As Object
        fs = New Scripting.FileSystemObject
        Dim days As Short, pp As Decimal
        Dim rpt2 As Object = New cryReservation
        Dim FILE_NAME, TextLines, mysum As Object


        ' Each recordset goes through its check_ routine before Open. The guest query reads rs's
        ' guest_id, so rs must be opened first.
        Call check_RS()
        rs.Open("select * from room_reservation where room_reservation.room_res_no = " & CInt(resNo), Cnn)
        Call check_RS1()
        rs1.Open("select * from company", Cnn)
        Call check_RS2()
        rs2.Open("select * from guest where guest_id = " & rs.Fields("guest_id").Value, Cnn)

        rpt2.lbld.SetText(Now)
        rpt2.lblComp.SetText(IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value))
        rpt2.lblAddPh.SetText(Replace(IIf(IsDBNull(rs1.Fields("Company_PhysicalAddress").Value), " ", rs1.Fields("Company_PhysicalAddress").Value), vbCrLf, " "))
        rpt2.lblAddPo.SetText(Replace(IIf(IsDBNull(rs1.Fields("Company_PostalAddress").Value), " ", rs1.Fields("Company_PostalAddress").Value), vbCrLf, " "))
        rpt2.lblTel.SetText(IIf(IsDBNull(rs1.Fields("Company_Telephone").Value), " ", rs1.Fields("Company_Telephone").Value))
        rpt2.lblFax.SetText(IIf(IsDBNull(rs1.Fields("Company_Fax").Value), " ", rs1.Fields("Company_Fax").Value))
        rpt2.lblName.SetText(UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        rpt2.lblAdd.SetText(UCase(rs2.Fields("address").Value))
        rpt2.lblDear.SetText("Dear " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("mi").Value) & " " & UCase(rs2.Fields("last_name").Value))
        rpt2.lblSDate.SetText(rs.Fields("date_reserved"))
        ' The lenght_of_stay field holds the departure date, not a count of nights.
        rpt2.lblEDate.SetText(CDate(rs.Fields("lenght_of_stay").Value))
        rpt2.lblResNo.SetText(rs.Fields("room_res_no"))
        rpt2.lblRoomNo.SetText(rs.Fields("room_no"))

        Call check_RStemp()
        ' Doubling single quotes keeps a quote inside the room number from ending the SQL string
        ' literal. Appending "" turns a null into an empty string.
        rstemp.Open("select room_type.type, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            rpt2.lblRoomType.SetText(rstemp.Fields("type"))
        Else
            rpt2.lblRoomType.SetText("-")
        End If

        ' A rate_changed value of 1 means the reservation carries its own rate_new. Any other
        ' value falls back to the rate of the room's type.
        If rs.Fields("rate_changed").Value = 1 Then
            rpt2.lblRate.SetText(FormatCurrency(rs.Fields("rate_new").Value, 2))
        Else
            Call check_RStemp()
            rstemp.Open("select room_type.rate, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
            If rstemp.RecordCount > 0 Then
                rpt2.lblRate.SetText(FormatCurrency(rstemp.Fields("rate").Value, 2))
            Else
                ' This is the text shown when the room has no matching type row.
                rpt2.lblRate.SetText(": 0.00")
            End If
        End If

        Call check_RStemp()
        ' Deposit rows must match the reservation, the guest and the room.
        rstemp.Open("select * from deposit where room_res_no = " & rs.Fields("room_res_no").Value & " and guest_id = " & rs.Fields("guest_id").Value & " and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            ' A deposit taken in several parts has a row for each: the letter shows their total.
            Do While Not rstemp.EOF
                pp += (IIf(IsDBNull(rstemp.Fields("deposit").Value), 0, rstemp.Fields("deposit").Value))
                rstemp.MoveNext()
            Loop
            rpt2.lbldep.SetText(FormatCurrency(pp, 2))
            ' Only a zero total turns the letter into a quotation. Any other amount leaves the
            ' heading as it is.
            If pp = 0 Then
                rpt2.lblInv.SetText("Quotation for your reservation")
            End If
        Else
            rpt2.lbldep.SetText("0.00")
            rpt2.lblInv.SetText("Quotation for your reservation")
        End If

        ' Nights run from date_reserved to lenght_of_stay, and a same-day stay counts as one
        ' night. For example, the 3rd to the 5th gives 2, and the 3rd to the 3rd gives 1.
        rpt2.lblLOS.SetText(IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) = 0, 1, DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value))))
        rpt2.lblChIn.SetText(IIf(IsDBNull(rs1.Fields("Company_CI").Value), " ", rs1.Fields("Company_CI").Value))
        rpt2.lblChOut.SetText(IIf(IsDBNull(rs1.Fields("Company_CO").Value), " ", rs1.Fields("Company_CO").Value))
        rpt2.lblTDate.SetText(rs.Fields("reservation_date").Value)
        rpt2.lblBy.SetText(UCase(userLogin))

        ' The letter body is filled only when this file exists. Otherwise lblBody keeps whatever
        ' the report already holds.
        FILE_NAME = VB6.GetPath & "\4LODGE.txt"
        If fs.FileExists(FILE_NAME) Then
            fldr = fs.OpenTextFile(FILE_NAME, Scripting.IOMode.ForReading, True)
            TextLines = fldr.ReadAll
            TextLines = Replace(TextLines, "#1", rs1.Fields("Company_DepositPercent").Value & "% ")
            TextLines = Replace(TextLines, "#2", ": " & rs1.Fields("Company_AccountNumber").Value & " Bank Name: " & rs1.Fields("Company_BankName").Value)
            If rs.Fields("rate_changed").Value = 1 Then
                ' This uses the same night count as lblLOS, so the total agrees with the printed
                ' length of stay.
                days = IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) = 0, 1, DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)))
                mysum = rs.Fields("rate_new").Value * days
            Else
                Call check_RStemp()
                rstemp.Open("select room_type.rate, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
                If rstemp.RecordCount > 0 Then
                    days = IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) = 0, 1, DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)))
                    mysum = rstemp.Fields("rate").Value * days
                Else
                    ' With no room type found, the total and the deposit below both print as zero.
                    mysum = 0
                End If
            End If
            ' #3 is the stay total. For example, a rate of 500 for 2 nights gives 1,000.00.
            TextLines = Replace(TextLines, "#3", FormatCurrency(mysum, 2))
            ' #4 is the deposit due date: today plus Company_DepositDays, not counted from the
            ' reservation date.
            TextLines = Replace(TextLines, "#4", Today.AddDays(rs1.Fields("Company_DepositDays").Value))
            ' #5 is the deposit owed. For example, 1,000 at a 25 percent deposit rate gives
            ' 250.00.
            TextLines = Replace(TextLines, "#5", FormatCurrency(((mysum * rs1.Fields("Company_DepositPercent").Value) / 100), 2))

            ' Each CR/LF pair is reduced to a single CR before the text goes into the report
            ' label.
            TextLines = Replace(TextLines, vbNewLine, vbCr)
            rpt2.lblBody.SetText(TextLines)
        End If

        ' ShowDialog blocks until the viewer is closed, so the recordsets stay open and unchanged
        ' while the report is on screen.
        frmReportShow.CrViewer1.ReportSource = rpt2
        frmReportShow.ShowDialog()

    End Sub
End Class
