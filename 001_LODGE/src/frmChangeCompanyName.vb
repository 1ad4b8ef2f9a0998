''' <summary>
''' Asks the licence server to confirm a change of company name: the typed name is validated, the
''' current name and voucher are read from the company tables, and the current name, new name and
''' voucher are sent through licenseClient so the server can email a confirmation link. Apostrophes
''' are kept out twice: the key-press handler swallows the key, and the OK handler strips any pasted
''' one and stops. On a reply other than "failed", the proposed name goes to the registry and the
''' registration details are shown. On failure, the change button on frmCompany is enabled again.
''' </summary>
Public Class FrmChangeCompanyName

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            Dim Rs As ADODB.Recordset
            Dim strCompanyName As String = ""
            Dim strCompanyEmail As String = ""
            Dim strNewCompanyName As String = ""
            Dim strCompanyVoucher As String = ""

            ' The text is stripped in place and the handler exits without disposing, so pressing
            ' OK again goes on with the cleaned name.
            If Trim(TxtCompanyName.Text).Contains("'") Then
                TxtCompanyName.Text = Replace(TxtCompanyName.Text, "'", "")
                MsgBox("Apostrophe is not allowed.", MsgBoxStyle.Critical + MsgBoxStyle.Information)
                Exit Sub
            End If

            If Trim(TxtCompanyName.Text) = "" Then
                MsgBox("Please provide the company name!")
                Exit Sub
            End If
            ' Only the first row is read. Because of the left join, a company with no CompanyExt
            ' row yields a null voucher.
            Rs = getRS("Select C.Company_Name, CE.Company_VNO, C.Company_Email from company C Left Join CompanyExt CE On C.CompanyId=Ce.CompanyId")
            If Rs.RecordCount > 0 Then
                strCompanyName = Rs.Fields("Company_Name").Value      'NOTE: this is current company name before procceding.....
                strNewCompanyName = GetCleanData(TxtCompanyName.Text)
                ' Appending "" turns a null voucher into an empty string instead of failing the
                ' assignment.
                strCompanyVoucher = Rs.Fields("Company_VNO").Value & ""
                strCompanyEmail = Rs.Fields("Company_Email").Value

                ' The comparison ignores case and outer spaces, so " Acme " against "acme" is
                ' treated as unchanged and the request stops.
                If Trim(strCompanyName).ToLower = Trim(strNewCompanyName).ToLower Then
                    MsgBox("It seems new company name is same, can not continue!...")
                    Exit Sub
                End If

                Dim strReply As String = ""
                'A new mail should be sent up to the same server with the server voucher details and the new proposed company name
                'Then, if said voucher matched, The 4LODGE server should then be able to send an email to the client with a confirmation link...
                'Here we send to mail to the server on company name change....
                If LicenseMgmt.CheckInternetConnection() Then        'first try... 

                    ' There are up to three attempts, with a two-second pause after each failed
                    ' one, so a full failure blocks the form for about six seconds. Only the reply
                    ' "failed" (in any case) counts as failure; any other reply, including an
                    ' empty one, ends the loop as success.
                    For i As Integer = 1 To 3
                        strReply = licenseClient.SendMailtoCompanyNameChange(strCompanyName, strNewCompanyName, strCompanyVoucher)
                        If strReply.ToLower <> "failed" Then
                            Exit For
                        Else
                            WriteLog("Company Name change- cloud request failed attempt [" & i & "]")
                            Threading.Thread.Sleep(2000)
                        End If
                    Next

                    If strReply.ToString.ToLower <> "failed" Then
                        'on sucess, we can save proposed company for now in registry... 
                        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\LODGE\", "NewCompanyName4LODGE", Trim(TxtCompanyName.Text))
                        Dim strCompanyNameServer As String = ""
                        Dim strCompanyEmailServer As String = ""
                        Dim strCompanyRegDate As String = ""
                        Dim intNumLicMoves As Integer = 0
                        Dim strRegInfo_Vno As String = ""
                        Dim blVnoInfo As Boolean
                        strRegInfo_Vno = vbCr & vbCr & "Server Voucher No : " & strCompanyVoucher
                        ' The server name, email, date and move count are added to the message
                        ' only when this returns True; otherwise the message shows just the
                        ' voucher line.
                        blVnoInfo = frmRegister.GetVoucherEmailInfo(strCompanyVoucher, strCompanyNameServer, strCompanyEmailServer, strCompanyRegDate, intNumLicMoves)
                        If blVnoInfo Then
                            strRegInfo_Vno &= vbCr & "Company Name : " & strCompanyNameServer
                            strRegInfo_Vno &= vbCr & "Registered Email : " & strCompanyEmailServer
                            strRegInfo_Vno &= vbCr & "Registration Date : " & strCompanyRegDate
                            strRegInfo_Vno &= vbCr & "Number of License Moves : " & intNumLicMoves
                        End If
                        MsgBox("A mail has been sent for Company Name change confirmation to your registered mail address. Please click on the link given in the mail to confirm. Your registration details are as follows:" & strRegInfo_Vno)
                    Else
                        ' Re-enabling the button on frmCompany lets the user start another attempt
                        ' after the form closes.
                        frmCompany.cmdChangeCompanyName.Enabled = True
                        MsgBox("4LODGE cloud system is unable to send verification mail, please try again!")
                        WriteLog("Company Name change- cloud request failed...")
                    End If
                Else
                    frmCompany.cmdChangeCompanyName.Enabled = True
                    MsgBox("Please check your internet connection!")
                End If
            End If
            ' This is also reached when the company query returns no rows, so the form closes
            ' without a message.
            Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Removes every apostrophe (character 39); a null or empty input gives "". For example,
    ''' "O'Neil" becomes "ONeil".
    ''' </summary>
    Public Function GetCleanData(ByVal data As String)
        If (Not String.IsNullOrEmpty(data)) Then
            If (data.Contains(Chr(39))) Then
                Return data.Replace(Chr(39), "")
            Else
                Return data
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' This only blocks typed apostrophes; pasted text can still contain them, which is why
    ''' cmdOK_Click checks again.
    ''' </summary>
    Private Sub TxtCompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCompanyName.KeyPress
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If
    End Sub
End Class
