' Lets the user pick a room rate for one room type and stay period, then copies the chosen rate
' onto one booking's rate rows. A caller sets CallInt and ReservationNo, then calls fillType with
' the type and the two dates. fillType stores them in fields, shows the form modally and returns
' iRateID once it closes. Load lists every room_rate row whose date window covers both stay dates.
' A double-click records that row's rateID, runs SelectAndUpdateRate to rewrite the tables CallInt
' selects, and closes the form; on a new instance with no double-click, fillType returns 0.
Option Strict Off
Option Explicit On
Friend Class frmRoomRateSelect
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmRoomRateSelect
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Builds a new form whenever none exists or the last one was disposed. After cmdExit or the
	''' toolbar's Close, both of which dispose, the next access starts with every field reset.
	''' </summary>
	Public Shared Property DefInstance() As frmRoomRateSelect
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is True only while the constructor runs under this getter.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmRoomRateSelect()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmRoomRateSelect)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    ''' <summary>
    ''' The toolbar's Add action sets this to "add" just before it opens frmRoomRateData.
    ''' </summary>
    Public mowd As String
    ''' <summary>
    ''' Holds the rateID of the chosen row and is what fillType returns. It stays 0 on a fresh form
    ''' until a double-click or the toolbar's Edit sets it.
    ''' </summary>
    Dim iRateID As Integer
    ''' <summary>
    ''' The booking key used in every delete and update in SelectAndUpdateRate. It is matched
    ''' against room_res_no or room_trans_no depending on CallInt, so the caller must set it before
    ''' fillType.
    ''' </summary>
    Public ReservationNo As Integer

    ''' <summary>
    ''' Room type from fillType. It filters the Load query and fillAgain, and it is also the typeID
    ''' written to the booking row, whatever type the chosen rate carries.
    ''' </summary>
    Dim irTypeID As Integer
    ''' <summary>
    ''' Read only when a rate is picked, so it must be set before fillType shows the dialog.
    ''' </summary>
    Public CallInt As Short

    ''' <summary>
    ''' Filled from the string arguments of fillType by implicit conversion under Option Strict Off.
    ''' Text that cannot be read as a date throws there, before the dialog opens.
    ''' </summary>
    Dim startDate As Date
    Dim endDate As Date
    ''' <summary>
    ''' Disposing also ends the modal ShowDialog, so fillType returns whatever iRateID holds at that
    ''' moment.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Runs inside ShowDialog, after fillType has set irTypeID, startDate and endDate. The query
    ''' keeps a rate only if both stay dates fall in its window. A rate from 1 to 31 Jan is listed
    ''' for a 10–12 Jan stay, but not for 30 Jan–2 Feb, because the end date lies outside it. The
    ''' dates go into the SQL as text in the current culture's format, so the server must read that
    ''' format.
    ''' </summary>
    Private Sub frmRoomRateSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        check_RS()
        rs.Open("select * from room_rate where typeID = " & irTypeID & " and ('" & startDate & "' between cast(rateFromDate as date) AND cast(rateToDate as date)) and ('" & endDate & "' between cast(rateFromDate as date) AND cast(rateToDate as date))  order by rateDesc ", Cnn)
        fill()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the form closes or is disposed. Only then is iRateID read, so the
    ''' return value reflects the double-click made while the dialog was open.
    ''' </summary>
    Function fillType(ByVal rTypeID As Integer, ByVal FromDate As String, ByVal ToDate As String) As Integer
        irTypeID = rTypeID
        startDate = FromDate
        endDate = ToDate
        Me.ShowDialog()
        fillType = iRateID
    End Function

    ''' <summary>
    ''' Walks the rows from their current position to EOF, adding one entry per rate. Column 6 holds
    ''' rateID, which lv_DblClick and the Trash action read back. Any error stops the walk and shows
    ''' its number and text. Entries already added stay in the list.
    ''' </summary>
    Sub fill()
        On Error GoTo err1
        lv.ListItems.Clear()
        While rs.EOF = False
            check_RS1()
            ' A second query per rate fetches the room type's description, so n rates cost n+1
            ' queries.
            rs1.Open("select * from room_type where typeID = " & rs.Fields("typeID").Value, Cnn)

            ' If room_type has no row for this typeID, reading typeDesc fails and the error
            ' handler ends the fill at this rate.
            lst = lv.ListItems.Add(, , rs1.Fields("typeDesc"))
            lst.SubItems(1) = rs.Fields("rateDesc").Value
            lst.SubItems(2) = rs.Fields("rateFromDate").Value
            lst.SubItems(3) = rs.Fields("rateToDate").Value
            ' Both prices are shown with two decimals, for example 85 becomes "85.00", with the
            ' culture's separators.
            lst.SubItems(4) = FormatNumber(rs.Fields("rateWDay1Adult").Value, 2)
            lst.SubItems(5) = FormatNumber(rs.Fields("rateWEnd1Adult").Value, 2)
            lst.SubItems(6) = rs.Fields("rateID").Value

            rs.MoveNext()
        End While
        Exit Sub
