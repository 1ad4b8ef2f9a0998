Imports ADODB
Imports System
Imports System.Security
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Partial Friend Class EditReservation_NEW
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies this reservation's rate rows and rate-builder rows from the live tables into their
    ''' _temp counterparts. The reservation number comes from Val(lblTransCode.Text), so a
    ''' non-numeric label selects reservation 0. Errors are shown to the user and logged, not
    ''' rethrown.
    ''' </summary>
    Private Sub CreateRD()
        Dim strTempSQl2 As String
        Try

            ' Both temp tables are cleared for this reservation before the copy, so calling this
            ' again replaces the temp rows instead of adding duplicates.
            Cnn.Execute(" DELETE FROM room_reservation_rate_builder_tran_temp Where room_res_no = " & Val(lblTransCode.Text))
            Cnn.Execute(" DELETE FROM room_reservation_rate_tran_temp Where room_res_no = " & Val(lblTransCode.Text))
            ' The INSERT column list and the SELECT column list match one to one, so a column
            ' added to one must be added to the other in the same position.
            Cnn.Execute("insert into room_reservation_rate_tran_temp" & " (room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy) " & " Select room_res_no,room_no,rateID,typeID,rateCode,rateFromDate,rateToDate,rateDesc,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat,rateChargeType,rateTaxable,rateShowOnRegCard,rateChildNotChargable,rateWDay1Adult,rateWDay2Adult,rateWDay3Adult,rateWDay4Adult,rateWDayExtraAdult,rateWDayExtraChild,rateWEnd1Adult,rateWEnd2Adult,rateWEnd3Adult,rateWEnd4Adult,rateWEndExtraAdult,rateWEndExtraChild,rateDiscountType,rateDiscountPerAmount,rateDiscountStartDay,rate_disabled,rate_ChargeTourLevy From  room_reservation_rate" & " Where room_res_no = " & Val(lblTransCode.Text))
            strTempSQl2 = "insert into room_reservation_rate_builder_tran_temp" & " (room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & " select room_res_no,room_no,rateBuilderID,rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults" & " From room_reservation_rate_builder" & " Where room_res_no = " & Val(lblTransCode.Text)
            Cnn.Execute(strTempSQl2)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in EditReservation_NEW->CreateRD() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when CheckDate collides with another reservation of RoomNo, or when the query
    ''' fails. Returns False only after every row has been checked without a hit. CallInt 1 tests a
    ''' start date and CallInt 2 tests an end date. Any other value never reports a conflict.
    ''' </summary>
    Private Function CheckDates(ByRef CheckDate As Date, ByRef RoomNo As String, ByRef CallInt As Short) As Boolean
        Dim BoolDate As Boolean
        Dim strSQL As String
        Dim cmd As ADODB.Command
        BoolDate = True
        Call Module1.check_RS2()
        Try
            ' The reservation being edited (strReservationNo) is excluded, so it cannot conflict
            ' with itself. Reservations whose status is CHECKED-IN are also left out.
            strSQL = "SELECT * FROM room_reservation where room_res_no <> " & Val(strReservationNo) & " and Status <> 'CHECKED-IN' and room_no = ?"
            cmd = New ADODB.Command
            cmd.ActiveConnection = Cnn
            cmd.CommandText = strSQL
            ' The parameter size is at least 1, so an empty room number still gives a valid
            ' varchar parameter.
            cmd.Parameters.Append(cmd.CreateParameter("room_no", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(RoomNo)), RoomNo & ""))
            rs2.Open(cmd)
            ' A nonzero RecordCount counts as True here. The EOF test in the loop is what actually
            ' stops the scan.
            If rs2.RecordCount Then
                rs2.MoveFirst()
                Do While Not rs2.EOF
                    ' A start date conflicts if it falls on or after date_reserved and before
                    ' lenght_of_stay, which acts as the departure date. For a stay from the 10th
                    ' to the 13th, a start on the 10th conflicts and a start on the 13th does not.
                    If CallInt = 1 Then
                        If CheckDate >= rs2.Fields("date_reserved").Value And CheckDate < rs2.Fields("lenght_of_stay").Value Then
                            MsgBox(" Conflict Detected: Room is already  reserved for the selected Start Date", MsgBoxStyle.Information)
                            Return BoolDate
                        End If
                    ElseIf CallInt = 2 Then
                        ' An end date conflicts only if it falls strictly inside the stay. With
                        ' the same 10th to 13th stay, ending on the 10th or the 13th is allowed
                        ' and ending on the 11th conflicts. On a conflict the calendar picker is
                        ' also hidden.
                        If CheckDate > rs2.Fields("date_reserved").Value AndAlso CheckDate < rs2.Fields("lenght_of_stay").Value Then
                            MsgBox(" Conflict Detected: Room is already  reserved for the selected EndDate", MsgBoxStyle.Information)
                            MonthView1.Visible = False
                            Return BoolDate
                        End If
                    End If
                    rs2.MoveNext()
                Loop
            End If
            ' Reached only when the whole loop ends without a return, so False means no conflict
            ' was found.
            BoolDate = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            Call WriteLog("There occured an error in EditReservation_NEW->CheckDates() !.. " & vbCrLf & ex.Message)
        End Try
        Return BoolDate
    End Function

    ''' <summary>
    ''' Compares each edited field with the value kept from when the reservation was loaded. It
    ''' writes one audit entry listing every difference, and writes nothing if there are none. For
    ''' example, changing only the adults from 2 to 3 gives i = 1 and the entry "Adults : from 2 to
    ''' 3".
    ''' </summary>
    Private Sub CheckChanges()
        Dim i As Integer
        Dim userText As String
        Dim strSQL As String
        i = 0

        ' Each comparison is on the text of the field, so a change in formatting alone, such as a
        ' different date format, still counts as a change.
        If datelbl.Text <> strCheckInDate Then
            i = i + 1
            strSQL = " CheckIn date : from " & strCheckInDate & " to  " & datelbl.Text & vbCrLf
        End If
        If txtEndDate.Text <> strCheckOutDate Then
            i = i + 1
            strSQL = strSQL & " CheckOut date : from" & strCheckOutDate & " to  " & txtEndDate.Text & vbCrLf
        End If
        If strRoomNo <> lblRoomNo.Text Then
            i = i + 1
            strSQL = strSQL & " Room No: from" & strRoomNo & " to  " & lblRoomNo.Text & vbCrLf
        End If
        If StrGuestID <> lblGuestCode.Text Then
            i = i + 1
            strSQL = strSQL & " Guest : from " & StrGuestID & "-" & strGuestName & "  to  " & lblGuestCode.Text & ": " & lblGuestName.Text & vbCrLf
        End If
        If txtAdults.Text <> strAdults Then
            i = i + 1
            strSQL = strSQL & " Adults : from " & strAdults & "  to  " & txtAdults.Text & vbCrLf
        End If
        If txtChilds.Text <> strChildren Then
            i = i + 1
            strSQL = strSQL & " Children : from " & strChildren & "  to  " & txtChilds.Text & vbCrLf
        End If
        If strNotes <> txtNote.Text Then
            i = i + 1
            strSQL = strSQL & " Notes : from " & strNotes & "  to  " & txtNote.Text & vbCrLf
        End If
        If strDeposit <> txtDep.Text Then
            i = i + 1
            strSQL = strSQL & " Deposit : from " & strDeposit & "  to  " & txtDep.Text & vbCrLf
        End If
        If strGuestInvTo <> lblGuestCodeInv.Text Then
            i = i + 1
            strSQL = strSQL & " Guest  Invoice To : from " & strGuestInvTo & "-" & strGuestInvName & "  to  " & lblGuestCodeInv.Text & "-" & lblGuestInvoiceToName.Text & vbCrLf
        End If

        ' i counts the changed fields. It is used only to decide whether anything is sent to
        ' AuditTrack.
        If i > 0 Then
            userText = userLogin & " has  made the following changes " & vbCrLf & strSQL
            Call AuditTrack(userText)
        End If
    End Sub
End Class

Public Class Encryption64
    ''' <summary>
    ''' Encrypts with Encrypt11 and then swaps some characters of the Base64 output: + becomes : and
    ''' / becomes ^, along with the other replacements shown. decryptString reverses these swaps
    ''' before decoding.
    ''' </summary>
    Public Shared Function encryptString(ByVal _params As String) As String
        Dim v_params As String
        Dim s As String
        Dim key As String
        Dim r_params As String
        v_params = _params
        key = "KEY_PLACEHOLDER"


        r_params = Encrypt11(_params, key).Replace("&", "(~~)").Replace("-", "|").Replace("+", ":").Replace("/", "^")
        s = r_params
        Return s
    End Function

    Public Shared Function decryptString(ByVal _params As String) As String
        Dim s As String
        Dim key As String
        Dim r_params As String
        Dim v_params As String
        v_params = _params.ToString().Replace(" ", "+")

        key = "KEY_PLACEHOLDER"

        ' The replacements are undone before Decrypt11 runs, because Convert.FromBase64String
        ' accepts only standard Base64 characters.
        r_params = Decrypt11(_params.Replace("(~~)", "&").Replace("|", "=").Replace(":", "+").Replace("^", "/"), key)
        s = r_params
        Return s
    End Function

    ''' <summary>
    ''' Reverses Encrypt11 with the same key and the same IV. Any exception, such as bad Base64,
    ''' wrong padding or a key shorter than eight characters, is swallowed, and the function then
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function Decrypt11(ByVal stringToDecrypt As String, ByVal sEncryptionKey As String) As String
        Dim IV() As Byte = {10, 20, 30, 40, 50, 60, 70, 80}
        Dim inputByteArray(stringToDecrypt.Length) As Byte
        Try
            ' Only the first eight characters of the key are used. Their UTF-8 bytes form the
            ' 8-byte DES key.
            Dim key() As Byte = System.Text.Encoding.UTF8.GetBytes(sEncryptionKey.Substring(0, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(stringToDecrypt)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            ' The plaintext is decoded as ASCII, while Encrypt11 encodes it as UTF-8. Non-ASCII
            ' characters therefore do not come back unchanged.
            Dim textEncoding As System.Text.Encoding = System.Text.Encoding.ASCII
            Return textEncoding.GetString(ms.ToArray())
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' DES-encrypts the UTF-8 bytes of the string in CBC mode with a fixed IV and returns Base64.
    ''' On an exception the function returns Nothing.
    ''' </summary>
    Public Shared Function Encrypt11(ByVal stringToEncrypt As String, ByVal sEncryptionKey As String) As String
        Dim IV() As Byte = {10, 20, 30, 40, 50, 60, 70, 80}
        Try
            Dim key() As Byte = System.Text.Encoding.UTF8.GetBytes(sEncryptionKey.Substring(0, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte
            inputByteArray = System.Text.Encoding.UTF8.GetBytes(stringToEncrypt)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' FlushFinalBlock writes the last padded block. Without it, ms would be missing the
            ' final block.
            cs.FlushFinalBlock()
            Encrypt11 = Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
        End Try
    End Function
End Class
