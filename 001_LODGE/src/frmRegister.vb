' Runs the server's one-time online registration and the later startup license checks against a
' licensing web service and a remote licence SQL Server database. For registration, cmdNext_Click
' checks the voucher with ValidateVoucher and then the form fields. onlineRegistration then sends
' the company details and a machine identifier from GetHddSerialNumber, and the results are
' written into the local Company, CompanyExt and POS tables and the registry. On later starts,
' CheckSecurityOnline sends the stored code, voucher and the POS name/code map from GetPOSCode for
' validation, and either sets SecurityCheck or leads into the license-move dialogs. ReRegistration
' handles a voucher already bound to a company and can rebuild the local POS table through
' PopultateDatabaseWithRegistartionInfo. The shared connection cn is opened by GetConnection and
' closed in each caller's Finally block, and WriteLog records detection steps to a daily file.
Imports LODGE.LicensingServicereference
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.ServiceModel

Friend Class frmRegister
    ''' <summary>
    ''' Index of the page currently shown by DoMode; it is used directly as an index into picMode.
    ''' </summary>
    Private gMode As Short
    Const modeCompany As Short = 0
    Const modeCode As Short = 1
    Private gSecurityCode As String
    Private preSerial() As String
    ''' <summary>
    ''' Pages switched by DoMode. A panel must exist at every mode index passed in, and the panel at
    ''' index 0 supplies the position every page is moved to.
    ''' </summary>
    Private picMode As New List(Of Panel)

    ''' <summary>
    ''' Value GetHddSerialNumber returns when no drive or network interface assigns one. Because
    ''' this is an instance field, a later call that finds nothing returns the value left by an
    ''' earlier call on the same form.
    ''' </summary>
    Public serial As String = "####$$####"
    ''' <summary>
    ''' Sent unchanged by onlineRegistration as the CDKeys field; starts empty.
    ''' </summary>
    Private POSCDKeys As String = ""
    ''' <summary>
    ''' Sent unchanged by onlineRegistration as the POSName field; starts empty.
    ''' </summary>
    Private POSNames As String = ""

    Private arData() As Byte
    Private arPWord() As Byte
    Private m_intCipher As Short

    ''' <summary>
    ''' Name of the single server POS row, set by CheckServerIPAddress. CheckSecurityOnline later
    ''' uses it to look up the server's POS_Code when the registry copy is empty. It stays empty
    ''' until CheckServerIPAddress succeeds.
    ''' </summary>
    Friend ServerPOSName As String = ""


#Region " ServerSide One Time Registration Process "

#Region "Database Module"
    ''' <summary>
    ''' Win32 wininet call that reports whether the machine has an internet connection. Connection
    ''' flags are written into the first argument, and the reserved argument must be 0.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" _
    (ByRef connDescription As Integer, ByVal ReservedValue As Integer) As Boolean

    ''' <summary>
    ''' The server name comes from the LicenceDbServer application setting; the catalog and login
    ''' are fixed in the string.
    ''' </summary>
    Dim connectionString As String = "Data Source=" & System.Configuration.ConfigurationManager.AppSettings("LicenceDbServer") & ";Initial Catalog=CYRETIALicence;Persist Security Info=True;User ID=<db-user>;Password=<db-password>"
    Dim cmd As New SqlCommand
    ''' <summary>
    ''' Shared by GetConnection, GetVoucherEmailInfo, GetVoucherEmail and
    ''' CheckWhatsAppApplicationStatusOnCloud; each of these closes it in a Finally block.
    ''' </summary>
    Dim cn As New SqlConnection(connectionString)

    ''' <summary>
    ''' Opens the remote licence database and reports success. Callers must call this before using
    ''' cn, because it replaces cn with a new object each time.
    ''' </summary>
    Private Function GetConnection() As Boolean
        Try
            WriteLog("In GetConnection")
            ' A freshly built connection is always Closed, so the Open branch below is the one
            ' that runs. An Open failure lands in the Catch and returns False.
            cn = New SqlConnection(connectionString)
            If cn.State = ConnectionState.Open Then
                Return True
            ElseIf cn.State = ConnectionState.Closed Then
                cn.Open()
                GetConnection = True
            End If
            WriteLog("In GetConnection: Connected")
        Catch ex As Exception
            WriteLog("In GetConnection Error :" & ex.Message)
            Return False
        End Try
    End Function

    'Here we are getting voucher display Info from Trovitor Db
    Public Function GetVoucherEmailInfo(ByVal StrVoucherNo As String, ByRef CompName As String, ByRef CompEmail As String, ByRef RegDate As String, ByRef NoOfMove As Integer) As Boolean
        ' Defaults are set first so callers see empty text, today's date and zero moves when the
        ' machine is offline, the voucher is unknown or the query fails.
        GetVoucherEmailInfo = False
        CompName = ""
        ' RegDate is a String, so the date is stored as text in the current culture's format; the
        ' same happens to the database date below.
        RegDate = Now.Date
        CompEmail = ""
        NoOfMove = 0
        Try
            If CheckInternetConnection() Then
                If GetConnection() Then
                    ' The subquery maps the voucher to its company. IsNull turns a missing email
                    ' into '', a missing creation date into the current server date and missing
                    ' moves into 0. If the voucher matches more than one CompanyVoucher row, SQL
                    ' Server raises an error, and the Catch turns that into False.
                    Dim strSqltemp As String = "Select IsNull(Company_Email,'') As Company_Email, Company_Name, IsNull(CreatedDate,getdate()) As CreatedDate,  IsNull(NumberofMoves,0) As NumberofMoves From Company  Where CompanyId=(Select CompanyId From CompanyVoucher Where VoucherNumber=@VoucherNumber)"
                    Using Dadp As New System.Data.SqlClient.SqlDataAdapter(strSqltemp, cn)
                        ' If(...) binds an empty string when the voucher is Nothing, so the
                        ' parameter always has a value and simply matches no row.
                        Dadp.SelectCommand.Parameters.AddWithValue("@VoucherNumber", If(StrVoucherNo, ""))
                        Using dataTemp As New DataTable
                            Dadp.Fill(dataTemp)
                            ' Only the first matching row is read; True is returned only when a
                            ' row exists.
                            If dataTemp.Rows.Count > 0 Then
                                GetVoucherEmailInfo = True
                                CompName = dataTemp.Rows(0)("Company_Name")
                                RegDate = CDate(dataTemp.Rows(0)("CreatedDate")).Date
                                CompEmail = dataTemp.Rows(0)("Company_Email")
                                NoOfMove = dataTemp.Rows(0)("NumberofMoves")
                            End If
                        End Using
                    End Using
                End If
            End If
        Catch ex As Exception
            ' Outputs assigned before the exception keep their values; only the result flag is
            ' forced to False.
            GetVoucherEmailInfo = False
        Finally
            Try
                ' This runs on every path, including the offline path where cn was never opened.
                ' The inner Try discards any error from closing.
                cn.Close()
            Catch ex As Exception
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Copies the cloud's authorization flag for the messaging service into CompanyExt. It runs
    ''' only when a local voucher exists and the local "applied" flag is set. If both the cloud and
    ''' the local flag are already on, nothing changes. Otherwise the cloud value is written locally
    ''' and a message appears only when that value is on. For example, local 0 and cloud 1 sets 1
    ''' and shows the message; local 1 and cloud 0 quietly sets 0.
    ''' </summary>
    Public Sub CheckWhatsAppApplicationStatusOnCloud()
        Try
            Dim CloudWhatsAppStatus As Boolean
            ' The IsNull defaults keep the comparisons below from meeting DBNull. Only the first
            ' CompanyExt row is considered.
            Dim rsVoucher As ADODB.Recordset = getRS("SELECT IsNull(Company_VNO,'') AS Company_VNO, IsNull(Company_IsAppliedForWhatsApp,0) AS Company_IsAppliedForWhatsApp, IsNull(Company_IsAuthorizedForWhatsApp,0) As Company_IsAuthorizedForWhatsApp FROM CompanyExt")
            Dim strMainSQL As String
            Dim VoucherNumber As String
            If rsVoucher.Fields("Company_VNO").Value <> "" Then
                VoucherNumber = rsVoucher.Fields("Company_VNO").Value
                If rsVoucher.Fields("Company_IsAppliedForWhatsApp").Value = True Then
                    If CheckInternetConnection() AndAlso GetConnection() Then


                        ' Only the voucher row whose POS_Name is 'Server' is looked up, so a
                        ' voucher held only by a terminal row gives no result.
                        strMainSQL = "Select IsNull(AuthorizedForWhatsAPP,0) As AuthorizedForWhatsAPP From Company  Where CompanyId=(Select CompanyId From CompanyVoucher Where POS_Name='Server' AND VoucherNumber=@VoucherNumber)"
                        Using Dadp As New System.Data.SqlClient.SqlDataAdapter(strMainSQL, cn)
                            Dadp.SelectCommand.Parameters.AddWithValue("@VoucherNumber", If(VoucherNumber, ""))
                            Using dataTemp As New DataTable
                                Dadp.Fill(dataTemp)
                                If dataTemp.Rows.Count > 0 Then
                                    ' If no row comes back, CloudWhatsAppStatus keeps its default
                                    ' of False, and the update below then clears the local flag.
                                    CloudWhatsAppStatus = dataTemp.Rows(0)("AuthorizedForWhatsAPP")
                                End If
                            End Using
                        End Using

                        'If again also clloud is of then it, don't show the dialog
                        If CloudWhatsAppStatus And rsVoucher.Fields("Company_IsAuthorizedForWhatsApp").Value = True Then
                            Try
                                cn.Close()
                            Catch ex As Exception
                            End Try
                            Return
                        End If

                        'If CloudWhatsApp status is not same as local, and only if it is On from of then show Congratulation message 
                        cnnDB.Execute("Update companyExt set Company_IsAuthorizedForWhatsApp=" & IIf(CloudWhatsAppStatus = True, 1, 0) & "")
                        If CloudWhatsAppStatus = True Then
                            MsgBox("You have successfully subscribed to the whatsapp service.")
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            Try
                cn.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' NoInlining and NoOptimization keep this method as its own unoptimized stack frame at run
    ''' time.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining Or MethodImplOptions.NoOptimization)>
    Public Function UpdateVersionDetailOnCloud() As Boolean

        Dim companyName As String = String.Empty
        Dim oofficeAddress As String = String.Empty
        Dim oofficeTelephoneNo As String = String.Empty

        Dim rsLNK_Com As New ADODB.Recordset
        Dim rsLNK_ExtCom As New ADODB.Recordset
        Dim voucherNumber As String = String.Empty
        Dim hddSerialNumber As String = String.Empty
        Dim regCode As String = String.Empty
        Dim rsPOSID As New ADODB.Recordset
        ' Every early exit returns the Boolean default False, meaning nothing was sent.
        If Not openConnection() Then Exit Function
        ' The server row is the one marked localhost or named 'server'; only the first returned
        ' row is read.
        rsPOSID = getRS("SELECT * From POS where POS_IPAddress='localhost' or POS_Name='server'")

        If rsPOSID.RecordCount = 0 Then
            Exit Function
        End If
        ' A null POS_Code means the server has never been registered, so there is nothing to
        ' report.
        If IsDBNull(rsPOSID.Fields("POS_Code").Value) Then
            Exit Function
        End If

        rsLNK_Com = getRS("SELECT * From company where companyid=1")
        rsLNK_ExtCom = getRS("SELECT * From companyExt where companyid=1")
        If rsLNK_Com.RecordCount = 0 Then
            Exit Function
        End If

        companyName = rsLNK_Com.Fields("Company_Name").Value

        If Not IsDBNull(rsLNK_Com.Fields("Company_PhysicalAddress").Value) Then
            oofficeAddress = IIf(String.IsNullOrWhiteSpace(rsLNK_Com.Fields("Company_PhysicalAddress").Value) = True, "NA", rsLNK_Com.Fields("Company_PhysicalAddress").Value)
        Else
            oofficeAddress = "NA"
        End If

        If Not IsDBNull(rsLNK_Com.Fields("Company_Telephone").Value) Then
            oofficeTelephoneNo = IIf(String.IsNullOrWhiteSpace(rsLNK_Com.Fields("Company_Telephone").Value) = True, "0", rsLNK_Com.Fields("Company_Telephone").Value)
        Else
            oofficeTelephoneNo = "0"
        End If

        regCode = rsPOSID.Fields("POS_Code").Value
        ' Convert.ToString turns DBNull into an empty string, so a missing voucher is sent as "".
        voucherNumber = Convert.ToString(rsLNK_ExtCom.Fields("Company_VNO").Value)
        hddSerialNumber = GetHddSerialNumber()

        'version
        Dim registartionInfo As New RegistartionInfo
        registartionInfo.CompanyName = companyName
        registartionInfo.VoucherNo = voucherNumber
        registartionInfo.HddSerialNumber = hddSerialNumber
        registartionInfo.RegistrationNumber = regCode
        ' Built as Major.Minor.Build, a dash, the OS name and a bitness suffix. For example,
        ' version 3.2.150 on a 64-bit system gives "3.2.150-" followed by the OS name and "(64
        ' bit)".
        registartionInfo.VersionNo = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "-" & My.Computer.Info.OSFullName & IIf(Environment.Is64BitOperatingSystem = True, "(64 bit)", "(32 bit)")
        Try
            ' The returned message is not examined; True means only that the service call did not
            ' throw.
            Dim returnMessage As String = licenseClient.UpdateVersionNo(registartionInfo)
            UpdateVersionDetailOnCloud = True
        Catch ex As Exception
            UpdateVersionDetailOnCloud = False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Thin wrapper over InternetGetConnectedState; the flags written into temp are discarded and
    ''' only the Boolean result is returned.
    ''' </summary>
    Private Shared Function IsConnectionAvailable() As Boolean
        ' Description: Returns True if the modem is connected to the internet.
        Dim temp As Integer
        Dim Response As Boolean
        Response = InternetGetConnectedState(temp, 0)
        Return Response
    End Function

    Private Sub LoadLanguage()

    End Sub

    ''' <summary>
    ''' Hides every page, then moves the chosen one to page 0's Left/Top and shows it. lMode is
    ''' converted to Short when stored, and a value outside picMode's range throws. For example,
    ''' lMode = 1 hides all panels and shows picMode(1) at picMode(0)'s position.
    ''' </summary>
    Private Sub DoMode(ByRef lMode As Object)

        gMode = lMode
        Dim i As Integer
        For i = 0 To picMode.Count - 1
            picMode(i).Visible = False
        Next
        picMode(gMode).Left = picMode(0).Left
        picMode(gMode).Top = picMode(0).Top
        picMode(gMode).Visible = True

        Exit Sub

    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        ' Closes all forms and ends the message loop. The KeyPress handler also reaches this for
        ' the Esc key.
        Application.Exit()

    End Sub


    ''' <summary>
    ''' Gets HDD serial number by fastest possible way implemented 
    ''' </summary>
    ''' <returns>HDD serial number</returns>
    Public Function GetHddSerialNumber() As String
        ' Sources are tried in this order. BO.config can ask for a SCSI drive serial, which is
        ' returned as soon as it is found. The SCSI flag, the PNP flag or no flag then decide how
        ' a non-SCSI, non-USB, non-1394 drive is read. Any exception that reaches the outer Catch
        ' switches to the MAC address of an active network interface. Each result carries a fixed
        ' text prefix that shows which kind of source produced it.
        Try
            Dim internalSerial As String
            Dim noHddSerial As Boolean = False
            Dim phyHddSerial As Boolean = False


            If System.IO.File.Exists("c:\CYRETIA\BO.config") Then
                Dim configtext As String = System.IO.File.ReadAllText("c:\CYRETIA\BO.config")

                ' The tests use Contains, so "HDD=SCSIWITHSERIAL" also sets this flag. That
                ' matters only when the SCSI lookup below returns nothing.
                If configtext.Contains("HDD=SCSI") Then
                    noHddSerial = True
                End If

                If configtext.Contains("HDD=SCSIWITHSERIAL") Then
                    ' 
                    ' Now check whether a proper scsi drive exists even if the option is selected as scsi with serial.
                    ' if serial is not read successfully and then system tries detecting manufacturer pnp code.
                    '
                    Try
                        Dim moss As String = "SELECT * FROM Win32_DiskDrive where InterfaceType='SCSI'"
                        Dim mossearcher = New ManagementObjectSearcher(moss)
                        WriteLog("Checking if appropriate SCSI disk exists...")

                        ' Returns on the first SCSI drive that exposes a SerialNumber property. If
                        ' that property's value is Nothing, ToString throws, the Catch logs it,
                        ' and detection falls through to the other strategies.
                        For Each hdd As ManagementObject In mossearcher.Get()
                            For Each data As PropertyData In hdd.Properties
                                If data.Name = "SerialNumber" Then
                                    WriteLog("SCSI with SNO found: " & hdd("SerialNumber").ToString())
                                    internalSerial = "484444-" & hdd("SerialNumber").ToString().Trim()
                                    Return internalSerial
                                End If
                            Next
                        Next
                    Catch ex As Exception
                        WriteLog("Checking if appropriate SCSI disk failed..." & Environment.NewLine & ex.Message)
                    End Try
                End If

                ' The PNP flag is checked on its own. If both the SCSI and PNP options appear,
                ' noHddSerial wins below because it is tested first.
                If System.IO.File.ReadAllText("c:\CYRETIA\BO.config").Contains("HDD=PNP") Then
                    phyHddSerial = True
                End If
            End If

            WriteLog("Get HDD list started...")
            ' Excluding SCSI, USB and 1394 interfaces keeps external or removable drives from
            ' becoming the identifier.
            Dim mos As String = "SELECT * FROM Win32_DiskDrive where InterfaceType<>'SCSI' and InterfaceType<>'USB' and InterfaceType<>'1394'"

            Dim searcher = New ManagementObjectSearcher(mos)
            WriteLog("Get HDD list finished...")

            Try
                WriteLog("Trying to Get Total HDD...")
                ' Count forces the WMI query to run, only to log how many drives there are; a
                ' failure here is logged and not treated as fatal.
                WriteLog("Total HDD:" & searcher.Get().Count.ToString())
                WriteLog("Finished to Get Total HDD...")
            Catch mosExpcetion As Exception
                WriteLog("HDD: mos.Get() failed")
            End Try

            Dim hddllist As ManagementObjectCollection
            ' The query is tried up to three times. The third failure is rethrown to the outer
            ' Catch, which falls back to a MAC address.
            Try
                WriteLog("Get HDD list started...")
                hddllist = searcher.Get()
                WriteLog("Get HDD list finished...")
            Catch ex As Exception
                WriteLog("MOS Read failed attemp 1")
                Try
                    hddllist = searcher.Get()
                Catch ex1 As Exception
                    WriteLog("MOS Read failed attemp 2")
                    Try
                        hddllist = searcher.Get()
                    Catch ex2 As Exception
                        WriteLog("MOS Read failed attemp 3")
                        Throw ex2
                    End Try
                End Try
            End Try

            'If BackOffice.config file has the following text then this BO software is a trial version HDD=SCSI so system prodcues a SCSI serial.
            If noHddSerial Then
                ' In the SCSI and PNP branches, a drive whose property is missing is skipped and
                ' the next drive is tried; the first drive that yields a value wins.
                For Each drive As Management.ManagementObject In hddllist
                    Try
                        serial = "484444-" & drive("SerialNumber").ToString().Trim()
                        Exit For
                    Catch ex As Exception
                        'Probably none element
                    End Try
                Next
            ElseIf phyHddSerial Then
                For Each drive As Management.ManagementObject In hddllist
                    Try
                        serial = "504e50-" & drive("PNPDeviceID").ToString().Trim()
                        Exit For
                    Catch ex As Exception
                        'Probably none element
                    End Try
                Next
            Else
                WriteLog("MOS Read HDD in loop...")
                ' This default branch has no inner Try, so a Nothing SerialNumber on the first
                ' drive goes to the outer Catch and a MAC is used. With no drives at all, serial
                ' keeps its previous value.
                For Each drive As Management.ManagementObject In hddllist
                    serial = "484444-" & drive("SerialNumber").ToString().Trim()
                    Exit For
                Next
            End If


        Catch ex2 As Exception
            WriteLog("Outer Exception:" & ex2.Message)
            Try
                ' The loop does not stop at a match. Each active Ethernet or wireless interface
                ' overwrites serial, so the last match in enumeration order wins. With no match,
                ' serial keeps its previous value.
                For Each netInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
                    'First Try to get the MAC address of a ethernet interFace; only ethernet MAC address
                    If netInterface.NetworkInterfaceType = NetworkInterfaceType.Ethernet AndAlso netInterface.OperationalStatus = OperationalStatus.Up Then
                        serial = "4d4143-" & netInterface.GetPhysicalAddress.ToString()
                    ElseIf netInterface.NetworkInterfaceType = NetworkInterfaceType.Wireless80211 AndAlso netInterface.OperationalStatus = OperationalStatus.Up Then
                        serial = "4d4143-" & netInterface.GetPhysicalAddress.ToString()
                    End If
                Next
            Catch ex As Exception
                ' Enumeration failure resets the result to the field's starting value.
                serial = "####$$####"
            End Try
        End Try
        WriteLog("SRL:" & serial)
        Return serial
    End Function


    ''' <summary>
    ''' Writes diagnostics only: SCSI serials, the boot drive, details of each non-SCSI drive and
    ''' the state of each network interface. The first SCSI loop has no Try, so a WMI failure there
    ''' propagates to the caller.
    ''' </summary>
    Private Sub LogSystemInfo()
        'Win32_DiskDrive
        Dim mosscsi As String = "SELECT * FROM Win32_DiskDrive where InterfaceType='SCSI'"

        Dim mossearcherscsi = New ManagementObjectSearcher(mosscsi)
        For Each drive1 As ManagementObject In mossearcherscsi.Get()
            For Each data As PropertyData In drive1.Properties
                If data.Name = "SerialNumber" Then
                    WriteLog("SCSI with SNO found: " & drive1("SerialNumber").ToString())
                End If
            Next
        Next

        Dim mos As String = "SELECT * FROM Win32_DiskDrive where InterfaceType<>'SCSI' and InterfaceType<>'USB' and InterfaceType<>'1394'"
        Try
            ' The first two characters of the system directory give the drive letter, for example
            ' "C:" from "C:\Windows\system32".
            Dim bootdrive As String = Environment.SystemDirectory.Substring(0, 2)
            WriteLog("OS Installed in-" & bootdrive & " Drive")
        Catch ex As Exception
            WriteLog("OS Installed " & ex.InnerException.StackTrace)
        End Try

        Dim mosall = New ManagementObjectSearcher(mos)
        Try
            For Each drive2 As Management.ManagementObject In mosall.Get()
                ' Each drive has its own Try, so one drive with a missing property does not stop
                ' the rest being logged.
                Try
                    WriteLog("SerialNumber-" & drive2("SerialNumber").ToString().Trim() &
                                 " , InterfaceType- " & drive2("InterfaceType").ToString().Trim() &
                                 " , PNPDeviceID- " & drive2("PNPDeviceID").ToString().Trim() &
                                 " , Name- " & drive2("Name").ToString().Trim() &
                                 " , Model- " & drive2("Model").ToString().Trim() &
                                 " , Manufacturer- " & drive2("Manufacturer").ToString().Trim())

                Catch ex3 As Exception
                    WriteLog("InterfaceType- " & drive2("InterfaceType").ToString().Trim() & ex3.InnerException.StackTrace)
                End Try
            Next

        Catch ex As Exception
            WriteLog("mosall.Get()" & ex.Message)
        End Try

        Try

            For Each netInterface As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces
                'First Try to get the MAC address of a ethernet interFace; only ethernet MAC address
                If netInterface.NetworkInterfaceType = NetworkInterfaceType.Ethernet AndAlso netInterface.OperationalStatus = OperationalStatus.Up Then
                    WriteLog("MAC-Ethernet " & netInterface.GetPhysicalAddress.ToString())
                ElseIf netInterface.NetworkInterfaceType = NetworkInterfaceType.Wireless80211 AndAlso netInterface.OperationalStatus = OperationalStatus.Up Then
                    WriteLog("MAC-Wireless80211 " & netInterface.GetPhysicalAddress.ToString())
                ElseIf netInterface.OperationalStatus = OperationalStatus.Up Then
                    WriteLog("Other Network -" & netInterface.NetworkInterfaceType)
                Else
                    WriteLog("Network Other Down-" & netInterface.NetworkInterfaceType)
                End If
            Next
        Catch ex As Exception
            WriteLog("MAC-" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Gathers the form fields, strips apostrophes from company and address, upper-cases the
    ''' voucher and sends them with the machine identifier to GetRegistrationNumberV2. On success,
    ''' Response is replaced by the service's reply. On a service fault, the fault's Description
    ''' goes into Response.RegistrationNumber for GetMessage to translate. Any other exception is
    ''' discarded and the function returns its default, False.
    ''' </summary>
    Private Function onlineRegistration(ByRef Response As RegistartionInformation) As Boolean
        Dim CompanyName As String = String.Empty
        Dim EmailAddress As String = String.Empty
        Dim Address As String = String.Empty
        Dim ContactNumber As String = String.Empty
        Dim HddSerialNumber As String = String.Empty
        Dim ProductCode As String = String.Empty
        Dim voucherNumber As String = String.Empty
        Dim applicationType As String = String.Empty

        'Then Call the function to get the serial#
        CompanyName = GetCleanData(txtCompany.Text.Trim())
        EmailAddress = txtEMailAddress.Text.Trim()
        Address = GetCleanData(txtAddress.Text.Trim())
        ContactNumber = txtContactNumber.Text.Trim()
        HddSerialNumber = GetHddSerialNumber()
        voucherNumber = txtVoucherNumber.Text.Trim().ToUpper()
        applicationType = "ELVERIO"

        ' An empty machine identifier stops registration before any service call.
        If HddSerialNumber = "" Then
            MsgBox("Online Registration can not continue on this computer, there is technical problem [unique id issue error code 1001]." & vbNewLine & "Please contact elveRio support.")
            Response.RegistrationNumber = ""
            onlineRegistration = False
        Else
            Dim rInfo As New LicensingServicereference.RegistartionInformation
            rInfo.CompanyName = CompanyName
            rInfo.email = EmailAddress
            rInfo.Address = Address
            rInfo.ContactNumber = ContactNumber
            rInfo.VoucherNo = voucherNumber
            rInfo.HddSerialNumber = HddSerialNumber
            rInfo.POSName = POSNames
            rInfo.CDKeys = POSCDKeys
            rInfo.ApplicationType = applicationType

            Try
                Response = licenseClient.GetRegistrationNumberV2(rInfo)
                onlineRegistration = True
            Catch ex As FaultException(Of CustomException)
                Dim ce As FaultException(Of CustomException) = ex
                Response.RegistrationNumber = ce.Detail.Description
                onlineRegistration = False
            Catch ex As Exception
            End Try
        End If

    End Function

    ''' <summary>
    ''' Runs the registration: online voucher check, then field validation in a fixed order where
    ''' the first failure shows one message and focuses its field, then an internet check and a
    ''' confirmation. On success it writes company, voucher and registration code locally, mirrors
    ''' the code into the registry and exits so the next start sees a registered server.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        Dim ExistingCustomer As Boolean = False

        Dim rsPossCompanyName As New ADODB.Recordset
        ' Any company row whose name lacks the default placeholder text marks this as an existing
        ' customer, which changes the voucher rules in ValidateVoucher.
        rsPossCompanyName = getRS("SELECT Company_Name FROM company where company_name not like '%ELVERIO%'")

        ' EOF or BOF on a fresh recordset means no row matched.
        If Not (rsPossCompanyName.EOF Or rsPossCompanyName.BOF) Then
            If Not IsDBNull(rsPossCompanyName.Fields("Company_Name")) Then
                ExistingCustomer = True
            End If
        End If

        ' The voucher is verified online first; a failure shows its own message and nothing below
        ' runs.
        Dim IsVoucherValid As Boolean = ValidateVoucher(ExistingCustomer)
        If IsVoucherValid = True Then
            Dim RegInfo As New LicensingServicereference.RegistartionInformation
            Dim emailAddress As String
            Dim CompanyName As String
            Dim Address As String
            Dim ContactNumber As String
            emailAddress = txtEMailAddress.Text.Trim()
            CompanyName = GetCleanData(txtCompany.Text.Trim())
            Address = GetCleanData(txtAddress.Text.Trim().ToUpper())
            ContactNumber = txtContactNumber.Text.Trim().ToUpper()
            Dim Voucher As String = ""
            Voucher = txtVoucherNumber.Text.Trim().ToUpper()

            ' A disabled company box was filled from the database by
            ' GetRegistrationInfoFromLocalDatabase, so an empty disabled box gets the
            ' voucher-related message instead.
            If txtCompany.Text = "" And txtCompany.Enabled Then
                MsgBox("Please enter Company Name!")
                txtCompany.Focus()
            ElseIf txtCompany.Text.Length = 0 And txtCompany.Enabled = False Then
                MsgBox("Please enter valid " & LblVoucherNumber.Tag & " !")
                txtCompany.Focus()
            ElseIf txtCompany.Text.Trim().Replace(" ", "").ToUpper().Contains("CYRETIA") Then
                MsgBox("Please enter valid Company Name, it can not contain CYRETIA!")
                txtCompany.Focus()
            ElseIf txtCompany.Text.Trim().Replace(" ", "").Contains("=") Then
                MsgBox("Please enter valid Company Name, it can not contain [=]")
                txtCompany.Focus()
            ElseIf txtCompany.Text.Trim().Replace(" ", "").Contains("'") Then
                MsgBox("Apostrophe (') is not allowed in Company Name.")
                txtCompany.Focus()
            ElseIf txtEMailAddress.Text = "" Then
                MsgBox("Please enter Email Address!")
                txtEMailAddress.Focus()
            ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(txtEMailAddress.Text, "\A(?:[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?)\Z", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                MsgBox("Please input valid Email Address!")
                txtEMailAddress.Focus()
            ElseIf txtAddress.Text = "" Then
                MsgBox("Please enter Company Address!")
                txtAddress.Focus()
            ElseIf txtAddress.Text.Trim().Replace(" ", "").Contains("'") Then
                MsgBox("Apostrophe (') is not allowed in Physical Address.")
                txtAddress.Focus()
            ElseIf txtContactNumber.Text = "" Then
                MsgBox("Please enter Contact Number!")
                txtContactNumber.Focus()
            ElseIf txtContactNumber.Text.Length < 10 Then
                MsgBox("Please enter valid Contact Number!")
                txtContactNumber.Focus()
            ElseIf (String.IsNullOrEmpty(txtCompany.Text.Trim()) Or String.IsNullOrEmpty(txtEMailAddress.Text.Trim()) Or
                        String.IsNullOrEmpty(txtAddress.Text.Trim()) Or String.IsNullOrEmpty(txtContactNumber.Text.Trim()) Or
                        String.IsNullOrEmpty(txtVoucherNumber.Text.Trim())) Then
                MsgBox("All fields are mandatory!")
            Else
                ' Existing customers see the voucher-check dialog first; registration continues
                ' once it closes.
                If ExistingCustomer Then
                    frmCheckVoucher.ShowDialog()
                End If

                If Not ConInternet() Then
                    MsgBox("For online registration please connect to internet!")
                Else
                    ' DefaultButton2 makes No the default, so pressing Enter declines.
                    If MsgBox("By Clicking 'Yes' you confirm that your company name is correct and you understand the licensing agreement." & vbNewLine & vbNewLine & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "REGISTRATION") = MsgBoxResult.Yes Then

                        If Not onlineRegistration(RegInfo) Then
                            ' On failure, RegistrationNumber holds the fault text, which
                            ' GetMessage turns into a user message.
                            MsgBox(GetMessage(RegInfo.RegistrationNumber))
                        Else

                            ' Doubling apostrophes escapes them inside the SQL literals. The
                            ' address is not escaped again because GetCleanData has already
                            ' removed its apostrophes.
                            CompanyName = CompanyName.Replace("'", "''")
                            cnnDB.Execute("UPDATE Company SET Company_Email='" & emailAddress.Replace("'", "''") &
                                          "',Company_Name='" & CompanyName &
                                          "',Company_PhysicalAddress='" & Address &
                                          "',Company_Telephone='" & ContactNumber.Replace("'", "''") &
                                          "' WHERE COMPANYID=1")

                            cnnDB.Execute("UPDATE CompanyExt SET Company_VNO='" & RegInfo.VoucherNo.Replace("'", "''") & "' where CompanyID=1")
                            ' The registration code is stored on the server POS row, where
                            ' CheckSecurityOnline and UpdateVersionDetailOnCloud read it later.
                            cnnDB.Execute("UPDATE POS SET POS.POS_Code = '" & RegInfo.RegistrationNumber.Replace("'", "''") & "' WHERE POS_NAME='SERVER'")

                            ' This registry copy is what CheckSecurityOnline checks before
                            ' rebuilding it from the POS table.
                            CreateRegistryForPosCode(RegInfo.RegistrationNumber)
                            MsgBox("Congratulations!  ELVERIO successfully registered - please re-open ELVERIO.")
                            ' SecurityCheck is set and the application exits, so the user restarts
                            ' against the newly stored registration data.
                            LODGE.SecurityCheck = True
                            Application.Exit()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the service's exact, case-sensitive fault texts to user messages and returns unknown
    ''' text unchanged. "invalid Voucher Number" maps to the same text as an already-used voucher.
    ''' </summary>
    Public Function GetMessage(ByVal MessageCode As String) As Object
        Select Case MessageCode
            Case "voucher is already used"
                Return "This voucher number is already used!"
            Case "voucher is not usable, contact CYRETIA support"
                Return "This voucher is not usable, contact CYRETIA support!"
            Case "invalid Voucher Number"
                Return "This voucher number is already used!"
            Case "Company Name already exists"
                Return "Company Name already exists!"
            Case "SQL server error"
                Return "Server not available please try again!"
            Case "registration unsuccessful"
                Return "Registration was unsuccessful please try again!"
            Case "Invalid CD Key."
                Return "Invalid CD Key!"
            Case Else
                Return MessageCode
        End Select

    End Function

    ''' <summary>
    ''' XORs each character of secret with the password character in the matching cycling position.
    ''' The index is lCount Mod length, and when that is 0, CShort(True) = -1 turns it into the
    ''' length. For example, with a 3-character password, positions 1, 2, 3, 4 use characters 1, 2,
    ''' 3, 1. Applying it twice with the same password restores the text. An empty password makes
    ''' Mod divide by zero, and lCount is Short, so secrets longer than 32767 characters overflow.
    ''' </summary>
    Private Function Encrypt(ByVal secret As String, ByVal password As String) As String

        Dim asc2 As String
        Dim lPWlen As Integer = Len(password)
        Dim lCount As Short

        For lCount = 1 To Len(secret)

            asc2 = Asc(Mid(password, ((lCount Mod lPWlen) - (lPWlen * CShort((((lCount Mod lPWlen) = 0))))), 1))
            Mid(secret, lCount, 1) = Chr(Asc(Mid(secret, lCount, 1)) Xor asc2)

        Next

        Encrypt = secret

    End Function

    Public Function ConInternet() As Boolean
        Return CheckInternetConnection()
    End Function


    ''' <summary>
    ''' Main startup license check. It returns True at once on client machines, and also when the
    ''' database is not in the default server folder and no default data file exists there.
    ''' Otherwise it needs exactly one server POS row, reads the stored code, company and voucher,
    ''' checks the company name against the cloud, then asks the service to validate the
    ''' registration. It returns False when a move, piracy or unregistered path is taken.
    ''' </summary>
    Public Function CheckSecurityOnline() As Boolean

        If IsClinet() Then
            Return True
        End If

        Dim serverPath As String = modRecordSet.serverPath

        ' Both conditions must hold: the server path lacks the default folder and neither default
        ' database file is present.
        If Not serverPath.Contains("c:\4LodgeServer\") Then
            If Not (IO.File.Exists("c:\4LodgeServer\SQLData\[4LODGE].mdf") Or IO.File.Exists("c:\4LodgeServer\SQLData\4LODGE.mdf")) Then
                SecurityCheck = True
                Return True
            End If
        End If

        getLoginDate()
        Dim IsAddressSame As Boolean = False
        Dim CompanyName As String = String.Empty
        Dim oofficeAddress As String = String.Empty
        Dim oofficeTelephoneNo As String = String.Empty

        Dim rsLNK_POS As New ADODB.Recordset
        Dim rsLNK_Com As New ADODB.Recordset
        Dim rsLNK_ExtCom As New ADODB.Recordset
        Dim voucherNumber As String = String.Empty
        Dim hddSerialNumber As String = String.Empty
        Dim regCode As String = String.Empty
        ' Every Exit Function returns the Boolean default, False.
        If Not openConnection() Then Exit Function
        ' CheckServerIPAddress also sets ServerPOSName, which the registry fallback below relies
        ' on.
        If Not CheckServerIPAddress() Then
            MsgBox("Seems server IP Address is not set to localhost application will now exit!")
            Application.Exit()
            Exit Function
        End If

        rsLNK_POS = getRS("SELECT * From POS where POS_IPAddress='localhost' or POS_Name='server'")

        If rsLNK_POS.RecordCount <> 0 Then
            ' A null code means this server was never registered. With internet, the form switches
            ' to register-or-later mode, and Exit is disabled so a choice has to be made.
            If IsDBNull(rsLNK_POS.Fields("POS_Code").Value) Then
                If ConInternet() Then
                    cmdExit.Enabled = False
                    cmdRegisterLater.Visible = True
                    LoadLanguage()
                    LicenseMgmt.CheckDateAndShowDialouge()
                Else
                    MsgBox("To register your software internet connection is required, please connect to internet and try again!")
                    Application.Exit()
                End If
                Exit Function
            End If

            rsLNK_Com = getRS("SELECT * From company where companyid=1")
            rsLNK_ExtCom = getRS("SELECT * From companyExt where companyid=1")
            If rsLNK_Com.RecordCount = 0 Then
                Exit Function
            End If

            CompanyName = rsLNK_Com.Fields("Company_Name").Value

            If Not IsDBNull(rsLNK_Com.Fields("Company_PhysicalAddress").Value) Then
                oofficeAddress = IIf(String.IsNullOrWhiteSpace(rsLNK_Com.Fields("Company_PhysicalAddress").Value) = True, "NA", rsLNK_Com.Fields("Company_PhysicalAddress").Value)
            Else
                oofficeAddress = "NA"
            End If

            If Not IsDBNull(rsLNK_Com.Fields("Company_Telephone").Value) Then
                oofficeTelephoneNo = IIf(String.IsNullOrWhiteSpace(rsLNK_Com.Fields("Company_Telephone").Value) = True, "0", rsLNK_Com.Fields("Company_Telephone").Value)
            Else
                oofficeTelephoneNo = "0"
            End If

            regCode = rsLNK_POS.Fields("POS_Code").Value
            Try
                ' Reading a field on an empty CompanyExt recordset raises an error. That routes an
                ' install without a voucher row to the registration options instead of validation.
                voucherNumber = rsLNK_ExtCom.Fields("Company_VNO").Value
            Catch ex As Exception
                If ConInternet() Then
                    voucherNumber = ""
                    cmdRegisterLater.Visible = True
                    LoadLanguage()
                    LicenseMgmt.CheckDateAndShowDialouge()
                End If
                Exit Function
            End Try

            hddSerialNumber = GetHddSerialNumber()
        End If

        'verufy regi.
        Dim registartionInfo As New RegistartionInfo
        registartionInfo.CompanyName = CompanyName
        registartionInfo.Address = oofficeAddress
        registartionInfo.ContactNumber = oofficeTelephoneNo
        registartionInfo.VoucherNo = voucherNumber
        registartionInfo.HddSerialNumber = hddSerialNumber
        registartionInfo.RegistrationNumber = regCode
        ' Passing True includes the server row. If POS codes are not all distinct, GetPOSCode
        ' shows the piracy message and returns Nothing.
        registartionInfo.posNameCode = GetPOSCode(True)

        Try
            Dim poslist As Dictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)()
            Dim serverValidity As Boolean
            Dim posValidity As Boolean

            Try

                Dim registrationDetailsResponse As RegistartionInfo = licenseClient.LicenseMoveGetRegistrationDetails(voucherNumber)
                ' Environment.Exit ends the process immediately, so the surrounding Catch never
                ' runs for these two checks. Other service errors only show a message, and
                ' validation continues.
                If String.IsNullOrEmpty(registrationDetailsResponse.CompanyName) Then
                    MsgBox(PiracyMessage)
                    Environment.Exit(0)
                End If
                ' The names are compared after trimming and lower-casing, so differences in case
                ' or outer spaces are accepted.
                If Not Trim(CompanyName).ToLower() = Trim(registrationDetailsResponse.CompanyName).ToLower() Then
                    MsgBox("Your Company name does not match the registered name for this voucher. Please change the company name back as received on the registered email you have received at time of registration." & Environment.NewLine & "Your database company name -" & CompanyName & Environment.NewLine & "Your Registered company name - " & registrationDetailsResponse.CompanyName & Environment.NewLine & "Company name must be same.")
                    Environment.Exit(0)
                End If
            Catch ex As Exception
                MsgBox("Error while validating company name from cloud!" & vbNewLine & ex.Message)
            End Try

            ' The service returns validity flags under the keys "Server" and "POS".
            poslist = licenseClient.ValidateRegistrationNumber(registartionInfo)

            If poslist.TryGetValue("Server", serverValidity) = True Then
                poslist("Server") = serverValidity
            End If

            If poslist.TryGetValue("POS", posValidity) = True Then
                poslist("POS") = posValidity
            End If


            Dim CompanyRegName As String = ""
            Dim CompanyRegEmail As String = ""
            Dim CompanyRegDate As String = ""
            Dim VoucherDisplay As String
            Dim NoOfMove As Integer = 0
            ' If either key is missing, indexing throws KeyNotFoundException, which the outer
            ' Catch turns into False. The cases are: Server False with POS True means the database
            ' was moved and takes the move path; POS False means an unlicensed terminal; Server
            ' False alone means an invalid server license.
            If poslist("Server") = False And poslist("POS") = True Then
                Dim moveAllow As String

                ' Only the status strings handled in the Select below produce a dialog; any other
                ' value falls through to the common failure exit.
                moveAllow = licenseClient.LicenseMoveStatus(registartionInfo)
                VoucherDisplay = vbNewLine & vbNewLine & "Server Voucher No : " & voucherNumber
                ' Voucher details are added to the dialogs only when the remote database lookup
                ' succeeds.
                Dim VouSuccess As Boolean = GetVoucherEmailInfo(registartionInfo.VoucherNo, CompanyRegName, CompanyRegEmail, CompanyRegDate, NoOfMove)

                If VouSuccess Then
                    VoucherDisplay = VoucherDisplay & vbNewLine & "Company Name : " & CompanyRegName
                    VoucherDisplay = VoucherDisplay & vbNewLine & "Registered Email : " & CompanyRegEmail
                    VoucherDisplay = VoucherDisplay & vbNewLine & "Registration Date : " & CompanyRegDate
                    VoucherDisplay = VoucherDisplay & vbNewLine & "Number of License Moves : " & NoOfMove
                End If

                Select Case moveAllow
                    Case "allowed"
                        Dim ret As DialogResult = MsgBox("It seems your registered database has been moved to new PC, would you like to move the license to this PC?", MsgBoxStyle.YesNo)

                        If ret = DialogResult.Yes Then
                            licenseClient.SendMailtoMoveLicense(registartionInfo.VoucherNo)
                            MsgBox("A mail has been sent for license move confirmation to your registered mail address. Please click on the link given in the mail to confirm." & vbNewLine & "Your registration details are as follows:" & VoucherDisplay)
                        End If
                    Case "not allowed"
                        MsgBox("It seems your registered database has been moved to new PC, no more moves available, please contact ELVERIO support!")
                    Case "max allowed moves done"
                        MsgBox("You have already reached to maximum allowed moves possible, no further moves available, please contact ELVERIO support!")
                    Case "Request Confirmed"
                        Dim ret As DialogResult = MsgBox("Please confirm that you wish to move your ELVERIO server licence to this pc.", MsgBoxStyle.YesNo)

                        If ret = DialogResult.Yes Then
                            ' Only the reply "moved" counts as success. The server code is then
                            ' re-read from the local POS table and mirrored into the registry.
                            moveAllow = licenseClient.LicenseMoveRequest(registartionInfo)

                            If moveAllow = "moved" Then
                                MsgBox("License has been moved successfully to this PC." & vbNewLine & "Please open your ELVERIO again.")

                                Dim rsPOS_Code As New ADODB.Recordset
                                rsPOS_Code = getRS("select * from pos where pos_name='server' or POS_IPAddress='localhost'")
                                Dim POS_Code$ = String.Empty
                                If Not (rsPOS_Code.EOF Or rsPOS_Code.BOF) Then
                                    POS_Code = rsPOS_Code.Fields("POS_Code").Value.ToString
                                    CreateRegistryForPosCode(POS_Code)
                                End If
                            Else
                                MsgBox("License could not be moved to this PC, please try again or contact ELVERIO support")
                            End If
                        End If
                    Case "Request Initiated"
                        MsgBox("A license move request has already been made and waiting for approval. Please check your mailbox and confirm. Your registration details are as follows:" & VoucherDisplay)
                End Select

                ' Every failing branch calls frmAddGuest.Command2_Click and returns False, so
                ' SecurityCheck is not set by this method on those paths.
                frmAddGuest.Command2_Click(Nothing, Nothing)
                Return False
            ElseIf poslist("POS") = False Then
                MsgBox("Piracy detected ! " & Environment.NewLine & "System has found a POS on your database that has no valid voucher. Please contact ELVERIO support", MsgBoxStyle.Information)
                frmAddGuest.Command2_Click(Nothing, Nothing)
                Return False
            ElseIf poslist("Server") = False Then
                MsgBox(PiracyMessage)
                frmAddGuest.Command2_Click(Nothing, Nothing)
                Return False

            End If

            ' GetValue returns the "" default when the value is absent and Nothing when the key is
            ' absent; IsNullOrWhiteSpace covers both.
            Dim RegistryPosCode As String = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "PosCode", "")
            If String.IsNullOrWhiteSpace(RegistryPosCode) Then 'if the registry is empty
                'then update our server code
                Dim rsPOS_Code As New ADODB.Recordset
                ' The server row is found by the name CheckServerIPAddress stored earlier in this
                ' call.
                rsPOS_Code = getRS("select * from pos where pos_name='" & ServerPOSName.Replace("'", "''") & "'")
                CreateRegistryForPosCode(rsPOS_Code.Fields("POS_Code").Value)
            End If

            ' Reached only when both flags are True: the check passes and the verification date is
            ' refreshed.
            SecurityCheck = True

            'update verification date
            LicenseMgmt.UpdateVerificationDate()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every apostrophe and turns Nothing or empty input into "". For example, "O'Neil Ltd"
    ''' becomes "ONeil Ltd". The result is typed Object, so callers assigning it to a String rely on
    ''' run-time conversion.
    ''' </summary>
    Public Function GetCleanData(ByVal data As String) As Object
        If Not String.IsNullOrEmpty(data) Then
            If data.Contains("'") Then
                Return data.Replace("'", "")
            Else
                Return data
            End If
        Else
            Return ""
        End If
    End Function

    Private Sub frmRegister_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Esc (27) is routed to the exit handler and the key is zeroed; a zero key marks the event
        ' handled so nothing is typed.
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        If keyAscii = 27 Then
            keyAscii = 0
            cmdExit_Click(cmdExit, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Pre-fills the form from the local database when any POS row exists, and warns when the trial
    ''' has expired. Unless the ReRegistration registry value is set, a voucher already stored in
    ''' CompanyExt starts ReRegistration and then exits the application whatever its result.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs1 = New ADODB.Recordset
        rs1 = getRS("SELECT count(*) as POSCount FROM pos;")

        If Not (rs1.EOF Or rs1.BOF) Then
            If rs1.Fields("POSCount").Value >= 1 Then
                GetRegistrationInfoFromLocalDatabase()
            End If
        End If

        If TrialExpired Then
            lbl_Trial.Text = "Your trial version has expired, still you can use the software by clicking [Register Later] button. This will allow you to use the demo version of this software, which is fully functional except that you will not be able to do Day End."
            lbl_Trial.ForeColor = Color.Red
        End If

        Dim reReg$ = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "ReRegistration", "")
        ' An absent or empty value counts as 0, which also keeps CInt from failing on "".
        ' ReRegistration writes "1" after sending the confirmation mail, so the next load skips
        ' this block.
        If reReg = "" Then reReg = 0
        If CInt(reReg) = 0 Then
            rs1 = getRS("SELECT* FROM CompanyExt;")

            If rs1.RecordCount > 0 Then
                If Not IsDBNull(rs1.Fields("Company_VNO").Value) Then
                    txtVoucherNumber.Text = rs1.Fields("Company_VNO").Value
                    ReRegistration()
                    Application.Exit()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies company details into the form unless the stored name contains the default
    ''' placeholder. Company and address boxes are locked once filled, while email and phone stay
    ''' editable. DBNull values convert to empty text, so they leave the existing box text
    ''' unchanged. Any non-zero RecordCount, including -1 for an unknown count, counts as True here.
    ''' </summary>
    Public Sub GetRegistrationInfoFromLocalDatabase()
        Dim rs = New ADODB.Recordset
        rs = getRS("SELECT Company_Name,Company_PhysicalAddress,Company_Telephone,Company_Email FROM company;")
        If rs.RecordCount Then
            If Not (rs.Fields("Company_Name").Value).ToString().ToUpper().Contains("ELVERIO") Then
                txtCompany.Text = IIf((rs.Fields("Company_Name").Value).ToString().Length > 0, (rs.Fields("Company_Name").Value).ToString(), txtCompany.Text)
                txtAddress.Text = IIf((rs.Fields("Company_PhysicalAddress").Value).ToString().Length > 0, (rs.Fields("Company_PhysicalAddress").Value).ToString(), txtAddress.Text)
                txtContactNumber.Text = IIf((rs.Fields("Company_Telephone").Value).ToString().Length > 0, (rs.Fields("Company_Telephone").Value).ToString(), txtContactNumber.Text)
                txtEMailAddress.Text = IIf((rs.Fields("Company_Email").Value).ToString().Length > 0, (rs.Fields("Company_Email").Value).ToString(), txtEMailAddress.Text)

                txtCompany.Enabled = IIf(txtCompany.Text.Length > 0, False, True)
                txtAddress.Enabled = IIf(txtAddress.Text.Length > 0, False, True)
                txtEMailAddress.Enabled = True
                txtContactNumber.Enabled = True
            End If
        End If
    End Sub

    Friend Sub cmdRegisterLater_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRegisterLater.Click
        ' Runs the trial checks and sets SecurityCheck so startup continues without registration.
        LicenseMgmt.IsApplicationTrial()
        LicenseMgmt.CheckTrialValidity()
        LODGE.SecurityCheck = True
        ' Ends ShowDialog as hiding does on Windows: under Mono a modal form only hidden leaves the windows under it disabled.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only for a usable voucher. Empty input or no internet returns False after a
    ''' message. For existing customers, the voucher must be valid and not yet bound to a company.
    ''' For new customers, it must be valid and not sold. For example, a valid and sold voucher from
    ''' a new customer gives "already used".
    ''' </summary>
    Private Function ValidateVoucher(Optional ByVal ExistingCustomer As Boolean = False) As Boolean
        Dim IsValidVoucher As Boolean = True
        Dim CheckVoucher As VoucherInfo

        If txtVoucherNumber.Text = "" Then
            MsgBox("Please enter Voucher Number!")
            txtVoucherNumber.Focus()
            IsValidVoucher = False
            Return IsValidVoucher
        End If


        If Not CheckInternetConnection() Then
            IsValidVoucher = False
            MsgBox("Please check your internet connection!")
        Else
            CheckVoucher = VerifyVoucherNumber(txtVoucherNumber.Text)

            If ExistingCustomer Then
                ' This rule looks only at validity and the bound company name; isVoucherSold is
                ' not consulted for existing customers.
                If Not (CheckVoucher.isValidVoucher And CheckVoucher.CompanyName = "") Then
                    If CheckVoucher.CompanyName <> "" Then
                        MsgBox("Voucher number can not be used, it is already used!")
                    ElseIf Not CheckVoucher.isValidVoucher Then
                        MsgBox("Voucher number is not valid!")
                    End If
                    IsValidVoucher = False
                End If
            Else
                If CheckVoucher.isVoucherSold = False And CheckVoucher.isValidVoucher = True Then
                    ' Do nothing
                Else
                    If CheckVoucher.isValidVoucher = False Then
                        MsgBox("Voucher number is not valid!")
                    End If
                    If CheckVoucher.isValidVoucher = True And CheckVoucher.isVoucherSold = True Then
                        MsgBox("Voucher number can not be used for registration it's already used!")
                    End If
                    IsValidVoucher = False
                End If
            End If

            Return IsValidVoucher
        End If
    End Function

    ''' <summary>
    ''' Applies the existing-customer rule from ValidateVoucher to the text box value: the voucher
    ''' must be valid and not yet bound to a company.
    ''' </summary>
    Private Function ValidateVoucherForLicenseMove(VoucherNumber As String) As Boolean
        Dim IsValidVoucher As Boolean = True
        Dim CheckVoucher As VoucherInfo

        If txtVoucherNumber.Text = "" Then
            MsgBox("Please enter Voucher Number!")
            txtVoucherNumber.Focus()
            IsValidVoucher = False
            Return IsValidVoucher
        End If

        If Not CheckInternetConnection() Then
            IsValidVoucher = False
            MsgBox("Please check your internet connection!")
        Else
            CheckVoucher = VerifyVoucherNumber(txtVoucherNumber.Text)
            If Not (CheckVoucher.isValidVoucher And CheckVoucher.CompanyName = "") Then
                If CheckVoucher.CompanyName <> "" Then
                    MsgBox("Voucher number can not be used, it is already used!")
                ElseIf Not CheckVoucher.isValidVoucher Then
                    MsgBox("Voucher number is not valid!")
                End If
                IsValidVoucher = False
            End If

            Return IsValidVoucher
        End If
    End Function

    ''' <summary>
    ''' Builds a POS_Name to POS_Code map, with or without the server row. It needs at least as many
    ''' distinct codes as POS rows, meaning every row has its own code. For example, three rows with
    ''' codes A, B, B give 2 distinct codes against 3 rows, so the piracy path runs and Nothing is
    ''' returned. A duplicate POS_Name makes Add throw; the Catch shows an error and Nothing is
    ''' returned.
    ''' </summary>
    Public Function GetPOSCode(Optional ByVal IncludeServer As Boolean = False) As Dictionary(Of String, String)
        Dim contentCollector As String = ""
        Dim posNumebrs As Dictionary(Of String, String) = New Dictionary(Of String, String)()
        Dim checkForRegCode As Dictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)()

        Try
            Dim posDt As ADODB.Recordset = New ADODB.Recordset
            Dim CountPOS As ADODB.Recordset = New ADODB.Recordset
            Dim regCodeDt As ADODB.Recordset = New ADODB.Recordset

            If Not IncludeServer Then
                posDt = getRS("Select * from POS where POS_Name <>'server' and POS_IPAddress<>'localhost' order by POSID")
                CountPOS = getRS("Select COUNT(*) As PosCount from POS where POS_Name <>'server' and POS_IPAddress<>'localhost'")
                regCodeDt = getRS("Select Distinct POS_Code from POS where POS_Name <>'server' and POS_IPAddress<>'localhost'")
            Else
                posDt = getRS("Select * from POS order by POSID")
                CountPOS = getRS("Select COUNT(*) As PosCount from POS")
                regCodeDt = getRS("Select Distinct POS_Code from POS")
            End If

            If regCodeDt.RecordCount >= CountPOS.Fields("PosCount").Value Then
                If (posDt.RecordCount > 0) Then
                    While Not posDt.EOF
                        posNumebrs.Add(posDt.Fields("POS_Name").Value.ToString(), posDt.Fields("POS_Code").Value.ToString())
                        posDt.MoveNext()
                    End While

                    If posDt.RecordCount > 0 And posDt.EOF = True Then
                        posDt.MoveFirst()
                    End If
                End If
                GetPOSCode = posNumebrs
            Else
                GoTo PiracyDetection
            End If
        Catch ex As Exception
            MsgBox("There occured some error while licensing ELVERIO, please contact ELVERIO support!" & vbNewLine & ex.Message)
        End Try
        Exit Function

