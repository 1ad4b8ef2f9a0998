Partial Friend Class Reservation_NEW
    Inherits System.Windows.Forms.Form

    Private Sub cmbNational_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNational.Leave
        txtAddress.Focus()
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try

            Option2_CheckedChanged(Option2, New System.EventArgs())

            GInv = True
            G = 10000

            check_RStemp()
            rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)
            G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1
            lblGC.Text = G
            frmRate.Visible = False
            Frame1.Visible = True
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->Command1_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Frame3.Visible = False
        Frame1.Visible = False
        frmRate.Visible = True
    End Sub
    Private Sub Command3_Click()
        Try
            If Guest = "old" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                rs1.Requery(1)
                Me.Dispose()
            ElseIf Guest = "new" Then
                check_RStemp()
                rstemp.Open("select * from guest", Cnn)
                Cnn.Execute("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email, tax_no) VALUES (" & lblGC.Text & ", '" & Replace(txtLN.Text, "'", "''") & "', '" & Replace(txtFN.Text, "'", "''") & "', '" & Replace(txtMI.Text, "'", "''") & "', '" & Replace(txtAddress.Text, "'", "''") & "', '" & Replace(txtAge.Text, "'", "''") & "', '" & Replace(cmbSex.Text, "'", "''") & "', '" & Replace(cmbNational.Text, "'", "''") & "', '" & Replace(txtTelNo.Text, "'", "''") & "', '" & Replace(txtCompany.Text, "'", "''") & "', '" & IIf(txtCellNo.Text = "", "0", Replace(txtCellNo.Text, "'", "''")) & "', '" & IIf(txtFaxNo.Text = "", "0", Replace(txtFaxNo.Text, "'", "''")) & "', '" & IIf(txtEmail.Text = "", "none", Replace(txtEmail.Text, "'", "''")) & "', '" & IIf(txtTaxNo.Text = "", "Nill", Replace(txtTaxNo.Text, "'", "''")) & "')")
                rs1.Requery(1)
                Me.Dispose()
            End If
        Catch ex As Exception

            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->Command3_Click() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Guest = "old"
        Frame3.Visible = True
    End Sub
    Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Validated
        If DTPicker1.Value < Today Then
            MsgBox("Date must be higher than date today...", MsgBoxStyle.Information)
            txtEndDate.Text = ""
            Exit Sub
        End If
        txtEndDate.Text = DTPicker1.Value
    End Sub

    Private Function Encrypt(ByVal secret As String, ByVal PassWord As String) As String
        Dim r As String
        Dim lngI As Short
        Dim lngX As Integer

        ' Check Length of Password Used.
        lngX = Len(PassWord)

        ' Cycle through value of secret message to encrypt
        For lngI = 1 To Len(secret)
            r = Asc(Mid$(PassWord, (lngI Mod lngX) - lngX * ((lngI Mod lngX) = 0), 1))
            Mid$(secret, lngI, 1) = Chr(Asc(Mid$(secret, lngI, 1)) Xor r)
        Next lngI
        Encrypt = secret
    End Function
    Private Function getSerialNumber() As String
        Dim objFSO As Scripting.FileSystemObject
        Dim objFolder As Scripting.Folder

        objFSO = New Scripting.FileSystemObject
        getSerialNumber = ""
        If objFSO.FolderExists(serverPath) Then
            objFolder = objFSO.GetFolder(serverPath)
            getSerialNumber = objFolder.Drive.SerialNumber
        End If
    End Function
    Public Function checkSecurity() As Boolean
        '-----------------------------------------------------------------------------------------------------
        Dim i As Short
        Dim res As Boolean
        Dim RSL As ADODB.Recordset
        Dim RSL2 As ADODB.Recordset
        Dim strSQL As Object
        Dim serial As String
        Dim CompanyCodePart1 As String
        Dim CompanyCodePart2 As String
        Dim Address As String

        res = False
        strSQL = "SELECT * From Company"
        RSL = getRSL(strSQL)
        If RSL.RecordCount Then
            CompanyCodePart2 = "loglogloglog"
            serial = getSerialNumber()
            If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then       'Non C: configuration
                Address = modSocketIP.GetComputerNameAPI()
                strSQL = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(Address, "'", "''") & "';"
                RSL2 = getRSL(strSQL)
                If RSL2.RecordCount Then
                    CompanyCodePart2 = LTrim(Replace(RSL.Fields("Company_Name").Value, "'", ""))
                    CompanyCodePart2 = RTrim(Replace(CompanyCodePart2, " ", ""))
                    CompanyCodePart2 = Trim(Replace(CompanyCodePart2, ".", ""))

                    CompanyCodePart2 = LCase(CompanyCodePart2)
                    CompanyCodePart1 = ""
                    serial = ""
                    For i = 1 To Len(CompanyCodePart2)
                        serial = Mid(CompanyCodePart2, i, 1)
                        serial = Asc(serial)
                        If serial > 96 And serial < 123 Then CompanyCodePart1 = CompanyCodePart1 & Mid(CompanyCodePart2, i, 1)
                    Next

                    CompanyCodePart2 = CompanyCodePart1

                    serial = RSL2.Fields("POS_CID").Value * 135792468
                    CompanyCodePart1 = Encrypt(serial, CompanyCodePart2)
                    For i = 1 To Len(CompanyCodePart1)
                        If Asc(Mid$(CompanyCodePart1, i, 1)) < 33 Then CompanyCodePart1 = Strings.Left(CompanyCodePart1, i - 1) & "!" & Mid$(CompanyCodePart1, i + 1)
                    Next i

                    If Split(RSL2.Fields("POS_Code").Value, Chr(255))(0) = CompanyCodePart1 Then
                        Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & RSL2.Fields("POS_CID").Value & ";")
                        checkSecurity = True
                        Exit Function
                    End If
                End If
                ' lets try auto discovery if it fails, pop-up a message box and terminate the application
                Address = modSocketIP.GetIPAddress()
                If Address = "" Then
                    MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
                    End
                End If
                strSQL = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(Address, "'", "''") & "';"
                RSL2 = getRSL(strSQL)
                If RSL2.RecordCount Then
                    CompanyCodePart2 = LTrim(Replace(RSL.Fields("Company_Name").Value, "'", ""))
                    CompanyCodePart2 = RTrim(Replace(CompanyCodePart2, " ", ""))
                    CompanyCodePart2 = Trim(Replace(CompanyCodePart2, ".", ""))

                    CompanyCodePart2 = LCase(CompanyCodePart2)
                    CompanyCodePart1 = ""
                    serial = ""
                    For i = 1 To Len(CompanyCodePart2)
                        serial = Mid(CompanyCodePart2, i, 1)
                        serial = Asc(serial)
                        If serial > 96 And serial < 123 Then CompanyCodePart1 = CompanyCodePart1 & Mid(CompanyCodePart2, i, 1)
                    Next

                    CompanyCodePart2 = CompanyCodePart1
                    serial = RSL2.Fields("POS_CID").Value * 135792468
                    CompanyCodePart1 = Encrypt(serial, CompanyCodePart2)

                    For i = 1 To Len(CompanyCodePart1)
                        If Asc(Mid$(CompanyCodePart1, i, 1)) < 33 Then CompanyCodePart1 = Strings.Left(CompanyCodePart1, i - 1) & "!" & Mid$(CompanyCodePart1, i + 1)
                    Next i
                    If Split(RSL2.Fields("POS_Code").Value, Chr(255))(0) = CompanyCodePart1 Then
                        Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 1 WHERE terminals.POS_CID=" & RSL2.Fields("POS_CID").Value & ";")
                        checkSecurity = True
                        Exit Function
                    End If
                End If
                MsgBox("Unable to locate license for this machine from the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
                End
            End If
            CompanyCodePart1 = Encrypt(serial, CompanyCodePart2)
            For i = 1 To Len(CompanyCodePart1)
                If Asc(Mid$(CompanyCodePart1, i, 1)) < 33 Then CompanyCodePart1 = Strings.Left(CompanyCodePart1, i - 1) & "!" & Mid$(CompanyCodePart1, i + 1)
            Next i

            If RSL.Fields("Company_Code").Value = CompanyCodePart1 Then
                res = True
            End If
        Else
            MsgBox("Unable to locate the '4LODGE Application Suite' database.", MsgBoxStyle.Critical, "4LODGE")
            End
        End If
        checkSecurity = res
        '-----------------------------------------------------------------------------------------------------
    End Function

    Sub fill()
        Try
            lvroom.ListItems.Clear()
            While Not rs.EOF
                lst = lvroom.ListItems.Add(, , rs.Fields(0))
                check_RS1()
                rs1.Open("select * from room_type where typeID = " & rs.Fields(1).Value, Cnn)
                lst.SubItems(1) = rs1.Fields(2).Value
                lst.SubItems(2) = rs.Fields(2).Value
                rs.MoveNext()
            End While
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->fill() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    Sub filll()
        Try
            check_RS()
            rs.Open("select * from room order by room_no asc", Cnn)
            lvroom.ListItems.Clear()
            While Not rs.EOF
                lst = lvroom.ListItems.Add(, , rs.Fields(0))
                check_RS1()
                rs1.Open("select * from room_type where typeID = " & rs.Fields(1).Value, Cnn)
                lst.SubItems(1) = rs1.Fields(1).Value
                lst.SubItems(2) = rs1.Fields(2).Value
                If rs.Fields(2).Value = "OCCUPIED" Then lst.SubItems(1) = "OCCUPIED"
                rs.MoveNext()
            End While
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->filll() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub Reservation_NEW_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not SavedExec Then
            RollBack()
        End If
    End Sub
    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        Try
            check_RS()
            rs.Open("select * from guest order by guest_id asc", Cnn)
            While Not rs.EOF
                If l.SelectedItem.Text = rs.Fields("guest_id").Value Then
                    If GInv Then
                        lblGuestCodeInv.Text = rs.Fields("guest_id").Value
                        lblGuestInvoiceToName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    Else
                        lblGuestCode.Text = rs.Fields("guest_id").Value
                        lblGC.Text = rs.Fields("guest_id").Value
                        lblGuestName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    End If
                    txtLN.Text = rs.Fields("last_name").Value
                    txtFN.Text = rs.Fields("first_name").Value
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
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            End While

            Lock_Text()
            frmRate.Visible = True
            Frame1.Visible = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->l_DblClick() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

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

    Private Sub Lock_Text()
        txtLN.ReadOnly = True
        txtFN.ReadOnly = True
        txtMI.ReadOnly = True
        txtAddress.ReadOnly = True
        txtAge.ReadOnly = True
        cmbSex.Enabled = True
        cmbNational.Enabled = True
        txtTelNo.ReadOnly = True
        txtCompany.ReadOnly = True
        txtCellNo.ReadOnly = True
        txtFaxNo.ReadOnly = True
        txtEmail.ReadOnly = True
    End Sub

End Class
