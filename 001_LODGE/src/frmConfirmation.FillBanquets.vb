Imports CrystalDecisions.CrystalReports.Engine

Partial Friend Class frmConfirmation
    Inherits System.Windows.Forms.Form

    ''' <summary>Every banquet reservation.</summary>
    Private Sub fillBanquetSHOWALL()
        fillBanquet("ALL")
    End Sub

    ''' <summary>The reservations not confirmed yet.</summary>
    Private Sub fillBanquetRes()
        fillBanquet("NOT")
    End Sub

    ''' <summary>The confirmed reservations.</summary>
    Private Sub fillBanquetResCON()
        fillBanquet("CON")
    End Sub

    ''' <summary>The unconfirmed reservations whose confirmation date is today.</summary>
    Private Sub fillBanquetCONDATE()
        fillBanquet("DATE")
    End Sub

    ''' <summary>The unconfirmed reservations whose confirmation date has passed.</summary>
    Private Sub fillBanquetXFIRE()
        fillBanquet("XFIRE")
    End Sub

    ''' <summary>The confirmed reservations not paid yet, for checkout.</summary>
    Private Sub fillBanquetResCON_OUT()
        fillBanquet("OUT")
    End Sub

    ''' <summary>
    ''' Fills lv from banquet_reservation (No., client, date, start, end, confirmation date,
    ''' status) with the rows the view keeps, like the room lists fillShowAll/fillCon/fillXfire.
    ''' </summary>
    Private Sub fillBanquet(ByVal sView As String)
        Dim bShow As Boolean
        Dim sStatus As String
        Dim dConfirm As Object
        Call check_RS()
        rs.Open("select * from banquet_reservation order by banquet_res_no asc", Cnn)
        lv.ListItems.Clear()

        Do While Not rs.EOF
            sStatus = rs.Fields("status").Value & ""
            dConfirm = rs.Fields("confirmation_date").Value
            Select Case sView
                Case "NOT"
                    bShow = sStatus <> "Confirmed"
                Case "CON"
                    bShow = sStatus = "Confirmed"
                Case "DATE"
                    bShow = sStatus <> "Confirmed" AndAlso Not IsDBNull(dConfirm) AndAlso CDate(dConfirm).Date = Today
                Case "XFIRE"
                    bShow = sStatus <> "Confirmed" AndAlso Not IsDBNull(dConfirm) AndAlso CDate(dConfirm).Date < Today
                Case "OUT"
                    bShow = sStatus = "Confirmed" AndAlso Not rs.Fields("Paid").Value
                Case Else
                    bShow = True
            End Select
            If bShow Then
                lst = lv.ListItems.Add(, , CStr(rs.Fields("banquet_res_no").Value))
                lst.SubItems(1) = rs.Fields("client_name").Value & ""
                lst.SubItems(2) = If(IsDBNull(rs.Fields("date_reserved").Value), "", CDate(rs.Fields("date_reserved").Value).ToShortDateString)
                lst.SubItems(3) = If(IsDBNull(rs.Fields("time_start").Value), "", Format(rs.Fields("time_start").Value, "HH:mm"))
                lst.SubItems(4) = If(IsDBNull(rs.Fields("time_end").Value), "", Format(rs.Fields("time_end").Value, "HH:mm"))
                lst.SubItems(5) = If(IsDBNull(dConfirm), "", CDate(dConfirm).ToShortDateString)
                lst.SubItems(6) = sStatus
            End If
            rs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Fills brd with the lines of the selected reservation strBRN (function room, engineering,
    ''' meal, quantity, amount) and sets the amounts checkout reads: Label8 the total, lbldep the
    ''' deposits taken, TotalPayable the balance, RoomNo the function room.
    ''' </summary>
    Private Sub fillBanquetDetails()
        Dim total As Decimal
        Dim deposit As Decimal
        Dim rsDet As ADODB.Recordset
        brd.ListItems.Clear()
        RoomNo.Text = ""
        If strBRN <> "" Then
            rsDet = New ADODB.Recordset
            rsDet.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsDet.Open(CreateSqlCommand("select * from banquet_res_details where banquet_res_no = ?", CInt(strBRN)))
            Do While Not rsDet.EOF
                lst = brd.ListItems.Add(, , rsDet.Fields("banquet_no").Value & "")
                lst.SubItems(1) = rsDet.Fields("engineering_no").Value & ""
                lst.SubItems(2) = rsDet.Fields("meal_no").Value & ""
                lst.SubItems(3) = rsDet.Fields("quantity").Value & ""
                lst.SubItems(4) = Format(rsDet.Fields("amount").Value, "0.00")
                total = total + IIf(IsDBNull(rsDet.Fields("amount").Value), 0, rsDet.Fields("amount").Value)
                If RoomNo.Text = "" Then RoomNo.Text = rsDet.Fields("banquet_no").Value & ""
                rsDet.MoveNext()
            Loop
            rsDet = New ADODB.Recordset
            rsDet.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsDet.Open(CreateSqlCommand("select IsNull(Sum(deposit),0) as Tdeposit from deposit where banquet_res_no = ?", CInt(strBRN)))
            deposit = rsDet.Fields("Tdeposit").Value
        End If
        Label8.Text = Format(total, "0.00")
        lbldep.Text = Format(deposit, "0.00")
        TotalPayable.Text = Format(total - deposit, "0.00")
    End Sub

    ''' <summary>
    ''' The banquet bill of reservation resNo through cryBillingBanquet: the tax invoice after
    ''' checkout (bInv) or the pro-forma invoice, shown in the report viewer.
    ''' </summary>
    Private Sub GenerateReport(ByVal resNo As Integer, ByVal bInv As Boolean)
        Dim Report As New cryBillingBanquet
        Dim rsRes, rsComp, rsTemp As ADODB.Recordset
        Dim total, deposit As Decimal
        Try
            rsRes = New ADODB.Recordset
            rsRes.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsRes.Open(CreateSqlCommand("select * from banquet_reservation where banquet_res_no = ?", resNo))
            If rsRes.RecordCount = 0 Then Exit Sub
            rsComp = getRSL("select * from company")

            With Report.Section8.ReportObjects
                CType(.Item("lbld"), TextObject).Text = CStr(Now())
                CType(.Item("lblComp"), TextObject).Text = IIf(IsDBNull(rsComp.Fields("Company_Name").Value), " ", rsComp.Fields("Company_Name").Value)
                CType(.Item("lblAddPh"), TextObject).Text = Replace(IIf(IsDBNull(rsComp.Fields("Company_PhysicalAddress").Value), " ", rsComp.Fields("Company_PhysicalAddress").Value), vbCrLf, " ")
                CType(.Item("lblAddPo"), TextObject).Text = Replace(IIf(IsDBNull(rsComp.Fields("Company_PostalAddress").Value), " ", rsComp.Fields("Company_PostalAddress").Value), vbCrLf, " ")
                CType(.Item("lblTel"), TextObject).Text = IIf(IsDBNull(rsComp.Fields("Company_Telephone").Value), " ", rsComp.Fields("Company_Telephone").Value)
                CType(.Item("lblFax"), TextObject).Text = IIf(IsDBNull(rsComp.Fields("Company_Fax").Value), " ", rsComp.Fields("Company_Fax").Value)
                CType(.Item("lblName"), TextObject).Text = UCase(rsRes.Fields("client_name").Value & "")
                CType(.Item("lblAdd"), TextObject).Text = UCase(rsRes.Fields("address").Value & "")
                CType(.Item("lblCTel"), TextObject).Text = rsRes.Fields("contact_no").Value & ""
            End With
            With Report.Section6.ReportObjects
                CType(.Item("lblInv"), TextObject).Text = IIf(bInv, "**TAX INVOICE**", "PRO-FORMA INVOICE")
                CType(.Item("lblResNo"), TextObject).Text = CStr(resNo)
                CType(.Item("lblSDate"), TextObject).Text = rsRes.Fields("date_reserved").Value & ""
                CType(.Item("lblChIn"), TextObject).Text = If(IsDBNull(rsRes.Fields("time_start").Value), "", Format(rsRes.Fields("time_start").Value, "HH:mm"))
                CType(.Item("lblChOut"), TextObject).Text = If(IsDBNull(rsRes.Fields("time_end").Value), "", Format(rsRes.Fields("time_end").Value, "HH:mm"))
            End With

            rsTemp = New ADODB.Recordset
            rsTemp.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsTemp.Open(CreateSqlCommand("SELECT banquet.location, engineering.description AS engineering, meal.description AS meal, banquet_res_details.quantity, banquet_res_details.amount FROM ((banquet_res_details LEFT JOIN banquet ON banquet_res_details.banquet_no = banquet.banquet_no) LEFT JOIN engineering ON banquet_res_details.engineering_no = engineering.eng_no) LEFT JOIN meal ON banquet_res_details.meal_no = meal.meal_no WHERE banquet_res_details.banquet_res_no = ?", resNo))
            Do While Not rsTemp.EOF
                total = total + rsTemp.Fields("amount").Value
                rsTemp.MoveNext()
            Loop
            Report.SetDataSource(rsTemp)

            rsTemp = New ADODB.Recordset
            rsTemp.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsTemp.Open(CreateSqlCommand("select IsNull(Sum(deposit),0) as Tdeposit from deposit where banquet_res_no = ?", resNo))
            deposit = rsTemp.Fields("Tdeposit").Value
            With Report.Section9.ReportObjects
                CType(.Item("lblTotal"), TextObject).Text = FormatCurrency(total, 2)
                CType(.Item("lbldep"), TextObject).Text = FormatCurrency(deposit, 2)
                CType(.Item("lblBalance"), TextObject).Text = FormatCurrency(IIf(bInv, 0, total - deposit), 2)
                CType(.Item("lblBy"), TextObject).Text = UCase(userLogin)
            End With

            frmReportShow.Text = "Banquet Invoice"
            frmReportShow.CrViewer1.ReportSource = Report
            frmReportShow.mReport = Report
            frmReportShow.ShowDialog()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmConfirmation->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