PiracyDetection:
        MsgBox("Piracy detected - please contact your ELVERIO Support team", MsgBoxStyle.Exclamation, "ELVERIO REGISTRATION")
        frmAddGuest.Command2_Click(Nothing, Nothing)

    End Function

    Private Sub txtContactNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtContactNumber.KeyPress
        ' Only backspace (8) and the digits 0–9 (48–57) get through; every other key is
        ' suppressed.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

#Region "Change for Serial register"


    ''' <summary>
    ''' Passes only when exactly one row is marked localhost or named 'server', and stores that
    ''' row's name in ServerPOSName. For example, one row named server and a different row at
    ''' localhost give a count of 2 and fail.
    ''' </summary>
    Public Function CheckServerIPAddress() As Boolean
        Dim rs1 = New ADODB.Recordset
        rs1 = getRS("SELECT count(*) as ServerCount FROM pos WHERE POS_IPAddress='localhost' or POS_Name='server'")

        If rs1.Fields("ServerCount").Value = 1 Then
            rs1 = getRS("SELECT POS_Name FROM pos WHERE POS_IPAddress='localhost' or POS_Name='server'")
            ServerPOSName = rs1.Fields("POS_Name").Value
            CheckServerIPAddress = True
        Else
            CheckServerIPAddress = False
        End If
    End Function

#End Region

    Private Sub lnkLicenseAgreement_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLicenseAgreement.LinkClicked
        Dim objfrm = New frmRegisterAgree()
        objfrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles a voucher that is already registered elsewhere. It sends the voucher, the machine
    ''' identifier and the non-server POS map with empty company details, then acts on the move
    ''' status. It returns False for the refusal and pending statuses; "allowed", "Request
    ''' Confirmed" and any unlisted status keep True.
    ''' </summary>
    Private Function ReRegistration() As Boolean
        Dim VoucherNo As String = Trim(txtVoucherNumber.Text)
        Dim RegInfo = New RegistartionInfo()
        RegInfo.CompanyName = ""
        RegInfo.Address = ""
        RegInfo.ContactNumber = ""
        RegInfo.VoucherNo = VoucherNo
        RegInfo.HddSerialNumber = GetHddSerialNumber()
        RegInfo.RegistrationNumber = ""

        ' GetPOSCode with its default excludes the server row, unlike the call in
        ' CheckSecurityOnline.
        RegInfo.posNameCode = GetPOSCode()

        Dim moveAllow As String
        moveAllow = licenseClient.LicenseMoveStatus(RegInfo)
        ' Set before the status is examined, so statuses not matched below leave the result True.
        ReRegistration = True

        Dim CompanyRegName As String = ""
        Dim CompanyRegEmail As String = ""
        Dim CompanyRegDate As String = ""
        Dim VoucherDisplay As String
        Dim NoOfMove As Integer = 0
        VoucherDisplay = vbNewLine & vbNewLine & "Server Voucher No : " & VoucherNo
        Dim VouSuccess As Boolean = GetVoucherEmailInfo(VoucherNo, CompanyRegName, CompanyRegEmail, CompanyRegDate, NoOfMove)
        If VouSuccess Then
            VoucherDisplay = VoucherDisplay & vbNewLine & "Company Name : " & CompanyRegName
            VoucherDisplay = VoucherDisplay & vbNewLine & "Registered Email : " & CompanyRegEmail
            VoucherDisplay = VoucherDisplay & vbNewLine & "Registration Date : " & CompanyRegDate
            VoucherDisplay = VoucherDisplay & vbNewLine & "Number of License Moves : " & NoOfMove
        End If

        Select Case moveAllow
            Case "allowed"
                ' After the confirmation mail, the voucher is stored locally and the registry flag
                ' "1" stops frmRegister_Load from starting this again.
                licenseClient.SendMailtoReRegistration(RegInfo.VoucherNo)
                MsgBox("This voucher has already been activated. An email will be sent to the registered email address. If this is you, simply click on the link provided in the email. Your registration details are as follows:" & VoucherDisplay)
                cnnDB.Execute("UPDATE CompanyExt SET Company_VNO='" & VoucherNo.Replace("'", "''") & "' where CompanyID=1")
                Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "ReRegistration", "1")
            Case "not allowed"
                MsgBox("This voucher number cannot be used for registration, please contact ELVERIO support!")
                ReRegistration = False
            Case "max allowed moves done"
                MsgBox("You have already reached to maximum allowed moves possible, no further moves available, please contact ELVERIO support!")
                ReRegistration = False
            Case "company not found"
                MsgBox("No registered company is found against this voucher number, please contact ELVERIO support!")
                ReRegistration = False
            Case "Request Initiated"
                MsgBox("A request for the re-registration is received, please verify the request from your mailbox. Your registration details are as follows:" & VoucherDisplay)
                ReRegistration = False
            Case "Request Confirmed"
                moveAllow = licenseClient.LicenseMoveRequest(RegInfo)

                'Get updated Registration info from Licensing server to populate the DB with new company details
                Dim regiMoveInfo As RegistartionInfo
                regiMoveInfo = licenseClient.LicenseMoveGetRegistrationDetails(VoucherNo)

                ' The local company and POS tables are rewritten from the cloud record before the
                ' move result is examined.
                PopultateDatabaseWithRegistartionInfo(regiMoveInfo)

                If moveAllow = "moved" Then
                    MsgBox("License has been Re-registered successfully to this PC." & vbNewLine & "Please open your ELVERIO again.")
                    ' Clearing the flag to "" sends the next load back through the ReRegistration
                    ' check in frmRegister_Load.
                    Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "ReRegistration", "")
                Else
                    MsgBox("License could not be moved to this PC, please try again or contact ELVERIO support")
                End If
        End Select

    End Function


    ''' <summary>
    ''' Returns the registered email prefixed with " : " for display, or "" when offline, not found
    ''' or on any error.
    ''' </summary>
    Public Function GetVoucherEmail(ByVal StrVoucherNo As String) As String
        GetVoucherEmail = ""
        Try
            If CheckInternetConnection() Then
                If GetConnection() Then

                    Dim strSqltemp As String = "Select IsNull(Company_Email,'') As Company_Email From Company  Where CompanyId=(Select CompanyId From CompanyVoucher Where VoucherNumber=@VoucherNumber)"
                    Using Dadp As New System.Data.SqlClient.SqlDataAdapter(strSqltemp, cn)
                        Dadp.SelectCommand.Parameters.AddWithValue("@VoucherNumber", If(StrVoucherNo, ""))
                        Using dataTemp As New DataTable
                            Dadp.Fill(dataTemp)
                            If dataTemp.Rows.Count > 0 Then
                                GetVoucherEmail = " : " & dataTemp.Rows(0)("Company_Email")
                            End If
                        End Using
                    End Using
                End If
            End If
        Catch ex As Exception
            GetVoucherEmail = ""
        Finally
            Try
                cn.Close()
            Catch ex As Exception
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Overwrites company row 1 from the cloud record and stores its registration number in
    ''' Company_RePrintVN. It then deletes every POS row and inserts one per posNameCode entry, with
    ''' POSID counting from 1, a fixed address prefix plus the POSID, declaration ID equal to POSID
    ''' and a float of 500. Finally the server row is marked localhost. For example, entries server
    ''' and Till1 become POSIDs 1 and 2, and the server row then gets localhost.
    ''' </summary>
    Public Function PopultateDatabaseWithRegistartionInfo(refInfo As RegistartionInfo)

        ' Update Registartion info
        cnnDB.Execute("UPDATE Company SET Company_Email='" & refInfo.email.Replace("'", "''") &
                        "',Company_Name='" & refInfo.CompanyName.Replace("'", "''") &
                        "',Company_PhysicalAddress='" & refInfo.Address.Replace("'", "''") &
                        "',Company_Telephone='" & refInfo.ContactNumber.Replace("'", "''") &
                        "' WHERE COMPANYID=1")

        ' Update reregistration code
        cnnDB.Execute("UPDATE Company SET Company.Company_RePrintVN = '" & refInfo.RegistrationNumber.Replace("'", "''") & "' WHERE COMPANYID=1")

        cnnDB.Execute("delete from POS")

        Dim posID As Integer = 1

        For Each item As KeyValuePair(Of String, String) In refInfo.posNameCode
            cnnDB.Execute("insert into POS (POSID,POS_Code,POS_Name,POS_IPAddress,POS_DeclarationID,POS_Float) values" +
                          "(" & posID & ", '" & item.Value.Replace("'", "''") & "', '" & item.Key.Replace("'", "''") & "','192.200.12." & posID & "'," & posID & ", " & 500 & ")")
            posID = posID + 1
        Next

        Dim rs = New ADODB.Recordset
        rs = getRS("SELECT count(*) as ServerCount FROM pos WHERE POS_Name='server'")

        ' With no row named 'server', POSID 1 (the first inserted entry) is taken as the server.
        If rs.Fields("ServerCount").Value = 0 Then
            'assumed 1 is always serverId
            cnnDB.Execute("Update POS set POS_IPAddress='localhost' where POSID=1")
        Else
            cnnDB.Execute("Update POS set POS_IPAddress='localhost' WHERE POS_Name='server'")
        End If
    End Function


