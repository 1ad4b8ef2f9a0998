' Validates this machine's license, stages a room's rates into temporary tables for the
' transaction being edited, and lists rooms in lvroom. checkSecurity reads Company first. For a
' server path not on "c:\", it looks up the terminal by computer name and then by IP address. It
' builds a code from the company name and the terminal's POS_CID and compares it with POS_Code; a
' match marks the terminal and returns True, otherwise the application ends. CreateRD copies the
' committed rate rows for lblTransCode into the temp tables, and CreateRoomReservationRates
' overwrites the staged rate from the room type's room_rate row. Both splice lblTransCode into SQL
' unquoted, so it must hold a numeric transaction number, and each shared recordset Open follows
' its matching check_ call.
Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    Public Function checkSecurity() As Boolean
        Dim lblSerial As String
        Dim sql_string As String
        Dim strPName As String

        ' Default result; only a code match sets True, and the failing branches end the program
        ' instead of returning.
        checkSecurity = False

        sql_string = "SELECT * From Company"
        Dim rs_comp As ADODB.Recordset = getRSL(sql_string)
        ' With no Company row the application terminates through End rather than returning False.
        If rs_comp.RecordCount = 0 Then
            MsgBox("Unable to locate the '4LODGE Application Suite' database.", vbCritical, "4LODGE")
            End
        End If

        Dim i As Short

        ' Placeholder key and serial are used only on the local-path route; the terminal route
        ' replaces both.
        strPName = "loglogloglog"
        lblSerial = getSerialNumber()

        ' The comparison is case-insensitive because of LCase, so "C:\data" also counts as local
        ' and skips the terminal lookup.
        If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then
            Dim strIP As String = GetComputerNameAPI()
            ' First lookup matches POS_IPAddress against the computer name, with quotes doubled so
            ' the name fits in the SQL literal.
            Dim rsTerm As ADODB.Recordset = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(strIP, "'", "''") & "';")

            If rsTerm.RecordCount <> 0 Then

                ' Normalises the company name into the encryption key: quotes, spaces and dots are
                ' removed and the text is lowercased.
                strPName = LTrim(Replace(rs_comp("Company_Name").Value, "'", ""))
                strPName = RTrim(Replace(strPName, " ", ""))
                strPName = Trim(Replace(strPName, ".", ""))
                strPName = LCase(strPName)
                Dim strRes As String = ""
                lblSerial = ""
                ' Keeps only characters with codes 97 to 122 (a to z); for example "Sea View 2"
                ' becomes "seaview2" before the loop and "seaview" after it.
                For i = 1 To Len(strPName)
                    lblSerial = Mid(strPName, i, 1)
                    lblSerial = Asc(lblSerial)
                    If CDbl(lblSerial) > 96 And CDbl(lblSerial) < 123 Then
                        strRes &= Mid(strPName, i, 1)
                    End If
                Next
                strPName = strRes
                ' The value to encrypt is POS_CID times a fixed multiplier, held as text; for
                ' example, POS_CID 2 gives "271584936".
                lblSerial = (rsTerm("POS_CID").Value * 135792468)
                strRes = Encrypt(lblSerial, strPName)
                ' Each character below code 33 (control characters and space) becomes "!" and the
                ' length stays the same, so the result is comparable with the stored text code.
                For i = 1 To Len(strRes)
                    If Asc(Mid(strRes, i, 1)) < 33 Then
                        strRes = Strings.Left(strRes, i - 1) & "!" & Mid(strRes, i + 1)
                    End If
                Next
                ' Only the part of POS_Code before the first Chr(255) separator is compared;
                ' anything after it is ignored.
                If Split(rsTerm("POS_Code").Value, Chr(255))(0) = strRes Then
                    ' On a match the terminal's POS_RefID is set to 1 before True is returned.
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rsTerm("POS_CID").Value & ";")
                    checkSecurity = True
                    Exit Function
                End If

            End If

            ' Second lookup uses the IP address; an empty address ends the application at once.
            strIP = GetIPAddress()
            If strIP = "" Then
                MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", vbCritical, "4LODGE")
                End
            End If

            sql_string = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(strIP, "'", "''") & "';"

            rsTerm = getRSL(sql_string)

            ' Repeats the key and code derivation against the terminal row found by IP address.
            If rsTerm.RecordCount <> 0 Then

                strPName = LTrim(Replace(rs_comp("Company_Name").Value, "'", ""))
                strPName = RTrim(Replace(strPName, " ", ""))
                strPName = Trim(Replace(strPName, ".", ""))
                strPName = LCase(strPName)
                Dim strRes As String = ""
                lblSerial = ""
                For i = 1 To Len(strPName)
                    lblSerial = Mid(strPName, i, 1)
                    lblSerial = Asc(lblSerial)
                    If CDbl(lblSerial) > 96 And CDbl(lblSerial) < 123 Then
                        strRes &= Mid(strPName, i, 1)
                    End If
                Next
                strPName = strRes
                lblSerial = (rsTerm("POS_CID").Value * 135792468)
                strRes = Encrypt(lblSerial, strPName)
                For i = 1 To Len(strRes)
                    If Asc(Mid(strRes, i, 1)) < 33 Then
                        strRes = Strings.Left(strRes, i - 1) & "!" & Mid(strRes, i + 1)
                    End If
                Next
                If Split(rsTerm("POS_Code").Value, Chr(255))(0) = strRes Then
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rsTerm("POS_CID").Value & ";")
                    checkSecurity = True
                    Exit Function
                End If

            End If

            ' Neither lookup gave a matching code, so the terminal route never returns False; it
            ' always ends the program here.
            MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", vbCritical, "4LODGE")
            End

        End If

        ' Local path: the serial from getSerialNumber, encrypted with the placeholder key and with
        ' the same below-33 substitution, must equal Company_Code.
        Dim strRes2 As String = Encrypt(lblSerial, strPName)
        For i = 1 To Len(strRes2)
            If Asc(Mid(strRes2, i, 1)) < 33 Then
                strRes2 = Strings.Left(strRes2, i - 1) & "!" & Mid(strRes2, i + 1)
            End If
        Next
        If rs_comp("Company_Code").Value = strRes2 Then
            checkSecurity = True
        End If

    End Function

    ''' <summary>
    ''' Finds the room's typeID and then the room_rate rows for that type, using only the first
    ''' returned row. It copies that rate's code, dates, description and weekday and weekend prices
    ''' onto the staged rate row, then rebuilds the staged builder rows from rate_builder for that
    ''' rateID. With no room_rate row for the type, nothing is changed.
    ''' </summary>
    Private Sub CreateRoomReservationRates()
        Dim sql As String
        Try
            check_RS()
            rs.Open("select typeID from Room where room_no = '" & Replace(Me.lblRoomNo.Text, "'", "''") & "'", Cnn)

            check_RS2()
            rs2.Open(" select * from room_rate where typeID = " & rs("typeID").Value, Cnn)
            If rs2.RecordCount <> 0 Then
                ' This is an UPDATE only; if no staged rate row exists for room_trans_no, none is
                ' created. Numeric prices go into the SQL unquoted, while text and dates are
                ' quoted with quotes doubled.
                sql = " Update room_transaction_rate_tran_temp set rateID = " & rs2("rateID").Value _
                    & ",typeID =" & rs2("typeID").Value & ",rateCode = '" & Replace(rs2("rateCode").Value & "", "'", "''") _
                    & "',rateFromDate = '" & Replace(rs2("rateFromDate").Value & "", "'", "''") & "',rateWEnd1Adult = " _
                    & rs2("rateWEnd1Adult").Value & ",rateWEnd2Adult = " & rs2("rateWEnd2Adult").Value _
                    & ", rateWEnd3Adult = " & rs2("rateWEnd3Adult").Value & ", rateWEnd4Adult = " _
                    & rs2("rateWEnd4Adult").Value & ", rateWEndExtraAdult = " & rs2("rateWEndExtraAdult").Value _
                    & ", rateWEndExtraChild = " & rs2("rateWEndExtraChild").Value & ", rateToDate = '" _
                    & Replace(rs2("rateToDate").Value & "", "'", "''") & "',rateDesc ='" & Replace(rs2("rateDesc").Value & "", "'", "''") _
                    & "' , rateWDay1Adult =" & rs2("rateWDay1Adult").Value & ",rateWDay2Adult= " _
                    & rs2("rateWDay2Adult").Value & ",rateWDay3Adult = " & rs2("rateWDay3Adult").Value _
                    & ",rateWDay4Adult = " & rs2("rateWDay4Adult").Value & ",rateWDayExtraAdult = " _
                    & rs2("rateWDayExtraAdult").Value & ",rateWDayExtraChild = " & rs2("rateWDayExtraChild").Value & "," _
                    & " room_no = '" & Replace(Me.lblRoomNo.Text, "'", "''") & "' Where room_trans_no =" & Me.lblTransCode.Text & ""
                Cnn.Execute(sql)
                ' Old builder rows are cleared first so that rows from the previously staged rate
                ' are not left beside the new ones.
                Cnn.Execute(" Delete from room_transaction_rate_builder_tran_temp where room_trans_no = " & Me.lblTransCode.Text)
                ' Copies every rate_builder row of the chosen rate and tags each with this
                ' transaction number and room.
                sql = "insert into room_transaction_rate_builder_tran_temp (room_trans_no,room_no," _
                    & "rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice," _
                    & "rateBuilderWType,rateBuilderAType,rateBuilderAdults) " _
                    & "select " & Me.lblTransCode.Text & ", '" & Replace(Me.lblRoomNo.Text, "'", "''") & "', " _
                    & "rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, " _
                    & "rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, " _
                    & "rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults " _
                    & "from rate_builder where (((rate_builder.rateBuilderRateID)=" & rs2("rateID").Value & "));"
                Cnn.Execute(sql)
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->CreateRoomReservationRates() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the temp rate and builder tables for lblTransCode to match the committed
    ''' room_transaction_rate and room_transaction_rate_builder rows. The deletes run before the
    ''' inserts so repeated calls don't duplicate rows. If there are no committed rows, the temp
    ''' tables are simply left empty for this transaction.
    ''' </summary>
    Private Sub CreateRD()
        Dim sql As String
        Try
            Cnn.Execute(" DELETE FROM room_transaction_rate_builder_tran_temp Where room_trans_no = " & Me.lblTransCode.Text)
            Cnn.Execute(" DELETE FROM room_transaction_rate_tran_temp Where room_trans_no = " & Me.lblTransCode.Text)
            Cnn.Execute("insert into room_transaction_rate_tran_temp " _
                                & "(room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate," _
                                & "rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " _
                                & " Select room_trans_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate," _
                                & "rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue," _
                                & "rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat," _
                                & "rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable," _
                                & "rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult," _
                                & "rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult," _
                                & "rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount," _
                                & "rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy" _
                                & " From  room_transaction_rate Where room_trans_no = " & Me.lblTransCode.Text)
            sql = "insert into room_transaction_rate_builder_tran_temp " _
                                & "(room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " _
                                & " select room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID," _
                                & "rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults " _
                                & "From room_transaction_rate_builder Where room_trans_no = " & Me.lblTransCode.Text
            Cnn.Execute(sql)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->rsFILTER() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads lvroom with every room, its type description and its status, ordered by room number.
    ''' The inner join leaves out rooms whose typeID has no room_type row, and an empty result
    ''' leaves the list cleared.
    ''' </summary>
    Public Sub fill()
        Try

            Dim sql_string As String

            sql_string = "SELECT room.room_no, room_type.typeDesc, room.status " _
                & "FROM room_type INNER JOIN room ON room_type.typeID = room.typeID " _
                & " ORDER BY room.room_no "

            lvroom.ListItems.Clear()
            Dim itmX As MSComctlLib.ListItem

            check_RS1()
            rs1.Open(sql_string, Cnn)

            If rs1.RecordCount = 0 Then
                Exit Sub
            End If

            rs1.MoveFirst()

            While (rs1.EOF = False)
                ' Each item's key is "a" plus the room number; a repeated room number would make
                ' Add raise, and the Catch would then stop the fill part-way.
                itmX = lvroom.ListItems.Add(, "a" & rs1(0).Value, rs1(0))
                ' Null type descriptions or statuses show as empty text instead of failing.
                itmX.SubItems(1) = IIf(IsDBNull(rs1.Fields(1).Value), "", rs1.Fields(1).Value)
                itmX.SubItems(2) = IIf(IsDBNull(rs1.Fields(2).Value), "", rs1.Fields(2).Value)

                rs1.MoveNext()
            End While

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->fill() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the same list as fill, reading through rstemp and ordering by the first selected
    ''' column (the room number).
    ''' </summary>
    Private Sub FIllRooms()
        Dim sql_string As String
        Dim itmX As MSComctlLib.ListItem
        Try

            lvroom.ListItems.Clear()
            check_RStemp()
            sql_string = "SELECT room.room_no, room_type.typeDesc, room.status " _
                & "FROM room_type INNER JOIN room ON room_type.typeID = room.typeID Order BY 1;"
            rstemp.Open(sql_string, Cnn)

            If rstemp.RecordCount = 0 Then
                Exit Sub
            End If

            rstemp.MoveFirst()

            While (rstemp.EOF = False)
                ' Item text comes from .Value here, while fill passes the field object itself.
                itmX = lvroom.ListItems.Add(, "a" & rstemp(0).Value, rstemp(0).Value)
                With itmX
                    .SubItems(1) = IIf(IsDBNull(rstemp.Fields(1).Value), "", rstemp.Fields(1).Value)
                    .SubItems(2) = IIf(IsDBNull(rstemp.Fields(2).Value), "", rstemp.Fields(2).Value)
                End With
                rstemp.MoveNext()
            End While

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->FIllRooms() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
