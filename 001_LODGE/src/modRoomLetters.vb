Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The letters of a room booking that the reservation and check-in forms print or e-mail through
''' their GenerateReport: the reservation letter (cryReservation, body from 4LODGE.txt) and the
''' registration card of a stay (cryRegistration, body from 4LODGE_SIGN-IN.txt). Both fill the
''' company header, the guest and the invoice party, the stay, rate and deposit, as
''' frmViewArchive.GenerateRePrint and frmMain.GenerateReportRePrint set them out.
''' </summary>
Module modRoomLetters

    ''' <summary>
    ''' Builds the letter of reservation resNo. It reads as a quotation while the reservation holds
    ''' no deposit. bEmail sends it to the invoice party's e-mail address instead of showing it.
    ''' </summary>
    Public Sub ReservationLetter(ByVal resNo As Integer, ByVal bEmail As Boolean)
        Dim r As New cryReservation
        Dim rsRes, rsTemp As ADODB.Recordset
        Dim cDep As Object

        rsRes = LetterRecords("select * from room_reservation where room_res_no = ?", resNo)
        If rsRes.RecordCount = 0 Then
            MsgBox("Reservation No. " & resNo & " not found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim email As String = FillParties(r, rsRes)

        r.lblResNo.SetText(rsRes.Fields("room_res_no"))
        r.lblTDate.SetText(rsRes.Fields("reservation_date"))
        r.lblSDate.SetText(rsRes.Fields("date_reserved"))
        r.lblEDate.SetText(rsRes.Fields("lenght_of_stay"))
        r.lblLOS.SetText(Nights(rsRes.Fields("date_reserved").Value, rsRes.Fields("lenght_of_stay").Value))
        FillRoom(r, rsRes)

        rsTemp = LetterRecords("select rateDesc, rateWDay1Adult from room_reservation_rate where room_res_no = ?", resNo)
        r.lblRate.SetText(If(rsTemp.RecordCount = 0, "UNKNOWN", rsTemp.Fields("rateDesc").Value & ""))

        rsTemp = LetterRecords("select IsNull(Sum(deposit),0) as Tdeposit from deposit where room_res_no = ?", resNo)
        r.lbldep.SetText(FormatCurrency(rsTemp.Fields("Tdeposit").Value, 2))
        ' A reservation without a deposit is only quoted.
        If rsTemp.Fields("Tdeposit").Value = 0 Then r.lblInv.SetText("Quotation for your reservation")

        rsTemp = LetterRecords("select IsNull(Sum(room_night_audit_total),0) as sTotal from room_reservation_night_audit where room_res_no = ?", resNo)
        cDep = rsTemp.Fields("sTotal").Value
        FillBody(r, "\4LODGE.txt", cDep)

        ShowLetter(r, "Reservation", email, bEmail)
    End Sub

    ''' <summary>
    ''' Builds the registration card (sign-in sheet) of stay transNo. bEmail sends it to the invoice
    ''' party's e-mail address instead of showing it.
    ''' </summary>
    Public Sub RegistrationCard(ByVal transNo As Integer, ByVal bEmail As Boolean)
        Dim r As New cryRegistration
        Dim rsRes, rsTemp As ADODB.Recordset

        rsRes = LetterRecords("select * from room_transaction where room_trans_no = ?", transNo)
        If rsRes.RecordCount = 0 Then
            MsgBox("Room Transaction No. " & transNo & " not found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim email As String = FillParties(r, rsRes)

        r.lblResNo.SetText(rsRes.Fields("room_trans_no"))
        r.lblTDate.SetText(rsRes.Fields("room_trans_date"))
        r.lblSDate.SetText(rsRes.Fields("room_trans_date"))
        r.lblEDate.SetText(rsRes.Fields("lenght_of_stay"))
        r.lblLOS.SetText(Nights(rsRes.Fields("room_trans_date").Value, rsRes.Fields("lenght_of_stay").Value))
        FillRoom(r, rsRes)

        rsTemp = LetterRecords("select rateDesc, rateWDay1Adult from room_transaction_rate where room_trans_no = ?", transNo)
        r.lblRate.SetText(If(rsTemp.RecordCount = 0, "UNKNOWN", rsTemp.Fields("rateDesc").Value & ""))

        rsTemp = LetterRecords("select IsNull(Sum(deposit),0) as Tdeposit from deposit where room_trans_no = ?", transNo)
        r.lbldep.SetText(FormatCurrency(rsTemp.Fields("Tdeposit").Value, 2))

        rsTemp = LetterRecords("select IsNull(Sum(room_night_audit_total),0) as sTotal from room_transaction_night_audit where room_trans_no = ?", transNo)
        FillBody(r, "\4LODGE_SIGN-IN.txt", rsTemp.Fields("sTotal").Value)

        ShowLetter(r, "Reservation", email, bEmail)
    End Sub

    ''' <summary>
    ''' Company header, guest and invoice party (inv_guest_id, or the guest when it is null or 0).
    ''' Returns the invoice party's e-mail address.
    ''' </summary>
    Private Function FillParties(ByVal r As Object, ByVal rsRes As ADODB.Recordset) As String
        Dim rsComp, rsGuest As ADODB.Recordset
        Dim invID As Object

        rsComp = getRSL("select * from company")
        r.lbld.SetText(Now)
        r.lblComp.SetText(IIf(IsDBNull(rsComp.Fields("Company_Name").Value), " ", rsComp.Fields("Company_Name").Value))
        r.lblAddPh.SetText(Replace(IIf(IsDBNull(rsComp.Fields("Company_PhysicalAddress").Value), " ", rsComp.Fields("Company_PhysicalAddress").Value), vbCrLf, " "))
        r.lblAddPo.SetText(Replace(IIf(IsDBNull(rsComp.Fields("Company_PostalAddress").Value), " ", rsComp.Fields("Company_PostalAddress").Value), vbCrLf, " "))
        r.lblTel.SetText(IIf(IsDBNull(rsComp.Fields("Company_Telephone").Value), " ", rsComp.Fields("Company_Telephone").Value))
        r.lblFax.SetText(IIf(IsDBNull(rsComp.Fields("Company_Fax").Value), " ", rsComp.Fields("Company_Fax").Value))
        r.lblChIn.SetText(IIf(IsDBNull(rsComp.Fields("Company_CI").Value), " ", rsComp.Fields("Company_CI").Value))
        r.lblChOut.SetText(IIf(IsDBNull(rsComp.Fields("Company_CO").Value), " ", rsComp.Fields("Company_CO").Value))
        r.lblBy.SetText(UCase(userLogin))

        rsGuest = LetterRecords("select * from guest where guest_id = ?", rsRes.Fields("guest_id").Value)
        If rsGuest.RecordCount > 0 Then
            r.lblName.SetText(UCase(rsGuest.Fields("first_name").Value & " " & rsGuest.Fields("last_name").Value))
            r.lblAdd.SetText(UCase(rsGuest.Fields("address").Value & ""))
        End If
        invID = rsRes.Fields("inv_guest_id").Value
        If IsDBNull(invID) OrElse invID = 0 Then invID = rsRes.Fields("guest_id").Value
        rsGuest = LetterRecords("select * from guest where guest_id = ?", invID)
        If rsGuest.RecordCount = 0 Then Return ""
        r.lblNameInv.SetText(UCase(rsGuest.Fields("first_name").Value & " " & rsGuest.Fields("last_name").Value))
        r.lblAddInv.SetText(UCase(rsGuest.Fields("address").Value & ""))
        r.lblTaxInv.SetText(UCase("TAX No. : " & IIf(IsDBNull(rsGuest.Fields("tax_no").Value), " ", rsGuest.Fields("tax_no").Value)))
        r.lblDear.SetText("Dear " & UCase(rsGuest.Fields("first_name").Value & " " & rsGuest.Fields("mi").Value & " " & rsGuest.Fields("last_name").Value))
        Return rsGuest.Fields("email").Value & ""
    End Function

    ''' <summary>Room, room type, adults/children and notes of a reservation or stay row.</summary>
    Private Sub FillRoom(ByVal r As Object, ByVal rsRes As ADODB.Recordset)
        Dim rsTemp As ADODB.Recordset
        r.lblRoomNo.SetText(rsRes.Fields("room_no"))
        rsTemp = LetterRecords("select room_type.typeDesc from room_type, room where room_type.typeID = room.typeID and room.room_no = ?", rsRes.Fields("room_no").Value & "")
        r.lblRoomType.SetText(If(rsTemp.RecordCount > 0, rsTemp.Fields("typeDesc").Value & "", "-"))
        r.txtAC.SetText(rsRes.Fields("room_adults").Value & "/" & rsRes.Fields("room_childs").Value)
        r.lblNotes.SetText(IIf(IsDBNull(rsRes.Fields("snotes").Value), " ", rsRes.Fields("snotes").Value))
    End Sub

    ''' <summary>
    ''' The letter body from the template in the application folder, with #1 deposit percent, #2
    ''' account and bank, #3 stay total, #4 due date (today plus the deposit days), #5 deposit due and
    ''' #6 branch. Without the template the report keeps its own body.
    ''' </summary>
    Private Sub FillBody(ByVal r As Object, ByVal template As String, ByVal total As Object)
        Dim fso As New Scripting.FileSystemObject
        Dim f As Object
        Dim mBody As Object
        Dim rsComp As ADODB.Recordset
        Dim file As String = VB6.GetPath & template

        If Not fso.FileExists(file) Then Exit Sub
        rsComp = getRSL("select * from company")
        f = fso.OpenTextFile(file, Scripting.IOMode.ForReading, True, Scripting.Tristate.TristateFalse)
        mBody = f.ReadAll
        mBody = Replace(mBody, "#1", rsComp.Fields("Company_DepositPercent").Value & "% ")
        mBody = Replace(mBody, "#2", ": " & rsComp.Fields("Company_AccountNumber").Value & " Bank Name: " & rsComp.Fields("Company_BankName").Value)
        mBody = Replace(mBody, "#6", "Branch Name : " & IIf(IsDBNull(rsComp.Fields("Company_BranchName").Value), " ", rsComp.Fields("Company_BranchName").Value) & " Branch Code: " & IIf(IsDBNull(rsComp.Fields("Company_BranchCode").Value), " ", rsComp.Fields("Company_BranchCode").Value))
        mBody = Replace(mBody, "#3", FormatCurrency(total, 2))
        mBody = Replace(mBody, "#4", CStr(DateAdd(DateInterval.Day, Val(rsComp.Fields("Company_DepositDays").Value & ""), Today)))
        mBody = Replace(mBody, "#5", FormatCurrency((total * Val(rsComp.Fields("Company_DepositPercent").Value & "")) / 100, 2))
        mBody = Replace(mBody, vbCrLf, vbCr)
        r.lblBody.SetText(mBody)
    End Sub

    ''' <summary>Nights between arrival and departure; a same-day stay counts as one.</summary>
    Private Function Nights(ByVal dFrom As Object, ByVal dTo As Object) As Long
        Nights = DateDiff(DateInterval.Day, CDate(dFrom), CDate(dTo))
        If Nights = 0 Then Nights = 1
    End Function

    ''' <summary>
    ''' Shows the letter in the report viewer, or lets the viewer e-mail it (hidden) to the given
    ''' address; the title "Reservation" gives the mail its subject.
    ''' </summary>
    Private Sub ShowLetter(ByVal r As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal title As String, ByVal email As String, ByVal bEmail As Boolean)
        frmReportShow.Text = title
        frmReportShow.CrViewer1.ReportSource = r
        frmReportShow.mReport = r
        frmReportShow.intReport = 1
        frmReportShow.btnEmail.AccessibleDescription = email
        frmReportShow.btnEmail.Tag = title
        frmReportShow.IsEMail = bEmail
        frmReportShow.ShowDialog()
    End Sub

    ''' <summary>A client recordset of a query whose ? marks take the values given, in order, as text.</summary>
    Private Function LetterRecords(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        Dim text As String
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As Object In values
            text = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, text.Length), text))
        Next
        LetterRecords = New ADODB.Recordset
        LetterRecords.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        LetterRecords.Open(cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

End Module