#Region "Check Trial Version"

    ''' <summary>
    ''' Offline check for terminals. It decrypts the last verification date from CompanyExt.VeriDt
    ''' and exits when it is older than 30 days before today's UTC date. Exactly 30 days ago at
    ''' midnight compares equal and passes; 31 days fails. A null date exits. An unparseable date
    ''' takes neither branch and leaves SecurityCheck unchanged. The function returns False on every
    ''' path.
    ''' </summary>
    Friend Function VerifyLicenseOfflineOnTerminal() As Boolean
        Dim rsLocal As ADODB.Recordset
        Dim dtLocal As String = ""
        Dim dt As DateTime
        Try

            rsLocal = getRS("Select * from CompanyExt where companyId=1 ")
            If Not IsDBNull(rsLocal.Fields("VeriDt").Value) Then
                dtLocal = Encryption64.decryptString(rsLocal.Fields("VeriDt").Value)
                If DateTime.TryParse(dtLocal, dt) Then
                    If DateTime.Compare(dt, DateTime.UtcNow.Date.AddDays(-30)) < 0 Then
                        MsgBox(LicenseReverifyTerminal_Message)
                        Application.Exit()
                    Else
                        LODGE.SecurityCheck = True
                        FrmAbout.XPVer()
                    End If
                End If
            Else
                MsgBox(LicenseReverifyTerminal_Message)
                Application.Exit()
            End If

        Catch ex As Exception
            MsgBox("There occured an error!" + vbNewLine + ex.Message)
            Application.Exit()
        End Try
        Exit Function

    End Function

#End Region

    Friend Sub WriteLog(ByVal LogText As String)
        Try
            ' One file per day, named with the day, the current culture's abbreviated month and
            ' the year. AppendText creates the file but not the folder, so a missing folder shows
            ' a message box on every call.
            Dim sw As IO.StreamWriter = IO.File.AppendText("c:\Temp4POS\HDDDetect" & DateTime.Today.ToString("dd-MMM-yyyy") & ".log")
            Using sw
                sw.WriteLine(DateTime.Now.ToString() & vbTab & LogText)
            End Using
        Catch ex As Exception
            MsgBox("Logging Exception" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When the voucher box is left holding a valid voucher already bound to a company,
    ''' ReRegistration runs and the application exits whatever the result. Vouchers that are empty,
    ''' invalid or unbound pass through untouched.
    ''' </summary>
    Private Sub txtVoucherNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtVoucherNumber.Validating

        Try
            If Not Trim(txtVoucherNumber.Text) = "" Then
                Dim CheckVoucher As VoucherInfo
                CheckVoucher = VerifyVoucherNumber(txtVoucherNumber.Text)
                If CheckVoucher.isValidVoucher = True AndAlso CheckVoucher.CompanyName <> "" Then
                    If Not ReRegistration() Then
                        e.Cancel = True
                    End If
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured an error while Re-Registration. " + ex.Message)
        End Try
    End Sub
End Class
