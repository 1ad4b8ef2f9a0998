''' <summary>
''' Registers this POS terminal with a cloud licensing service using a voucher number. The submit
''' handler checks the database connection and that the terminals table accepts updates, then
''' validates the voucher and closes the form only on success, leaving the result in IsValidVoucher.
''' RegisterPOS_OnCloud acts only when that flag is set and uses Company_Name, which validation
''' loads from the company row. It then registers the device and writes the returned code into the
''' terminal's row.
''' </summary>
Public Class frmRegisterPos

    Dim VoucherNumber, CompanyPOS_Code, HDDSerialNumber, Company_Name As String
    Public IsValidVoucher As Boolean

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If GetConnectionStatus(True) = False Then
            Application.Exit()
            Exit Sub
        End If
        Try
            ' Setting pos_code to itself changes no data; it only throws when the table cannot be
            ' updated, which stops registration before the voucher service is called.
            cnnDB.Execute("Update terminals set pos_code=pos_code  where POS_Name='" & Replace(frmPOS.txtPOSName.Text, "'", "''") & "';")
        Catch ex As Exception
            MsgBox("Can not continue POS registration." & vbCrLf & "Required database table is not available for making changes!")
            Exit Sub
        End Try

        ' On failure the form stays open so the user can correct the voucher.
        IsValidVoucher = ValidateVoucher_ForPOS()
        If IsValidVoucher Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The result starts as True and each failing branch sets it to False. An existing customer
    ''' needs a valid voucher with no company name; otherwise the voucher must be valid and not yet
    ''' sold.
    ''' </summary>
    Public Function ValidateVoucher_ForPOS(Optional ExistingCustomer As Boolean = False) As Boolean
        ValidateVoucher_ForPOS = True
        If txtVoucherNumber.Text = "" Then
            MsgBox("Please enter Voucher Number!", MsgBoxStyle.OkOnly)
            txtVoucherNumber.Focus()
            ValidateVoucher_ForPOS = False
            Exit Function
        End If
        If Not CheckInternetConnection() Then
            ValidateVoucher_ForPOS = False
            MsgBox("Please check your internet connection!")
            Exit Function
        End If

        Dim VoucherInfo As LicensingServicereference.VoucherInfo
        VoucherInfo = LicenseMgmt.VerifyVoucherNumber(txtVoucherNumber.Text)
        If ExistingCustomer Then
            ' For example, a valid voucher whose company name is already filled gives Not (True
            ' And False) = True, so it is rejected as already used.
            If Not (VoucherInfo.isValidVoucher And VoucherInfo.CompanyName = "") Then
                If VoucherInfo.CompanyName <> "" Then
                    MsgBox("Voucher number can not be used, it is already used!")
                ElseIf Not VoucherInfo.isValidVoucher Then
                    MsgBox("Voucher number is not valid!")
                End If
                ValidateVoucher_ForPOS = False
                Exit Function
            End If
        Else
            ' A valid but sold voucher gives Not (False And True) = True and shows only the
            ' "already used" message; an invalid voucher shows only "not valid".
            If Not (Not VoucherInfo.isVoucherSold And VoucherInfo.isValidVoucher) Then
                If Not VoucherInfo.isValidVoucher Then
                    MsgBox("Voucher number is not valid!")
                End If
                If VoucherInfo.isValidVoucher And VoucherInfo.isVoucherSold Then
                    MsgBox("Voucher number can not be used for registration it's already used!")
                End If
                ValidateVoucher_ForPOS = False
                Exit Function
            Else
                Dim rs As ADODB.Recordset = New ADODB.Recordset
                ' Company_Name is loaded only in this new-registration branch, so the
                ' existing-customer path leaves it unchanged.
                rs = getRS("SELECT * FROM company where CompanyID=1;")
                If rs.RecordCount > 0 Then
                    Company_Name = rs.Fields("Company_Name").Value.ToString
                End If
            End If
        End If
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        txtVoucherNumber.Text = ""
        Me.Dispose()
    End Sub
    Public Sub RegisterPOS_OnCloud(ByRef cn As ADODB.Connection)
        Try
            ' When the flag is False the method returns without registering or raising an error.
            If IsValidVoucher Then
                VoucherNumber = txtVoucherNumber.Text
                HDDSerialNumber = frmRegister.GetHddSerialNumber
                If GetConnectionStatus(True) = False Then
                    Application.Exit()
                    Exit Sub
                End If
                Dim rs As ADODB.Recordset = New ADODB.Recordset
                Dim CompanyCode As String = ""
                rs = getRS("SELECT Company_VNO FROM CompanyExt With (Nolock) where CompanyID=1;")
                ' Without a CompanyExt row the company code is sent as an empty string.
                If rs.RecordCount > 0 Then
                    CompanyCode = rs.Fields("Company_VNO").Value.ToString
                End If

                Dim Result As String = ""
                Result = licenseClient.RegisterPOSDevice(HDDSerialNumber, Company_Name, VoucherNumber, frmPOS.txtPOSName.Text, CompanyCode, 0, frmPOS.POS_Type, frmPOS.DeviceInfo)

                ' A result of "0" means failure; any other value becomes the terminal's pos_code.
                If Result <> "0" Then
                    cn.Execute("Update terminals set pos_code='" & Replace(Result, "'", "''") & "' where POS_Name='" & Replace(frmPOS.txtPOSName.Text, "'", "''") & "';")
                    MsgBox("POS registered successfully.")

                    Dim Output As String
                    ' Failure to send the mail is ignored, since the terminal code is already
                    ' saved.
                    Try
                        Output = licenseClient.POSReigstrationMail(Company_Name, CompanyCode, VoucherNumber, frmPOS.txtPOSName.Text)
                    Catch ex As Exception

                    End Try

                    txtVoucherNumber.Text = ""
                    Me.Dispose()
                Else
                    Throw New Exception("There occured some error while POS registration!")
                End If
            End If
        Catch ex As Exception
            ' Every error, including the one above, is rethrown with the generic message plus the
            ' inner text.
            Throw New Exception("There occured some error while POS registration!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub frmRegisterPos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtVoucherNumber.Text = ""
    End Sub
End Class
