Imports _4POSCommon
Imports System.Security.AccessControl
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.Threading
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Printing


Friend Class frmAddGuest
    Inherits System.Windows.Forms.Form
    Public beat, f, d, b, way, seed, sw1, eks, a, c, e As Object
    Public G, x As Object
    Public z As Short
    Public ron As String
    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure
    Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFillAttribute As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure

    Private Const ODBC_ADD_DSN As Short = 1 ' Add data source
    Private Const ODBC_REMOVE_DSN As Short = 3 ' Remove data source
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Private Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
    Private Const NORMAL_PRIORITY_CLASS As Integer = &H20
    Private Const INFINITE As Short = -1&

    Private Function ExecCmd(ByRef cmdline As String)
        Dim proc As PROCESS_INFORMATION
        Dim ret As Integer
        Dim start As STARTUPINFO

        ' Initialize the STARTUPINFO structure: 
        start.cb = Len(start)

        ' Start the shelled application: 
        ret = CreateProcessA("", cmdline, 0, 0, 1, NORMAL_PRIORITY_CLASS, 0, "", start, proc)
        ' Wait for the shelled application to finish: 
        ret = WaitForSingleObject(proc.hProcess, 1)
        Call GetExitCodeProcess(proc.hProcess, ret)
        Call CloseHandle(proc.hThread)
        Call CloseHandle(proc.hProcess)
        ExecCmd = ret
    End Function
    Private Function AddDSN(ByVal strDSN As String, ByVal strDescription As String, ByVal ServerName As String, ByVal UserName As String, ByVal Password As String, Optional ByVal Del As Boolean = False) As Boolean
        Try
            Dim strDatabase As String
            Dim strKey As String
            Dim strDriver As String
            Dim strRoot As String
            Dim strAttributes As String
            Dim strServer As String
            Dim windowsAuth As Boolean
            strDriver = "SQL Server"
            strAttributes = "4Lodge"
            strDatabase = "4Lodge"
            strDescription = "4Lodge Database"
            strServer = ServerName
            windowsAuth = False
            strRoot = "SOFTWARE\\ODBC\\ODBC.INI\\"
            strKey = "C:\\WINDOWS\\System32\\sqlsrv32.dll"

            If Del = True Then
                My.Computer.Registry.CurrentUser.DeleteSubKey(strRoot & strAttributes)
            Else
                Dim Key As Microsoft.Win32.RegistryKey
                Key = My.Computer.Registry.CurrentUser.CreateSubKey(strRoot & "ODBC Data Sources")
                Key.SetValue(strAttributes, strDriver)
                Key = My.Computer.Registry.CurrentUser.CreateSubKey(strRoot & strAttributes)
                Key.SetValue("Database", strDatabase)
                Key.SetValue("Description", strDescription)
                Key.SetValue("Driver", strKey)
                Key.SetValue("LastUser", UserName)
                Key.SetValue("Server", ServerName)
                Key.SetValue("Database", strDatabase)
                Key.SetValue("UserName", UserName)
                Key.SetValue("Password", Password)
                Key.SetValue("Trusted_Connection", IIf(windowsAuth, "Yes", "No")) 'Set To "Yes" to Use Windows Authentication    
            End If
            AddDSN = True
        Catch ex As Exception
            AddDSN = False
            MsgBox("Error While Creating DSN " + ex.Message)
        End Try
    End Function
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            Dim blnRestoredDB As Boolean
            Call check_RS()
            Dim strSql As String
            strSql = "select * from user_login where user_name = '" & Replace(Text1.Text, "'", "''") & "' and user_password = '" & Replace(Text2.Text, "'", "''") & "'"
            rs = getRSL(strSql)
            Dim file As Scripting.FileSystemObject
            Dim ds As DataSet
            Dim da As OleDb.OleDbDataAdapter
            file = New Scripting.FileSystemObject

            If rs.RecordCount > 0 Then
                userLogin = rs.Fields("user_name").Value

                frmMain.gUpBit = IIf(IsDBNull(rs.Fields("UpdateSecurityBit").Value), 0, rs.Fields("UpdateSecurityBit").Value)
                frmMain.gMaBit = IIf(IsDBNull(rs.Fields("MaintainSecurityBit").Value), 0, rs.Fields("MaintainSecurityBit").Value)
                frmMain.gReBit = IIf(IsDBNull(rs.Fields("ReserveSecurityBit").Value), 0, rs.Fields("ReserveSecurityBit").Value)
                frmMain.gRTBit = IIf(IsDBNull(rs.Fields("RoomTranSecurityBit").Value), 0, rs.Fields("RoomTranSecurityBit").Value)
                frmMain.gRPBit = IIf(IsDBNull(rs.Fields("ReportingSecuritBit").Value), 0, rs.Fields("ReportingSecuritBit").Value)
                frmMain.gUnBit = IIf(IsDBNull(rs.Fields("UnconfirmedReservationsSecuritBit").Value), 0, rs.Fields("UnconfirmedReservationsSecuritBit").Value)
                frmMain.gCBit = IIf(IsDBNull(rs.Fields("ConfirmedReservationsSecuritBit").Value), 0, rs.Fields("ConfirmedReservationsSecuritBit").Value)
                frmMain.gCIBit = IIf(IsDBNull(rs.Fields("CheckedInReservationsSecuritBit").Value), 0, rs.Fields("CheckedInReservationsSecuritBit").Value)

                Text1.Enabled = False
                Text2.Enabled = False

                UserID = rs.Fields("user_id").Value
                blnuserSupervisor = rs.Fields("Supervisor").Value
                blnUser_Night_Audit = rs.Fields("user_night_audit").Value

                AuditTrack(userLogin & " has logged on")

                Try
                    If cnnDB Is Nothing Then openConnection()
                    Dim strSql4 As String

                    strSql4 = "select name from master.dbo.sysdatabases where name = 'Lodgereport" & UserID & "'"
                    rs = getRS(strSql4)
                    da = New OleDb.OleDbDataAdapter
                    ds = New DataSet
                    ds.Tables.Add(RsToDataTable(rs, "tableExist"))
                    If ds.Tables("tableExist").Rows.Count > 0 Then

                    Else
                        If cnnDB Is Nothing Then openConnection()

                        Call RestoreDataBase("Lodgereport" & UserID, "4LodgeTemplateReport", StrPubSqlDataPath, cnnDB)
                        System.Threading.Thread.Sleep(5000)
                        blnRestoredDB = True
                    End If
                Catch ex As Exception
                End Try
                If openConnectionReport() Then
                End If
                If blnRestoredDB = True Then
                    cnnDBreport.Execute("truncate table Report")
                    cnnDBreport.Execute("INSERT INTO Report ( ReportID, Report_NAStartID, Report_NAStartDate, " & _
                        "Report_NAEndID, Report_NAEndDate, Report_Heading ) SELECT 1 AS reportKey, Max(anight_audit1.night_auditID) AS MaxOfNightAuditID, " & _
                        "Max(anight_audit1.night_audit_Date) AS MaxNADate, Max(anight_audit1.night_auditID) AS MaxOfNightAuditID1," & _
                        " Max(anight_audit1.night_audit_Date) AS MaxNADate1, 'From ' + Max(Convert(varchar,[anight_audit1].[night_audit_Date])) + " & _
                        "' to ' + Max(Convert(varchar,[anight_audit1].[night_audit_Date])) + ' covering a night audit range of 1 nights' AS theHeading FROM " & _
                        "[4Lodge].dbo.night_audit as anight_audit1;")
                End If
                If blnRestoredDB = True Then
                    If Not cnnDBreport Is Nothing Then
                        cnnDBreport.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[aroom_transaction]') AND name = 'room_res_no') ALTER TABLE aroom_transaction ADD room_res_no INT ")
                    End If
                    frmUpdateDayEnd.ShowDialog()
                End If
                frmMain.lblPath.Text = serverPath
                frmMain._DTPicker1_0.Value = Today
                frmMain._DTPicker1_1.Value = Today
                Me.Hide()

                strSql = "Select IsNull(IsRental,0) As IsRental From CompanyExt"
                IsRental = getRSLocal(strSql).Fields("IsRental").Value

                frmMain.setDayEndRange()
                frmMain.ShowDialog()
                ' The hidden login form is the application's main form: closing it ends the program.
                Me.Close()
            Else
                MsgBox("Invalid User/Password. Please try again.")
                Text1.Focus()
                userLogin = Text1.Text
                ron = "close"
            End If
        Catch ex As Exception
            Call MsgBox(ex.Message)
        End Try
    End Sub


    Friend Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Application.Exit()
    End Sub

    Public Function CheckSystemDateFormat()
        Try

            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "yyyy/MM/dd")
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongDate", "dddd, MMMM d, yyyy")
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortTime", "h:mm tt") 'tt
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sTimeFormat", "h:mm:ss tt") '(tt)
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLanguage", "ENS")

        Catch ex As Exception

        End Try
    End Function

    Public Function CurrencyGroupingSymbol()

        Try
            If Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", "") <> "," Or _
               Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "") <> "." Or _
               Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", "") <> "." Or _
               Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", "") <> "," Then

                If MsgBox("Your windows currency grouping is not set to [,] or / Decimal is not set to [.] which is required to run 4LODGE" & Environment.NewLine & "Click OK to fix automatically?", MsgBoxStyle.OkOnly, "Windows Currency Grouping") = MsgBoxResult.Ok Then
                    Try
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ",")
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ".")
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", ".")
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", ",")

                        If Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", "") = "," And _
                           Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "") = "." And _
                           Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", "") = "." And _
                           Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", "") = "," Then

                            MsgBox("Windows currency grouping/ decimal updated successfully!" & Environment.NewLine & "Please re-open 4LODGE!")
                        Else
                            MsgBox("Unable to fix automatically, please fix manually form control panel!")
                        End If
                        Environment.Exit(0)

                    Catch ex As Exception
                        MsgBox("There occured an error while updating [Currency Grouping/ Decimal] control panel setting!" & ex.Message)
                        WriteLog("There occured an error while updating [Currency Grouping/ Decimal] control panel setting!" & ex.Message)
                    End Try
                Else
                    Environment.Exit(0)
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured an error while determining [Currency Grouping] control panel setting!" & ex.Message)
            WriteLog("There occured an error while determining [Currency Grouping] control panel setting!" & ex.Message)
        End Try
    End Function

    Function ExecuteSQLBatch(ByVal command As String, Optional ByVal msg As Boolean = True) As Boolean
        Dim myStartInfo As New ProcessStartInfo
        myStartInfo.CreateNoWindow = True
        myStartInfo.FileName = "cmd.exe"
        myStartInfo.Verb = "runas" 'gets the process run with Admin Rights
        myStartInfo.Arguments = "/C " & command
        myStartInfo.UseShellExecute = False
        myStartInfo.CreateNoWindow = True

        Dim myProcess As Process
        Try
            myProcess = New Process()
            myProcess.StartInfo = myStartInfo
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Close()
            ExecuteSQLBatch = True
        Catch ex As Exception
            If (msg) Then
            End If
            ExecuteSQLBatch = False
        End Try

    End Function

    Private Sub UpgradeOnTerminals()

        Dim strServerPath As String
        Dim localPath As String
        Dim UpgradeRequired As Boolean

        Dim Year As Integer
        Dim Month As Integer

        Dim serverVersionYear As Integer
        Dim serverVersionMonth As Integer

        Year = My.Application.Info.Version.Major
        Month = My.Application.Info.Version.Minor

        UpgradeRequired = False
        localPath = Replace(serverPath.ToLower, "4lodgeserver", "4lodge")
        strServerPath = Replace(serverPath.ToLower, "4lodgeserver", "4LodgeUpgrade")

        Try
            If System.IO.File.Exists(localPath & "4LODGE.exe") Then
                Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(localPath & "4LODGE.exe")
                serverVersionYear = fv.FileVersion.Split(".")(0)
                serverVersionMonth = fv.FileVersion.Split(".")(1)
                If Year < serverVersionYear Then
                    UpgradeRequired = True
                ElseIf Year = serverVersionYear Then
                    If Month < serverVersionMonth Then
                        UpgradeRequired = True
                    End If
                End If
            End If

            If UpgradeRequired = True Then
                If (IO.File.Exists(strServerPath & "4LODGESQLEXEUpgrades.exe")) Then
                    If Not System.IO.File.Exists("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe") Then
                        If Not System.IO.Directory.Exists("C:\4LODGEUpgrade") Then
                            System.IO.Directory.CreateDirectory("C:\4LODGEUpgrade")
                        End If
                        System.IO.File.Copy(strServerPath & "4LODGESQLEXEUpgrades.exe", "C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe", True)
                    End If
                    MsgBox("New 4LODGE version found on your server. 4v will now upgrade. " & Environment.NewLine & "Please wait a sec...", MsgBoxStyle.Information, "4LODGE Version Update")
                    Shell("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe", AppWinStyle.NormalFocus)
                    End
                Else
                    MsgBox("An upgrade is required, but the upgrade utility can not be located!" & vbNewLine & vbNewLine & "Please contact a 4POS representative to assist you in resolving this problem.", MsgBoxStyle.Critical, "UPGRADE")
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured some error while checking for upgrade on terminal pc!.." & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub frmLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim file As Scripting.FileSystemObject
        file = New Scripting.FileSystemObject
        ExecCmd("cmd /C DEL c:\*.tmp")
        Call setShortDateFormat()

        CurrencyGroupingSymbol()
        CheckSystemDateFormat()

        If Today > VersionExpDt Then
            If MsgBox("This version has expired. Do you wish to upgrade now ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                frmCheckforUpdate.ShowDialog()
                If LicenseMgmt.UpdateCheck Then
                    Me.Close()
                Else
                    Application.Exit()
                End If
            Else
                Application.Exit()
            End If
        Else
            WriteLog("Step 25")
            Dim FinalDays As Integer = DateDiff(DateInterval.Day, Today, VersionExpDt)
            If FinalDays <= 6 And FinalDays >= 0 Then
                If MsgBox(FinalDays + 1 & " day(s) remaining to the expiry of this version." & vbNewLine & "Do you wish to upgrade now ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    frmCheckforUpdate.ShowDialog()
                    If LicenseMgmt.UpdateCheck Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If

            If openConnectionLocal() Then
                DatabaseOptimize()
            Else

                Dim strFileName As String
                strFileName = ""
                If file.FileExists("C:\4LodgeServer\DB.Ini") Then
                    strFileName = "C:\4LodgeServer\DB.Ini"
                Else
                    CDmaster.Title = "Select the path to the application config file..."
                    CDmaster.Filter = "Application config file|DB.Ini"
                    CDmaster.FileName = ""
                    CDmaster.ShowDialog()
                    strFileName = CDmaster.FileName
                End If

                If strFileName = "" Then
                    End
                End If
                Dim Found As Boolean = False
                Dim Server1 As String = ""
                Dim UserID As String = ""
                Dim Password As String = ""

                For Each line In System.IO.File.ReadAllLines(strFileName)
                    Dim columns() As String = Split(line, "=", 2)
                    If columns.Length < 2 Then
                        Continue For
                    End If

                    Dim S As String = columns(0)
                    Dim V As String = columns(1)
                    If S = "Server" Then
                        Server1 = V
                        Found = True
                    ElseIf S = "UserName" Then
                        UserID = V
                    ElseIf S = "Password" Then
                        Password = Encryption64.decryptString(V)
                    End If
                Next
                If Found = False Then
                    MsgBox("This is not a valid config !..")
                    End
                Else
                    If AddDSN("4Lodge", "4Lodge Database", Server1, UserID, Password) = True Then
                        MsgBox("The new data source has just been configured into the application suite." & vbNewLine + vbNewLine + "Please restart this application", MsgBoxStyle.Information, "DATA SOURCE")
                    End If
                    End
                End If
            End If

            openConnection()


            Dim eurosoft As Object
            Dim lngRegCreate As Integer

            lngRegCreate = RegCreateKeyEx(&H80000002, "Software\4Lodge\server", 0, "pos", 0, 63, 0, eurosoft, 0)

            Dim year As Integer
            Dim month As Integer
            Dim build As Integer
            Dim UpgradeNotSupportForVersion, UpgradeIsSupportForUpdate As Boolean

            year = My.Application.Info.Version.Major
            month = My.Application.Info.Version.Minor
            build = My.Application.Info.Version.Build
            UpgradeNotSupportForVersion = False
            UpgradeIsSupportForUpdate = False

            If System.IO.Directory.Exists("C:\4LODGEServer") And System.IO.File.Exists("C:\4LODGEServer\SQLData\[4LODGE].mdf") Then
                System.Windows.Forms.Application.DoEvents()
                Dim Linfo As String
                Linfo = LicenseMgmt.GetApplicationVersionOnCloud("4LODGE")
                Dim IsVBuild As Boolean = False
                If Linfo <> "" Then
                    If Linfo.Split(".").Length = 4 Then
                        Dim vv() As String = Linfo.Split(".")
                        IsVBuild = IIf(vv(3) = 0, False, True)

                        If (vv(2) <> 0) Then

                            If (IsVBuild = True) Then

                                If (year < vv(0)) Then
                                    UpgradeIsSupportForUpdate = True

                                ElseIf (year <= vv(0) And month < vv(1)) Then
                                    UpgradeIsSupportForUpdate = True

                                ElseIf (year <= vv(0) And month <= vv(1) And build < vv(2)) Then
                                    UpgradeIsSupportForUpdate = True

                                End If

                            Else
                                If (year < vv(0)) Then
                                    UpgradeIsSupportForUpdate = True

                                ElseIf (year <= vv(0) And month < vv(1)) Then
                                    UpgradeIsSupportForUpdate = True

                                End If


                            End If
                        End If

                        If UpgradeIsSupportForUpdate = True Then
                            If IsVBuild = True Then
                                MsgBox("There is a critical version update available for your 4LODGE suite." & vbNewLine & "Click OK to upgrade!", MsgBoxStyle.Critical)
                                frmCheckforUpdate.btnCancel.Visible = False
                                frmCheckforUpdate.ShowDialog()
                                If LicenseMgmt.UpdateCheck Then
                                    Me.Close()
                                    Exit Sub
                                End If
                            Else
                                frmCheckforUpdate.ShowDialog()
                                If LicenseMgmt.UpdateCheck Then
                                    Me.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                Call setShortDateFormat()
                If UpgradeIsSupportForUpdate = True Then
                    Try
                        If System.IO.File.Exists("c:\4LODGE\4LODGE.ug") Then
                            If MsgBox("Upgrade was not completed in previous attempt, Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                LicenseMgmt.Download4LODGEUpgradeEXE()
                                Me.Close()
                                Exit Sub
                            Else
                                System.IO.File.Delete("c:\4LODGE\4LODGE.ug")
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If

            If IsServer() = False Then
                Dim stmt1 As String = "powershell -inputformat none -outputformat none -NonInteractive -Command Add-MpPreference -ExclusionPath C:\4LODGEUpgrade"
                ExecuteSQLBatch(stmt1, False)
                UpgradeOnTerminals()
            End If


            frmAbout.SplashScreen = True
            frmAbout.ShowDialog()

            If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then

                Dim v() As String
                Dim Local_version As Decimal
                Dim Cloud_version As Decimal
                Dim str As String

                Dim RSA As ADODB.Recordset

                RSA = getRSL("SELECT Company_Version FROM Company;")
                If RSA.RecordCount <> 0 Then

                    If IsDBNull(RSA.Fields("Company_Version").Value) Then
                        GoTo Check_Unlock_Code
                    End If

                    str = LTrim(RSA.Fields("Company_Version").Value)
                    str = RTrim(Replace(str, " ", ""))
                    str = Trim(Replace(str, "/", ""))
                    v = Split(str, ".")
                    If UBound(v) = 2 Then
                        If Len(v(0)) < 2 Then v(0) = "00" & v(0)
                        If Len(v(1)) < 2 Then v(1) = "00" & v(1)
                        If Len(v(2)) < 4 Then v(2) = "0000" & v(2)
                        v(0) = Strings.Right(v(0), 2)
                        v(1) = Strings.Right(v(1), 2)
                        v(2) = Strings.Right(v(2), 4)
                        str = v(0) & v(1) & v(2)
                        Local_version = CDec(str)
                    End If

                    str = RTrim(Replace(str, " ", ""))
                    str = Trim(Replace(str, "/", ""))
                    v = Split(str, ".")
                    If UBound(v) = 2 Then

                        If Len(v(0)) < 2 Then v(0) = "00" & v(0)
                        If Len(v(1)) < 2 Then v(1) = "00" & v(1)
                        If Len(v(2)) < 4 Then v(2) = "0000" & v(2)
                        v(0) = Strings.Right(v(0), 2)
                        v(1) = Strings.Right(v(1), 2)
                        v(2) = Strings.Right(v(2), 4)
                        str = v(0) & v(1) & v(2)
                        Cloud_version = CDec(str)



                    End If
                End If

            End If

Check_Unlock_Code:

            Text1.Focus()
            Call check_RS()
            rs.Open("select * from user_login", Cnn)
            Call check_RS1()
            rs1.Open("select * from admin_password", Cnn)
        End If
    End Sub


    Private Sub DatabaseOptimize()
        Try
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='4LODGE Initialize') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', '4LODGE Initialize', 61, 2, 'Form', '4lodgeinitialize', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("UPDATE Menu SET Menu_Action = 'frmcheckinroomguest' WHERE MenuID = 12 AND Menu_Action='Menu'")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Accommodation Charges Report') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Accommodation Charges Report', 49, 2, 'Report', 'accommodationchargesreport', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Restore Backup') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Restore Backup', 61, 3, 'Form', 'restorebackup', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Backup Database') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Backup Database', 61, 4, 'Form', 'backupdatabase', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Night Audit Report') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Night Audit Report', 17, 4, 'Form', 'nightauditreport', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Month End') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Month End', 17, 5, 'Form', 'frmmonthend', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Verify Licence') INSERT INTO dbo.Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Verify Licence', 63, 4, 'Form', 'VerifyLicence', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='WhatsApp Registration') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'WhatsApp Registration', 61, 5, 'Form', 'frmwupreg', NULL, 0, NULL, 0, 0)")

            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Download latest 4POS Upgrade') INSERT INTO dbo.Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Download latest 4POS Upgrade', 63, 5, 'Form', 'DownloadNewVersion', NULL, 0, NULL, 0, 0)")

            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='View EULA') INSERT INTO dbo.Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'View EULA', 63, 6, 'Form', 'frmeula', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("if exists(SELECT * FROM Menu WHERE Menu_Name='Verify Licence') Update Menu SET Menu_Order=7 WHERE Menu_Name='Verify Licence'")


            Try
                Cnn.Execute("Drop view POS")
            Catch ex As Exception

            End Try

            Cnn.Execute("CREATE View POS AS Select * from Terminals")


            If Not IsTableExist(Cnn, "CompanyExt") Then
                Dim ss As String = "CREATE TABLE [dbo].[CompanyExt]( " & _
                                   vbTab & "[CompanyID] [int] NOT NULL DEFAULT ((0))," & _
                                   vbTab & "[Company_VNO] [nvarchar](255) NULL," & _
                                   vbTab & "[VerCompanyExt] [nvarchar](255) NULL," & _
                                   vbTab & "[VeriDt] [nvarchar](200) NULL," & _
                                   vbTab & "[Company_Is4ClockRegistered] [bit] NULL, " & _
                                   "CONSTRAINT [CompanyExt$PrimaryKey] PRIMARY KEY CLUSTERED " & _
                                   "(" & _
                                   vbTab & "[CompanyID] ASC" & _
                                   ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
                                   ") ON [PRIMARY]"
                Cnn.Execute(ss)
            End If

            Try
                If Not IsTableExist(Cnn, "MonthEnd") Then
                    Cnn.Execute("CREATE TABLE MonthEnd (MonthEndId INT NOT NULL IDENTITY PRIMARY KEY, MonthEnd_Date DateTime NULL)")
                    Cnn.Execute("Insert Into MonthEnd(MonthEnd_Date) Values('" & Now() & "')")
                    Cnn.Execute("IF NOT EXISTS (SELECT 1 FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[night_audit]') AND name = 'MonthEndId') ALTER TABLE night_audit ADD MonthEndId Int")
                    Cnn.Execute("Update night_audit Set MonthEndId=1")
                End If
            Catch ex As Exception

            End Try

            Call check_RS1()
            rs1 = getRSLocal("select * from CompanyExt")
            If rs1.RecordCount = 0 Then
                Cnn.Execute("insert into CompanyEXT (CompanyID) values (1)")
            End If

            Cnn.Execute("if exists (select * from night_audit where year(night_audit_Date) = 2017) update night_audit set night_audit_Date = '" & Today() & "'")

            Dim str As String


            str = ""

            str = "IF NOT EXISTS(SELECT 1 FROM sys.columns " & _
                        "WHERE Name = N'Company_RePrintVN' AND OBJECT_ID = OBJECT_ID(N'Company')) " & _
                        "BEGIN " & _
                        "ALTER TABLE [Company] " & _
                        "Add [Company_RePrintVN] nvarchar(255) NULL " & _
                        "End"
            Cnn.Execute(str)

            str = ""

            str = "IF NOT EXISTS(SELECT 1 FROM sys.columns " & _
                        "WHERE Name = N'Company_BackupPath' AND OBJECT_ID = OBJECT_ID(N'Company')) " & _
                        "BEGIN " & _
                        "ALTER TABLE [Company] " & _
                        "Add [Company_BackupPath] nvarchar(255) NULL " & _
                        "End"
            Cnn.Execute(str)

            str = ""
            str = "update Menu set Menu_Action='frmdepositreceived' where Menu_Name='Deposit Received'"
            Cnn.Execute(str)

            str = ""
            str = "update Menu set Menu_Action='frmcancelreservation' where Menu_Name='Cancel reservation'"
            Cnn.Execute(str)

            str = ""
            str = "update Menu set Menu_Action='frmmaintainreservations' where Menu_Name='Maintain Reservations'"
            Cnn.Execute(str)

            str = ""
            str = "update Menu set Menu_Action='frmreprintreservation' where Menu_Name='Re-Print Reservation'"
            Cnn.Execute(str)

            str = ""
            str = "update Menu set Menu_Action='frmreservationconfirmations' where Menu_Name='Reservation Confirmations'"
            Cnn.Execute(str)

            str = "IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[room_transaction]') AND name = 'room_res_no') ALTER TABLE room_transaction ADD room_res_no int DEFAULT(0) NOT NULL"
            Cnn.Execute(str)

            Call check_RS()
            rs.Open("SELECT Company_Name FROM company", Cnn)
            If rs.RecordCount <> 0 Then
                If rs.Fields("Company_Name").Value = "CYROTOR REST CAMP" Then
                    str = "UPDATE room_transaction SET room_transaction.room_res_no=room_reservation.room_res_no FROM room_reservation " & _
                        " WHERE room_transaction.room_no = room_reservation.room_no AND room_transaction.room_trans_date=room_reservation.date_reserved " & _
                        " AND room_transaction.guest_id =room_reservation.guest_id and IsNull(room_transaction.room_res_no,0) = 0 "
                    Cnn.Execute(str)
                End If
            End If
            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[CompanyExt]') AND name = 'IsRental') ALTER TABLE CompanyExt ADD IsRental Bit ")

            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[room]') AND name = 'Location') ALTER TABLE room ADD Location nVarchar(50) ")

            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[CompanyExt]') AND name = 'Company_IsAppliedForWhatsApp') ALTER TABLE CompanyExt ADD Company_IsAppliedForWhatsApp Bit ")

            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[CompanyExt]') AND name = 'Company_IsAuthorizedForWhatsApp') ALTER TABLE CompanyExt ADD Company_IsAuthorizedForWhatsApp Bit")
            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[CompanyExt]') AND name = 'Company_WhatsAppCountryCode') ALTER TABLE CompanyExt ADD Company_WhatsAppCountryCode Nvarchar(50)")

            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[CompanyExt]') AND name = 'Company_WhatsAppMobileNo') ALTER TABLE CompanyExt ADD Company_WhatsAppMobileNo Nvarchar(50)")

            Try
                ManageCountryCode()

            Catch ex As Exception

            End Try

            Try
                Dim rs2 As ADODB.Recordset = New ADODB.Recordset
                Call check_RS()
                rs.Open("SELECT * FROM sys.objects WHERE name = 'DF__banquet_r__time___45BE5BA9' AND type = 'D'", Cnn)

                If rs.RecordCount > 0 Then
                    Cnn.Execute("TRUNCATE TABLE" & vbTab & "banquet_reservation")
                    Cnn.Execute("TRUNCATE TABLE" & vbTab & "banquet_res_details")
                    Cnn.Execute("ALTER TABLE banquet_reservation DROP CONSTRAINT  DF__banquet_r__time___45BE5BA9 ")
                    Cnn.Execute("ALTER Table banquet_reservation Drop COLUMN time_Start")
                    Cnn.Execute("ALTER Table banquet_reservation Add time_Start DATETIME2")
                    Cnn.Execute("ALTER TABLE banquet_reservation DROP CONSTRAINT  DF__banquet_r__time___46B27FE2 ")
                    Cnn.Execute("ALTER Table banquet_reservation Drop COLUMN time_End")
                    Cnn.Execute("ALTER Table banquet_reservation Add time_End DATETIME2")
                    Cnn.Execute("ALTER TABLE banquet_reservation DROP CONSTRAINT  SSMA_CC$banquet_reservation$time_served$disallow_zero_length ")
                    Cnn.Execute("ALTER Table banquet_reservation Drop COLUMN time_Served")
                    Cnn.Execute("ALTER Table banquet_reservation Add time_Served DATETIME2")
                End If

            Catch ex As Exception
            End Try

            'Menu removing for banquet booking which is not in use
            Cnn.Execute("Update Menu Set Menu_Hide=1 where MenuId in (45,46,47,48)")
            Cnn.Execute("if not exists(SELECT * FROM Menu WHERE Menu_Name='Show Banqueting Bookings') INSERT INTO Menu (Menu_Section, Menu_Name, Menu_ParentID, Menu_Order, Menu_Type, Menu_Action, Menu_Window, Menu_Bit, Menu_Help, Menu_Hide, Menu_Update) VALUES ('LODGE', 'Show Banqueting Bookings', 41, 4, 'Form', 'frmbanqdashboard', NULL, 0, NULL, 0, 0)")
            Cnn.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[room_rate]') AND name = 'IsRoomWiseRate') ALTER TABLE room_rate ADD IsRoomWiseRate Bit Default 0 NOT NULL")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ManageCountryCode()

        CreateCountryCodeTable()
        Dim strSQL As String
        Try


            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='213') Insert InTo CountryCode Select '213', 'Algeria'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='244') Insert InTo CountryCode Select '244', 'Angola'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='229') Insert InTo CountryCode Select '229', 'Benin'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='267') Insert InTo CountryCode Select '267', 'Botswana'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='257') Insert InTo CountryCode Select '257', 'Burundi'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='226') Insert InTo CountryCode Select '226', 'Burkina Faso'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='237') Insert InTo CountryCode Select '237', 'Cameroon'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='238') Insert InTo CountryCode Select '238', 'Cape Verde'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='236') Insert InTo CountryCode Select '236', 'Central African Republic'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='235') Insert InTo CountryCode Select '235', 'Chad'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='269') Insert InTo CountryCode Select '269', 'Comoros'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='225') Insert InTo CountryCode Select '225', 'Cote d’Ivoire'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='243') Insert InTo CountryCode Select '243', 'DR Congo'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='253') Insert InTo CountryCode Select '253', 'Djibouti'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='20') Insert InTo CountryCode Select '20', 'Egypt'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='240') Insert InTo CountryCode Select '240', 'Equatorial Guinea'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='291-1') Insert InTo CountryCode Select '291-1', 'Eritrea'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='251') Insert InTo CountryCode Select '251', 'Ethiopia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='241') Insert InTo CountryCode Select '241', 'Gabon'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='220') Insert InTo CountryCode Select '220', 'Gambia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='233') Insert InTo CountryCode Select '233', 'Ghana'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='224') Insert InTo CountryCode Select '224', 'Guinea'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='245') Insert InTo CountryCode Select '245', 'Guinea-Bissau'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='254') Insert InTo CountryCode Select '254', 'Kenya'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='266') Insert InTo CountryCode Select '266', 'Lesotho'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='231') Insert InTo CountryCode Select '231', 'Liberia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='218') Insert InTo CountryCode Select '218', 'Libya'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='261') Insert InTo CountryCode Select '261', 'Madagascar'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='265') Insert InTo CountryCode Select '265', 'Malawi'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='223') Insert InTo CountryCode Select '223', 'Mali'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='222') Insert InTo CountryCode Select '222', 'Mauritania'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='230') Insert InTo CountryCode Select '230', 'Mauritius'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='212') Insert InTo CountryCode Select '212', 'Morocco'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='258') Insert InTo CountryCode Select '258', 'Mozambique'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='264') Insert InTo CountryCode Select '264', 'Namibia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='227') Insert InTo CountryCode Select '227', 'Niger'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='234') Insert InTo CountryCode Select '234', 'Nigeria'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='242') Insert InTo CountryCode Select '242', 'Republic of the Congo'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='262') Insert InTo CountryCode Select '262', 'Réunion'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='250') Insert InTo CountryCode Select '250', 'Rwanda'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='239') Insert InTo CountryCode Select '239', 'São Tomé and Principe'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='221') Insert InTo CountryCode Select '221', 'Senegal'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='248') Insert InTo CountryCode Select '248', 'Seychelles'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='232') Insert InTo CountryCode Select '232', 'Sierra Leone'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='252') Insert InTo CountryCode Select '252', 'Somalia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='27') Insert InTo CountryCode Select '27', 'South Africa'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='211') Insert InTo CountryCode Select '211', 'South Sudan'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='249') Insert InTo CountryCode Select '249', 'Sudan'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='268') Insert InTo CountryCode Select '268', 'Swaziland'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='255') Insert InTo CountryCode Select '255', 'Tanzania'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='228') Insert InTo CountryCode Select '228', 'Togo'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='216') Insert InTo CountryCode Select '216', 'Tunisia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='256') Insert InTo CountryCode Select '256', 'Uganda'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='260') Insert InTo CountryCode Select '260', 'Zambia'"
            Cnn.Execute(strSQL)

            strSQL = "If not exists(SELECT * FROM CountryCode WHERE Code='263') Insert InTo CountryCode Select '263', 'Zimbabwe'"
            Cnn.Execute(strSQL)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CreateCountryCodeTable()

        Dim cnnInstance As New ADODB.Connection
        Dim sSQL As String = ""
        Try
            cnnInstance = openConnectionInstance("4LODGE")
            If Not IsTableExist(cnnInstance, "CountryCode") Then

                sSQL = "ID INT NOT NULL IDENTITY PRIMARY KEY, "
                sSQL &= "Code nvarchar(50) NULL, "
                sSQL &= "Name nvarchar(255) NULL "

                cnnInstance.Execute("CREATE TABLE CountryCode (" & sSQL & ")")

            End If

        Catch ex As Exception
        Finally
            Try
                cnnInstance.Close()
                cnnInstance = Nothing
            Catch ex As Exception

            End Try
        End Try

    End Sub

    Public Function IsTableExist(ByVal con As ADODB.Connection, _
                       ByVal TableName As String) As Boolean
        Dim oCat As Object, oTable As Object
        Try
            oCat = CreateObject("ADOX.Catalog")
            oCat.ActiveConnection = con

            For Each oTable In oCat.Tables

                If LCase(oTable.Name) = LCase(TableName) Then
                    IsTableExist = True
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try

    End Function

    Private Sub Form_Load0()

        Dim file As Scripting.FileSystemObject
        file = New Scripting.FileSystemObject
        Dim eurosoft As Object
        Dim umsg As String
        Dim key1 As String
        Dim lngRegCreate As Integer

        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
            End
        End If

        setShortDateFormat()
        On Error Resume Next

        key1 = ""
        lngRegCreate = RegOpenKeyEx(&H80000001, "Software\4Lodge", 0, 1, eurosoft)
        lngRegCreate = QueryValueEx(eurosoft, "serverLoc", key1)
        RegCloseKey(eurosoft)

        If key1 = "" Then
            umsg = "0"
        Else
            umsg = key1
        End If


        If umsg = "0" Then
            If file.FileExists(Microsoft.VisualBasic.Compatibility.VB6.Support.GetPath() & "\database.mdb") Then
                umsg = Microsoft.VisualBasic.Compatibility.VB6.Support.GetPath() & "\database.mdb"
                On Error Resume Next
                lngRegCreate = RegCreateKeyEx(&H80000001, "Software\4Lodge\server", 0, "pos", 0, 63, 0, eurosoft, key1)

                lngRegCreate = RegOpenKeyEx(&H80000001, "Software\4Lodge", 0, &H3F, eurosoft)
                SetValueEx(eurosoft, "serverLoc", 1, umsg)
                RegCloseKey(eurosoft)
            Else
                SetupDB.ShowDialog()
                MsgBox("Datasource configured. Please run application again!")
                End
            End If
        End If

        Text1.Text = "default"
        Text2.Text = "password"
        Text1.Focus()

        If connect(umsg) = True Then
            If checkSecurity() = False Then

            Else
                check_RStemp()
                rstemp.Open("select * from company", Cnn)
                If rstemp.RecordCount <> 0 Then
                    If IsDBNull(rstemp.Fields("Company_TerminateDate").Value) Then
                        Cnn.Execute("UPDATE Company SET Company_TerminateDate = '" & Today() & "';")
                    End If
                End If
            End If

            Call check_RS()
            rs.Open("select * from user_login", Cnn)
            Call check_RS1()
            rs1.Open("select * from admin_password", Cnn)
        Else
            MsgBox("Datasource not configured. Please run application again!")
            End
        End If
    End Sub

    Private Function getSerialNumber() As String
        Dim fso As Scripting.FileSystemObject
        fso = New Scripting.FileSystemObject
        Dim Drva As Scripting.Folder

        getSerialNumber = ""


        If (fso.FolderExists(serverPath) = True) Then
            Drva = fso.GetFolder(serverPath)
            getSerialNumber = Drva.Drive.SerialNumber
        End If
    End Function


    Private Function checkSecurity() As Boolean
        On Error Resume Next
        Dim key1 As String
        Dim lngRegCreate As Integer
        Dim eurosoft As Object
        Dim umsg As String

        key1 = ""
        lngRegCreate = RegOpenKeyEx(&H80000001, "Software\Microsoft\HostMMC", 0, 1, eurosoft)
        lngRegCreate = QueryValueEx(eurosoft, "LastUsedLM", key1)
        RegCloseKey(eurosoft)

        If key1 = "" Then
            umsg = "0"
        Else
            umsg = key1
        End If

        If umsg = "0" Then
            On Error Resume Next
            If frmReg.RegYes() Then
                If frmPOSCode.setupCode() Then
                    If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." & vbNewLine & vbNewLine & _
                              "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "REGISTRATION") = MsgBoxResult.Yes Then
                        lngRegCreate = RegCreateKeyEx(&H80000001, "Software\Microsoft\HostMMC\server", 0, "pos", 0, 63, 0, eurosoft, umsg)
                        lngRegCreate = RegOpenKeyEx(&H80000001, "Software\Microsoft\HostMMC", 0, &H3F, eurosoft)
                        SetValueEx(eurosoft, "LastUsedLM", 1, strCDKey)
                        RegCloseKey(eurosoft)
                        Cnn.Execute("INSERT INTO terminals (POS_IPAddress,POS_Code) VALUES ('" + getSerialNumber() + "', '" + Replace(strCDKey, "'", "''") + "')")
                        checkSecurity = True
                    End If
                Else
                    checkSecurity = False
                End If
            Else
                checkSecurity = False
            End If
        Else
            check_RStemp()
            rstemp.Open("select * from terminals WHERE POS_IPAddress = '" & getSerialNumber() & "' AND POS_Code = '" & Replace(Trim(umsg), "'", "''") & "'", Cnn)
            If rstemp.RecordCount > 0 Then
                checkSecurity = True
            Else
                checkSecurity = False
            End If
        End If
    End Function

    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
        Text1.SelectionStart = 0        'Auto highlights selected Text1.
        Text1.SelectionLength = 999
    End Sub
    Private Sub Text2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text2.SelectionStart = 0
        Text2.SelectionLength = 999
    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
    End Sub

    Private Sub Text2_TextChanged(sender As Object, e As EventArgs) Handles Text2.TextChanged
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim x As Integer
        Dim Msg As String
        Dim TimeOut As Integer
        Dim i As Integer
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset

        TimeOut = 10
        i = 5
        If TimeOut = 0 Then
            TimeOut = 5
        End If
        If i = 0 Then
            i = 3
        End If
        For x = 1 To i
            Msg = ""
            If SendMailOneForgetPassword(TimeOut * 1000, Msg) Then Exit For
        Next
        If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Critical)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim strSQL As String
        Dim VendorNumber As String

        Try
            VendorNumber = FrmInputBox.InputText("Re-Set Default Password Authorization")
            If VendorNumber <> DateTime.Today.ToString("dd") & "##" & DateTime.Today.ToString("MM") Then
                MsgBox("The password you provided is incorrect!")
                Exit Sub
            End If
            If MsgBox("If you reset the default password, you need to recheck all passwords. Do you wish to continue.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                strSQL = "UPDATE dbo.user_login SET user_password = '1234567890' WHERE user_name = 'Default'"
                Cnn.Execute(strSQL)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Function RemoteServerCertificateValidationCallback(ByVal obje As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Dim res As Boolean
        res = (sslPolicyErrors = System.Net.Security.SslPolicyErrors.None)
        Return res
    End Function

    Private Function SendMailOneForgetPassword(ByVal TimeOut As Integer, ByRef Message As String) As Boolean
        SendMailOneForgetPassword = False

        Dim ToAddy As String
        Dim i As Integer = 0
        Dim rs As ADODB.Recordset
        Dim rs1 As ADODB.Recordset

        Try
            Dim sndObj As SmtpClient ' Represents our SMTP Client that does the send for us
            Dim EmailMsg As MailMessage
            sndObj = New SmtpClient() ' Create a new Smtp Mail Client
            EmailMsg = New MailMessage() ' Create a new Email message object

            rs1 = getRS("SELECT * FROM User_Login WHERE IsNull(Disabled,0) = 0 and IsNull(User_Name,'') <> '' and  IsNull(User_Password,'')  <> '' And IsNull(User_Name,'') <>'4Lodge'")

            If rs1.RecordCount = 0 Then
                MsgBox("No valid user name found.", MsgBoxStyle.Information)
                Return False
            End If

            rs = getRS("Select Company_Name, Isnull(Company_Email,'') As EmailId from Company")
            ToAddy = rs.Fields("EmailId").Value

            If String.IsNullOrEmpty(ToAddy) Then
                MsgBox("Registered Email Id not found.", MsgBoxStyle.Information)
                Return False
            End If

            Dim BodyHtml As String = "Hi," & _
                            "<br> <br>" & _
                            "The 4LODGE Username and Password details are as follows:<br><br>"


            i = 1
            Do While rs1.EOF = False

                If String.IsNullOrEmpty(rs1.Fields("User_Name").Value) Or String.IsNullOrEmpty(rs1.Fields("User_Password").Value) Then
                    rs1.MoveNext()
                    Continue Do
                End If

                BodyHtml = BodyHtml + Trim(Str(i)) + " . Username - " + rs1.Fields("User_Name").Value + "&nbsp; &nbsp; Password - " + rs1.Fields("User_Password").Value + "<br>"
                i = i + 1
                rs1.MoveNext()
            Loop


            BodyHtml = BodyHtml & " <br> <br>" & _
                "Thank you!<br>" & _
                "4POS Team "

            Dim clsEmail As New EmailHelper
            SendMailOneForgetPassword = clsEmail.SendMailForgetPassword(ToAddy, "4LODGE Login Password for :" + rs.Fields("Company_Name").Value, BodyHtml, TimeOut, Message)
            If SendMailOneForgetPassword = True Then
                MsgBox("A mail has been sent to your registered Email Id - " & rs.Fields("EmailId").Value & "", MsgBoxStyle.Information)
            End If

        Catch ex As Exception

            SendMailOneForgetPassword = False
            If ex.Message = "The operation has timed out." Then
                Message = "Email sending has timed out. Please Increase your Timeout settings under Store Setup - General Parameters Option 18"
            Else
                Message = "An error occured while sending an Email " & ex.Message
            End If
        End Try


    End Function

End Class
