' Collects a contact name and cell number and records a WhatsApp application for the local
' company. On submit it reads the company row from the local database through ADODB. Only when
' that row carries a voucher number, the internet check passes and a SQL Server connection to the
' licence database opens does it update the remote Company row matched by that voucher. It then
' writes the number into the local CompanyExt table, sets a registry flag and makes a bounded
' number of attempts to send a notification email before closing this form and the prompt form.
' The SqlConnection field is shared by GetConnection, the submit handler and its Finally block.
Imports ADODB
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports _4POSCommon
Friend Class FrmCompanyContactDetailsForWhatsApp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the recordset from the company query and is reassigned on each submit.
    ''' </summary>
    Dim rs As ADODB.Recordset
    ''' <summary>
    ''' The server name comes from the LicenceDbServer app setting, and the catalog is fixed.
    ''' </summary>
    Private connectionString As String =
        "Data Source=" & System.Configuration.ConfigurationManager.AppSettings("LicenceDbServer") & ";Initial Catalog=4POSLicence;Persist Security Info=True;User ID=<db-user>;Password=<db-password>"

    Private cmd As New SqlCommand

    ''' <summary>
    ''' GetConnection replaces this object, so the Finally block in the submit handler closes
    ''' whichever connection GetConnection opened last.
    ''' </summary>
    Private cn As New SqlClient.SqlConnection(connectionString)

    ''' <summary>
    ''' Builds a fresh connection on each call, so the new object is closed and is opened by the
    ''' Closed branch. Any exception while opening returns False, and the caller then skips the
    ''' remote update without any message.
    ''' </summary>
    Private Function GetConnection() As Boolean
        Try
            cn = New SqlClient.SqlConnection(connectionString)
            If cn.State = ConnectionState.Open Then
                Return True
            ElseIf cn.State = ConnectionState.Closed Then
                cn.Open()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim CompanyName As String = ""
        Dim CompanyNameWithCheckpost As String = ""
        Dim ToEmail As String = ""
        Dim TotalRetry As Integer
        Dim SharedInterval As Integer

        ' Validation stops at the first empty field and returns focus to it.
        If Trim(TxtContactName.Text) = "" Then
            MsgBox("Please provide the contact name!")
            TxtContactName.Focus()
            Exit Sub
        End If

        ' Strips single quotes in the text box itself, so the user sees the cleaned value and
        ' every later parameter gets the same text.
        TxtContactName.Text = Replace(TxtContactName.Text, "'", "")

        If Trim(TxtCellNumber.Text) = "" Then
            MsgBox("Please provide the Cell Number!")
            TxtCellNumber.Focus()
            Exit Sub
        End If

        TxtCellNumber.Text = Replace(TxtCellNumber.Text, "'", "")

        Try


            ' Only the first returned row is read. A company without a CompanyExt row gets a null
            ' voucher through the left join.
            rs = getRS("Select Company_Name, Company_Email, CE.Company_VNO from company C Left Join CompanyExt CE On C.CompanyId=Ce.CompanyId")

            If rs.RecordCount > 0 Then
                CompanyName = rs("Company_Name").Value
                ToEmail = rs("Company_Email").Value
                ' A null voucher becomes an empty string, so the next check skips the remote path.
                CompanyNameWithCheckpost = If(IsDBNull(rs("Company_VNO").Value), "", CStr(rs("Company_VNO").Value))

                ' With no voucher, no internet or no connection, control falls through to close
                ' both forms without telling the user.
                If CompanyNameWithCheckpost <> "" Then
                    If LicenseMgmt.CheckInternetConnection() = True Then
                        If GetConnection() = True Then
                            cmd = New SqlCommand
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = cn
                            Dim sqlUpdate As String
                            ' The remote company is found through its voucher row whose POS_Name
                            ' is Server. All user values go in as parameters.
                            sqlUpdate = "Update Company Set AppliedForWhatsApp=1, " &
                                                " WhatsAppContactPerson=@ContactPerson, WhatsAppContactNo=@ContactNo, " &
                                                " WhatsAppAppliedDate=getdate() " &
                                                " Where CompanyId=(Select CompanyId From CompanyVoucher Where POS_Name='Server' AND VoucherNumber=@VoucherNumber)"
                            cmd.CommandText = sqlUpdate
                            cmd.Parameters.AddWithValue("@ContactPerson", TxtContactName.Text)
                            cmd.Parameters.AddWithValue("@ContactNo", TxtCellNumber.Text)
                            cmd.Parameters.AddWithValue("@VoucherNumber", CompanyNameWithCheckpost)
                            ' Zero rows affected means no remote company matched the voucher. The
                            ' user is asked to retry, and the form stays open.
                            If cmd.ExecuteNonQuery() <> 0 Then
                                Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "WhatsAppMsgBox4LODGE", "1")
                                Dim adoCmd As New ADODB.Command
                                adoCmd.ActiveConnection = cnnDB
                                ' The country code is written as a fixed value. The mobile number
                                ' is passed as an adVarWChar parameter of size 50.
                                adoCmd.CommandText = "Update CompanyExt set Company_IsAppliedForWhatsApp=1, Company_WhatsAppCountryCode='27', Company_WhatsAppMobileNo=?"
                                adoCmd.Parameters.Append(adoCmd.CreateParameter("MobileNo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 50, TxtCellNumber.Text))
                                adoCmd.Execute()
                                ' Both locals start at zero, so they always become 10 and 5. That
                                ' gives up to 5 send attempts, each with a timeout of 10 * 1000 =
                                ' 10000.
                                If TotalRetry = 0 Then TotalRetry = 10
                                If SharedInterval = 0 Then SharedInterval = 5
                                ' If this step fails, the handler exits with both forms open,
                                ' after the remote and local updates have already run.
                                Dim ReturnStatus As Boolean = CheckAndCreateEmailTemplateFromTemp("WhatAppEmailTemplate.html")
                                If ReturnStatus = False Then
                                    Exit Sub
                                End If
                                ' The loop stops at the first successful send. If every attempt
                                ' fails, no message appears and the forms still close.
                                For i = 1 To SharedInterval
                                    ReturnStatus = SendMail(ToEmail, CompanyName, TotalRetry * 1000)
                                    If ReturnStatus Then
                                        MsgBox("Email Sent successfully to : " & ToEmail)
                                        Exit For
                                    End If
                                Next
                                Me.Dispose()
                                FrmWhatsAppRegPrompt.Dispose()
                                Exit Sub
                            Else
                                MsgBox("4LODGE cloud system is unable to process the request this time, please try again!")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
            Me.Dispose()
            FrmWhatsAppRegPrompt.Dispose()
        Catch ex As Exception
            ' Any exception shows its message and leaves the form open. The Finally block still
            ' closes the connection.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' The close is wrapped so that a failure here cannot replace the handler's outcome.
            Try
                cn.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Public Function RemoteServerCertificateValidationCallback(obje As Object, certificate As System.Security.Cryptography.X509Certificates.X509Certificate, chain As System.Security.Cryptography.X509Certificates.X509Chain,
                                                              sslPolicyErrors As Net.Security.SslPolicyErrors) As Boolean
        ' A server certificate is accepted only when there are no SSL policy errors.
        Dim ReturnStatus As Boolean = (sslPolicyErrors = Net.Security.SslPolicyErrors.None)
        Return ReturnStatus
    End Function

    ''' <summary>
    ''' Calls SendEmailForWhatApp with a fixed subject and discards the returned message. Any
    ''' exception becomes False, so the caller's retry loop simply moves on.
    ''' </summary>
    Public Function SendMail(ToEmail As String, CompanyName As String, Timeout As Integer) As Boolean
        Try
            Dim ER As New EmailHelper()
            Dim ReturnStatus As Boolean
            Dim ReturnMsg As String
            ReturnStatus = ER.SendEmailForWhatApp(ToEmail, "4LODGE WhatsApp Integration Request", Timeout, ReturnMsg)
            Return ReturnStatus
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Public Sub ShowMe()
        ' Shows the form modally, with frmMain as its owner.
        Me.ShowDialog(frmMain)
    End Sub

    Private Sub FrmCompanyContactDetailsForSureSwipe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

End Class
