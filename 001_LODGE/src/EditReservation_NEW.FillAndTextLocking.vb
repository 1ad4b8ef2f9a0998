' Checks this terminal's licence, copies a room's standard rate and rate-builder rows into the
' reservation's temporary tables, and fills the room list and guest fields of the edit-reservation
' form. checkSecurity derives a key from the company name and, for a terminal, from its terminals
' row, encrypts it, and compares the result with a stored code; a failed terminal lookup ends the
' application. CreateRoomReservationRates and l_DblClick read the current room and transaction
' from lblRoomNo and lblTransCode or the selected list item. They share the rs, rs1 and rs2
' recordsets, so check_RS, check_RS1 or check_RS2 must run before each Open.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class EditReservation_NEW
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the stored licence code matches the computed one; otherwise returns False
    ''' or, for a terminal whose licence is not found, shows a message and ends the program.
    ''' </summary>
    Function checkSecurity() As Boolean

        Dim ans, SN, Security, SecurityF, lsip As String
        Dim rst As ADODB.Recordset, rstL As ADODB.Recordset
        Dim SL, i As Short
        checkSecurity = False
        ' Company is assumed to hold one row; its Company_Name and Company_Code drive both check
        ' paths.
        rst = getRSL("SELECT * From Company")
        If rst.RecordCount = 0 Then
            MsgBox("Unable to locate the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
            End
        End If
        SecurityF = "loglogloglog"
        SN = getSerialNumber()

        ' A server path outside the local C: drive (checked case-insensitively) marks this machine
        ' as a terminal, so its licence comes from the terminals table rather than from
        ' Company_Code.
        If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then
            lsip = GetComputerNameAPI()
            ' The first lookup matches POS_IPAddress against the computer name; the IP address is
            ' tried only if this lookup fails.
            rstL = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(lsip, "'", "''") & "';")
            If rstL.RecordCount <> 0 Then
                ' Apostrophes, spaces and periods are stripped and the name lower-cased, e.g. "Sea
                ' View Inn." becomes "seaviewinn".
                SecurityF = LTrim(Replace(rst.Fields("Company_Name").Value, "'", ""))
                SecurityF = RTrim(Replace(SecurityF, " ", ""))
                SecurityF = Trim(Replace(SecurityF, ".", ""))
                SecurityF = LCase(SecurityF)
                ' SN is reused here as a scratch character code, so the serial number read earlier
                ' is lost on this path.
                Security = "" : SN = ""
                For i = 1 To Len(SecurityF)
                    SN = Mid(SecurityF, i, 1)
                    SN = Asc(SN)
                    ' Keeps only lower-case ASCII letters (codes 97 to 122), so digits and
                    ' accented letters are dropped from the key.
                    If SN > 96 And SN < 123 Then : Security = Security & Mid(SecurityF, i, 1) : End If
                Next
                SecurityF = Security
                ' The terminal's POS_CID is multiplied by a fixed factor, e.g. POS_CID 2 gives
                ' 271584936, and that number is what gets encrypted.
                SN = rstL.Fields("POS_CID").Value * 135792468
                Security = Encrypt(SN, SecurityF)
                For i = 1 To Len(Security)
                    SL = Asc(Mid(Security, i, 1))
                    ' Each character below code 33, including space and control characters, is
                    ' replaced by "!", so the result matches the form in which it was stored.
                    If SL < 33 Then : Security = Strings.Left(Security, i - 1) & "!" & Mid(Security, i + 1) : End If
                Next
                ' Only the part of POS_Code before the first Chr(255) is compared.
                ans = Split(rstL.Fields("POS_Code").Value, Chr(255))(0)
                If ans = Security Then 'Correct Serial number.
                    ' On a match, POS_RefID is set to 1 for this terminal before returning True.
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rstL.Fields("POS_CID").Value & ";")
                    checkSecurity = True : GoTo DontCheck
                End If
            End If
            ' This is the second attempt: the same derivation is repeated, this time keyed on the
            ' machine's IP address.
            lsip = GetIPAddress()
            If lsip = "" Then : MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE") : End : End If
            rstL = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(lsip, "'", "''") & "';")
            If rstL.RecordCount <> 0 Then
                SecurityF = LTrim(Replace(rst.Fields("Company_Name").Value, "'", ""))
                SecurityF = RTrim(Replace(SecurityF, " ", ""))
                SecurityF = Trim(Replace(SecurityF, ".", ""))
                SecurityF = LCase(SecurityF)
                Security = "" : SN = ""
                For i = 1 To Len(SecurityF)
                    SN = Mid(SecurityF, i, 1)
                    SN = Asc(SN)
                    If SN > 96 And SN < 123 Then : Security = Security & Mid(SecurityF, i, 1) : End If
                Next
                SecurityF = Security
                SN = rstL.Fields("POS_CID").Value * 135792468
                Security = Encrypt(SN, SecurityF)
                For i = 1 To Len(Security)
                    SL = Asc(Mid(Security, i, 1))
                    If SL < 33 Then : Security = Strings.Left(Security, i - 1) & "!" & Mid(Security, i + 1) : End If
                Next
                ans = Split(rstL.Fields("POS_Code").Value, Chr(255))(0)
                If ans = Security Then 'Correct Serial number.
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rstL.Fields("POS_CID").Value & ";")
                    checkSecurity = True : GoTo DontCheck
                End If
            End If
            ' Reached only when neither the computer name nor the IP address gave a matching
            ' licence.
            MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
            End
        End If

        ' Only a local server path reaches here; SN still holds getSerialNumber() and the key is
        ' the fixed default, so a mismatch simply returns False.
        Security = Encrypt(SN, SecurityF)
        For i = 1 To Len(Security)
            SL = Asc(Mid(Security, i, 1))
            If SL < 33 Then : Security = Strings.Left(Security, i - 1) & "!" & Mid(Security, i + 1) : End If
        Next
        If rst.Fields("Company_Code").Value = Security Then : checkSecurity = True : GoTo DontCheck : End If
