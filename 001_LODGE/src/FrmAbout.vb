Imports EncodingByteArrayASCII
Imports System.IO
Imports Microsoft.Win32
Public Class FrmAbout
    ''' <summary>
    ''' When true, the form serves as the startup splash: Escape cannot close it, and the timer runs
    ''' license verification once after load.
    ''' </summary>
    Dim IsSplash As Boolean
    ''' <summary>
    ''' Set this to true before LicenseVerification runs to show a confirmation box with
    ''' registration details once verification finishes without exiting.
    ''' </summary>
    Public ManualLicenseVerfiy As Boolean

    Public Property SplashScreen() As Boolean
        Get
            Return IsSplash
        End Get
        Set(ByVal value As Boolean)
            IsSplash = value
        End Set
    End Property

    ''' <summary>
    ''' Escape closes the form only in about-box mode; in splash mode, closing is left to the
    ''' verification run.
    ''' </summary>
    Private Sub FrmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And Not IsSplash Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblApplicationVersionText.Text = "Application Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        LinkLabel1.Text = "www.support-desk.example/support"

        Dim strOldCmpName As String = ""
        Dim strCompanyEMail As String = ""
        Dim strRegisterDate As String = ""
        Dim iNoOfMoves As Integer = 0

        ' IsNull in the query turns a missing voucher into an empty string, so the comparison
        ' below never meets DBNull.
        Dim sqlString As String = "SELECT IsNull(Company_VNO,'') AS Company_VNO FROM CompanyExt"
        Dim RsxMaxCode As ADODB.Recordset = getRS(sqlString)
        ' RecordCount is used as a Boolean, so any nonzero count, including -1, enters the block.
        If RsxMaxCode.RecordCount Then
            If RsxMaxCode.Fields("Company_VNO").Value <> "" Then
                LblVoucherNo.Text = "Server Voucher No : " & RsxMaxCode.Fields("Company_VNO").Value
                ' The four variables receive the stored registration details; they are appended to
                ' the labels' existing captions only when the lookup reports that the voucher
                ' exists.
                Dim blnExists As Boolean = frmRegister.GetVoucherEmailInfo(RsxMaxCode.Fields("Company_VNO").Value, strOldCmpName, strCompanyEMail, strRegisterDate, iNoOfMoves)
                If blnExists = True Then
                    LblCompany.Text = LblCompany.Text & " " & strOldCmpName
                    LblEMail.Text = LblEMail.Text & " " & strCompanyEMail
                    LblRegisterDate.Text = LblRegisterDate.Text & " " & strRegisterDate
                    LblNoOfMoves.Text = LblNoOfMoves.Text & " " & iNoOfMoves
                End If
            Else
                LblVoucherNo.Visible = False
            End If
        End If


        ' Only splash mode starts the timer that triggers verification.
        If IsSplash Then
            TimerAction.Enabled = True
        Else
            TimerAction.Enabled = False
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim p As ProcessStartInfo
        ' The link text set in Load is handed to the shell, which opens it with the default
        ' handler.
        p = New ProcessStartInfo(LinkLabel1.Text)
        Process.Start(p)
    End Sub

    ''' <summary>
    ''' Probes the CompanyExt table. The only error acted on is ADO's closed-object message, which
    ''' is taken to mean the schema is out of date; the process then ends with exit code 0. Other
    ''' exceptions are swallowed.
    ''' </summary>
    Friend Function CompanyExtVerification() As Boolean
        Try
            Dim strCmd As String = "Select * from CompanyExt"

            Dim rsTmp As ADODB.Recordset = getRS(strCmd)

            If rsTmp.RecordCount Then
            End If
        Catch ex As Exception
            If ex.Message = "Operation is not allowed when the object is closed." Then
                MsgBox("It seems your database is not converted to latest version, 4Lodge will close!")
                System.Environment.Exit(0)
            End If

        End Try
    End Function
    ''' <summary>
    ''' Runs the startup license sequence: configure the client, check the database, then take one
    ''' of three branches (trial, server PC, or terminal). Afterwards it optionally reports the
    ''' result and closes the form.
    ''' </summary>
    Friend Sub LicenseVerification()

        Dim strVNo As String
        Dim strOldCmpName As String = ""
        Dim strCompanyEMail As String = ""
        Dim strRegisterDate As String = ""
        Dim iNoOfMoves As Integer = 0
        Call LicenseMgmt.ConfigureLicenseClient()
        Call LicenseMgmt.UpdateProgress("Verifying database..")

        ' The database probe runs first, so an outdated schema ends the process before any license
        ' call reaches the database.
        Call CompanyExtVerification()

        Call LicenseMgmt.UpdateProgress("Verifying trial version..")

        Call LicenseMgmt.IsApplicationTrial()
        ' Client PCs in trial mode check the terminal, then continue as if the user had chosen to
        ' register later; other trial installs check the system date instead.
        If LicenseMgmt.IsTrial = True Then
            Call LicenseMgmt.UpdateProgress("Verifying trial version validity..")
            Call LicenseMgmt.CheckTrialValidity()


            If LicenseMgmt.IsClinet() Then
                Call LicenseMgmt.CheckBOTerminalPC()
                Call frmRegister.cmdRegisterLater_Click(Nothing, Nothing)
            Else
                Call LicenseMgmt.UpdateProgress("Verifying system date..")
                Call LicenseMgmt.CheckDateAndShowDialouge()

            End If
        ElseIf True = IsServer() Then
            Call WriteLog("Server PC Detected..")
            Call LicenseMgmt.CheckSuiteVersion()
            ' Without internet, the server verifies offline by matching the registry POS code
            ' against the database.
            If GetConnectionStatus(False) = False Then
                Call WriteLog("ConnectionStatus(False),Internet connectivity not found..")
                Dim objRS As New ADODB.Recordset
                Dim strRegPosCode As String
                Call WriteLog("Offline License verification started on server PC..")
                strRegPosCode = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "PosCode", "")
                Call WriteLog("Detecting POS Code in Registry")
                Dim Enc As New EncodingByteArray
                Dim Str As String
                ' The registry value is decrypted with EncKey and read as ASCII, giving the code
                ' compared below.
                Str = System.Text.Encoding.ASCII.GetString(Enc.Decrypt(strRegPosCode, EncKey))
                ' A blank code is only logged; the comparison below still runs.
                If Trim(Str) = "" Then
                    Call WriteLog("POS Code in Registry found blank..")
                End If
                Dim RsPOS As New ADODB.Recordset
                ' Only the POS row registered for localhost is checked, and only its first record
                ' is read.
                Dim str1 As String = "SELECT * From POS where POS_IPAddress='localhost'"
                objRS = getRS(str1)
                Call WriteLog("Detecting POS Code in DB..")
                If objRS.RecordCount Then
                    If IsDBNull(objRS.Fields("POS_Code").Value) Then
                        Call WriteLog("POS Code in DB found blank..")
                        ' The jump skips the manual-verification message and Me.Close, leaving the
                        ' splash open.
                        GoTo Dbout
                    Else
                        Call LicenseMgmt.UpdateProgress("Internet connectivity not found, offline verification in progress..")
                        ' VB's And does not short-circuit, so OfflineLicenseReVerify runs even
                        ' when the codes differ; both must be true to set SecurityCheck.
                        If objRS.Fields("POS_Code").Value = Str And LicenseMgmt.OfflineLicenseReVerify() Then
                            SecurityCheck = True
                            XPVer()
                        Else
                            MsgBox(LicenseMgmt.PiracyMessage)
                            System.Windows.Forms.Application.Exit()
                        End If
                    End If
                End If
            Else
                ' Online steps run in order: license check, XP flag, version upload to the cloud,
                ' then the cloud application status check.
                Call LicenseMgmt.UpdateProgress("Internet connectivity found, verifying license..")
                Call frmRegister.CheckSecurityOnline()
                XPVer()
                Call LicenseMgmt.UpdateProgress("Internet connectivity found, updating version detail on cloud..")
                Call frmRegister.UpdateVersionDetailOnCloud()
                Call frmRegister.CheckWhatsAppApplicationStatusOnCloud()

                Dim strCmpName As String = ""
                Dim strCmpVNO As String = ""
                Dim strCmpNameCheckStatus As String = ""
                ' The left join keeps the company row even without a CompanyExt row; IsNull then
                ' yields an empty voucher number.
                Dim strCmd As String = "Select C.Company_Name, IsNull(CE.Company_VNO,'') As Company_VNO from company C " &
                "Left Join CompanyExt CE On C.CompanyId=Ce.CompanyId"

                Dim rsTmp As ADODB.Recordset = getRS(strCmd)
                If rsTmp.RecordCount > 0 Then
                    strCmpName = rsTmp.Fields("Company_Name").Value
                    strCmpVNO = rsTmp.Fields("Company_VNO").Value
                End If
                strVNo = strCmpVNO
                ' A pending company rename is kept in the registry. The comparison is
                ' case-insensitive, so "Acme" against "ACME" causes no request.
                Dim strReplace As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\LODGE\", "NewCompanyName4LODGE", "")
                If Trim(strReplace) <> "" Then
                    If strReplace.ToLower <> strCmpName.ToLower Then
                        strCmpNameCheckStatus = LicenseMgmt.licenseClient.CompanyNameChangeStatus(strCmpVNO)
                        ' Status replies are compared in lowercase. A confirmed request updates
                        ' the cloud, and only an "updated" reply clears the registry value and
                        ' renames the local company; quotes are doubled to keep the SQL literal
                        ' intact.
                        If strCmpNameCheckStatus.ToLower = "request confirmed" Then
                            Dim strCmpNameStatus As String
                            strCmpNameStatus = LicenseMgmt.licenseClient.UpdateNewCompanyName(strCmpVNO, strReplace)
                            If strCmpNameStatus.ToLower = "updated" Then
                                Call Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\LODGE\", "NewCompanyName4LODGE", "")
                                cnnDB.Execute("Update company Set Company_Name='" & strReplace.Replace("'", "''") & "'")
                            End If
                        ElseIf strCmpNameCheckStatus.ToLower = "request initiated" Then
                            Dim blnExists As Boolean = False
                            Dim strMsg As String = vbNewLine & vbNewLine & "Server Voucher No : " & strVNo
                            blnExists = frmRegister.GetVoucherEmailInfo(strVNo, strOldCmpName, strCompanyEMail, strRegisterDate, iNoOfMoves)
                            If blnExists = True Then
                                strMsg = strMsg & vbNewLine & "Company Name : " & strOldCmpName
                                strMsg = strMsg & vbNewLine & "Registered Email : " & strCompanyEMail
                                strMsg = strMsg & vbNewLine & "Registration Date : " & strRegisterDate
                                strMsg = strMsg & vbNewLine & "Number of License Moves : " & iNoOfMoves
                            End If

                            MsgBox("There is a pending request for the company name change, please verify the request from your mail box for the change.Your registration details are as follows:" & strMsg)
                        End If
                    End If
                End If

            End If
        Else
            ' Neither trial nor server: the PC is treated as a terminal and verified offline
            ' against the server.
            Call LicenseMgmt.UpdateProgress("4LODGE client verification in progress..")
            Call LicenseMgmt.CheckBOTerminalPC()
            Call frmRegister.VerifyLicenseOfflineOnTerminal()
        End If
        ' The details are looked up by strVNo, which is assigned only on the online server branch.
        If ManualLicenseVerfiy = True Then
            Dim strMsg As String = vbNewLine & vbNewLine & "Server Voucher No : " & strVNo
            Dim blnExists As Boolean = frmRegister.GetVoucherEmailInfo(strVNo, strOldCmpName, strCompanyEMail, strRegisterDate, iNoOfMoves)
            If blnExists = True Then
                strMsg = strMsg & vbNewLine & "Company Name : " & strOldCmpName
                strMsg = strMsg & vbNewLine & "Registered Email : " & strCompanyEMail
                strMsg = strMsg & vbNewLine & "Registration Date : " & strRegisterDate
                strMsg = strMsg & vbNewLine & "Number of License Moves : " & iNoOfMoves
                MsgBox("4LODGE License has been successfully verified. Your registration details are as follows:" & strMsg)
            Else
                MsgBox("4LODGE License has been successfully verified.")
            End If

        End If
        Me.Close()
