' Collects one licence voucher for each workstation POS during registration, checks each one
' against the licensing service as it is typed, and then submits them all with the company details
' to get POS codes back. On load it records the server's voucher from frmRegister in liVouchers
' and fills the grid with every POS row that is neither the server nor localhost. If there are no
' such rows, it goes straight to cmdNext_Click. CellValidating keeps liVouchers in step with the
' grid entries it marks Valid, and cmdNext_Click needs every Status cell to read "Valid" before it
' builds the request through GetPOSVouchers. updatePOSCode writes the service's reply into the POS
' and CompanyExt tables, and then the process exits.
Imports System.Data.OleDb
Imports LODGE.LicensingServicereference
Imports System.ServiceModel

Public Class frmCheckVoucher
    ''' <summary>
    ''' Pairs a POS name with the voucher entered for it, so that a voucher can be matched against
    ''' the other POS names.
    ''' </summary>
    Public Class POSItems
        Public POSName As String
        Public POSCode As String
    End Class
    ''' <summary>
    ''' Starts with the server entry added in Load. CellValidating adds an entry when the service
    ''' accepts a voucher and removes the row's entry when its cell is cleared.
    ''' </summary>
    Dim liVouchers As New List(Of POSItems)
    Private Sub frmCheckVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When there are no workstations, POSVouchersRequired has already run cmdNext_Click, so
        ' Load returns without building the grid.
        If POSVouchersRequired() = False Then Return

        Dim oDA As New OleDbDataAdapter
        Dim oDs As New DataSet
        Dim rs As ADODB.Recordset
        Dim sql As String

        ' The server's own voucher is recorded first, so entering the same number against any
        ' workstation is rejected as a duplicate in CellValidating.
        Dim vSer As New POSItems
        vSer.POSName = "Server"
        vSer.POSCode = frmRegister.txtVoucherNumber.Text.ToString
        liVouchers.Add(vSer)

        Try
            ' If the server address check fails, UpdatePOStoServer is tried once and the check is
            ' repeated. A second failure ends the application through cmdClose_Click_1.
            If frmRegister.CheckServerIPAddress = False Then
                UpdatePOStoServer()
                If frmRegister.CheckServerIPAddress = False Then
                    MsgBox("Seems server IP Address is not set to [localhost], registration can not continue!")
                    cmdClose_Click_1(Nothing, Nothing)
                End If

            End If
            ' VoucherNumber and Status are empty literal columns, so the grid shows blank cells
            ' that validation fills in. The filter matches the one in POSVouchersRequired, so the
            ' grid rows are the same workstations that were counted.
            sql = "SELECT POS_Name,'' as VoucherNumber,'' as Status FROM pos WHERE POS_IPAddress<>'localhost' and POS_Name <>'server'"
            rs = getRS(sql)
            oDs.Tables.Add(RsToDataTable(rs, "POS"))
            If oDs.Tables.Count = 0 Then
                Return
            End If

            gridItem.DataSource = oDs.Tables("POS")
            gridItem.Columns(0).HeaderText = "POS Name"
            gridItem.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            gridItem.Columns(0).Width = 200
            gridItem.Columns(0).ReadOnly = True

            gridItem.Columns(1).HeaderText = "Voucher Number"
            gridItem.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            gridItem.Columns(1).Width = 180
            gridItem.Columns(1).DefaultCellStyle.Format = "N0"
            gridItem.Columns(1).ReadOnly = False

            ' Status is read-only, so only the validation code below can set it to "Valid" or
            ' "Invalid".
            gridItem.Columns(2).HeaderText = "Status"
            gridItem.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            gridItem.Columns(2).Width = 100
            gridItem.Columns(2).DefaultCellStyle.Format = "N0"
            gridItem.Columns(2).ReadOnly = True
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Returns True when at least one workstation POS exists. Otherwise it runs cmdNext_Click at
    ''' once, and registration goes ahead with only the server entry, because CheckVoucherValidity
    ''' passes on an empty grid.
    ''' </summary>
    Function POSVouchersRequired() As Boolean
        ' this code will check if vouchers are required for different POS
        Dim rsPOSCount As ADODB.Recordset
        Dim sql As String = "SELECT count(*) as POSCount FROM pos WHERE POS_Name<>'server' and POS_IPAddress<>'localhost'"
        rsPOSCount = getRS(sql)
        If rsPOSCount("POSCount").Value > 0 Then
            Return True
        Else
            cmdNext_Click(Nothing, Nothing)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Compares each row's voucher with the rows from index 1 onward. At the first equal pair of
    ''' two different rows, it clears the Voucher and Status cells of the current row and returns
    ''' True. Example: with rows "5", "", "5", the pair i=0, j=2 matches. The Or condition only
    ''' skips pairs where both cells are empty. An exception, such as a null cell value, ends the
    ''' search with False.
    ''' </summary>
    Private Function checkforDuplicateValueInGrid() As Boolean
        Dim dupValCheck As Boolean
        Try
            For i As Integer = 0 To gridItem.Rows.Count - 1
                Dim currentValue As String = gridItem.Rows(i).Cells(1).Value.ToString()
                dupValCheck = False
                For j As Integer = 1 To gridItem.Rows.Count - 1
                    Dim nextValue As String = gridItem.Rows(j).Cells(1).Value.ToString()
                    If currentValue <> "" Or nextValue <> "" Then
                        If currentValue = nextValue And i <> j Then
                            gridItem.Rows(gridItem.CurrentRow().Index).Cells(1).Value = ""
                            gridItem.Rows(gridItem.CurrentRow().Index).Cells(2).Value = ""
                            dupValCheck = True

                            checkforDuplicateValueInGrid = dupValCheck
                            Exit Function
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns True and clears the current row's cells when any row's voucher equals the server
    ''' voucher on frmRegister. When that voucher is empty it never matches, and the result is
    ''' False.
    ''' </summary>
    Private Function MatchGridViewCellValueWithVoucherNumber() As Boolean
        Dim dupValCheck As Boolean
        Try
            For i As Integer = 0 To gridItem.Rows.Count - 1
                If frmRegister.txtVoucherNumber.Text <> "" Then
                    If frmRegister.txtVoucherNumber.Text = gridItem.Rows(i).Cells(1).Value.ToString() Then
                        gridItem.Rows(gridItem.CurrentCell.RowIndex()).Cells(1).Value = ""
                        gridItem.Rows(gridItem.CurrentCell.RowIndex()).Cells(2).Value = ""
                        dupValCheck = True

                        MatchGridViewCellValueWithVoucherNumber = dupValCheck
                        Exit Function
                    End If

                End If

            Next

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Only the Voucher Number column is checked, in this order: duplicate against other POS names,
    ''' empty cell, internet connection, and finally the licensing service.
    ''' </summary>
    Private Sub gridItem_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles gridItem.CellValidating
        If e.ColumnIndex = 0 Or e.ColumnIndex = 2 Then Exit Sub
        Dim cellRowIdx As Integer = e.RowIndex

        Try
            Dim pOSwithVoucher As String = gridItem.Rows(e.RowIndex).Cells(0).Value
            ' A duplicate is an entry under a different POS name with the same code. Example: the
            ' server voucher "1234" is stored under "Server", so typing "1234" in any workstation
            ' row matches it, and e.Cancel keeps the user in the cell.
            If liVouchers.Exists(Function(dupre) dupre.POSName <> pOSwithVoucher And dupre.POSCode = e.FormattedValue.ToString) Then
                MsgBox("Duplicate entry found for Voucher number.")
                e.Cancel = True
            Else
                If IsDBNull(e.FormattedValue) = False Then
                    ' Clearing a cell resets its Status and removes that POS's entry from
                    ' liVouchers, so the number can then be entered on another row.
                    If String.IsNullOrWhiteSpace(e.FormattedValue) Then
                        gridItem.Rows(cellRowIdx).Cells(2).Value = ""
                        If liVouchers.Exists(Function(dupre) dupre.POSName = pOSwithVoucher) Then
                            liVouchers.Remove(liVouchers.Find(Function(dupre) dupre.POSName = pOSwithVoucher))
                        End If
                        Exit Sub
                    ElseIf frmRegister.ConInternet = False Then
                        MsgBox("For Voucher validation please connect to internet!")
                        Exit Sub
                    Else
                        Dim VoucherInfoResult As LicensingServicereference.VoucherInfo
                        VoucherInfoResult = LicenseMgmt.VerifyVoucherNumber(e.FormattedValue)
                        ' The voucher is accepted only when the service reports it valid and no
                        ' company name is attached to it. A company name is reported first.
                        ' Example: isValidVoucher True with a non-empty CompanyName gives "already
                        ' used" and Status "Invalid". An invalid result marks the row but does not
                        ' cancel the edit.
                        If Not (VoucherInfoResult.isValidVoucher And VoucherInfoResult.CompanyName = "") Then
                            If VoucherInfoResult.CompanyName <> "" Then
                                MsgBox("Voucher number can not be used, it is already used!")
                            ElseIf VoucherInfoResult.isValidVoucher = False Then
                                MsgBox("Voucher number is not valid!")
                            End If
                            gridItem.Rows(cellRowIdx).Cells(2).Value = "Invalid"
                        Else
                            'Set Flag of Voucher to Valid
                            gridItem.Rows(cellRowIdx).Cells(2).Value = "Valid"
                            Dim vSer As New POSItems
                            vSer.POSName = gridItem.Rows(e.RowIndex).Cells(0).Value
                            vSer.POSCode = e.FormattedValue
                            liVouchers.Add(vSer)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured some error while validating Voucher number!" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridItem.CellValueChanged

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub
    ''' <summary>
    ''' Scans every row's Status and stops at the first one that is not "Valid". An empty grid
    ''' returns True.
    ''' </summary>
    Private Function CheckVoucherValidity() As Boolean
        For i As Integer = 0 To gridItem.RowCount - 1
            If gridItem.Rows(i).Cells(2).Value <> "Valid" Then
                MsgBox("Please fill in valid voucher to proceed!")
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Runs only when every grid row is Valid and the user confirms. It gathers the company details
    ''' from frmRegister, sends them with the POS voucher list to the licensing service, and saves
    ''' the returned codes.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim Company As String
        Dim Address As String
        Dim ContactNumber As String
        Dim email As String
        Dim HddSerialNumber As String
        'If all vouchers are valid then only run code below 
        If CheckVoucherValidity() = False Then
            Return
        End If

        Company = String.Empty
        email = String.Empty
        Address = String.Empty
        ContactNumber = String.Empty
        HddSerialNumber = String.Empty


        Company = frmRegister.txtCompany.Text
        Address = frmRegister.txtAddress.Text
        ContactNumber = frmRegister.txtContactNumber.Text
        email = frmRegister.txtEMailAddress.Text
        ' The disk serial from frmRegister is sent with the request to identify this machine.
        HddSerialNumber = frmRegister.GetHddSerialNumber()


        Dim ans As MsgBoxResult
        ' DefaultButton2 makes No the default, so pressing Enter does not confirm the
        ' registration.
        ans = MsgBox("By Clicking 'Yes' you confirm that your company name is correct and you understand the licensing agreement." & vbCrLf & vbCrLf & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "REGISTRATION")
        If ans = MsgBoxResult.Yes Then
            Dim info As New POSVouchers
            Dim listPOS As New List(Of PosInfo)
            ' GetPOSVouchers can return Nothing. The Try around ToArray then leaves info.PosInfo
            ' unset instead of stopping here.
            listPOS = GetPOSVouchers()
            Try
                info.PosInfo = listPOS.ToArray
            Catch ex As Exception

            End Try

            info.CompanyName = Company
            info.email = email
            info.Address = Address
            info.ContactNumber = ContactNumber
            info.VoucherNo = frmRegister.txtVoucherNumber.Text.Trim
            info.HddSerialNumber = HddSerialNumber

            Try
                ' The service returns PosInfo entries carrying the codes that updatePOSCode
                ' stores. After success, LoginSucceeded is cleared and Environment.Exit ends the
                ' process so the user re-opens the program.
                Dim response As IEnumerable(Of PosInfo) = licenseClient.GetRegistrationInfoExistingCustomer(info)
                Dim resp As String = updatePOSCode(response, frmRegister.txtVoucherNumber.Text.Trim, Company)

                MsgBox("Congratulations!  4Lodge successfully registered - please re-open 4Lodge.", MsgBoxStyle.OkOnly)
                LoginSucceeded = False
                Environment.Exit(0)
            Catch ex As FaultException(Of CustomException)
                MsgBox(GetMessage(ex.Detail.Description))
            Catch ex As Exception
                MsgBox("There occured some error " & vbCrLf & ex.Message)
            End Try

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Maps the known fault descriptions to messages for the user. Any other description is shown
    ''' as it stands.
    ''' </summary>
    Function GetMessage(ByVal MessageCode As String)
        Select Case MessageCode
            Case "voucher is already used"
                GetMessage = "This voucher number is already used!"
            Case "voucher is not usable, contact 4Lodge support"
                GetMessage = "This voucher is not usable, contact 4Lodge support!"
            Case "invalid Voucher Number"
                GetMessage = "This voucher number is already used!"
            Case "Company Name already exists"
                GetMessage = "Company Name already exists!"
            Case "SQL server error"
                GetMessage = "Server not available please try again!"
            Case "registration unsuccessful"
                GetMessage = "Registration was unsuccessful please try again!"
            Case "Invalid CD Key."
                GetMessage = "Invalid CD Key!"
            Case Else
                GetMessage = MessageCode
        End Select
    End Function
    ''' <summary>
    ''' Sets POS_Code for each returned POS by name, doubling quotes in the SQL literals. It then
    ''' copies the server row's code into the registry, makes sure CompanyExt has a row with
    ''' CompanyID 1, stores the server voucher there, clears Company_Code, and notifies the service.
    ''' Any exception shows a message and ends the process.
    ''' </summary>
    Function updatePOSCode(ByVal listPOS As IEnumerable(Of LicensingServicereference.PosInfo), ByVal VoucherNumber As String, ByVal CompanyName As String) As String

        Try
            For Each p As PosInfo In listPOS
                cnnDB.Execute("UPDATE POS SET POS.POS_Code = '" & Replace(p.POS_Code, "'", "''") & "' WHERE POS_NAME='" & Replace(p.POS_Name, "'", "''") & "'")
            Next


            Dim rsserver As ADODB.Recordset
            rsserver = New ADODB.Recordset
            rsserver = getRS("select * from pos where pos_name='server' or POS_IPAddress='localhost'")
            Dim servercode As String
            servercode = String.Empty
            ' EOF or BOF is true on an empty recordset, so without a server row the registry is
            ' left untouched.
            If Not (rsserver.EOF Or rsserver.BOF) Then
                servercode = rsserver("POS_Code").Value.ToString
                LicenseMgmt.CreateRegistryForPosCode(servercode)
            End If
            ' Save Server Code into Registry
            check_RS1()
            rs1 = getRS("select * from CompanyExt")
            ' An empty CompanyExt gets a row with ID 1, so the later updates keyed on CompanyID=1
            ' have a row to change.
            If rs1.RecordCount = 0 Then
                cnnDB.Execute("insert into CompanyEXT (CompanyID) values (1)")
            End If
            check_RS()
            rsserver = getRS("select * from CompanyExt")

            ' An existing row with any other ID is renumbered to 1 for the same reason.
            If rsserver("CompanyID").Value <> "1" Then
                cnnDB.Execute("UPDATE CompanyExt SET CompanyID=1")
            End If

            cnnDB.Execute("UPDATE CompanyExt SET Company_VNO='" & Replace(frmRegister.txtVoucherNumber.Text, "'", "''") & "' where CompanyID=1")
            cnnDB.Execute("UPDATE Company SET Company_Code='' where CompanyID=1")

            Dim response As String
            response = licenseClient.SendRegistrationInfo(frmRegister.txtVoucherNumber.Text.ToString())

            updatePOSCode = "success"
        Catch ex As Exception
            MsgBox("There occured some error " & vbCrLf & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
    End Function

    ''' <summary>
    ''' Builds the request list: one PosInfo for each grid row marked Valid, then the server entry
    ''' last, made from the server row's pos_name and the voucher on frmRegister. It returns Nothing
    ''' if any row is blank or invalid, or if an exception occurs.
    ''' </summary>
    Private Function GetPOSVouchers() As List(Of PosInfo)
        Dim rsserver As New ADODB.Recordset
        rsserver = getRS("select * from pos where pos_name='server' or POS_IPAddress='localhost'")
        Dim servercode As String
        Dim voucherNum As String
        servercode = String.Empty
        voucherNum = ""
        If Not (rsserver.EOF Or rsserver.BOF) Then
            If (rsserver.RecordCount = 0) Then
                MsgBox("Registration can not continue!" & vbCrLf & ServerNotFoundMessage)
                LoginSucceeded = False
                Environment.Exit(0)
            End If
            servercode = rsserver("pos_name").Value.ToString
            voucherNum = frmRegister.txtVoucherNumber.Text
        End If


        Dim PosCount As Integer
        PosCount = gridItem.RowCount

        Dim listPos As New List(Of PosInfo)

        Try

            For i = 0 To PosCount - 1
                Dim poss As New PosInfo
                If gridItem.Rows(i).Cells(2).Value = "Valid" Then
                    poss.POS_Name = gridItem.Rows(i).Cells(0).Value.ToString
                    poss.voucherNumber = gridItem.Rows(i).Cells(1).Value.ToString
                    listPos.Add(poss)
                ElseIf gridItem.Rows(i).Cells(2).Value = "" Then
                    MsgBox("Please enter Voucher number against each POS Name.")
                    Exit Function
                Else
                    MsgBox("Please enter valid Voucher numbers and proceed.")
                    Exit Function
                End If

            Next

            ' If no server row was found, servercode and voucherNum keep their initial values.
            Dim srPos As New PosInfo
            srPos.POS_Name = servercode
            srPos.voucherNumber = voucherNum
            listPos.Add(srPos)

            GetPOSVouchers = listPos
        Catch ex As Exception
            MsgBox("There occured some error!" & vbCrLf & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Application.Exit closes every open form. Load also calls this handler when the server
    ''' address cannot be set.
    ''' </summary>
    Private Sub cmdClose_Click_1(sender As Object, e As EventArgs) Handles cmdClose.Click
        Application.Exit()
    End Sub
End Class