DontCheck:
    End Function
    ''' <summary>
    ''' Does nothing when the room type has no rate; any lookup error, such as an unknown room
    ''' number, is shown and logged instead of being raised.
    ''' </summary>
    Private Sub CreateRoomReservationRates()

        Dim strSQL As String
        Try

            '--------------- GET ROOM RATE TYPE --------------------------
            check_RS()
            ' Finds the room's type so that its rate can be looked up in room_rate.
            rs.Open("select typeID from Room where room_no = '" & Replace(Me.lblRoomNo.Text, "'", "''") & "'", Cnn, -1, -1)
            check_RS2()
            ' Only the first room_rate row for the type is used, even if several exist.
            rs2.Open(" select * from room_rate where typeID = " & rs.Fields("typeID").Value, Cnn, -1, -1)
            If rs2.RecordCount <> 0 Then
                ' Copies every rate column onto the temporary reservation rate row;
                ' lblTransCode.Text is inserted unquoted, so it must hold a number.
                strSQL = " Update room_reservation_rate_tran_temp " &
                         "set rateID = " & rs2.Fields("rateID").Value & _
                               ",typeID =" & rs2.Fields("typeID").Value & _
                               ",rateCode = '" & Replace(rs2.Fields("rateCode").Value & "", "'", "''") & "'" & _
                               ",rateFromDate = '" & rs2.Fields("rateFromDate").Value & "'" & _
                               ",rateWEnd1Adult = " & rs2.Fields("rateWEnd1Adult").Value & _
                               ",rateWEnd2Adult = " & rs2.Fields("rateWEnd2Adult").Value & _
                               ", rateWEnd3Adult = " & rs2.Fields("rateWEnd3Adult").Value & _
                               ", rateWEnd4Adult = " & rs2.Fields("rateWEnd4Adult").Value & _
                               ", rateWEndExtraAdult = " & rs2.Fields("rateWEndExtraAdult").Value & _
                               ", rateWEndExtraChild = " & rs2.Fields("rateWEndExtraChild").Value & _
                               ", rateToDate = '" & rs2.Fields("rateToDate").Value & "'" & _
                               ",rateDesc ='" & Replace(rs2.Fields("rateDesc").Value & "", "'", "''") & "'" & _
                               " , rateWDay1Adult =" & rs2.Fields("rateWDay1Adult").Value & _
                               ",rateWDay2Adult= " & rs2.Fields("rateWDay2Adult").Value & _
                               ",rateWDay3Adult = " & rs2.Fields("rateWDay3Adult").Value & _
                               ",rateWDay4Adult = " & rs2.Fields("rateWDay4Adult").Value & _
                               ",rateWDayExtraAdult = " & rs2.Fields("rateWDayExtraAdult").Value & _
                               ",rateWDayExtraChild = " & rs2.Fields("rateWDayExtraChild").Value & "," & _
                               " room_no = '" & Replace(lblRoomNo.Text, "'", "''") & "'" & _
                               " Where room_res_no =" & lblTransCode.Text & ""
                Cnn.Execute(strSQL)
                'WE ARE CREATING RATES BUILDER FOR THE CURRENT ROOM OR ROOM TRAN
                Cnn.Execute(" Delete from room_reservation_rate_builder_tran_temp where room_res_no = " & lblTransCode.Text)
                ' Copies every rate_builder row of the chosen rate, tagged with this reservation
                ' and room.
                strSQL = "insert into room_reservation_rate_builder_tran_temp " & _
                         "(room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)" & _
                         " select " & lblTransCode.Text & ", '" & Replace(lblRoomNo.Text, "'", "''") & "', rate_builder.rateBuilderID, rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, rate_builder.rateBuilderAdults" & _
                         " from rate_builder" & _
                         " where (((rate_builder.rateBuilderRateID)=" & rs2.Fields("rateID").Value & "));"
                Cnn.Execute(strSQL)

            End If

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->CreateRoomReservationRates() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds lvroom from scratch with every room in room_no order, showing its type description
    ''' and status.
    ''' </summary>
    Public Sub fill()

        Dim strSQL As String
        Dim s As String = ""
        Try
            strSQL = "SELECT room.room_no, room_type.typeDesc, room.status " & _
                     "FROM room_type INNER JOIN room ON room_type.typeID = room.typeID " & _
                     "ORDER BY room.room_no "
            lvroom.ListItems.Clear()
            check_RS1()
            rs1.Open(strSQL, Cnn, -1, -1)

            If rs1.RecordCount <> 0 Then
                Dim m As MSComctlLib.ListItem
                rs1.MoveFirst()
                Do While Not rs1.EOF
                    s = rs1.Fields("room_no").Value
                    ' Keys are "a" plus the room number, so each key starts with a letter; a
                    ' duplicate room number would make Add fail and end the fill in the Catch.
                    m = lvroom.ListItems.Add(, "a" & s, s)
                    ' Null type or status values are shown as empty text.
                    m.SubItems(1) = CStr(IIf(IsDBNull(rs1.Fields("typeDesc").Value), "", rs1.Fields("typeDesc").Value))
                    m.SubItems(2) = CStr(IIf(IsDBNull(rs1.Fields("status").Value), "", rs1.Fields("status").Value))
                    rs1.MoveNext()
                Loop
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->fill() !.. " & vbNewLine & ex.Message)
        End Try

    End Sub
	
	Private Sub EditReservation_NEW_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not SavedExec Then
        End If
    End Sub
    ''' <summary>
    ''' Loads the guest whose guest_id equals the double-clicked item's text, then locks the fields
    ''' and switches from Frame1 to frmRate.
    ''' </summary>
    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        Try
            check_RS()
            ' Reads all guests and scans them in code instead of filtering in the query.
            rs.Open("select * from guest order by guest_id asc", Cnn, -1, -1)
            While Not rs.EOF
                If l.SelectedItem.Text = rs.Fields("guest_id").Value Then
                    ' GInv decides whether the guest fills the invoice-to labels or the main guest
                    ' labels; the detail fields below are filled in both cases.
                    If Me.GInv = True Then
                        lblGuestCodeInv.Text = rs.Fields("guest_id").Value
                        lblGuestInvoiceToName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    Else
                        lblGuestCode.Text = rs.Fields("guest_id").Value
                        lblGC.Text = rs.Fields("guest_id").Value
                        lblGuestName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    End If

                    txtLN.Text = rs.Fields("last_name").Value
                    txtFN.Text = rs.Fields("first_name").Value
                    ' Appending "" turns a Null field into empty text; first_name and last_name
                    ' above are used without this.
                    txtMI.Text = rs.Fields("MI").Value & ""
                    txtAddress.Text = rs.Fields("Address").Value & ""
                    txtAge.Text = rs.Fields("Age").Value & ""
                    cmbSex.Text = rs.Fields("Sex").Value & ""
                    cmbNational.Text = rs.Fields("Nationality").Value & ""
                    txtTelNo.Text = rs.Fields("tel_no").Value & ""
                    txtCompany.Text = rs.Fields("company").Value & ""
                    txtCellNo.Text = rs.Fields("cell_no").Value & ""
                    txtFaxNo.Text = rs.Fields("fax_no").Value & ""
                    txtEmail.Text = rs.Fields("email").Value & ""
                    ' MoveLast then MoveNext puts the recordset at EOF, so the loop ends after the
                    ' first match.
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            End While
            ' Runs even when no guest matched, so the fields end up locked with their previous
            ' contents.
            Lock_Text()

            frmRate.Visible = True
            Frame1.Visible = False

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->l_DblClick() !.. " & vbNewLine & ex.Message)
        End Try
       
    End Sub
	Private Sub Clear_Text()
        ' Resets lblGC to the value of G rather than blanking it.
        lblGC.Text = G
		txtLN.Text = ""
		txtFN.Text = ""
		txtMI.Text = ""
		txtAddress.Text = ""
		txtAge.Text = ""
		cmbSex.Text = ""
		cmbNational.Text = ""
		txtTelNo.Text = ""
		txtCompany.Text = ""
		txtCellNo.Text = ""
		txtFaxNo.Text = ""
		txtEmail.Text = ""
	End Sub
	
	''' <summary>
	''' Affects the text boxes only; cmbSex and cmbNational are never made read-only or editable
	''' here.
	''' </summary>
	Private Sub Unlock_Text()
		Me.txtLN.ReadOnly = False
		Me.txtFN.ReadOnly = False
		Me.txtMI.ReadOnly = False
		Me.txtAddress.ReadOnly = False
		Me.txtAge.ReadOnly = False
		Me.txtTelNo.ReadOnly = False
		Me.txtCompany.ReadOnly = False
		Me.txtCellNo.ReadOnly = False
		Me.txtFaxNo.ReadOnly = False
		Me.txtEmail.ReadOnly = False

	End Sub
	
	''' <summary>
	''' Mirrors Unlock_Text over the same ten text boxes.
	''' </summary>
	Private Sub Lock_Text()
		Me.txtLN.ReadOnly = True
		Me.txtFN.ReadOnly = True
		Me.txtMI.ReadOnly = True
		Me.txtAddress.ReadOnly = True
		Me.txtAge.ReadOnly = True
		Me.txtTelNo.ReadOnly = True
		Me.txtCompany.ReadOnly = True
		Me.txtCellNo.ReadOnly = True
		Me.txtFaxNo.ReadOnly = True
		Me.txtEmail.ReadOnly = True

	End Sub
End Class
