' Checks the database license for the running machine, and fills the room list and the guest
' detail fields of the check-in form. checkSecurity reads the Company row first. When the server
' path is not a local C: path, it looks up a terminals row by computer name and then by IP
' address, and ends the program if neither matches. fill, FIllRooms and filll each clear lvroom
' and reload it from room and room_type through the shared recordsets rs, rs1 and rstemp, each
' passed through its check_ routine before Open. l_DblClick copies a chosen guest into the form
' and calls Lock_Text; Unlock_Text and Clear_Text undo that state.
Option Strict Off
Option Explicit On
Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a computed code matches a stored one. On the non-local branch it
    ''' either returns True or ends the application, so False can come back only from the local-path
    ''' branch.
    ''' </summary>
    Function checkSecurity() As Boolean
        checkSecurity = False

        Dim sSQL As String = "SELECT * From Company"
        Dim rsComp As ADODB.Recordset = getRSL(sSQL)
        ' An empty Company table ends the whole process through End, not just this form.
        If rsComp.RecordCount = 0 Then
            MsgBox("Unable to locate the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
            End
        End If

        ' These starting values for strName and Key are used only by the local branch; the
        ' terminal branches overwrite both.
        Dim strName As String = "loglogloglog"
        Dim Key As String = getSerialNumber()

        Dim strTest As String = ""
        Dim x As Short

        ' The first three characters of serverPath, lowercased, choose the branch. A path such as
        ' C:\Data uses the Company_Code check, while any other path needs a matching terminals
        ' row.
        If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then

            Dim strPC As String = GetComputerNameAPI()

            ' Single quotes in the computer name are doubled so the SQL literal stays well formed.
            sSQL = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(strPC, "'", "''") & "';"
            Dim rsTerm As ADODB.Recordset = getRSL(sSQL)
            If rsTerm.RecordCount <> 0 Then

                ' The company name is normalised: quotes, spaces and dots are removed, and the
                ' result is lowercased.
                strName = LTrim(Replace(rsComp.Fields("Company_Name").Value, "'", ""))
                strName = RTrim(Replace(strName, " ", ""))
                strName = Trim(Replace(strName, ".", ""))
                strName = LCase(strName)

                strTest = ""
                Key = ""
                ' Keeps only ASCII a to z (codes 97 to 122). For example, "Acme 2 Ltd" becomes
                ' acme2ltd after the replacements and acmeltd after this filter. Key holds text
                ' here and is compared as a number because Option Strict is Off.
                For x = 1 To Len(strName)
                    Key = Mid(strName, x, 1)
                    Key = Asc(Key)
                    If Key > 96 And Key < 123 Then
                        strTest = strTest & Mid(strName, x, 1)
                    End If
                Next
                strName = strTest

                ' The key is the terminal's POS_CID multiplied by a fixed constant, so each
                ' terminal gets its own expected code for the same company name.
                Key = rsTerm.Fields("POS_CID").Value * 135792468
                strTest = Encrypt(Key, strName)
                ' Every character below code 33, such as a space or a control character, becomes
                ' "!" in place, so the length stays the same before the text comparison.
                For x = 1 To Len(strTest)
                    If Asc(Mid(strTest, x, 1)) < 33 Then
                        strTest = Strings.Left(strTest, x - 1) & "!" & Mid(strTest, x + 1)
                    End If
                Next

                ' Only the part of POS_Code before the first Chr(255) is compared; anything after
                ' it is ignored.
                If Split(rsTerm.Fields("POS_Code").Value, Chr(255))(0) = strTest Then
                    ' On a match the terminal row is marked by setting POS_RefID to 1 before True
                    ' is returned.
                    cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rsTerm.Fields("POS_CID").Value & ";")
                    checkSecurity = True
                    Exit Function
                End If
            End If

            ' When the computer name finds no row or no match, the same test runs again against a
            ' row keyed by the IP address. An empty address ends the program.
            strPC = GetIPAddress()
            If strPC = "" Then
                MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
                End
            End If

            sSQL = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(strPC, "'", "''") & "';"
            rsTerm = getRSL(sSQL)
            If rsTerm.RecordCount <> 0 Then

                strName = LTrim(Replace(rsComp.Fields("Company_Name").Value, "'", ""))
                strName = RTrim(Replace(strName, " ", ""))
                strName = Trim(Replace(strName, ".", ""))
                strName = LCase(strName)

                strTest = ""
                Key = ""
                For x = 1 To Len(strName)
                    Key = Mid(strName, x, 1)
                    Key = Asc(Key)
                    If Key > 96 And Key < 123 Then
                        strTest = strTest & Mid(strName, x, 1)
                    End If
                Next
                strName = strTest

                Key = rsTerm.Fields("POS_CID").Value * 135792468
                strTest = Encrypt(Key, strName)
                For x = 1 To Len(strTest)
                    If Asc(Mid(strTest, x, 1)) < 33 Then
                        strTest = Strings.Left(strTest, x - 1) & "!" & Mid(strTest, x + 1)
                    End If
                Next

                If Split(rsTerm.Fields("POS_Code").Value, Chr(255))(0) = strTest Then
                    cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & rsTerm.Fields("POS_CID").Value & ";")
                    checkSecurity = True
                    Exit Function
                End If

            End If
            ' Reached when neither lookup produced a matching code, so the application stops here.
            MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
            End

        Else


            ' Local branch: the serial-number key and the fixed name go to Encrypt, and the
            ' result, after the same replacement of low characters, must equal Company_Code.
            strTest = Encrypt(Key, strName)
            For x = 1 To Len(strTest)
                If Asc(Mid(strTest, x, 1)) < 33 Then
                    strTest = Strings.Left(strTest, x - 1) & "!" & Mid(strTest, x + 1)
                End If
            Next

            If rsComp.Fields("Company_Code").Value = strTest Then
                checkSecurity = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds lvroom with one item per room: room number as text, type description and status as
    ''' subitems, ordered by room number.
    ''' </summary>
    Public Sub fill()
        Try
            Dim SqlStatement As String = "SELECT room.room_no, room_type.typeDesc, room.status FROM room_type INNER JOIN room ON room_type.typeID = room.typeID  ORDER BY room.room_no "
            Dim wknumber As String
            Dim l As MSComctlLib.ListItem
            lvroom.ListItems.Clear()
            check_RS1()
            rs1.Open(SqlStatement, Cnn)
            If rs1.RecordCount <> 0 Then
                rs1.MoveFirst()

                While Not rs1.EOF
                    wknumber = rs1("room_no").Value
                    ' The item key is "a" plus the room number. ListItems.Add rejects a duplicate
                    ' key, and the Catch then leaves the list only partly filled.
                    l = lvroom.ListItems.Add(, "a" & (wknumber), wknumber)
                    ' Null columns become empty strings so the subitem assignment gets text.
                    l.SubItems(1) = IIf(IsDBNull(rs1.Fields(1).Value), "", rs1.Fields(1).Value)
                    l.SubItems(2) = IIf(IsDBNull(rs1.Fields(2).Value), "", rs1.Fields(2).Value)

                    rs1.MoveNext()
                End While
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->fill() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same output as fill, but it reuses rstemp instead of rs1 and orders by the first selected
    ''' column.
    ''' </summary>
    Private Sub FIllRooms()
        Try
            Dim Room As String
            Dim l As MSComctlLib.ListItem

            lvroom.ListItems.Clear()

            check_RStemp()

            Room = "SELECT room.room_no, room_type.typeDesc, room.status FROM room_type INNER JOIN room ON room_type.typeID = room.typeID Order BY 1;"
            rstemp.Open(Room, Cnn)
            If rstemp.RecordCount <> 0 Then

                rstemp.MoveFirst()

                While Not rstemp.EOF

                    l = lvroom.ListItems.Add(, "a" & rstemp(0).Value, rstemp(0))
                    l.SubItems(1) = IIf(IsDBNull(rstemp(1).Value), "", rstemp(1).Value)
                    l.SubItems(2) = IIf(IsDBNull(rstemp(2).Value), "", rstemp(2).Value)
                    rstemp.MoveNext()
                End While
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->FIllRooms() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the list without item keys and runs one room_type query per room, reopening rs1
    ''' each time.
    ''' </summary>
    Public Sub filll()
        Try
            check_RS()
            rs.Open("select * from room order by room_no asc", Cnn)
            lvroom.ListItems.Clear()
            While Not rs.EOF
                lst = lvroom.ListItems.Add(, , rs(0))
                check_RS1()
                ' rs(1) is used by position as the room's type id, and rs1 columns 1 and 2 fill
                ' the subitems.
                rs1.Open("select * from room_type where typeID = " & rs(1).Value, Cnn)
                lst.SubItems(1) = IIf(IsDBNull(rs1(1).Value), "", rs1(1).Value)
                lst.SubItems(2) = IIf(IsDBNull(rs1(2).Value), "", rs1(2).Value)
                ' An OCCUPIED status overwrites the type description in subitem 1, not the status
                ' column.
                If rs(2).Value & "" = "OCCUPIED" Then lst.SubItems(1) = "OCCUPIED"
                rs.MoveNext()
            End While
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->filll() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form without SavedExec set rolls back, and OldCode is reset to 0 either way.
    ''' </summary>
    Private Sub frmCheckin_NEW_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not SavedExec Then RollBack()
        OldCode = 0
    End Sub

    ''' <summary>
    ''' Scans every guest row for the one whose guest_id equals the selected item's text. GInv
    ''' decides whether invoice-to labels or guest labels receive the id and name.
    ''' </summary>
    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        Try
            check_RS()
            rs.Open("select * from guest order by guest_id asc", Cnn)
            While Not rs.EOF
                If l.SelectedItem.Text = rs("guest_id").Value Then
                    If GInv Then
                        lblGuestCodeInv.Text = rs("guest_id").Value
                        lblGuestInvoiceToName.Text = rs("first_name").Value & " " & rs("last_name").Value
                    Else
                        lblGuestCode.Text = rs("guest_id").Value
                        lblGC.Text = rs("guest_id").Value
                        lblGuestName.Text = rs("first_name").Value & " " & rs("last_name").Value
                    End If
                    ' The detail fields are filled in both modes, with Null mapped to an empty
                    ' string.
                    txtLN.Text = IIf(IsDBNull(rs("last_name").Value), "", rs("last_name").Value)
                    txtFN.Text = IIf(IsDBNull(rs("first_name").Value), "", rs("first_name").Value)
                    txtMI.Text = IIf(IsDBNull(rs("MI").Value), "", rs("MI").Value)
                    txtAddress.Text = IIf(IsDBNull(rs("Address").Value), "", rs("Address").Value)
                    txtAge.Text = IIf(IsDBNull(rs("Age").Value), "", rs("Age").Value)
                    cmbSex.Text = IIf(IsDBNull(rs("Sex").Value), "", rs("Sex").Value)
                    cmbNational.Text = IIf(IsDBNull(rs("Nationality").Value), "", rs("Nationality").Value)
                    txtTelNo.Text = IIf(IsDBNull(rs("tel_no").Value), "", rs("tel_no").Value)
                    txtCompany.Text = IIf(IsDBNull(rs("company").Value), "", rs("company").Value)
                    txtCellNo.Text = IIf(IsDBNull(rs("cell_no").Value), "", rs("cell_no").Value)
                    txtFaxNo.Text = IIf(IsDBNull(rs("fax_no").Value), "", rs("fax_no").Value)
                    txtEmail.Text = IIf(IsDBNull(rs("email").Value), "", rs("email").Value)
                    ' MoveLast then MoveNext leaves the recordset at EOF, so the loop stops after
                    ' the first match.
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            End While
            ' After loading, the fields become read-only and the rate frame replaces Frame1.
            Call Lock_Text()
            frmRate.Visible = True
            Frame1.Visible = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->l_DblClick() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' lblGC resets to G rather than to an empty string. The two combo boxes are cleared here, but
    ''' Lock_Text and Unlock_Text leave them editable.
    ''' </summary>
    Private Sub Clear_Text()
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
    ''' Makes the same ten text boxes editable that Lock_Text makes read-only.
    ''' </summary>
    Private Sub Unlock_Text()
        txtLN.ReadOnly = False
        txtFN.ReadOnly = False
        txtMI.ReadOnly = False
        txtAddress.ReadOnly = False
        txtAge.ReadOnly = False
        txtTelNo.ReadOnly = False
        txtCompany.ReadOnly = False
        txtCellNo.ReadOnly = False
        txtFaxNo.ReadOnly = False
        txtEmail.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Called after a guest is loaded so the copied details are not edited in place.
    ''' </summary>
    Private Sub Lock_Text()
        txtLN.ReadOnly = True
        txtFN.ReadOnly = True
        txtMI.ReadOnly = True
        txtAddress.ReadOnly = True
        txtAge.ReadOnly = True
        txtTelNo.ReadOnly = True
        txtCompany.ReadOnly = True
        txtCellNo.ReadOnly = True
        txtFaxNo.ReadOnly = True
        txtEmail.ReadOnly = True
    End Sub

End Class