err1:
        MsgBox(Err.Number & " : " & Err.Description)
    End Sub
    ''' <summary>
    ''' Builds the same seven columns from room_Reservation_rate_tran instead of room_rate. Rows are
    ''' filtered by type only, with no date or booking condition, and reuse the description lookup
    ''' and error handling of fill.
    ''' </summary>
    Sub fillAgain()

        On Error GoTo err1

        check_RS()
        rs.Open("select * from room_Reservation_rate_tran where typeID = " & irTypeID & " order by typeID asc", Cnn)
        lv.ListItems.Clear()
        While rs.EOF = False
            check_RS1()
            rs1.Open("select * from room_type where typeID = " & rs.Fields("typeID").Value, Cnn)


            lst = lv.ListItems.Add(, , rs1.Fields("typeDesc"))
            lst.SubItems(1) = rs.Fields("rateDesc").Value
            lst.SubItems(2) = rs.Fields("rateFromDate").Value
            lst.SubItems(3) = rs.Fields("rateToDate").Value
            lst.SubItems(4) = FormatNumber(rs.Fields("rateWDay1Adult").Value, 2)
            lst.SubItems(5) = FormatNumber(rs.Fields("rateWEnd1Adult").Value, 2)
            lst.SubItems(6) = rs.Fields("rateID").Value

            rs.MoveNext()
        End While
        Exit Sub
err1:
        MsgBox(Err.Number & " : " & Err.Description)

    End Sub

    Private Sub frmRoomRateSelect_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        ' Not hooked to Closed: a row only selected when the window is closed was never copied into
        ' the booking's rate rows, so only the double-click (lv_DblClick) sets the rate returned.
        iRateID = Val(lv.SelectedItem.SubItems(6))
    End Sub

    ''' <summary>
    ''' Err 91 is raised when no entry is selected, since SelectedItem is then Nothing. In that case
    ''' the handler returns silently, the form stays open and iRateID keeps its previous value.
    ''' </summary>
    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick

        On Error GoTo Err1
        ' Val reads the leading number of the column text, so "12" gives 12. iRateID must be set
        ' here before SelectAndUpdateRate, because that method queries by it.
        iRateID = Val(lv.SelectedItem.SubItems(6))
        SelectAndUpdateRate()
        ' Close ends the dialog; fillType returns the iRateID set above.
        Me.Close()
        Exit Sub
Err1:
        If Err.Number = 91 Then Exit Sub

        MsgBox(Err.Number & " : " & Err.Description)
    End Sub

    ''' <summary>
    ''' Reloads the full room_rate row for iRateID and copies it onto the booking. For each target
    ''' it first deletes that booking's builder rows, then inserts fresh copies from rate_builder,
    ''' then updates the booking's rate row. Deleting first means that picking again replaces the
    ''' builder rows instead of doubling them. The statements run one by one with no transaction, so
    ''' a failure midway leaves the earlier ones applied. The error is shown and logged.
    ''' </summary>
    Private Sub SelectAndUpdateRate()
        Try

            check_RS()
            Dim strSQL As String = "Select * from Room_Rate where rateID=" & iRateID & ""
            rs.Open(strSQL, Cnn)

            ' If the rate no longer exists, nothing is written, yet the caller still gets the
            ' rateID set by the double-click.
            If rs.RecordCount = 0 Then

            Else
                Dim ltypeID As Integer
                Dim ldateFrom As String
                Dim ldateTo As String
                Dim lrateDescription As String

                Dim lrateAvailToUseSun As Integer
                Dim lrateAvailToUseMon As Integer
                Dim lrateAvailToUseTue As Integer
                Dim lrateAvailToUseWed As Integer
                Dim lrateAvailToUseThu As Integer
                Dim lrateAvailToUseFri As Integer
                Dim lrateAvailToUseSat As Integer
                Dim lrateTaxable As Integer
                Dim lrateShowOnRegCard As Integer
                Dim ldis As Integer


                Dim lrateWDay1Adult As Double
                Dim lrateWDay2Adult As Double
                Dim lrateWDay3Adult As Double
                Dim lrateWDay4Adult As Double
                Dim lrateWEnd1Adult As Double
                Dim lrateWEnd2Adult As Double
                Dim lrateWEnd3Adult As Double
                Dim lrateWEnd4Adult As Double

                Dim lrateWDayExtraAdult As Double
                Dim lrateWDayExtraChild As Double
                Dim lrateWEndExtraAdult As Double
                Dim lrateWEndExtraChild As Double
                Dim lrate_ChargeTourLevy As Double
                Dim lrateChargeType As Integer
                Dim lrateChildNotChargable As Integer

                ' The type written is the one the dialog was opened for.
                ltypeID = irTypeID

                ' Null amounts and flags become 0, so the update never writes NULL into these
                ' columns.
                lrateWDay1Adult = IIf(IsDBNull(rs!rateWDay1Adult.Value), 0, rs!rateWDay1Adult.Value)
                lrateWDay2Adult = IIf(IsDBNull(rs!rateWDay2Adult.Value), 0, rs!rateWDay2Adult.Value)
                lrateWDay3Adult = IIf(IsDBNull(rs!rateWDay3Adult.Value), 0, rs!rateWDay3Adult.Value)
                lrateWDay4Adult = IIf(IsDBNull(rs!rateWDay4Adult.Value), 0, rs!rateWDay4Adult.Value)

                lrateWDayExtraAdult = IIf(IsDBNull(rs!rateWDayExtraAdult.Value), 0, rs!rateWDayExtraAdult.Value)
                lrateWDayExtraChild = IIf(IsDBNull(rs!rateWDayExtraChild.Value), 0, rs!rateWDayExtraChild.Value)


                lrateWEnd1Adult = IIf(IsDBNull(rs!rateWEnd1Adult.Value), 0, rs!rateWEnd1Adult.Value)
                lrateWEnd2Adult = IIf(IsDBNull(rs!rateWEnd2Adult.Value), 0, rs!rateWEnd2Adult.Value)
                lrateWEnd3Adult = IIf(IsDBNull(rs!rateWEnd3Adult.Value), 0, rs!rateWEnd3Adult.Value)
                lrateWEnd4Adult = IIf(IsDBNull(rs!rateWEnd4Adult.Value), 0, rs!rateWEnd4Adult.Value)

                lrateWEndExtraAdult = IIf(IsDBNull(rs!rateWEndExtraAdult.Value), 0, rs!rateWEndExtraAdult.Value)
                lrateWEndExtraChild = IIf(IsDBNull(rs!rateWEndExtraChild.Value), 0, rs!rateWEndExtraChild.Value)
                lrate_ChargeTourLevy = IIf(IsDBNull(rs!rate_ChargeTourLevy.Value), 0, rs!rate_ChargeTourLevy.Value)

                lrateChargeType = IIf(IsDBNull(rs.Fields("rateChargeType").Value), 0, rs.Fields("rateChargeType").Value)
                lrateChildNotChargable = IIf(IsDBNull(rs.Fields("rateChildNotChargable").Value), 0, rs.Fields("rateChildNotChargable").Value)
                lrateAvailToUseSun = IIf(IsDBNull(rs.Fields("rateAvailToUseSun").Value), 0, rs.Fields("rateAvailToUseSun").Value)
                lrateAvailToUseMon = IIf(IsDBNull(rs.Fields("rateAvailToUseMon").Value), 0, rs.Fields("rateAvailToUseMon").Value)
                lrateAvailToUseTue = IIf(IsDBNull(rs.Fields("rateAvailToUseTue").Value), 0, rs.Fields("rateAvailToUseTue").Value)
                lrateAvailToUseWed = IIf(IsDBNull(rs.Fields("rateAvailToUseWed").Value), 0, rs.Fields("rateAvailToUseWed").Value)
                lrateAvailToUseThu = IIf(IsDBNull(rs.Fields("rateAvailToUseThu").Value), 0, rs.Fields("rateAvailToUseThu").Value)
                lrateAvailToUseFri = IIf(IsDBNull(rs.Fields("rateAvailToUseFri").Value), 0, rs.Fields("rateAvailToUseFri").Value)
                lrateAvailToUseSat = IIf(IsDBNull(rs.Fields("rateAvailToUseSat").Value), 0, rs.Fields("rateAvailToUseSat").Value)
                lrateTaxable = IIf(IsDBNull(rs.Fields("rateTaxable").Value), 0, rs.Fields("rateTaxable").Value)
                lrateShowOnRegCard = IIf(IsDBNull(rs.Fields("rateShowOnRegCard").Value), 0, rs.Fields("rateShowOnRegCard").Value)
                ldis = IIf(IsDBNull(rs.Fields("rate_disabled").Value), 0, rs.Fields("rate_disabled").Value)
                ' A null date becomes today. The Date is then stored in a String, so it turns into
                ' current-culture text, which is later quoted into the update.
                ldateFrom = CDate(IIf(IsDBNull(rs.Fields("rateFromDate").Value), Today(), rs.Fields("rateFromDate").Value))
                ldateTo = CDate(IIf(IsDBNull(rs.Fields("rateToDate").Value), Today(), rs.Fields("rateToDate").Value))
                lrateDescription = IIf(IsDBNull(rs.Fields("rateDesc").Value), "", rs.Fields("rateDesc").Value)

                ' CallInt picks the target tables: 0 is the reservation, 2 the check-in
                ' transaction, 3 the check-in's temp copy, 4 none (the group reservation), and any
                ' other value (1 included) the reservation's temp copy.
                If CallInt = 0 Then
                    ' The delete keys on ReservationNo, while the insert takes the booking number
                    ' and room from Reservation_NEW's labels. The caller must keep those equal so
                    ' the new builder rows replace the deleted ones.
                    strSQL = "Delete from room_reservation_rate_builder_tran where room_res_no =  " & ReservationNo & " "
                    Cnn.Execute(strSQL)


                    ' Copies every rate_builder row for the chosen rate, or none if the rate has
                    ' none. Quotes in the room number are doubled, so O'Neil becomes O''Neil.
                    strSQL = "insert into room_reservation_rate_builder_tran (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & _
                            Reservation_NEW.lblTransCode.Text & ", '" & Replace(Reservation_NEW.lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & iRateID & "));"
                    Cnn.Execute(strSQL)


                    ' An update changes only a row that already exists for ReservationNo. No rate
                    ' row is created here when there is none.
                    strSQL = "update room_reservation_rate_tran set rateID = " & iRateID & ", typeID = " & ltypeID & ", rateFromDate = '" & ldateFrom & "', rateToDate = '" & ldateTo & "', rateDesc = '" & Replace(lrateDescription, "'", "''") & "', rateAvailToUseSun = " & lrateAvailToUseSun & ", rateAvailToUseMon = " & lrateAvailToUseMon & ", rateAvailToUseTue = " & lrateAvailToUseTue & ", rateAvailToUseWed = " & lrateAvailToUseWed & ", rateAvailToUseThu = " & lrateAvailToUseThu & ", rateAvailToUseFri = " & lrateAvailToUseFri & ", rateAvailToUseSat = " & lrateAvailToUseSat & ", rateChargeType = " & lrateChargeType & ", rateTaxable = " & lrateTaxable & ", rateShowOnRegCard = " & lrateShowOnRegCard & ", rateChildNotChargable = " & CShort(IIf(lrateChildNotChargable = 0, 0, lrateChildNotChargable)) & ", rateWDay1Adult = " & CDec(lrateWDay1Adult) & ", rateWDay2Adult = " & CDec(lrateWDay2Adult) & ", rateWDay3Adult = " & CDec(lrateWDay3Adult) & ", rateWDay4Adult = " & CDec(lrateWDay4Adult) & ", rateWDayExtraAdult = " & CDec(lrateWDayExtraAdult) & ", rateWDayExtraChild = " & CDec(lrateWDayExtraChild) & ", rateWEnd1Adult = " & CDec(lrateWEnd1Adult) & ", rateWEnd2Adult = " & CDec(lrateWEnd2Adult) & ", rateWEnd3Adult = " & CDec(lrateWEnd3Adult) & ", rateWEnd4Adult = " & CDec(lrateWEnd4Adult) & ", rateWEndExtraAdult = " & CDec(lrateWEndExtraAdult) & ", rateWEndExtraChild = " & CDec(lrateWEndExtraChild) & ", rate_disabled = " & ldis & ", rate_ChargeTourLevy = " & CDec(lrate_ChargeTourLevy) & " where room_res_no = " & ReservationNo
                    Cnn.Execute(strSQL)

                ElseIf CallInt = 2 Then
                    ' Same three steps as above, keyed on room_trans_no and taking the booking
                    ' number and room from frmCheckin_NEW.
                    strSQL = "Delete from room_transaction_rate_builder_tran where room_trans_no =  " & ReservationNo & " "
                    Cnn.Execute(strSQL)


                    strSQL = "insert into room_transaction_rate_builder_tran (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & _
                            frmCheckin_NEW.lblTransCode.Text & ", '" & Replace(frmCheckin_NEW.lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & iRateID & "));"
                    Cnn.Execute(strSQL)


                    strSQL = "update room_transaction_rate_tran set rateID = " & iRateID & ", typeID = " & ltypeID & ", rateFromDate = '" & ldateFrom & "', rateToDate = '" & ldateTo & "', rateDesc = '" & Replace(lrateDescription, "'", "''") & "', rateAvailToUseSun = " & lrateAvailToUseSun & ", rateAvailToUseMon = " & lrateAvailToUseMon & ", rateAvailToUseTue = " & lrateAvailToUseTue & ", rateAvailToUseWed = " & lrateAvailToUseWed & ", rateAvailToUseThu = " & lrateAvailToUseThu & ", rateAvailToUseFri = " & lrateAvailToUseFri & ", rateAvailToUseSat = " & lrateAvailToUseSat & ", rateChargeType = " & lrateChargeType & ", rateTaxable = " & lrateTaxable & ", rateShowOnRegCard = " & lrateShowOnRegCard & ", rateChildNotChargable = " & CShort(IIf(lrateChildNotChargable = 0, 0, lrateChildNotChargable)) & ", rateWDay1Adult = " & CDec(lrateWDay1Adult) & ", rateWDay2Adult = " & CDec(lrateWDay2Adult) & ", rateWDay3Adult = " & CDec(lrateWDay3Adult) & ", rateWDay4Adult = " & CDec(lrateWDay4Adult) & ", rateWDayExtraAdult = " & CDec(lrateWDayExtraAdult) & ", rateWDayExtraChild = " & CDec(lrateWDayExtraChild) & ", rateWEnd1Adult = " & CDec(lrateWEnd1Adult) & ", rateWEnd2Adult = " & CDec(lrateWEnd2Adult) & ", rateWEnd3Adult = " & CDec(lrateWEnd3Adult) & ", rateWEnd4Adult = " & CDec(lrateWEnd4Adult) & ", rateWEndExtraAdult = " & CDec(lrateWEndExtraAdult) & ", rateWEndExtraChild = " & CDec(lrateWEndExtraChild) & ", rate_disabled = " & ldis & ", rate_ChargeTourLevy = " & CDec(lrate_ChargeTourLevy) & " where   room_trans_no = " & ReservationNo
                    Cnn.Execute(strSQL)


                ElseIf CallInt = 4 Then
                    ' The group reservation copies the rate itself when it reserves the room.

                ElseIf CallInt = 3 Then

                    ' Same steps against the temp transaction tables, with the booking number and
                    ' room from frmEditCheckin_NEW.
                    strSQL = "Delete from room_transaction_rate_builder_tran_temp where room_trans_no =  " & ReservationNo & " "
                    Cnn.Execute(strSQL)


                    strSQL = "insert into room_transaction_rate_builder_tran_temp (room_trans_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & _
                            frmEditCheckin_NEW.lblTransCode.Text & ", '" & Replace(frmEditCheckin_NEW.lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & iRateID & "));"
                    Cnn.Execute(strSQL)


                    strSQL = "update room_transaction_rate_tran_temp set rateID = " & iRateID & ", typeID = " & ltypeID & ", rateFromDate = '" & ldateFrom & "', rateToDate = '" & ldateTo & "', rateDesc = '" & Replace(lrateDescription, "'", "''") & "', rateAvailToUseSun = " & lrateAvailToUseSun & ", rateAvailToUseMon = " & lrateAvailToUseMon & ", rateAvailToUseTue = " & lrateAvailToUseTue & ", rateAvailToUseWed = " & lrateAvailToUseWed & ", rateAvailToUseThu = " & lrateAvailToUseThu & ", rateAvailToUseFri = " & lrateAvailToUseFri & ", rateAvailToUseSat = " & lrateAvailToUseSat & ", rateChargeType = " & lrateChargeType & ", rateTaxable = " & lrateTaxable & ", rateShowOnRegCard = " & lrateShowOnRegCard & ", rateChildNotChargable = " & CShort(IIf(lrateChildNotChargable = 0, 0, lrateChildNotChargable)) & ", rateWDay1Adult = " & CDec(lrateWDay1Adult) & ", rateWDay2Adult = " & CDec(lrateWDay2Adult) & ", rateWDay3Adult = " & CDec(lrateWDay3Adult) & ", rateWDay4Adult = " & CDec(lrateWDay4Adult) & ", rateWDayExtraAdult = " & CDec(lrateWDayExtraAdult) & ", rateWDayExtraChild = " & CDec(lrateWDayExtraChild) & ", rateWEnd1Adult = " & CDec(lrateWEnd1Adult) & ", rateWEnd2Adult = " & CDec(lrateWEnd2Adult) & ", rateWEnd3Adult = " & CDec(lrateWEnd3Adult) & ", rateWEnd4Adult = " & CDec(lrateWEnd4Adult) & ", rateWEndExtraAdult = " & CDec(lrateWEndExtraAdult) & ", rateWEndExtraChild = " & CDec(lrateWEndExtraChild) & ", rate_disabled = " & ldis & ", rate_ChargeTourLevy = " & CDec(lrate_ChargeTourLevy) & " where  room_trans_no = " & ReservationNo
                    Cnn.Execute(strSQL)

                Else

                    ' Same steps against the temp reservation tables, with the booking number and
                    ' room from EditReservation_NEW.
                    strSQL = "Delete from room_reservation_rate_builder_tran_temp where room_res_no =  " & ReservationNo & " "
                    Cnn.Execute(strSQL)


                    strSQL = "insert into room_reservation_rate_builder_tran_temp (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) select " & _
                            EditReservation_NEW.lblTransCode.Text & ", '" & Replace(EditReservation_NEW.lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults from rate_builder where (((rate_builder.rateBuilderRateID)=" & iRateID & "));"
                    Cnn.Execute(strSQL)


                    strSQL = "update room_reservation_rate_tran_temp set rateID = " & iRateID & ", typeID = " & ltypeID & ", rateFromDate = '" & ldateFrom & "', rateToDate = '" & ldateTo & "', rateDesc = '" & Replace(lrateDescription, "'", "''") & "', rateAvailToUseSun = " & lrateAvailToUseSun & ", rateAvailToUseMon = " & lrateAvailToUseMon & ", rateAvailToUseTue = " & lrateAvailToUseTue & ", rateAvailToUseWed = " & lrateAvailToUseWed & ", rateAvailToUseThu = " & lrateAvailToUseThu & ", rateAvailToUseFri = " & lrateAvailToUseFri & ", rateAvailToUseSat = " & lrateAvailToUseSat & ", rateChargeType = " & lrateChargeType & ", rateTaxable = " & lrateTaxable & ", rateShowOnRegCard = " & lrateShowOnRegCard & ", rateChildNotChargable = " & CShort(IIf(lrateChildNotChargable = 0, 0, lrateChildNotChargable)) & ", rateWDay1Adult = " & CDec(lrateWDay1Adult) & ", rateWDay2Adult = " & CDec(lrateWDay2Adult) & ", rateWDay3Adult = " & CDec(lrateWDay3Adult) & ", rateWDay4Adult = " & CDec(lrateWDay4Adult) & ", rateWDayExtraAdult = " & CDec(lrateWDayExtraAdult) & ", rateWDayExtraChild = " & CDec(lrateWDayExtraChild) & ", rateWEnd1Adult = " & CDec(lrateWEnd1Adult) & ", rateWEnd2Adult = " & CDec(lrateWEnd2Adult) & ", rateWEnd3Adult = " & CDec(lrateWEnd3Adult) & ", rateWEnd4Adult = " & CDec(lrateWEnd4Adult) & ", rateWEndExtraAdult = " & CDec(lrateWEndExtraAdult) & ", rateWEndExtraChild = " & CDec(lrateWEndExtraChild) & ", rate_disabled = " & ldis & ", rate_ChargeTourLevy = " & CDec(lrate_ChargeTourLevy) & " where room_res_no = " & ReservationNo
                    Cnn.Execute(strSQL)
                End If

            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            ' The message box comes first, so the log entry is written only after the user
            ' dismisses it.
            WriteLog("There occured an error in FrmRoomRateSelect->SelectAndUpdateRate() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Key; a key not listed here does nothing. Err 91, raised when Edit
    ''' or Trash runs with no entry selected, exits silently; any other error is shown.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal Button As MSComctlLib.Button)
        On Error GoTo err

        Select Case Button.Key
            Case "Add"
                mowd = "add"
                mowd = "add"

                ' Prepares frmRoomRateData and opens it modally over frmMain. The rate list here
                ' is not rebuilt afterwards.
                frmRoomRateData.fillType()
                frmRoomRateData.ShowDialog(frmMain)

            Case "Edit"
                ' Edit behaves exactly like a double-click: it writes the chosen rate onto the
                ' booking and closes this form.
                lv_DblClick(lv, New System.EventArgs())

            Case "Trash"
                ' The prompt shows the entry's first column, the room type description, while the
                ' delete uses the rateID from column 6.
                If MsgBox("Are you sure do you want to delete Rate " & lv.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Cnn.Execute("delete from room_rate where rateID = " & lv.SelectedItem.SubItems(6))

                    ' The rows are requeried before fill so the deleted rate drops out and the
                    ' walk restarts from the first row. Without the requery, fill would start at
                    ' EOF and list nothing.
                    rs.Requery(1)
                    fill()
                End If

            Case "Close"
                ' Disposes like cmdExit, so fillType returns iRateID unchanged.
                Me.Dispose()
        End Select

        Exit Sub
err:
        If Err.Number = 91 Then Exit Sub

        MsgBox(Err.Number & " : " & Err.Description)
    End Sub

End Class
