Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Text
Imports Microsoft.Win32
Imports LODGE.LicensingServicereference

Module LicenseMgmt
    ''' <summary>
    ''' Set to False by the paths below just before they end the process; nothing in this module
    ''' sets it to True.
    ''' </summary>
    Public LoginSucceeded As Boolean
    ''' <summary>
    ''' Created by ConfigureLicenseClient. VerifyVoucherNumber, CheckTrialValidity,
    ''' GetApplicationVersionOnCloud1 and CheckDateAndShowDialouge all call through it, so
    ''' ConfigureLicenseClient must run before any of them.
    ''' </summary>
    Public licenseClient As LicensingClient
    ''' <summary>
    ''' Read once when the module is first used; CheckInternetConnection resolves this host name
    ''' through DNS before pinging it.
    ''' </summary>
    Public serviceHostAddress As String = System.Configuration.ConfigurationManager.AppSettings("LicenceServiceHost")
    ''' <summary>
    ''' Declared WithEvents so the two handlers below receive progress and completion for the
    ''' DownloadFileAsync call started in Download4LODGEUpgradeEXE. Because it is a single shared
    ''' instance, only one download can run at a time.
    ''' </summary>
    Private WithEvents objWebClient As New System.Net.WebClient
    ''' <summary>
    ''' Shared by the trial methods that read and write the HDT registry value; Decrypt takes
    ''' Module1.EncKey and returns bytes that are read back as ASCII text.
    ''' </summary>
    Private encryptObj As New EncodingByteArray
    Friend ServerNotFoundMessage As String
    ''' <summary>
    ''' Set to True by IsApplicationTrial. CheckTrialValidity, CheckRegistry and CreateRegistry do
    ''' nothing unless it is True, and nothing here resets it.
    ''' </summary>
    Public IsTrial As Boolean
    ''' <summary>
    ''' Set to True by CheckTrialValidity and CheckRegistry when a trial limit is passed; nothing in
    ''' this module sets it back to False.
    ''' </summary>
    Public TrialExpired As Boolean
    Public PiracyMessage As String
    Public LicenseReverifyServer_Message As String
    Public LicenseReverifyTerminal_Message As String
    ''' <summary>
    ''' Upper end of the trial date window that CheckTrialValidity checks today's date against.
    ''' </summary>
    Public VersionExpDt As Date
    Friend SuiteVersionConflict As String
    ''' <summary>
    ''' Set to True when Download4LODGEUpgradeEXE starts a download.
    ''' </summary>
    Public UpdateCheck As Boolean
    ''' <summary>
    ''' Holds shared read-only string constants that name the kinds of registration.
    ''' </summary>
    Class RegistrationTypeIdentigier

        Public Shared ReadOnly NewCustomer As String = "NewCustomer"
        Public Shared ReadOnly ExistingCustomerCompanyFoundOnCloud As String = "ExistingCustomerFoundOnCloud"
        Public Shared ReadOnly ExistingCustomerCompanyNotFoundOnCloud As String = "ExistingCustomerCompanyNotFoundOnCloud"

    End Class
    ''' <summary>
    ''' Reads the encrypted HDT value, which CreateRegistry fills with the trial start date,
    ''' decrypts it and shows that date in the caption of the expiry box. If the decrypted text does
    ''' not parse as a date, no box is shown.
    ''' </summary>
    Friend Sub TrialExpiryMessage()
        Dim initDateStr As String
        Dim initDate As Date
        Dim encRegValue As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "HDT", "")
        initDateStr = Encoding.ASCII.GetString(encryptObj.Decrypt(encRegValue, Module1.EncKey))
        UpdateProgress("Trial Expiry Message display...")
        initDate = Date.Today
        ' TryParse overwrites initDate even when it fails, so the preset to today only matters for
        ' readability; the date is used only inside the success branch.
        If Date.TryParse(initDateStr, initDate) Then
            MsgBox("Your trial period has expired, register your software now!", MsgBoxStyle.Information, "Trial Expired: " & initDate.ToString("dd-MMM-yyyy"))
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain-HTTP binding that carries Windows credentials at the transport level, takes
    ''' the endpoint from the LicenseServiceUrl setting and stores the client in the shared
    ''' licenseClient field.
    ''' </summary>
    Public Sub ConfigureLicenseClient()
        Dim licensingServiceBinding As New BasicHttpBinding(BasicHttpSecurityMode.TransportCredentialOnly)
        licensingServiceBinding.Security.Transport.ClientCredentialType = HttpClientCredentialType.Windows

        Dim licenseServiceAddress As New EndpointAddress(System.Configuration.ConfigurationManager.AppSettings("LicenseServiceUrl"))
        licenseClient = New LicensingClient(licensingServiceBinding, licenseServiceAddress)
        ' Windows sends the logged-on user for Windows authentication by itself; Mono needs the name given.
        licenseClient.ClientCredentials.UserName.UserName = Environment.UserName
        ' The check lowercases the address and looks for the substring anywhere in it, so any
        ' service URL containing "dev" shows the box.
        If licenseServiceAddress.ToString.ToLower.Contains("dev") Then MsgBox("Development Environment!")
    End Sub

    Public ReadOnly Property GetApplicationVersion() As String
        Get
            GetApplicationVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End Get
    End Property

    Public ReadOnly Property GetDataBaseVersion() As String
        Get
            Dim rs As New ADODB.Recordset
            Dim decDbVersion As String
            GetDataBaseVersion = "0.0.0.0"
            Try
                rs = getRS("Select * from CompanyExt")

                If rs.RecordCount <> 0 Then
                    Dim encryptObj As New EncodingByteArray
                    Dim RegForm As New frmRegister
                    Dim encSqlVersion As String = rs.Fields("VerCompanyExt").Value.ToString
                    If Not String.IsNullOrWhiteSpace(encSqlVersion) Then
                        decDbVersion = Encoding.ASCII.GetString(encryptObj.Decrypt(encSqlVersion, Module1.EncKey))
                        Dim verArray() As String = decDbVersion.Split(".")

                        If verArray.Length = 4 Then
                            GetDataBaseVersion = encSqlVersion
                        End If
                    End If
                End If
            Catch ex As Exception
                GetDataBaseVersion = "0.0.0.0"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Replaces the shared cn with a new connection on every call and opens it. It returns False
    ''' only when Open throws. Callers close cn and set it to Nothing in their Finally blocks, so
    ''' each query runs on its own connection.
    ''' </summary>
    Private Function GetConnection() As Boolean
        cn = New SqlConnection(connectionString)
        Try
            If cn.State = ConnectionState.Open Then
                Return True
            ElseIf cn.State = ConnectionState.Closed Then
                cn.Open()
                Return True
            End If
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    Public Function GetApplicationVersionOnCloud1() As String
        If frmRegister.ConInternet = False Then
            WriteLog("ConInternet() = False")
            Return "0.0.0.0"
        End If
        Try
            Dim fullVer = licenseClient.GetSQLVersionDetails
            Dim verArray() As String = fullVer.Split(".")
            If verArray.Length = 4 Then
                Return fullVer
            End If
        Catch ex As Exception
            MsgBox("Unable to retrieve the version details from online server!")
            Return "0.0.0.0"
        End Try
        Return "0.0.0.0"
    End Function

    ''' <summary>
    ''' Points at the licence database on the server named by the LicenceDbServer setting;
    ''' GetConnection uses it for each new connection.
    ''' </summary>
    Private connectionString As String = "Data Source=" & System.Configuration.ConfigurationManager.AppSettings("LicenceDbServer") & ";Initial Catalog=CYRETIALicence;Persist Security Info=True;User ID=<db-user>;Password=<db-password>"
    Private cmd As SqlCommand
    Private cn As SqlConnection
    Public Function GetApplicationVersionOnCloud(ByVal AppType As String) As String
        Dim tempTable As New DataTable
        Try
            If GetConnection() Then
                Dim strqry As String = " Select Version + '.' + CAST(isnull(Critical,0) AS VARCHAR) as Version from SQLApplicationVersion1 where id= (select MAX(id) from SQLApplicationVersion1 Where ApplicationType=@AppType)"
                cmd = New SqlClient.SqlCommand(strqry, cn)
                ' If() turns a Nothing argument into an empty string, so the parameter always
                ' carries a value.
                cmd.Parameters.AddWithValue("@AppType", If(AppType, ""))
                Dim da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(tempTable)
                If tempTable.Rows.Count > 0 Then
                    Return tempTable.Rows(0).Item("Version")
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            Return ""
        Finally
            ' The close sits in its own Try so that an error while closing or clearing the shared
            ' connection cannot replace the value already being returned.
            Try
                cn.Close()
                cn = Nothing
            Catch ex As Exception
            End Try
        End Try

    End Function

    ''' <summary>
    ''' Copies the download percentage into the progress form's bar and label.
    ''' </summary>
    Private Sub objWebClient_DownloadProgressChanged(sender As Object, e As Net.DownloadProgressChangedEventArgs) Handles objWebClient.DownloadProgressChanged
        frmShowDownloadProgress.ProgressBar1.Value = e.ProgressPercentage
        ' With the bar's Maximum at 100, a ProgressPercentage of 50 gives 50 / 100 * 100 = 50; the
        ' Integer assignment rounds any fraction.
        Dim percent As Integer = e.ProgressPercentage / frmShowDownloadProgress.ProgressBar1.Maximum * 100
        frmShowDownloadProgress.ProgressBar1.Text = percent
    End Sub
    ''' <summary>
    ''' Once the download finishes, removes the .ug marker written by Write4LODGEUGFile, closes the
    ''' progress form and launches the downloaded upgrader. Application.Exit only asks the message
    ''' loops to close and then returns, so the Shell call after it still runs.
    ''' </summary>
    Private Sub objWebClient_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles objWebClient.DownloadFileCompleted
        Try
            Dim path As String = "C:\4LODGE\4LODGE.ug"
            If IO.File.Exists(path) Then
                Dim filestream As IO.FileStream = Nothing
                Dim sw As IO.StreamWriter = Nothing
                IO.File.Delete(path)
            End If
            frmShowDownloadProgress.Dispose()
            Application.Exit()
            Shell("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe", AppWinStyle.NormalFocus)
        Catch ex As Exception
            Dim path As String = "C:\4LODGE\4LODGE.ug"
            If IO.File.Exists(path) Then
                Dim filestream As IO.FileStream = Nothing
                Dim sw As IO.StreamWriter = Nothing
                IO.File.Delete(path)
            End If
            Application.Exit()
            If IO.File.Exists("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe") Then
                Shell("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe", AppWinStyle.NormalFocus)
            End If
            If IO.File.Exists("C:\4LODGE\quadaVia.exe") Then
                Shell("C:\4LODGE\quadaVia.exe", AppWinStyle.NormalFocus)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Makes sure the upgrade folder exists and deletes any earlier copy so that the download
    ''' writes a fresh file. It shows the progress form and starts the download asynchronously, then
    ''' returns at once; the rest of the work happens in objWebClient_DownloadFileCompleted.
    ''' </summary>
    Public Function Download4LODGEUpgradeEXE() As Boolean
        Dim path As String = "C:\4LODGEUpgrade\"
        If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
        UpdateCheck = True
        If IO.File.Exists(path & "4LODGESQLEXEUpgrades.exe") Then
            IO.File.Delete(path & "4LODGESQLEXEUpgrades.exe")
        End If
        frmShowDownloadProgress.Show()
        objWebClient.DownloadFileAsync(New Uri(System.Configuration.ConfigurationManager.AppSettings("UpgradeDownloadUrl")), path & "4LODGESQLEXEUpgrades.exe")
    End Function
    ''' <summary>
    ''' Leaves an empty marker file at the fixed path, deleting and recreating it if it is already
    ''' there; no text is ever written to it. Exceptions are swallowed, and Finally closes the
    ''' writer and then the stream.
    ''' </summary>
    Public Sub Write4LODGEUGFile()
        Dim path As String = "C:\4LODGE\4LODGE.ug" 'text File to read as string value
        Dim filestream As IO.FileStream = Nothing
        Dim sw As IO.StreamWriter = Nothing
        Try
            If Not IO.File.Exists(path) Then
                filestream = IO.File.Create(path)
                sw = New IO.StreamWriter(filestream)
            Else
                IO.File.Delete(path)
                filestream = IO.File.Create(path)
                sw = New IO.StreamWriter(filestream)
            End If

        Catch ex As Exception
        Finally
            If sw IsNot Nothing Then sw.Close()
            If filestream IsNot Nothing Then filestream.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same newest-row lookup as GetApplicationVersionOnCloud but returns the release
    ''' description, with a null description read as "". Returns "" when no row matches or the query
    ''' fails.
    ''' </summary>
    Public Function GetApplicationFeaturesOnCloud(ByVal AppType As String) As String
        Dim tempTable As New DataTable
        Try
            If GetConnection() Then
                Dim strqry As String = " Select IsNull(VersionDescription, '') As VersionDescription from SQLApplicationVersion1 where id= (select MAX(id) from SQLApplicationVersion1 Where ApplicationType=@AppType)"
                cmd = New SqlClient.SqlCommand(strqry, cn)
                cmd.Parameters.AddWithValue("@AppType", If(AppType, ""))
                Dim da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(tempTable)
                If tempTable.Rows.Count > 0 Then
                    Return tempTable.Rows(0).Item("VersionDescription")
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            Return ""
        Finally
            Try
                cn.Close()
                cn = Nothing
            Catch ex As Exception
            End Try
        End Try


    End Function

    ''' <summary>
    ''' Sends a VoucherInfo that carries only the voucher number. If the service call throws, the
    ''' unchanged request object is returned, so a caller can only tell success from the fields the
    ''' service fills in.
    ''' </summary>
    Public Function VerifyVoucherNumber(ByVal VoucherNumber As String) As VoucherInfo

        Dim vInfo As New VoucherInfo With {.VoucherNumber = VoucherNumber}
        Try
            vInfo = licenseClient.VerifyVoucherNumber(vInfo)
        Catch ex As Exception

        End Try
        Return vInfo
    End Function

    ''' <summary>
    ''' Acts only in trial mode and returns True only through the CheckRegistry branch; every other
    ''' path ends with the Boolean default of False. It runs in this order: fetch the server date
    ''' and compare it with the local date, check the date window, count night audits, then check
    ''' the registry start date.
    ''' </summary>
    Public Function CheckTrialValidity() As Boolean
        If IsTrial Then
            Dim UTCDate As Date
            ' Lower end of the trial window checked against today's date below.
            Dim StartDate As Date = New Date(2016, 9, 22)

            Dim versionExpiry As Date = VersionExpDt
            Dim status As Boolean = False
            Try
                ' status records whether the server date was fetched. A failure shows a box but
                ' the local checks below still run; only the date comparison is skipped.
                UTCDate = licenseClient.GetUTCDate
                status = True
            Catch ex1 As EndpointNotFoundException
                MsgBox("4LODGE is unable to establish connection to 4Lodge license cloud, seems there is internet connectivity issue or some firewall is blocking it!")
                status = False
            Catch ex2 As System.Exception
                MsgBox("There occured some error while establishing 4Lodge license cloud, please contact with 4Lodge support!")
                status = False
            End Try
            If frmRegister.ConInternet And status Then
                Dim localSysDate As Date = Date.Now
                ' Assigning the TotalMinutes Double to an Integer rounds it. The server time is
                ' shifted by this minute difference before its year, month and day are compared
                ' with the local clock.
                Dim minutesDiff As Integer = localSysDate.Subtract(UTCDate).TotalMinutes
                UTCDate = UTCDate.AddMinutes(minutesDiff)
                If UTCDate.Year = localSysDate.Year And UTCDate.Month = localSysDate.Month And UTCDate.Day = localSysDate.Day Then
                Else
                    MsgBox("Local System Date: " & Format(localSysDate.Date, "dd-MMM-yyyy") & vbCrLf & "Server Date: " & Format(UTCDate, "dd-MMM-yyyy") & vbCrLf & "Please correct your system date and continue again!")
                    LoginSucceeded = False
                    Environment.Exit(0)
                End If
            End If

            Dim rs As ADODB.Recordset
            ' The trial is open only while StartDate <= today <= VersionExpDt; outside that window
            ' the expiry message is shown and TrialExpired is set.
            If StartDate <= Date.Now.Date And Date.Now.Date <= versionExpiry Then
                Try
                    ' Counts night audits other than ID 1. A count of 9 goes on to the registry
                    ' check, while 10 or more sets TrialExpired.
                    rs = getRS("select count(*) as NightAuditCount from night_audit where night_auditID<>1;")
                    If Not IsNothing(rs) Then
                        If rs.RecordCount <> 0 Then
                            If Not IsDBNull(rs.Fields("NightAuditCount").Value) Then
                                If (rs.Fields("NightAuditCount").Value < 10) Then
                                    rs = Nothing
                                    If CheckRegistry() Then
                                        Return True
                                    End If
                                Else
                                    TrialExpired = True
                                End If
                            End If

                        End If
                    End If
                Catch ex As Exception
                    MsgBox("There occured some error." & vbCrLf & ex.Message)
                End Try
            Else
                TrialExpiryMessage()
                TrialExpired = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Ensures the HDT value holds the earliest known start date, then expires the trial once more
    ''' than 20 days have passed since it. For example, a start on the 1st gives 20 days on the 21st
    ''' (returns True) and 21 days on the 22nd (expired).
    ''' </summary>
    Private Function CheckRegistry() As Boolean
        If IsTrial Then
            If Not CreateRegistry() Then
                Exit Function
            End If
            Try
                Dim decryptedString As String
                Dim initDate As Date
                Dim encRegValue As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "HDT", "")
                decryptedString = Encoding.ASCII.GetString(encryptObj.Decrypt(encRegValue, Module1.EncKey))
                initDate = Date.Today
                ' A value that does not decrypt to a parseable date returns the default False
                ' without setting TrialExpired.
                If Date.TryParse(decryptedString, initDate) Then
                    If DateDiff(DateInterval.Day, initDate, Date.Today) > 20 Then
                        TrialExpired = True
                    Else
                        Return True
                    End If
                End If
            Catch ex As Exception
                MsgBox("There occured some error while preparing trial version, please contact 4Lodge support!" & vbCrLf & ex.Message)
                LoginSucceeded = False
                Environment.Exit(0)
            End Try
        End If
    End Function
    ''' <summary>
    ''' Keeps the encrypted trial start date in HDT. When the value is missing it writes the first
    ''' night audit date, or today if there is none. When the stored date is later than that date it
    ''' overwrites it, so the stored start can only move earlier. Any error, such as no write access
    ''' to HKLM, ends the process.
    ''' </summary>
    Private Function CreateRegistry() As Boolean
        If IsTrial Then
            Dim decryptedString As String
            Dim initDate As Date
            Dim encstr As String
            Try
                Dim encRegValue As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "HDT", "")
                initDate = GetMinDate()
                ' Registry.GetValue gives Nothing when the key is missing and the "" default when
                ' only the value is missing; this test covers both cases.
                If IsNothing(encRegValue) Or String.IsNullOrWhiteSpace(encRegValue) Then
                    encstr = encryptObj.Encrypt(initDate.ToString, Module1.EncKey)
                    Dim regKey As Microsoft.Win32.RegistryKey
                    regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\BO")
                    regKey.SetValue("HDT", encstr)
                    ' Reads the value back so that the decryption below also works on a value that
                    ' was just written.
                    encRegValue = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "HDT", "")
                End If

                decryptedString = Encoding.ASCII.GetString(encryptObj.Decrypt(encRegValue, Module1.EncKey))
                Dim currentValue As Date
                If Date.TryParse(decryptedString, currentValue) Then
                    ' For example, a stored date of the 10th with a first night audit on the 5th
                    ' is rewritten to the 5th.
                    If currentValue.Date > initDate.Date Then
                        encstr = encryptObj.Encrypt(initDate.ToString, Module1.EncKey)
                        Dim regKey As Microsoft.Win32.RegistryKey
                        regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\BO")
                        regKey.SetValue("HDT", encstr)
                    End If
                End If
                Return True
            Catch ex As Exception
                MsgBox("There occured some error while preparing demo version, please contact 4Lodge support!" & vbCrLf & ex.Message)
                LoginSucceeded = False
                Environment.Exit(0)
                Return False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Returns the earliest night audit date other than ID 1, or today when there is no such row or
    ''' the value does not parse. A query error ends the process.
    ''' </summary>
    Private Function GetMinDate() As Date
        Dim datetoEnc As Date = Date.Today
        Try
            Dim rsDate As ADODB.Recordset
            rsDate = getRS("select min(night_audit_Date) as FirstDayEndDate from Night_Audit where night_auditID<>1;")
            If Not IsNothing(rsDate) Then
                If rsDate.RecordCount <> 0 Then
                    If Not IsDBNull(rsDate.Fields("FirstDayEndDate").Value) Then
                        If Date.TryParse(rsDate.Fields("FirstDayEndDate").Value, datetoEnc) Then
                            Return datetoEnc
                        End If
                    End If
                End If
            End If
            Return datetoEnc
        Catch ex As Exception
            MsgBox("There occured some error while preparing demo version, please contact 4Lodge support!" & vbCrLf & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
            Return datetoEnc
        End Try
    End Function
    ''' <summary>
    ''' First normalises which POS is the server, then decides trial mode: the app is a trial when
    ''' no CompanyExt row has a voucher number or when the server POS has no code. A missing server
    ''' POS ends the process, and so does a trial that has more than one enabled POS.
    ''' </summary>
    Public Function IsApplicationTrial() As Boolean
        Dim PosCode As String = "Trial Start"
        Dim rsVoucher As ADODB.Recordset

        Try
            UpdatePOStoServer()
            Dim rsPOS As ADODB.Recordset
            rsPOS = getRS("Select * from POS where POS_Name ='server' or POS_IPAddress='localhost'")
            rsVoucher = getRS("Select count(*) as VoucherCount from CompanyExt where Company_VNO is not null")
            ' The count of CompanyExt rows that have a voucher number; zero means no voucher was
            ' ever entered.
            If rsVoucher.Fields("VoucherCount").Value = 0 Then
                IsTrial = True
            End If
            If Not IsNothing(rsPOS) Then
                If rsPOS.EOF Or rsPOS.BOF Then
                    MsgBox(ServerNotFoundMessage)
                    LoginSucceeded = False
                    Environment.Exit(0)
                End If
                If rsPOS.RecordCount <> 0 Then
                    If IsDBNull(rsPOS.Fields("POS_Code").Value) Then
                        IsTrial = True
                    End If
                    If IsTrial Then
                        ' isnull(POS_Disabled,0)=0 counts both enabled rows and rows whose flag
                        ' was never set, so two such rows trigger the piracy message.
                        rsPOS = getRS("Select count(*) as POSCount from POS where isnull(POS_Disabled,0)=0")
                        If Convert.ToInt32(rsPOS.Fields("POSCount").Value) > 1 Then
                            MsgBox(PiracyMessage)
                            Environment.Exit(0)
                            Exit Function
                        End If
                    Else
                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox("There occured some error while preparing demo version, please contact 4Lodge support!" & vbCrLf & "Identify server from POS decleration!" & vbCrLf & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
        ' IsTrial is module state, so a True from an earlier call is still returned on later
        ' calls.
        Return IsTrial
    End Function
    ''' <summary>
    ''' Stores the encrypted POS code as PosCode under the same key, then refreshes the verification
    ''' date in both the database and the registry.
    ''' </summary>
    Friend Function CreateRegistryForPosCode(Pos_Code As String) As Boolean
        Try
            Dim encPosCode As String = encryptObj.Encrypt(Pos_Code, Module1.EncKey)
            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\BO")
            regKey.SetValue("PosCode", encPosCode)
            UpdateVerificationDate()
            Return True
        Catch ex As Exception
            MsgBox("There occured some error, please contact 4Lodge support!" & vbCrLf & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Resolves the licence host name and pings its first address with a 2000 ms timeout. If the
    ''' ping fails, the answer comes from the frmPingCheck dialog instead. When no network is
    ''' available or DNS returns no addresses, the function ends without a Return and so gives
    ''' False.
    ''' </summary>
    Public Function CheckInternetConnection() As Boolean
        frmRegister.WriteLog("Checking Internet Connection!")
        If My.Computer.Network.IsAvailable Then
            Try
                frmRegister.WriteLog("Computer network available!")
                Dim hostEntry As Net.IPHostEntry = Net.Dns.GetHostEntry(serviceHostAddress)
                If hostEntry.AddressList.Length > 0 Then
                    If My.Computer.Network.Ping(hostEntry.AddressList(0).ToString(), 2000) Then
                        frmRegister.WriteLog("DNS ping successfull !")
                        Return True
                    Else
                        frmPingCheck.ShowDialog()
                        If frmPingCheck.PingTest = True Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If
            Catch scEx As Net.Sockets.SocketException
                frmRegister.WriteLog("Ping Test Failed Socket.." & scEx.Message)
                Return False
            Catch ex As Exception
                frmRegister.WriteLog("Ping Test Failed Other.." & ex.Message)
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Encrypts today's UTC date with Encryption64 and writes the same text to CompanyExt.VeriDt
    ''' for company 1 and to the VerificationDate registry value. OfflineLicenseReVerify later
    ''' requires the two copies to match, and a failure in either write closes the application.
    ''' </summary>
    Friend Function UpdateVerificationDate()
        Try
            ' The date is turned into text with the current culture, and OfflineLicenseReVerify
            ' parses it back with CDate, which also uses that culture.
            Dim vDt As String = DateTime.UtcNow.Date.ToString
            Dim vDtEnc = Encryption64.encryptString(vDt)
            'it will be updated both place DB and Registry
            Dim sqlStr As String = "UPDATE CompanyExt SET VeriDt = '" & vDtEnc & "' WHERE COMPANYID=1"
            cnnDB.Execute(sqlStr)

            If CreateRegistryForVerificationDate(vDtEnc) = False Then
                MsgBox("There occured some error, please contact 4Lodge support!")
                WriteLog("There occured some error while updating verification Date in Registry")
                Application.Exit()
            End If

        Catch ex As Exception
            MsgBox("There occured some error in Verification Date, please contact 4Lodge support!")
            WriteLog("There occured some error while updating verification Date in DB " + ex.Message)
            Application.Exit()
        End Try

    End Function

    ''' <summary>
    ''' Used when there is no internet. It decrypts the verification date from the database and from
    ''' the registry, requires the two to be equal, and requires fewer than 30 days to have passed
    ''' since that date. Any failure shows LicenseReverifyServer_Message and closes the application.
    ''' </summary>
    Friend Function OfflineLicenseReVerify() As Boolean

        Dim rs As ADODB.Recordset
        Dim veridt_db As String = ""
        Dim veridt_reg As String = ""
        UpdateProgress("Internet connectivity not found, offline verification in progress..")
        Try
            rs = getRS("select * from CompanyExt where CompanyID=1 ")

            'Reading VerificationDate from DB
            WriteLog("Detecting VerificationDate in DB")

            If rs.RecordCount > 0 Then
                veridt_db = rs.Fields("VeriDt").Value
            Else
                WriteLog("No record found in CompanyEXt Table..")
                MsgBox(LicenseReverifyServer_Message)
                Application.Exit()
            End If

            'Reading VerificationDate from registry
            veridt_reg = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "VerificationDate", "")
            WriteLog("Fetching Veri-dt from reg...")
            veridt_db = Encryption64.decryptString(veridt_db)
            veridt_reg = Encryption64.decryptString(veridt_reg)

            ' When decryption yields Nothing, the registry copy is replaced with Date.MinValue so
            ' that CDate below always has a value to parse.
            If IsNothing(veridt_reg) Then
                WriteLog("Veri-dt. in registry is nothing..")
                veridt_reg = Date.MinValue
            End If
            'If it is not verified.. re-verify
            If CDate(veridt_db) = CDate(veridt_reg) Then
                WriteLog("veri-dt is verified..")

                ' NOTE: 30= no. of days to extend as re-verify period
                If DateAdd(DateInterval.Day, 30, CDate(veridt_db)) <= Date.UtcNow.Date Then

                    '--------- re-verification on cloud is only possible via tablet...so just give a warning message---------
                    WriteLog("re veri is required..")
                    MsgBox(LicenseReverifyServer_Message)
                    Application.Exit()
                    Exit Function
                End If
            Else
                WriteLog("Veri-dt in Db and Reg found mismatch..")
                MsgBox(LicenseReverifyServer_Message)
                Application.Exit()
                Exit Function
            End If
            ' Reached only when both copies match and are less than 30 days old.
            Return True
        Catch ex As Exception
            MsgBox("There occured an error!" + vbCrLf + ex.Message)
            Application.Exit()
        End Try

    End Function

    ''' <summary>
    ''' Writes an already-encrypted string as given. It returns False on failure so that
    ''' UpdateVerificationDate can decide how to react.
    ''' </summary>
    Friend Function CreateRegistryForVerificationDate(ByVal VerificationDate As String) As Boolean
        Try
            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\BO")
            regKey.SetValue("VerificationDate", VerificationDate)
            Return True
        Catch ex As Exception
            WriteLog("CreateRegForVeridt()" + ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' IsApplicationTrial calls this before it looks up the server POS, so the renaming done here
    ''' decides which row that lookup finds. Errors are only shown, not rethrown.
    ''' </summary>
    Public Sub UpdatePOStoServer()
        Dim objDA As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim rs As ADODB.Recordset
        Try
            '--- Step-1 ---- Server POS 
            '***************************************************************************************************
            'Condition: There should be one POS with either POS_IPAddress = 'localhost' or POS_Name = 'server'
            'Action: If that POS is missing then make the POSID 12 as server, if not found then make the first POS as server (because during voucher verification that POS_IPAddress will be updated) in case of back office it will POSID 12
            rs = getRS("SELECT count(*) as ServerPOSCount FROM POS WHERE POS_IPAddress='localhost' or POS_Name = 'server'")
            If rs.Fields("ServerPOSCount").Value = 0 Then 'It means that there is no server POS present
                rs = getRS("SELECT * FROM POS WHERE POSID=12")
                If Not (rs.EOF Or rs.BOF) Then 'It means record found 
                    If IsDBNull(rs.Fields("POS_Code").Value) Then 'It means POS_Code is null, it takes place only when there are 2 pos and no pos has been configured
                        cnnDB.Execute("Update POS set POS_Name='Server' where POSID=12")
                    End If
                Else 'If there is no back office in the installation then make first POS as server
                    rs = getRS("SELECT top 1 * FROM POS")
                    If IsDBNull(rs.Fields("POS_Code").Value) Then 'It means POS_Code is null, it takes place only when there are 2 pos and no pos has been configured
                        cnnDB.Execute("Update POS set POS_Name='Server' where POSID=" & rs.Fields("POSID").Value)
                    End If
                End If
            ElseIf rs.Fields("ServerPOSCount").Value > 1 Then 'It means that there are multiple POS present as servers
                MsgBox("Only one of the declared POS must be configured as server, please correct!")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox("An error occured while setting POS to server" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when modRecordSet.serverPath does not contain the local server folder (compared
    ''' case-insensitively), which marks this PC as a client. It returns False otherwise, and also
    ''' after an error.
    ''' </summary>
    Friend Function IsClinet() As Boolean
        Try
            Dim serverPath As String = modRecordSet.serverPath
            If Not serverPath.ToLower.Contains("c:\4lodgeserver\") Then
                Return True
            End If
        Catch ex As Exception
            MsgBox("There occured an error!" + vbCrLf + ex.Message)
            Application.Exit()
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Only when online, runs the same server-against-local date comparison as CheckTrialValidity;
    ''' it then clears Module1.IsBORegistered and shows the registration form modally. Any
    ''' exception, including one from the service call, ends the process.
    ''' </summary>
    Friend Function CheckDateAndShowDialouge()
        Dim UTCDate As Date
        Try
            If frmRegister.ConInternet Then
                UTCDate = licenseClient.GetUTCDate
                Dim localSysDate As Date = Date.Now
                Dim minutesDiff As Integer = localSysDate.Subtract(UTCDate).TotalMinutes
                UTCDate = UTCDate.AddMinutes(minutesDiff)
                If UTCDate.Year = localSysDate.Year And UTCDate.Month = localSysDate.Month And UTCDate.Day = localSysDate.Day Then
                Else
                    MsgBox("Local System Date: " & Format(localSysDate.Date, "dd-MMM-yyyy") & vbCrLf & "Server Date: " & Format(UTCDate, "dd-MMM-yyyy") & vbCrLf & "Please correct your system date and continue again!")
                    LoginSucceeded = False
                    Environment.Exit(0)
                End If
            End If
            Module1.IsBORegistered = False
            frmRegister.ShowDialog()
        Catch ex As Exception
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
    End Function
    Friend Function CheckSuiteVersion()

    End Function

    ''' <summary>
    ''' DoEvents lets the splash form repaint during long synchronous start-up work. The label is
    ''' updated only while the splash is showing, and any error is ignored.
    ''' </summary>
    Public Sub UpdateProgress(message As String)
        Try
            Application.DoEvents()
            If FrmAbout.SplashScreen Then
                FrmAbout.lblShowProgress.Text = message
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the first address that DNS lists for this machine's host name, or Nothing after an
    ''' error, which is also shown and logged.
    ''' </summary>
    Friend Function GetIPAddress() As String
        Dim ipAddress As String
        Try
            ipAddress = Net.Dns.GetHostByName(Net.Dns.GetHostName()).AddressList(0).ToString
        Catch ex As Exception
            MsgBox("Exception occured while fetching IP...")
            WriteLog("Exception occured while fetching IP..." & ex.Message)
        End Try
        Return ipAddress
    End Function

    ''' <summary>
    ''' Returns this machine's host name, or Nothing after an error, which is also shown and logged.
    ''' </summary>
    Friend Function GetHostName() As String
        Dim hostName As String
        Try
            hostName = Net.Dns.GetHostName
        Catch ex As Exception
            MsgBox("Exception occured while fetching hostname...")
            WriteLog("Exception occured while fetching hostname..." & ex.Message)
        End Try
        Return hostName
    End Function

    ''' <summary>
    ''' Looks for a POS row whose POS_IPAddress equals either this PC's first IP address or its host
    ''' name; both values are placed directly into the SQL text. If no row matches, or an error
    ''' occurs, the process ends.
    ''' </summary>
    Friend Function CheckBOTerminalPC()
        Dim rs As New ADODB.Recordset
        Try
            rs = getRS("SELECT * From POS where POS_IPAddress='" & GetIPAddress() & "' or POS_IPAddress='" & GetHostName() & "'")
            If rs.RecordCount = 0 Then
                MsgBox("4Lodge has found that you are attempting to access the 4Lodge database from a PC that is not registered with a valid 4Lodge voucher. Please contact your 4Lodge support team to obtain an additional licence.", MsgBoxStyle.Critical)
                Environment.Exit(0)
            End If
        Catch ex As Exception
            MsgBox("Exception at verifying BO terminal!" & Environment.NewLine & ex.Message)
            WriteLog("Exception at verifying BO terminal..." & ex.Message)
            Environment.Exit(0)
        End Try
    End Function

End Module