Dbout:
    End Sub

    ''' <summary>
    ''' Sets the global XP flag from the OS name. The flag is cleared first, so any failure to read
    ''' the name leaves it false.
    ''' </summary>
    Public Sub XPVer()
        IsRegisteredandXp = False
        Try

            Dim strVer As String = My.Computer.Info.OSFullName

            If strVer.Contains("Windows XP") Then IsRegisteredandXp = True
        Catch ex As Exception
            IsRegisteredandXp = False
        End Try
    End Sub

    Private Sub TimerAction_Tick(sender As Object, e As EventArgs) Handles TimerAction.Tick
        If IsSplash Then

            ' The timer is disabled before any work, so verification runs only once even though it
            ' may block with message boxes.
            TimerAction.Enabled = False
            ' The presence of this debug marker file closes the splash without any license check.
            If File.Exists("C:\4LODGEServer\debugmode.txt") Then
                Me.Dispose()
            Else
                Call LicenseVerification()
            End If

        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Failure to launch a mail client is ignored.
        Try
            System.Diagnostics.Process.Start("mailto:support@support-desk.example?subject=Support")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Failure to open the link is ignored.
        Try
            Dim p As ProcessStartInfo
            p = New ProcessStartInfo("https://wa.me/27000000000")
            Process.Start(p)
        Catch ex As Exception
        End Try
    End Sub
End Class
